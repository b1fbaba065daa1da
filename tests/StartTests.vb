Imports Microsoft.Win32

Public Class StartTests

    <Fact>
    Sub FirstStartOffersTrialThenCountsDays()
        ' Deleting the key, with throwOnMissing False, gives a first start. Choosing the trial
        ' sets R to "1", and the next start reports seven days left.
        Registry.CurrentUser.DeleteSubKeyTree("Software\HalMakerEx", False)
        Dim f As frmMain
        Using ui As New Answers(Press("試用する"))
            f = New frmMain
            Assert.Equal(0, ui.Remaining)
        End Using
        Assert.Equal("はいぱー宛名ラベル作成 EX の試用を開始しました", f.Text)
        Assert.Equal("1", ReadReg("R"))

        Dim nextStart As New frmMain
        Assert.Equal("はいぱー宛名ラベル作成 EX　試用期間はあと7日です", nextStart.Text)
        Assert.False(CBool(GetField(nextStart, "blnCancelAll")))
    End Sub

    <Fact>
    Sub CancelAtFirstStartClosesProgram()
        ' Cancelling the first-start offer sets blnCancelAll and stores R as "0".
        Registry.CurrentUser.DeleteSubKeyTree("Software\HalMakerEx", False)
        Using ui As New Answers(Press("キャンセル"))
            Dim f As New frmMain
            Assert.True(CBool(GetField(f, "blnCancelAll")))
        End Using
        Assert.Equal("0", ReadReg("R"))
    End Sub

    <Fact>
    Sub QuitAsksAboutUnsavedChanges()
        Dim f = StartMain()
        ' blnChanged is set directly so that closing has unsaved changes to ask about. No lets the
        ' close go on, and Cancel stops it.
        SetField(f, "blnChanged", True)
        Dim e As New ComponentModel.CancelEventArgs
        Using ui As New Answers(Reply(DialogResult.No))
            Invoke(f, "OnClosing", e)
            Assert.Equal("変更確認|変更を保存しますか?", ui.Seen(0))
        End Using
        Assert.False(e.Cancel)

        e = New ComponentModel.CancelEventArgs
        Using ui As New Answers(Reply(DialogResult.Cancel))
            Invoke(f, "OnClosing", e)
        End Using
        Assert.True(e.Cancel)

        ' Yes with no file name yet, then the Save As dialog cancelled: nothing was saved, so stay.
        e = New ComponentModel.CancelEventArgs
        ' Remaining of 0 shows the Save As dialog opened after Yes and took the Cancel.
        Using ui As New Answers(Reply(DialogResult.Yes), Reply(DialogResult.Cancel))
            Invoke(f, "OnClosing", e)
            Assert.Equal(0, ui.Remaining)
        End Using
        Assert.True(e.Cancel)

        ' The closing of the form itself asks no second time.
        Using ui As New Answers()
            ' The Answers timer records any modal shown while OnFormClosing pumps messages, so an
            ' empty Seen means no second question.
            Invoke(f, "OnFormClosing", New FormClosingEventArgs(CloseReason.UserClosing, False))
            Assert.Empty(ui.Seen)
        End Using
        f.Hide()
    End Sub
End Class

Public Class TrialTests

    <Fact>
    Sub ExpiredOrFutureTrialAsksForKeyAndCancelCloses()
        ' A trial started eight days ago or two days ahead both show the expired-trial dialog, and
        ' Cancel there sets blnCancelAll.
        For Each started In {Date.Now.AddDays(-8), Date.Now.AddDays(2)}
            StartTrial(started)
            Using ui As New Answers(Press("キャンセル"))
                Dim f As New frmMain
                Assert.StartsWith("はいぱー宛名ラベル作成 EX　試用期間終了|", ui.Seen(0))
                Assert.True(CBool(GetField(f, "blnCancelAll")))
            End Using
        Next
    End Sub

    <Fact>
    Sub OneTimeTrialOpensTheProgramOnce()
        StartTrial(Date.Now.AddDays(-30))
        Using ui As New Answers(Press("ワンタイム試用"),
                                Press("O K", Sub(d) CType(d, dlgOneTime).txtKeyWord.Text = CType(d, dlgOneTime).lblKeyWord.Text))
            Dim f As New frmMain
            Assert.Equal("はいぱー宛名ラベル作成 EX ワンタイム試用中", f.Text)
            Assert.False(CBool(GetField(f, "blnCancelAll")))
        End Using
        Assert.Equal("0", ReadReg("F"))
    End Sub

    <Fact>
    Sub WrongLicenceKeyIsRefused()
        Dim f = StartMain()
        Dim stillOpen As Boolean
        ' After the wrong-key message, the third step must find dlgReg still open. Registration
        ' stays enabled and F stays "0".
        Using ui As New Answers(Press("O K", Sub(d) CType(d, dlgReg).txtLicenseKey.Text = "ABC-123"),
                                Reply(DialogResult.OK),
                                Press("キャンセル", Sub(d) stillOpen = TypeOf d Is dlgReg))
            f.MenuItemRegist.PerformClick()
            Assert.Equal("登録|ライセンスキーが違います", ui.Seen(1))
        End Using
        Assert.True(stillOpen)
        Assert.True(f.MenuItemRegist.Enabled)
        Assert.Equal("0", ReadReg("F"))
        f.Hide()
    End Sub
End Class
