''' <summary>
''' Shows a thank-you message when loaded and offers a button that opens dlgReg modally, with this
''' form as its owner. If that dialog ends with OK, this form's DialogResult is set to OK, so a
''' caller can tell that registration finished. Any exception in that handler is reported in a
''' message box naming the handler. The cancel handler is empty.
''' </summary>
Public Class dlgInfo
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#End Region

    Private Sub dlgInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Label1.Text = "「はいぱー宛名ラベル作成 EX」をダウンロードいただきありがとうございました."

    End Sub


    Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click
        Try
            Dim dlg As New dlgReg
            dlg.ShowDialog(Me)
            If dlg.DialogResult = Windows.Forms.DialogResult.OK Then Me.DialogResult = Windows.Forms.DialogResult.OK
            dlg.Dispose()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." + vbCrLf + _
                                "発生場所:dlgInfo.btnRegist_Click" + vbCrLf + _
                                "エラー内容:" + ex.Message, "エラー情報", _
                                System.Windows.Forms.MessageBoxButtons.OK, _
                                System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

    End Sub
End Class
