''' <summary>
''' Dialog that lets the user choose between the default browser option and a user-picked
''' executable. It reads and writes the shared values bytUsedBrowser (0 or 1) and strBrowserPath. On
''' load, it shows the saved choice. The browse button puts a candidate path in lblBRPath, and OK
''' copies it back to the shared values. Each handler catches errors, shows a message box tagged
''' with its own name, and exits without closing the form.
''' </summary>
Public Class dlgBrowser

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        On Error GoTo handler

        ' Maps the selected radio button to a code: the first button gives 0, the second gives 1,
        ' and anything else falls back to 0.
        If RadioButton1.Checked = True Then
            bytUsedBrowser = 0
        ElseIf RadioButton2.Checked = True Then
            bytUsedBrowser = 1
        Else
            bytUsedBrowser = 0
        End If


        ' A stored path is kept only if the file still exists; otherwise the path is cleared and
        ' the print browser is used.
        If lblBRPath.Text <> "" And Dir(lblBRPath.Text) <> "" Then
            strBrowserPath = lblBRPath.Text
        Else
            strBrowserPath = ""
            bytUsedBrowser = 0
            RadioButton1.Checked = True
            RadioButton2.Text = "その他のブラウザ"
        End If


        Me.Close()
        Exit Sub

handler:
        MsgBox("ご迷惑をおかけしています.(dlgBrowser.OK)" & vbCrLf & _
        "想定外の事象が発生しました。" & vbCrLf & _
        "番号: " & Err.Number & vbCrLf & _
        "内容: " & Err.Description, vbCritical, "エラー情報")
        Err.Clear()
        Exit Sub
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Closes without writing bytUsedBrowser or strBrowserPath, so any path picked in this
        ' session is discarded.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error GoTo handler

        Dim strEXE As String
        ' A stored value other than 0 or 1 is shown as the first option.
        If bytUsedBrowser = 0 Then
            RadioButton1.Checked = True
        ElseIf bytUsedBrowser = 1 Then
            RadioButton2.Checked = True
        Else
            RadioButton1.Checked = True
        End If

        ' Dir returns the file name only when the file exists, so a saved path whose file was
        ' removed resets the form to the default option.
        If strBrowserPath <> "" And Dir(strBrowserPath) <> "" Then
            lblBRPath.Text = strBrowserPath
            strEXE = Dir(strBrowserPath)
            strEXE = StrConv(strEXE, VbStrConv.Lowercase)
            strEXE = Replace(strEXE, ".exe", "")
            ' Capitalises the first letter for the radio label; for example, "C:\x\FIREFOX.EXE"
            ' becomes "firefox.exe", then "firefox", then "Firefox".
            strEXE = StrConv(Strings.Left(strEXE, 1), VbStrConv.Uppercase) & Strings.Right(strEXE, Len(strEXE) - 1)
            RadioButton2.Text = strEXE
        Else
            lblBRPath.Text = ""
            RadioButton1.Checked = True
            RadioButton2.Text = "その他のブラウザ"
        End If

        Exit Sub

handler:
        MsgBox("ご迷惑をおかけしています.(dlgBrowser.load)" & vbCrLf & _
        "想定外の事象が発生しました。" & vbCrLf & _
        "番号: " & Err.Number & vbCrLf & _
        "内容: " & Err.Description, vbCritical, "エラー情報")
        Err.Clear()
        Exit Sub
    End Sub

    Private Sub cmdBR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBR.Click

        On Error GoTo handler

        Dim strEXE As String

        With OpenFileDialog1
            ' Blanks the file name so the previous selection is not prefilled.
            .FileName = ""
            .InitialDirectory = ProgramFilesPath
            .Filter = "ブラウザ|" & "*.exe"
            .Title = "ブラウザの選択"
            .CheckFileExists = True
            .CheckPathExists = True
            .ShowReadOnly = False
        End With

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The label holds the picked path until OK commits it to strBrowserPath.
            lblBRPath.Text = OpenFileDialog1.FileName
            strEXE = Dir(OpenFileDialog1.FileName)
            strEXE = StrConv(strEXE, VbStrConv.Lowercase)
            strEXE = Replace(strEXE, ".exe", "")
            strEXE = StrConv(Strings.Left(strEXE, 1), VbStrConv.Uppercase) & Strings.Right(strEXE, Len(strEXE) - 1)
            RadioButton2.Text = strEXE
        End If

        Exit Sub

handler:
        MsgBox("ご迷惑をおかけしています.(dlgBrowser.cmdBR)" & vbCrLf & _
        "想定外の事象が発生しました。" & vbCrLf & _
        "番号: " & Err.Number & vbCrLf & _
        "内容: " & Err.Description, vbCritical, "エラー情報")
        Err.Clear()
        Exit Sub
    End Sub

End Class
