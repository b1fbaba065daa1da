''' <summary>
''' Checks that settings survive a restart. Values are changed on the form and in the shared fields,
''' a user close is simulated, the fields are cleared, and a second StartMain must restore them.
''' Deleting the ini file must bring back the defaults. HelpTests swaps in fake viewer and opener
''' scripts through environment variables and restores them in Finally.
''' </summary>
Public Class SettingsTests

    <Fact>
    Sub SettingsComeBackAtTheNextStart()
        Dim f = StartMain()
        Dim browser = IO.Path.Combine(strMyDocPath, "browser.sh")
        File.WriteAllText(browser, "")
        f.ListView1.Columns(1).Width = 222
        f.Width = 700
        strLabelHeight = "50.0"
        intListFontSize = 11
        bytUsedBrowser = 1
        strBrowserPath = browser
        ' Calls OnFormClosing as a user close would, the point where settings must be written,
        ' without closing the form.
        Invoke(f, "OnFormClosing", New FormClosingEventArgs(CloseReason.UserClosing, False))
        f.Hide()

        ' Clearing the fields means the asserts below can only pass if the next start reads them
        ' back.
        strLabelHeight = "" : intListFontSize = 0 : bytUsedBrowser = 0 : strBrowserPath = ""
        Dim nextStart = StartMain()
        Assert.Equal(222, nextStart.ListView1.Columns(1).Width)
        Assert.Equal(700, nextStart.Width)
        Assert.Equal("50.0", strLabelHeight)
        Assert.Equal(11, intListFontSize)
        ' The stored list font size is also applied to the ListView's font.
        Assert.Equal(11.0F, nextStart.ListView1.Font.Size)
        Assert.Equal(CByte(1), bytUsedBrowser)
        Assert.Equal(browser, strBrowserPath)
        nextStart.Hide()

        ' With HalMaker-ex.ini gone, the next start falls back to the defaults: height 42.0 and
        ' the built-in browser.
        File.Delete(IO.Path.Combine(strAppDataPath, "HalMaker-ex.ini"))
        nextStart = StartMain()
        Assert.Equal("42.0", strLabelHeight)
        Assert.Equal(CByte(0), bytUsedBrowser)
        nextStart.Hide()
    End Sub
End Class

Public Class HelpTests

    <Fact>
    Sub HelpFileFromTheProgramFolderWhereverTheProgramRuns()
        Dim viewer = IO.Path.Combine(strAppDataPath, "viewer")
        Dim shown = viewer & ".txt"
        File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$1"" > '" & shown & "'" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & viewer).WaitForExit()
        Dim f = StartMain()
        Dim current = Environment.CurrentDirectory
        Try
            Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
            ' With the current directory moved away, the help path must still come from
            ' Application.StartupPath.
            Environment.CurrentDirectory = strMyDocPath
            f.MenuItemShowHelp.PerformClick()
            For i = 1 To 50
                If File.Exists(shown) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal(IO.Path.Combine(Application.StartupPath, "halmakerEx.chm"), File.ReadAllText(shown).Trim())
        Finally
            Environment.CurrentDirectory = current
            Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
            f.Hide()
        End Try
    End Sub

    <Fact>
    Sub WebSiteGoesToTheDefaultBrowserAndAFailureIsReported()
        Dim bin = IO.Path.Combine(strAppDataPath, "bin")
        Directory.CreateDirectory(bin)
        Dim opened = IO.Path.Combine(bin, "opened.txt")
        File.WriteAllText(IO.Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > '" & opened & "'" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & IO.Path.Combine(bin, "xdg-open")).WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        Dim f = StartMain()
        Try
            ' The fake xdg-open in front of PATH records the address the web site menu passes to
            ' it.
            Environment.SetEnvironmentVariable("PATH", bin & ":" & path)
            f.MnuWebSite.PerformClick()
            For i = 1 To 50
                If File.Exists(opened) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal("http://www.hyperlabel.example/", File.ReadAllText(opened).Trim())

            ' PATH now names a missing folder, so no opener can start and the failure must be
            ' reported with the download address.
            Environment.SetEnvironmentVariable("PATH", IO.Path.Combine(bin, "none"))
            Using ui As New Answers(Reply(DialogResult.OK))
                f.MnuZipData.PerformClick()
                Assert.StartsWith("はいぱー宛名ラベル作成 EX|http://www.hyperlabel.example/download/index.html#hal を開くことができませんでした.", ui.Seen(0))
            End Using
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
            f.Hide()
        End Try
    End Sub
End Class
