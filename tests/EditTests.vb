''' <summary>
''' Exercises editing on frmMain: registering, overwriting and deleting entries, the key filters on
''' the text boxes, moving and sorting rows, the check menus and the output count, the modeless find
''' dialog, the browser choice and the list font size. Each test opens a fresh main form, often
''' loaded through OpenBook with the EntryA to EntryC rows. Results are read back through Row, the
''' status bar text and the messages that Answers records.
''' </summary>
Public Class EditTests

    <Fact>
    Sub RegisterNewAndDelete()
        Dim f = StartMain()
        OpenBook(f, EntryA, EntryB)
        f.btnNew.PerformClick()
        ' New clears every text box, resets the two combos to 様 and (なし) and leaves nothing
        ' selected, so the next Register adds a row.
        Assert.Equal("", f.txtPerson.Text & f.txtZipNum.Text & f.txtAddress1.Text & f.txtAddress2.Text & f.txtOrganization.Text)
        Assert.Equal("様", f.cmbPerson.Text)
        Assert.Equal("(なし)", f.cmbOrganization.Text)
        Assert.Equal(0, f.ListView1.SelectedItems.Count)

        ' An empty name is refused with a single message, and no row is added.
        Using ui As New Answers(Reply(DialogResult.OK))
            f.btnRegist.PerformClick()
            Assert.Equal("住所データ登録確認|宛名 は必須です.", ui.Seen(0))
        End Using
        Assert.Equal(2, f.ListView1.Items.Count)

        f.txtPerson.Text = "D 三郎"
        f.txtZipNum.Text = "160-0022"
        f.btnRegist.PerformClick()
        ' The entry gets number 3 after the two loaded rows, and its empty fields show as nothing
        ' between commas.
        Assert.Equal("3,D 三郎,様,,(なし),160-0022,,", Row(f, 2))
        Assert.Equal("出力件数: 3", f.StatusBarPanel2.Text)

        f.txtAddress1.Text = "東京都新宿区新宿"
        ' Registering again while the new row is selected asks to overwrite it: No keeps the old
        ' address, and Yes writes the new one in.
        Using ui As New Answers(Reply(DialogResult.No))
            f.btnRegist.PerformClick()
            Assert.Equal("上書き確認|No.3 D 三郎 を上書きしますか?", ui.Seen(0))
        End Using
        Assert.Equal("3,D 三郎,様,,(なし),160-0022,,", Row(f, 2))
        Using ui As New Answers(Reply(DialogResult.Yes))
            f.btnRegist.PerformClick()
        End Using
        Assert.Equal("3,D 三郎,様,,(なし),160-0022,東京都新宿区新宿,", Row(f, 2))

        f.ListView1.Items(0).Selected = True
        ' The first delete is answered No and removes nothing; the second, answered Yes, removes A
        ' 太郎, and the remaining rows are numbered from 1 again.
        Using ui As New Answers(Reply(DialogResult.No), Reply(DialogResult.Yes))
            f.btnDelete.PerformClick()
            Assert.Equal(3, f.ListView1.Items.Count)
            f.btnDelete.PerformClick()
            Assert.Equal("削除確認|No.1 A 太郎 を削除しますか?", ui.Seen(1))
        End Using
        Assert.Equal(2, f.ListView1.Items.Count)
        Assert.Equal("1,B 花子,殿,(株)B,御中,530-0001,大阪府大阪市北区梅田,2-2", Row(f, 0))
        Assert.Equal("2,D 三郎", Row(f, 1).Substring(0, 6))
        Assert.True(f.MenuItemSaveFile.Enabled)
        f.Hide()
    End Sub

    <Fact>
    Sub TypingFiltersDropCommasQuotesAndLetters()
        Dim f = StartMain()
        For Each box As Control In {f.txtPerson, f.txtOrganization, f.txtAddress1, f.txtAddress2}
            Assert.True(Dropped(box, ","c))
            Assert.True(Dropped(box, """"c))
            Assert.True(Dropped(box, "'"c))
            Assert.False(Dropped(box, "a"c))
        Next
        Assert.True(Dropped(f.txtZipNum, "a"c))
        Assert.False(Dropped(f.txtZipNum, "7"c))
        Assert.False(Dropped(f.txtZipNum, "-"c))
        Assert.False(Dropped(f.txtZipNum, ChrW(Keys.Back)))
        f.Hide()
    End Sub

    <Fact>
    Sub MoveAndSortRenumber()
        Dim f = StartMain()
        OpenBook(f, EntryB, EntryC, EntryA)
        f.ListView1.Items(1).Checked = True
        f.ListView1.Items(1).Selected = True
        ' Moving up swaps the two rows together with their checked state, renumbers them, and
        ' keeps the moved row selected at index 0.
        f.btnUp.PerformClick()
        Assert.Equal("1,C 次郎", Row(f, 0).Substring(0, 6))
        Assert.Equal("2,B 花子", Row(f, 1).Substring(0, 6))
        Assert.True(f.ListView1.Items(0).Checked)
        Assert.False(f.ListView1.Items(1).Checked)
        Assert.Equal(0, f.ListView1.SelectedIndices(0))

        ' Two moves down take C 次郎 to the last row, and a third press leaves it there because no
        ' row lies below.
        f.btnDown.PerformClick()
        f.btnDown.PerformClick()
        Assert.Equal("3,C 次郎", Row(f, 2).Substring(0, 6))
        Assert.True(f.ListView1.Items(2).Checked)
        f.btnDown.PerformClick()
        Assert.Equal("3,C 次郎", Row(f, 2).Substring(0, 6))

        ' Column 5 is the zip code, the sixth value in Row. Clicking it sorts the rows by that
        ' text and renumbers them, giving A 太郎, C 次郎, B 花子.
        Invoke(f.ListView1, "OnColumnClick", New ColumnClickEventArgs(5))
        Assert.Equal({"1,A 太郎", "2,C 次郎", "3,B 花子"}, {Row(f, 0).Substring(0, 6), Row(f, 1).Substring(0, 6), Row(f, 2).Substring(0, 6)})
        f.Hide()
    End Sub

    <Fact>
    Sub CheckAllAndOffFollowTheOutputCount()
        Dim f = StartMain()
        OpenBook(f, EntryA, EntryB, EntryC)
        f.CMenuCheckAll.PerformClick()
        Assert.Equal(3, f.ListView1.CheckedItems.Count)
        ' The count shows the number of checked items, but with none checked it shows the full
        ' list size, 3 here, rather than 0.
        Assert.Equal("出力件数: 3", f.StatusBarPanel2.Text)
        f.ListView1.Items(1).Checked = False
        Assert.Equal("出力件数: 2", f.StatusBarPanel2.Text)
        f.CMenuCheckOff.PerformClick()
        Assert.Equal(0, f.ListView1.CheckedItems.Count)
        Assert.Equal("出力件数: 3", f.StatusBarPanel2.Text)
        f.ListView1.Items(2).Checked = True
        Assert.Equal("出力件数: 1", f.StatusBarPanel2.Text)
        f.Hide()
    End Sub

    <Fact>
    Sub FindNextAndPreviousUntilTheEnd()
        Dim f = StartMain()
        OpenBook(f, EntryA, EntryB, EntryC)
        f.ListView1.Items(0).Selected = False
        ' With nothing selected the search index starts at -1, so the first match can be row 0.
        f.MenuItemFind.PerformClick()
        Dim d = CType(f.OwnedForms.First(Function(o) TypeOf o Is dlgFind), dlgFind)
        Assert.False(f.MenuItemFind.Enabled)
        d.txtFind.Text = "東京"
        d.btnFind.PerformClick()
        Assert.Equal(0, f.ListView1.SelectedIndices(0))
        ' Each press continues after the last hit: rows 0 and 2 contain 東京, and a third press
        ' reports the end and disables the button.
        d.btnFind.PerformClick()
        Assert.Equal(2, f.ListView1.SelectedIndices(0))
        Using ui As New Answers(Reply(DialogResult.OK))
            d.btnFind.PerformClick()
            Assert.Equal("データ内検索|検索が終了しました.", ui.Seen(0))
        End Using
        Assert.False(d.btnFind.Enabled)

        ' Searching backward then finds row 2 and then row 0, and the next press shows one end
        ' message and disables that button as well.
        d.btnFindRev.PerformClick()
        Assert.Equal(2, f.ListView1.SelectedIndices(0))
        d.btnFindRev.PerformClick()
        Assert.Equal(0, f.ListView1.SelectedIndices(0))
        Using ui As New Answers(Reply(DialogResult.OK))
            d.btnFindRev.PerformClick()
            Assert.Equal(1, ui.Seen.Count)
        End Using
        Assert.False(d.btnFindRev.Enabled)
        ' Closing the dialog enables the Find menu again after MenuItemFind_Click turned it off.
        d.Close()
        Assert.True(f.MenuItemFind.Enabled)
        f.Hide()
    End Sub

    <Fact>
    Sub ChooseBrowserProgramOrFallBack()
        Dim f = StartMain()
        Dim program = IO.Path.Combine(strMyDocPath, "mybrowser")
        File.WriteAllText(program, "")
        Dim dlg As dlgBrowser = Nothing
        ' Three steps in order: press the select button, pick the program in its open dialog, then
        ' check the second option and press OK.
        Using ui As New Answers(Press("選択・変更 ...", Sub(d) dlg = CType(d, dlgBrowser)),
                                Sub(d) ChooseFile(dlg.OpenFileDialog1, program)(d),
                                Press("O K", Sub(d) dlg.RadioButton2.Checked = True))
            f.MenuItemSelectBrowser.PerformClick()
            Assert.Equal(0, ui.Remaining)
        End Using
        ' The option shows the file name with its first letter in upper case, and the choice is
        ' stored as browser 1 together with its path.
        Assert.Equal("Mybrowser", dlg.RadioButton2.Text)
        Assert.Equal(CByte(1), bytUsedBrowser)
        Assert.Equal(program, strBrowserPath)

        ' On OK, a path to a file that does not exist is dropped: the path is emptied, the first
        ' option is checked again, and Show still opens the print browser.
        Using ui As New Answers(Press("O K", Sub(d)
                                                 dlg.RadioButton2.Checked = True
                                                 dlg.lblBRPath.Text = program & ".missing"
                                             End Sub))
            f.MenuItemSelectBrowser.PerformClick()
        End Using
        Assert.Equal("", strBrowserPath)
        Assert.True(dlg.RadioButton1.Checked)
        f.btnShow.Enabled = True
        f.btnShow.PerformClick()
        Assert.True(Belmevel.My.MyProject.Forms.frmOrgBrowser.Visible)
        Belmevel.My.MyProject.Forms.frmOrgBrowser.Close()
        f.Hide()
    End Sub

    <Fact>
    Sub ListFontSize()
        Dim f = StartMain()
        ' The combo text 11 becomes the Integer setting and also the size of the list's new font.
        Using ui As New Answers(Press("O K", Sub(d) CType(d, dlgListFontSize).cmbListFontSize.Text = "11"))
            f.MenuItemListFontSize.PerformClick()
        End Using
        Assert.Equal(11, intListFontSize)
        Assert.Equal(11.0F, f.ListView1.Font.Size)
        f.Hide()
    End Sub
End Class
