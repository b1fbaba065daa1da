'//----------------------------------------------------------------------'//
'　Rendalor Makerの「frmMain.vb」.
'//----------------------------------------------------------------------'//
Imports Microsoft.VisualBasic.FileIO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナーで生成されたコード "

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Releases the designer's component container only when disposing is True, that is, on an
    ''' explicit Dispose call rather than finalization; components stays Nothing when the designer
    ''' added no container-hosted components, hence the check, and the base Form cleanup runs in
    ''' both cases.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call must come last so the form's own handle and child controls are torn down
        ' after the container's components are released.
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' Each WithEvents field lets procedures in the class attach to its control's events through
    ''' Handles clauses; the fields are Nothing until InitializeComponent creates and assigns the
    ''' controls.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtZipNum As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPerson As System.Windows.Forms.TextBox
    Friend WithEvents cmbPerson As System.Windows.Forms.ComboBox
    Friend WithEvents btnZipCode As System.Windows.Forms.Button
    Friend WithEvents txtOrganization As System.Windows.Forms.TextBox
    Friend WithEvents cmbOrganization As System.Windows.Forms.ComboBox
    Friend WithEvents btnDesign As System.Windows.Forms.Button
    Friend WithEvents btnQuit As System.Windows.Forms.Button
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents btnMake As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnRegist As System.Windows.Forms.Button
    ''' <summary>
    ''' The open and save dialogs are fields on the form, so one instance of each serves every file
    ''' operation.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    ''' <summary>
    ''' StatusBar is the older Windows Forms status control; text is shown through its
    ''' StatusBarPanel children rather than on the bar itself.
    ''' </summary>
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuItemFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemNewFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemOpenFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSaveFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemQuit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemWrite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemListUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemListDown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemZip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemFind As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This menu item field keeps its designer-generated Japanese name, and any Handles clause that
    ''' refers to it must use that exact name.
    ''' </summary>
    Friend WithEvents 設定SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemDesign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemListFontSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemAction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMake As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemShowHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemReadMe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemRegist As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The context menu's items are separate fields, so their events can be handled apart from the
    ''' main menu's entries.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CMenuCheckAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuCheckOff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuRemoveItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuWebSite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuZipData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSelectBrowser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Private intRowPosition As Integer
    Private strCsvFileName As String
    Private strIniFile As String
    ''' <summary>
    ''' A Visual Basic array bound of 7 gives eight elements, indices 0 through 7, each Nothing
    ''' until assigned.
    ''' </summary>
    Private strColWidth(7) As String
    ''' <summary>
    ''' Boolean fields start as False and Integer fields start as 0 when the form is constructed.
    ''' </summary>
    Private blnChanged As Boolean
    Private intDummyLabel As Integer
    Private strOutputFile As String
    Private intCount As Integer
    ''' <summary>
    ''' These arrays are declared without bounds, so each stays Nothing until a ReDim sizes it;
    ''' indexing one or reading its Length before then throws a NullReferenceException.
    ''' </summary>
    Private sZipNum() As String
    Private sAdd1() As String
    Private sAdd2() As String
    Private sPsn() As String
    Private sOrg() As String
    ''' <summary>
    ''' Starts at 0 like the other Integer fields, so a first read sees index 0 unless something
    ''' assigns it beforehand.
    ''' </summary>
    Private intFindIndex As Integer
    Private blnCancelAll As Boolean
#End Region

    ''' <summary>
    ''' The constructor builds the controls first and runs the remaining setup afterward, so that
    ''' setup can rely on the control fields already existing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化処理などを追加します。
        Application.EnableVisualStyles()
        ' DoEvents processes any window messages queued while the controls were being built before
        ' the constructor continues.
        Application.DoEvents()
        ' Runs after InitializeComponent, so any control field it touches is already created;
        ' calling it before that point would find those fields still Nothing.
        GetWinIni()

    End Sub

End Class
