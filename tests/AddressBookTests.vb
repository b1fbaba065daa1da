''' <summary>
''' Drives frmMain through its file menus against CSV address books written into strMyDocPath,
''' answering each file or message dialog with a reply queued in an Answers block. Each test starts
''' its own main form and hides it at the end. After each step it checks the list, the title, the
''' status bar panels and whether the Save menu is enabled. The cases cover opening, editing and
''' saving, Save As to a new name, the prompt about unsaved changes before New or Open, and errors
''' when the file is locked or its folder is gone.
''' </summary>
Public Class AddressBookTests

    <Fact>
    Sub OpenEditSaveAndSaveAs()
        Dim f = StartMain()
        Dim path = IO.Path.Combine(strMyDocPath, "open.csv")
        ' Every field is quoted, and a row with no company has an empty field followed by (なし),
        ' which is the same shape the save check below expects back.
        File.WriteAllLines(path, {"""山田 太郎"",""様"","""",""(なし)"",""100-0005"",""東京都千代田区丸の内1-9-1"",""""",
                                  """佐藤 花子"",""様"",""(株)サンプル"",""御中"",""530-0001"",""大阪府大阪市北区梅田"",""3F"""}, Text.Encoding.Default)
        Using ui As New Answers(ChooseFile(f.OpenFileDialog1, path))
            f.MenuItemOpenFile.PerformClick()
        End Using
        Assert.Equal(2, f.ListView1.Items.Count)
        ' The expected text starts with the list's running number, 2 for the second CSV line,
        ' followed by the seven fields without quotes.
        Assert.Equal("2,佐藤 花子,様,(株)サンプル,御中,530-0001,大阪府大阪市北区梅田,3F", Row(f, 1))
        Assert.Equal("はいぱー宛名ラベル作成 EX [open.csv]", f.Text)
        Assert.Equal("出力件数: 2", f.StatusBarPanel2.Text)
        Assert.Equal(path, f.StatusBarPanel3.Text)
        ' A book that was just opened counts as unchanged, so Save stays off until an edit is
        ' made.
        Assert.False(f.MenuItemSaveFile.Enabled)

        f.txtPerson.Text = "山田 一郎"
        ' Yes answers the confirmation that registering raises here, and the first CSV line is
        ' then rewritten with the new name.
        Using ui As New Answers(Reply(DialogResult.Yes))
            f.btnRegist.PerformClick()
        End Using
        Assert.True(f.MenuItemSaveFile.Enabled)
        f.MenuItemSaveFile.PerformClick()
        Assert.Equal("""山田 一郎"",""様"","""",""(なし)"",""100-0005"",""東京都千代田区丸の内1-9-1"",""""",
                     File.ReadAllLines(path, Text.Encoding.Default)(0))
        Assert.False(f.MenuItemSaveFile.Enabled)

        Dim copy = IO.Path.Combine(strMyDocPath, "copy.csv")
        Using ui As New Answers(ChooseFile(f.SaveFileDialog1, copy))
            f.MenuItemSaveAs.PerformClick()
        End Using
        ' Save As writes the same lines to the new file and makes it the current book, so the
        ' title switches to copy.csv.
        Assert.Equal(File.ReadAllLines(path, Text.Encoding.Default), File.ReadAllLines(copy, Text.Encoding.Default))
        Assert.Equal("はいぱー宛名ラベル作成 EX [copy.csv]", f.Text)
        f.Hide()
    End Sub

    <Fact>
    Sub NewAndOpenAskAboutUnsavedChanges()
        Dim f = StartMain()
        OpenBook(f, """A"",""様"","""","""","""","""",""""")
        ' The change flag is set directly, so New asks whether to save, and Cancel keeps the
        ' single entry.
        SetField(f, "blnChanged", True)
        Using ui As New Answers(Reply(DialogResult.Cancel))
            f.MenuItemNewFile.PerformClick()
            Assert.Equal("変更確認|変更を保存しますか?", ui.Seen(0))
        End Using
        Assert.Equal(1, f.ListView1.Items.Count)

        ' Open without saving, then the file dialog cancelled: the book stays as it is.
        f.btnNew.PerformClick()
        f.txtPerson.Text = "B"
        f.btnRegist.PerformClick()
        ' No skips saving and Cancel closes the file dialog; Remaining at 0 shows that both
        ' dialogs appeared, and both entries stay.
        Using ui As New Answers(Reply(DialogResult.No), Reply(DialogResult.Cancel))
            f.MenuItemOpenFile.PerformClick()
            Assert.Equal(0, ui.Remaining)
        End Using
        Assert.Equal(2, f.ListView1.Items.Count)
        Using ui As New Answers(Reply(DialogResult.No))
            f.MenuItemNewFile.PerformClick()
        End Using
        Assert.Equal(0, f.ListView1.Items.Count)
        Assert.Equal("はいぱー宛名ラベル作成 EX [新規]", f.Text)
        Assert.Equal("出力件数: (なし)", f.StatusBarPanel2.Text)
        f.Hide()
    End Sub

    <Fact>
    Sub FileThatCannotBeReadOrWrittenIsReported()
        Dim f = StartMain()
        Dim path = IO.Path.Combine(strMyDocPath, "locked.csv")
        File.WriteAllText(path, """A""")
        ' The exclusive lock makes reading fail, and the second reply dismisses the error box
        ' naming MenuOpenFile, so the list stays empty.
        Using lock As New FileStream(path, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Using ui As New Answers(ChooseFile(f.OpenFileDialog1, path), Reply(DialogResult.OK))
                f.MenuItemOpenFile.PerformClick()
                Assert.Contains("発生場所:frmMain.MenuOpenFile", ui.Seen(1))
            End Using
        End Using
        Assert.Equal(0, f.ListView1.Items.Count)

        ' The book's folder is gone: Save reports it, and closing with Yes keeps the window.
        Dim folder = IO.Path.Combine(strMyDocPath, "removed" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim book = IO.Path.Combine(folder, "book.csv")
        File.WriteAllLines(book, {EntryA}, Text.Encoding.Default)
        SetField(f, "strCsvFileName", book)
        Invoke(f, "ReadFile")
        ' With the folder removed after loading, WriteFile fails both from Save and from the Yes
        ' answer on closing, and OnClosing then sets Cancel so the window stays open.
        Directory.Delete(folder, True)
        f.txtPerson.Text = "B"
        Using ui As New Answers(Reply(DialogResult.Yes), Reply(DialogResult.OK))
            f.btnRegist.PerformClick()
            f.MenuItemSaveFile.PerformClick()
            Assert.Contains("発生場所:frmMain.WriteFile", ui.Seen(1))
        End Using
        Dim e As New ComponentModel.CancelEventArgs
        Using ui As New Answers(Reply(DialogResult.Yes), Reply(DialogResult.OK))
            Invoke(f, "OnClosing", e)
            Assert.Contains("発生場所:frmMain.WriteFile", ui.Seen(1))
        End Using
        Assert.True(e.Cancel)
        f.Hide()
    End Sub
End Class
