''' <summary>
''' Runs the design dialog and label output through the real forms and checks the shared settings
''' fields, the written .dfl file and the generated HTML files. Answers replies to each modal dialog
''' in queue order, whichever form is topmost at the time, so the Tap, Press, Reply and ChooseFile
''' steps must match the exact order in which dialogs open, including nested font dialogs, file
''' dialogs and message boxes. Each test starts the main form behind a fresh trial with StartMain
''' and hides it at the end. LabelTests builds labels from a small address book and counts markup in
''' Output.html.
''' </summary>
Public Class DesignTests

    ''' <summary>
    ''' If the queue falls out of step and another dialog is topmost, this cast throws rather than
    ''' letting the test act on the wrong form.
    ''' </summary>
    Private Shared Function Design(d As Form) As frmDesign
        Return CType(d, frmDesign)
    End Function

    <Fact>
    Sub FontOfALineChangesTheDesignOnOkOnly()
        Dim f = StartMain()
        Dim shown As String = Nothing
        ' A factory, so the same three-step script can run again with a different closing button.
        ' Each call builds a new Answers whose timer starts at once, so it is called inside the
        ' Using just before the click. After the nested font dialog closes, the design dialog is
        ' topmost again and differs from the last form answered, so it takes the third step.
        Dim answers = Function(closeWith As String) New Answers(
            Tap(Function(d) Design(d).btnSet0, Sub(d)
                                                   shown = Design(d).lblSize0.Text
                                                   Design(d).TabControl1.SelectedIndex = 1
                                               End Sub),
            Press("O K", Sub(d)
                             CType(d, dlgSetFont).nudSize.Value = 7.5D
                             CType(d, dlgSetFont).cmbStyle.Text = "太字"
                         End Sub),
            Press(closeWith))
        ' Closing with Cancel must discard the font change made in the nested dialog. Remaining of
        ' 0 shows all three dialogs opened in the expected order.
        Using ui = answers("キャンセル")
            f.btnDesign.PerformClick()
            Assert.Equal(0, ui.Remaining)
        End Using
        Assert.Equal("4.0", shown)
        Assert.Equal("4.0", strFontSize(0))
        Assert.Equal("通常", strFontStyle(0))

        ' The same script reached through the menu and closed with O K, so the 7.5D size and the
        ' chosen style become the stored values.
        Using ui = answers("O K")
            f.MenuItemDesign.PerformClick()
        End Using
        Assert.Equal("7.5", strFontSize(0))
        Assert.Equal("太字", strFontStyle(0))
        f.Hide()
    End Sub

    <Fact>
    Sub DesignFileSaveAsReopenAndMarginEdit()
        Dim f = StartMain()
        ' The "N" Guid format gives 32 hex digits without hyphens, so each run writes a new file
        ' name.
        Dim dfl = IO.Path.Combine(strMyDocPath, "label" & Guid.NewGuid().ToString("N") & ".dfl")
        Dim saveEnabled As Boolean
        Dim dlg As frmDesign = Nothing
        ' The steps are: set SDiv 3 and margin 9, then Save As; the file dialog gets the path;
        ' margin changes to 12 so the design is unsaved again, then O K; the change confirmation
        ' gets Yes.
        Using ui As New Answers(
            Tap(Function(d) Design(d).MenuItemDSaveAs, Sub(d)
                                                           dlg = Design(d)
                                                           dlg.cmbSDiv.Text = "3"
                                                           dlg.nudLabelMarginTop.Value = 9D
                                                       End Sub),
            Sub(d) ChooseFile(dlg.SaveFileDialog1, dfl)(d),
            Press("O K", Sub(d)
                             dlg.nudLabelMarginTop.Value = 12D
                             saveEnabled = dlg.MenuItemDSave.Enabled
                         End Sub),
            Reply(DialogResult.Yes))
            f.btnDesign.PerformClick()
            ' Seen(3) is the fourth modal form: design dialog, save dialog, design dialog again,
            ' then the confirmation naming the file.
            Assert.Equal("変更確認|" & IO.Path.GetFileName(dfl) & " の変更を保存しますか?", ui.Seen(3))
        End Using
        Assert.True(saveEnabled)
        ' The file holds 12.0 because Yes saved the later edit, while the global keeps "12"
        ' without the decimal.
        Assert.Contains("LMTop=12.0", File.ReadAllLines(dfl))
        Assert.Contains("SDiv=3", File.ReadAllLines(dfl))
        Assert.Equal(3, intSDivision)
        Assert.Equal("12", strLabelMarginTop)

        Dim reopened As String = Nothing
        ' The margin is set to 5 before opening, so reading back 12 proves the open replaced it
        ' from the file.
        Using ui As New Answers(
            Tap(Function(d) Design(d).MenuItemDOpen, Sub(d)
                                                         dlg = Design(d)
                                                         dlg.nudLabelMarginTop.Value = 5D
                                                     End Sub),
            Sub(d) ChooseFile(dlg.OpenFileDialog1, dfl)(d),
            Press("キャンセル", Sub(d) reopened = dlg.Text & "," & dlg.nudLabelMarginTop.Value & "," & dlg.cmbSDiv.Text & "," & dlg.MenuItemDSave.Enabled))
            f.btnDesign.PerformClick()
        End Using
        ' Right after the open, Save is expected to be disabled and the title to carry the file
        ' name in brackets.
        Assert.Equal("デザイン [" & IO.Path.GetFileName(dfl) & "]," & 12D.ToString("0.0") & ",3,False", reopened)
        f.Hide()
    End Sub

    <Fact>
    Sub DesignFileThatCannotBeWrittenStaysUnsaved()
        Dim f = StartMain()
        Dim folder = IO.Path.Combine(strMyDocPath, "removed" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim dfl = IO.Path.Combine(folder, "label.dfl")
        File.WriteAllLines(dfl, {"[Design]", "LMTop=5.0"})
        Dim saveEnabled As Boolean
        Dim dlg As frmDesign = Nothing
        ' Seen runs: design, open dialog, design, write error (3), design, confirmation, second
        ' write error (6), design. Deleting the folder just before Save makes both writes fail,
        ' and the final Cancel closes the still-unsaved design.
        Using ui As New Answers(
            Tap(Function(d) Design(d).MenuItemDOpen, Sub(d) dlg = Design(d)),
            Sub(d) ChooseFile(dlg.OpenFileDialog1, dfl)(d),
            Tap(Function(d) dlg.MenuItemDSave, Sub(d)
                                                   Directory.Delete(folder, True)
                                                   dlg.nudLabelMarginTop.Value = 9D
                                               End Sub),
            Reply(DialogResult.OK),
            Press("O K", Sub(d) saveEnabled = dlg.MenuItemDSave.Enabled),
            Reply(DialogResult.Yes),
            Reply(DialogResult.OK),
            Press("キャンセル"))
            f.btnDesign.PerformClick()
            Assert.Equal(0, ui.Remaining)
            Assert.Contains("発生場所:dlgDesign.WriteFile", ui.Seen(3))
            Assert.Contains("発生場所:dlgDesign.WriteFile", ui.Seen(6))
        End Using
        ' Save stays enabled after both failures, and the 9 never reaches the global.
        Assert.True(saveEnabled)
        Assert.NotEqual("9", strLabelMarginTop)
        f.Hide()
    End Sub

    <Fact>
    Sub ResetThisTabAndPreview()
        Dim f = StartMain()
        Dim seen As String = Nothing
        ' Reset is chosen on tab 0 after editing the height and the size label, and Yes confirms
        ' it.
        Using ui As New Answers(
            Tap(Function(d) Design(d).MenuItemDDefaultThisTab, Sub(d)
                                                                   Design(d).TabControl1.SelectedIndex = 0
                                                                   Design(d).nudLabelHeight.Value = 60D
                                                                   Design(d).lblSize0.Text = "9.0"
                                                               End Sub),
            Reply(DialogResult.Yes),
            Press("キャンセル", Sub(d)
                                  Dim g = Design(d)
                                  seen = g.nudLabelHeight.Text & "," & g.lblSize0.Text
                                  g.TabControl1.SelectedIndex = 2
                                  ' Setting SelectedIndex alone raises no click, so OnClick is
                                  ' called through reflection as a click on the tab control would.
                                  Invoke(g.TabControl1, "OnClick", EventArgs.Empty)
                                  seen &= "," & g.MenuItemDDefault.Enabled
                              End Sub))
            f.btnDesign.PerformClick()
            Assert.StartsWith("はいぱー宛名ラベル作成 EX|このタブ上のデータをインストール時の初期値に戻します.", ui.Seen(1))
        End Using
        ' The reset restores the height to 42.0 but leaves lblSize0 at 9.0, and MenuItemDDefault
        ' is expected to be disabled once tab 2 is clicked.
        Assert.Equal("42.0,9.0,False", seen)
        Dim prev = File.ReadAllText(IO.Path.Combine(strAppDataPath, "Prev.html"))
        ' Prev.html is expected to show the dialog's values at that point: the 9.0 mm size and the
        ' reset height of 42.
        Assert.Contains("td.area0 {font:normal normal normal 9.0mm", prev)
        Assert.Contains("div.label {height:42", prev)
        Assert.Contains("山田太郎 様", prev)
        f.Hide()
    End Sub
End Class

Public Class LabelTests

    ''' <summary>
    ''' Clicks btnMake, picks the 1-based start position (index start - 1) in the position dialog,
    ''' closes it with OK and answers the completion message. It returns Output.html and, through
    ''' positions, how many start positions the combo offered.
    ''' </summary>
    Private Shared Function Make(f As frmMain, start As Integer, ByRef positions As Integer) As String
        Dim n As Integer
        Using ui As New Answers(Sub(d)
                                    Dim p = CType(d, dlgSetLabelPos)
                                    n = p.cmbPrintStart.Items.Count
                                    p.cmbPrintStart.SelectedIndex = start - 1
                                    p.DialogResult = DialogResult.OK
                                End Sub, Reply(DialogResult.OK))
            f.btnMake.PerformClick()
            Assert.StartsWith("はいぱー宛名ラベル作成 EX|宛名ラベルを作成しました.", ui.Seen(1))
        End Using
        ' A VB lambda cannot capture a ByRef parameter, so the count goes through the local n.
        positions = n
        Return File.ReadAllText(IO.Path.Combine(strAppDataPath, "Output.html"))
    End Function

    Private Shared Function Enc(s As String) As String
        Return Net.WebUtility.HtmlEncode(s)
    End Function

    ''' <summary>
    ''' Counts non-overlapping matches from the length removed: s "abab", part "ab" gives (4 - 0) \
    ''' 2 = 2. An empty part would divide by zero.
    ''' </summary>
    Private Shared Function Count(s As String, part As String) As Integer
        Return (s.Length - s.Replace(part, "").Length) \ part.Length
    End Function

    <Fact>
    Sub CheckedEntriesFromTheStartPosition()
        Dim f = StartMain()
        OpenBook(f, EntryA, EntryB, EntryC)
        f.ListView1.Items(1).Checked = True
        Dim positions As Integer
        ' Only EntryB is checked, and starting at position 3 leaves two empty area0 cells before
        ' it.
        Dim html = Make(f, 3, positions)
        Assert.Equal(12, positions)
        Assert.Equal(4, Count(html, "<td class=""top"">"))
        Assert.Equal(2, Count(html, "<td class=""area0"">&nbsp;</td>"))
        ' Fields are HTML-encoded, and the company and person are each joined to their honorific
        ' with &nbsp;.
        Assert.Contains("<td class=""area0"">530-0001</td></tr><tr><td class=""area1"">" & Enc("大阪府大阪市北区梅田") & "</td></tr><tr><td class=""area2"">2-2</td></tr><tr><td class=""area3"">" & Enc("(株)B") & "&nbsp;" & Enc("御中") & "</td></tr><tr><td class=""area4"">" & Enc("B 花子") & "&nbsp;" & Enc("殿") & "</td>", html)
        Assert.DoesNotContain(Enc("A 太郎"), html)
        Assert.DoesNotContain(Enc("C 次郎"), html)
        Assert.True(f.btnShow.Enabled)
        f.Hide()
    End Sub

    <Fact>
    Sub AllEntriesOnSheetsOfTheDesignSize()
        Dim f = StartMain()
        OpenBook(f, EntryA, EntryB, EntryC)
        ' One by two gives two positions per sheet, so three entries need one page break, with the
        ' nobreak table between A and C.
        intSDivision = 1
        intLDivision = 2
        Dim positions As Integer
        Dim html = Make(f, 1, positions)
        Assert.Equal(2, positions)
        Assert.Equal(3, Count(html, "<td class=""top"">"))
        Assert.Equal(1, Count(html, "<table class=""pagebreak"""))
        Assert.True(html.IndexOf(Enc("A 太郎")) < html.IndexOf("class=""nobreak""") AndAlso html.IndexOf("class=""nobreak""") < html.IndexOf(Enc("C 次郎")))
        Assert.Contains("<td class=""area4"">" & Enc("A 太郎") & "&nbsp;" & Enc("様") & "</td>", html)
        ' EntryA has no company, so its area3 cell is empty.
        Assert.Contains("<td class=""area3"">&nbsp;</td>", html)
        f.Hide()
    End Sub

    <Fact>
    Sub ShowInPrintBrowserOrTheChosenProgram()
        Dim f = StartMain()
        OpenBook(f, EntryA)
        Dim positions As Integer
        Make(f, 1, positions)
        ' 0 selects the built-in print browser. A second show request only reports that it is
        ' already running.
        bytUsedBrowser = 0
        f.btnShow.PerformClick()
        Dim browser = Belmevel.My.MyProject.Forms.frmOrgBrowser
        Assert.True(browser.Visible)
        Assert.Equal(strAppDataPath & "\Output.html", browser.ToolStripStatusLabel1.Text)
        Using ui As New Answers(Reply(DialogResult.OK))
            f.MenuItemShow.PerformClick()
            Assert.Equal("印刷用ブラウザ|印刷用ブラウザはすでに起動しています。", ui.Seen(0))
        End Using
        browser.Close()

        Dim program = IO.Path.Combine(strMyDocPath, "showlabels")
        Dim shown = program & ".txt"
        ' The script writes its first argument to a file. chmod is needed because Process.Start
        ' runs it directly. The loop below waits up to 50 × 100 ms for that file.
        File.WriteAllText(program, "#!/bin/sh" & vbLf & "echo ""$1"" > '" & shown & "'" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & program).WaitForExit()
        bytUsedBrowser = 1
        strBrowserPath = program
        f.btnShow.PerformClick()
        For i = 1 To 50
            If File.Exists(shown) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal(strAppDataPath & "\Output.html", File.ReadAllText(shown).Trim())
        f.Hide()
    End Sub

    <Fact>
    Sub VersionShowsPostalDataDate()
        Dim f = StartMain()
        Dim shown As String = Nothing
        Using ui As New Answers(Press("O K", Sub(d) shown = CType(d, dlgVersion).lblVersion.Text & "," & CType(d, dlgVersion).lblZipDate.Text))
            f.MenuItemVersion.PerformClick()
        End Using
        Assert.Equal("バージョン " & Application.ProductVersion & ",郵便番号データ: " & strZipDate, shown)
        f.Hide()
    End Sub
End Class
