''' <summary>
''' Checks that a font size was entered before the dialog closes with OK; if the size box is empty,
''' it shows an error, focuses the box and stays open.
''' </summary>
Public Class dlgSetFont

    Private Sub nudSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSize.ValueChanged

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Text is tested rather than Value, because a cleared NumericUpDown still keeps its last
        ' Value.
        If nudSize.Text = "" Then
            MessageBox.Show("フォントサイズを指定して下さい.", "フォントの指定", MessageBoxButtons.OK, MessageBoxIcon.Error)
            nudSize.Select()
            Exit Sub
        End If

        ' Setting DialogResult closes a modally shown dialog and returns OK to its caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub dlgSetFont_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
