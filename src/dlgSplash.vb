''' <summary>
''' Shown by frmMain_Load while the program starts; closes itself after two seconds.
''' </summary>
Public Class dlgSplash

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Me.Close()
    End Sub
End Class
