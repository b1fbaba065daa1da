''' <summary>
''' Lets the user either register with a license key or continue once through dlgOneTime.
''' Registration strips spaces and line breaks from the typed key and compares it with a fixed
''' string. A match sets DialogResult to OK; a mismatch shows a warning and puts focus back in the
''' box. The one-time path shows dlgOneTime modally and closes this dialog only if that dialog left
''' Module1.blnOneTime True.
''' </summary>
Public Class dlgReReg

	Public Sub New()
		MyBase.New()

		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()

		'InitializeComponent() 呼び出しの後で初期化を追加します。

	End Sub

	Private Sub dlgReReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		btnRegist.Enabled = False
		Module1.blnOneTime = False
	End Sub

	Private Sub txtLicenseKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLicenseKey.TextChanged
		' Register stays disabled while the box is empty. Any non-empty text enables it, even
		' spaces alone.
		If txtLicenseKey.Text.Length <> 0 Then
			btnRegist.Enabled = True
		Else
			btnRegist.Enabled = False
		End If
	End Sub

	Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click
		Try
			Dim TempString As String
			Dim ReplaceString As String

			TempString = txtLicenseKey.Text
			ReplaceString = " "
			TempString = Replace(TempString, ReplaceString, "")
			' CR LF pairs are removed first, then any lone CR or LF, so a pasted "AB C" followed
			' by CR LF and "D" becomes "ABCD".
			ReplaceString = vbCrLf
			TempString = Replace(TempString, ReplaceString, "")
			ReplaceString = Chr(13)
			TempString = Replace(TempString, ReplaceString, "")
			ReplaceString = Chr(10)
			TempString = Replace(TempString, ReplaceString, "")
			TempString = Trim(TempString)

			If TempString = "GPSY4JTLPA8" Then
				Me.DialogResult = DialogResult.OK
			Else
				MessageBox.Show("ライセンスキーが違います", _
								"登録", _
								MessageBoxButtons.OK, _
								MessageBoxIcon.Exclamation)
				txtLicenseKey.Focus()
			End If
		Catch ex As Exception
			MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." + vbCrLf + _
				   "発生場所:dlgReReeg.btnRegist_Click" + vbCrLf + _
				   "エラー内容:" + ex.Message, _
				   "エラー情報", _
				   MessageBoxButtons.OK, _
				   MessageBoxIcon.Stop)
			txtLicenseKey.Focus()
		End Try
	End Sub

	Private Sub btnOntime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOntime.Click
		' The flag is reset before dlgOneTime is shown, so a True left from an earlier run cannot
		' close this dialog when the user cancels the one-time dialog.
		Module1.blnOneTime = False

		Try
			Dim dlgO As New dlgOneTime
			dlgO.ShowDialog(Me)
			dlgO.Dispose()
			If Module1.blnOneTime = True Then
				Me.Close()
			End If
		Catch ex As Exception
			MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." + vbCrLf + _
				   "発生場所:dlgReReg.btnOneTime_Click" + vbCrLf + _
				   "エラー内容:" + ex.Message, _
				   "エラー情報", _
				   MessageBoxButtons.OK, _
				   MessageBoxIcon.Stop)
		End Try
	End Sub

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
	End Sub
End Class
