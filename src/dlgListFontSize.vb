' Dialog form whose load handler does nothing, so its constructor's InitializeComponent call does
' all the setup.
Imports System.Windows.Forms

Public Class dlgListFontSize
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#End Region

    Private Sub dlgListFontSize_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
