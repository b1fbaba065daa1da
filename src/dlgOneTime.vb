''' <summary>
''' Shows a random 15-character phrase and enables OK only when the user types that phrase exactly
''' into the text box. Giving the text box focus empties the clipboard. Pressing OK sets the shared
''' flag Module1.blnOneTime to True, which dlgReReg reads after this dialog closes to decide whether
''' to close itself.
''' </summary>
Public Class dlgOneTime

	Public Sub New()
		MyBase.New()

		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()

		'InitializeComponent() 呼び出しの後で初期化を追加します。

	End Sub

	Private Sub dlgOneTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim SourceCharacter As String = "PLMazgESWQ38619ksyYrRwapmLdjUeAZGbnNB2478TVvtCxXcF" ' 文字集合
		Dim RndInt As Integer
		Dim TempString As String
		Dim i As Integer

		' The flag is cleared on every load, so only an OK press during this showing can leave it
		' True.
		Module1.blnOneTime = False

		btnOK.Enabled = False

		Randomize()
		TempString = ""
		Try
			For i = 0 To 14
				' Rnd returns a value in [0, 1), so this gives 1 to 50, the length of
				' SourceCharacter. For example, 0.999 gives 50, the last character, because Mid is
				' 1-based.
				RndInt = Int(50 * Rnd() + 1)
				TempString = TempString & Mid(SourceCharacter, RndInt, 1)
			Next i
			lblKeyWord.Text = TempString
		Catch ex As Exception
			MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." + vbCrLf + _
				   "発生場所:dlgOneTime_Load" + vbCrLf + _
				   "エラー内容:" + ex.Message, _
				   "エラー情報", _
				   MessageBoxButtons.OK, _
				   MessageBoxIcon.Stop)
		End Try

	End Sub

	Private Sub txtKeyWord_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKeyWord.TextChanged
		If lblKeyWord.Text = txtKeyWord.Text Then
			btnOK.Enabled = True
		Else
			btnOK.Enabled = False
		End If
	End Sub

	Private Sub txtKeyWord_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKeyWord.GotFocus
		Try
			Clipboard.SetDataObject(New DataObject)
		Catch ex As Exception
		End Try
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		Module1.blnOneTime = True
	End Sub

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.Close()
	End Sub
End Class
