''' <summary>
''' The print browser: frmMain.ShowOrgBrowser points WebBrowser1 at Output.html and shows the path
''' in the status bar. Printing is the web browser's own (its keys and context menu).
''' </summary>
Public Class frmOrgBrowser

End Class
