''' <summary>
''' Asks for a license key and accepts it when, with spaces and line breaks removed, it equals a
''' fixed string. A match sets DialogResult to OK, so the modal caller sees success. A wrong key
''' shows a warning and returns focus to the text box, and the dialog stays open.
''' </summary>
Public Class dlgReg

	Public Sub New()
		MyBase.New()

		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()

		'InitializeComponent() 呼び出しの後で初期化を追加します。

	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		Try
			Dim TempString As String
			Dim ReplaceString As String

			TempString = txtLicenseKey.Text
			ReplaceString = " "
			TempString = Replace(TempString, ReplaceString, "")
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
			' Exceptions from normalizing or comparing the key are shown in a message box instead
			' of propagating, and the dialog stays open.
			MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." + vbCrLf + _
				   "発生場所:dlgReg.btnOK_Click" + vbCrLf + _
				   "エラー内容:" + ex.Message, _
				   "エラー情報", _
				   MessageBoxButtons.OK, _
				   MessageBoxIcon.Stop)
			txtLicenseKey.Focus()
		End Try

	End Sub

	Private Sub dlgReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' OK starts disabled; txtLicenseKey_TextChanged enables it once any text is entered.
		btnOK.Enabled = False
	End Sub

	Private Sub txtLicenseKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLicenseKey.TextChanged
		If txtLicenseKey.Text.Length <> 0 Then
			btnOK.Enabled = True
		Else
			btnOK.Enabled = False
		End If
	End Sub
End Class
