''' <summary>
''' Asks where on the first sheet printing starts: positions 1 to intSDivision × intLDivision.
''' </summary>
Public Class dlgSetLabelPos

    Private Sub dlgSetLabelPos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        For i = 1 To intSDivision * intLDivision
            cmbPrintStart.Items.Add(CStr(i))
        Next
        cmbPrintStart.SelectedIndex = 0
    End Sub
End Class
