''' <summary>
''' The program's name, its version and the date of the postal-code data (strZipDate).
''' </summary>
Public Class dlgVersion

    Private Sub dlgVersion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "バージョン " & Application.ProductVersion
        lblZipDate.Text = "郵便番号データ: " & strZipDate
    End Sub
End Class
