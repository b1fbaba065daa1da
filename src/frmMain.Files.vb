' Runs the main address-list window: startup, shutdown, the list view with its edit fields,
' reading and writing the address file, and saving settings in an INI file. Load calls
' GetInitialFile, which sets defaults and then replaces each one found in the INI file, before
' SetGridHeader builds columns from those values; FormClosing writes the same keys back through
' SetInitialFile. ReadFile fills ListView1 from a comma-separated file with seven quoted fields
' per line, and WriteFile writes that layout back; both clear blnChanged and disable the save menu
' item. Selecting a row runs SetTextBox, which copies the row into the edit fields and enables or
' disables the row commands.
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Text
Imports System.IO
Imports System.Security.Permissions

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Application.Exit closes every open form and ends the message loop, so the splash and any
    ''' other windows go away once the main form has closed.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' frmMain_Closing has already asked about unsaved changes, so the user is not asked twice.
        ' SetInitialFile and the size save below still run when the close is cancelled.
        SetInitialFile()
        ' Size is saved only in the normal state, because a maximized or minimized window's Width
        ' and Height would replace the restored size that the next Load applies.
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.form_Width = Me.Width
            My.Settings.form_Height = Me.Height
            My.Settings.Save()
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' The splash is owned by the main form, so it stays above it and closes with it. It is
            ' shown modelessly, so loading carries on while it is visible.
            Dim dlgSplash As New dlgSplash
            Me.AddOwnedForm(dlgSplash)
            dlgSplash.Show()

            ' These are the values FormClosing last saved, and they are saved only when the window
            ' was in the normal state.
            Me.Width = My.Settings.form_Width
            Me.Height = My.Settings.form_Height

            ' These are the same default honorifics that SetTextBox restores when no row is
            ' selected.
            cmbPerson.Text = "様"
            cmbOrganization.Text = "(なし)"

            ' Row commands stay disabled until a row is selected; SetTextBox turns them on.
            btnNew.Enabled = False
            MenuItemNew.Enabled = False
            MenuItemRemove.Enabled = False
            btnDelete.Enabled = False
            btnUp.Enabled = False
            btnDown.Enabled = False
            MenuItemListUp.Enabled = False
            MenuItemListDown.Enabled = False

            ' The INI, output and Zip paths below are built from strAppDataPath, and
            ' GetInitialFile reads strIniFile, so this order must be kept.
            MakeSpecialFolder()
            AppDataFilesCopy()
            ' Nothing has been loaded or edited yet, so there is nothing to save.
            blnChanged = False
            MenuItemSaveFile.Enabled = False

            strIniFile = strAppDataPath & "\HalMaker-ex.ini"
            strOutputFile = strAppDataPath & "\Output.html"
            strZipPath = strAppDataPath & "\Zip\"

            ' Must run before SetGridHeader and the list font line, which read strColWidth and
            ' intListFontSize as this call fills them.
            GetInitialFile()
            GetZipIni()

            ' Dir returns "" when no file matches, so the preview commands stay off until an
            ' output file exists.
            If Dir(strOutputFile) = "" Then
                btnShow.Enabled = False
                MenuItemShow.Enabled = False
            End If

            ListView1.Font = New Font("MS UI Gothic", intListFontSize, FontStyle.Regular)
            SetGridHeader()
            StatusBarPanel2.Text = "出力件数: " & "(なし)"
            StatusBarPanel3.Text = ""

        Catch ex As Exception
            ' Any failure skips the rest of Load; the form still opens with whatever steps already
            ' ran.
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbNewLine & _
                            "発生場所:frmMain.Load" & vbNewLine & _
                            "エラー内容:" & ex.Message, _
                            "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.MinimumSize = New System.Drawing.Size(757, 536)
        End Try


    End Sub

    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clear drops both the columns and any items. Column 0 ("No.") takes strColWidth(7), and
    ''' columns 1 to 7 take strColWidth(0) to (6). SetInitialFile writes them back with the same
    ''' offset: INI key "0" = 150 sizes the 宛名 column. A width that is not numeric makes CInt throw,
    ''' which is reported below.
    ''' </summary>
    Private Sub SetGridHeader()
        Try
            With ListView1
                .Clear()
                .View = View.Details
                .Columns.Add("No.", CInt(strColWidth(7)), HorizontalAlignment.Left)
                .Columns.Add("宛名", CInt(strColWidth(0)), HorizontalAlignment.Left)
                .Columns.Add("敬称", CInt(strColWidth(1)), HorizontalAlignment.Left)
                .Columns.Add("組織名", CInt(strColWidth(2)), HorizontalAlignment.Left)
                .Columns.Add("敬称", CInt(strColWidth(3)), HorizontalAlignment.Left)
                .Columns.Add("郵便番号", CInt(strColWidth(4)), HorizontalAlignment.Left)
                .Columns.Add("住所 1", CInt(strColWidth(5)), HorizontalAlignment.Left)
                .Columns.Add("住所 2", CInt(strColWidth(6)), HorizontalAlignment.Left)
            End With
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbNewLine & _
                            "発生場所:frmMain.SetGridHeader" & vbNewLine & _
                            "エラー内容:" & ex.Message, _
                            "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Count is used as a Boolean, so any nonzero selection count takes the first branch.
    ''' </summary>
    Private Sub SetTextBox()
        Try
            If ListView1.SelectedItems.Count Then
                With ListView1
                    ' Subitem 0 is the No. column, so the seven address fields are subitems 1 to
                    ' 7, in the order ReadFile adds them. intRowPosition keeps the selected index
                    ' for the class's other methods.
                    intRowPosition = .SelectedItems(0).Index
                    txtPerson.Text = .SelectedItems(0).SubItems(1).Text
                    cmbPerson.Text = .SelectedItems(0).SubItems(2).Text
                    txtOrganization.Text = .SelectedItems(0).SubItems(3).Text
                    cmbOrganization.Text = .SelectedItems(0).SubItems(4).Text
                    txtZipNum.Text = .SelectedItems(0).SubItems(5).Text
                    txtAddress1.Text = .SelectedItems(0).SubItems(6).Text
                    txtAddress2.Text = .SelectedItems(0).SubItems(7).Text
                End With
                btnNew.Enabled = True
                btnDelete.Enabled = True
                MenuItemNew.Enabled = True
                MenuItemRemove.Enabled = True
                ' Moving a row only means something when there are at least two rows.
                If ListView1.Items.Count > 1 Then
                    btnUp.Enabled = True
                    btnDown.Enabled = True
                    MenuItemListUp.Enabled = True
                    MenuItemListDown.Enabled = True
                Else
                    btnUp.Enabled = False
                    btnDown.Enabled = False
                    MenuItemListUp.Enabled = False
                    MenuItemListDown.Enabled = False
                End If
            Else
                ' With no selection the fields are cleared, the Load defaults come back, and focus
                ' goes to the zip field so a new entry can be typed.
                txtPerson.Text = ""
                cmbPerson.Text = ""
                txtOrganization.Text = ""
                cmbOrganization.Text = ""
                txtZipNum.Text = ""
                txtAddress1.Text = ""
                txtAddress2.Text = ""
                cmbOrganization.Text = "(なし)"
                cmbPerson.Text = "様"

                btnDelete.Enabled = False
                btnNew.Enabled = False
                MenuItemNew.Enabled = False
                MenuItemRemove.Enabled = False
                btnUp.Enabled = False
                btnDown.Enabled = False
                MenuItemListUp.Enabled = False
                MenuItemListDown.Enabled = False

                txtZipNum.Select()
            End If
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbNewLine & _
                            "発生場所:frmMain.SetTextBox" & vbNewLine & _
                            "エラー内容:" & ex.Message, _
                            "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Only typed characters are checked. '7' and '-' pass; 'a' lies outside the '0'..'9' range, so
    ''' Handled drops it. Other control characters are dropped too.
    ''' </summary>
    Private Sub txtZipNum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtZipNum.KeyPress
        'Backspace、ハイフン、数字以外の時は、イベントをキャンセルする
        If e.KeyChar <> ChrW(Keys.Back) And _
            e.KeyChar <> "-"c And _
            (e.KeyChar < "0"c Or _
            e.KeyChar > "9"c) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Each button only forwards to a method that does the work, so that method holds the
    ''' behaviour.
    ''' </summary>
    Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click
        WriteData()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        SetNewData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        RemoveData()
    End Sub

    ''' <summary>
    ''' Commas and double quotes are blocked because ReadFile splits on every comma and strips every
    ''' double quote. A field holding either character would not read back the same.
    ''' </summary>
    Private Sub txtAddress1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress1.KeyPress
        'カンマとアポストロフィーは入力させない
        If e.KeyChar = ","c Or e.KeyChar = "'"c Or e.KeyChar = """" Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The filter is the same as for the other address field, for the same reason.
    ''' </summary>
    Private Sub txtAddress2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress2.KeyPress
        'カンマとアポストロフィーは入力させない
        If e.KeyChar = ","c Or e.KeyChar = "'"c Or e.KeyChar = """" Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The filter is the same as for the address fields.
    ''' </summary>
    Private Sub txtOrganization_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOrganization.KeyPress
        'カンマとアポストロフィーは入力させない
        If e.KeyChar = ","c Or e.KeyChar = "'"c Or e.KeyChar = """" Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The filter is the same as for the address fields.
    ''' </summary>
    Private Sub txtPerson_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPerson.KeyPress
        'カンマとアポストロフィーは入力させない
        If e.KeyChar = ","c Or e.KeyChar = "'"c Or e.KeyChar = """" Then e.Handled = True
    End Sub
    ''' <summary>
    ''' The reader is opened before the Try, so a file that cannot be opened throws to the caller
    ''' and not to the handler here. Encoding.Default is the system's ANSI code page and must match
    ''' WriteFile.
    ''' </summary>
    Private Sub ReadFile()
        Dim r As New StreamReader(strCsvFileName, System.Text.Encoding.Default)
        Dim lngRow As Integer
        Dim lbuf As String
        Dim strFields() As String
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Try
            lngRow = 0

            With ListView1
                ' BeginUpdate stops the list from repainting for each added item until EndUpdate.
                .BeginUpdate()

                .Items.Clear()

                ' Peek returns -1 at end of file, so every line is read, including a last line
                ' with no line break.
                Do While r.Peek <> -1
                    lbuf = r.ReadLine
                    ' Appending six commas means Split always returns at least seven fields. The
                    ' line "A" becomes "A,,,,,,", giving "A" and six empty fields. Fields after
                    ' the seventh are ignored.
                    lbuf = lbuf & ",,,,,,"
                    strFields = Split(lbuf, ",")

                    'strFields: (0)宛名, (1)敬称:個人, (2)組織
                    '              (3)敬称:組織, (4)郵便番号, (5)住所1, (6)住所2

                    .Items.Add("", lngRow)
                    ' Replace removes every double quote in the field, not only the surrounding
                    ' pair that WriteFile adds.
                    .Items(lngRow).SubItems.Add(Replace(strFields(0), """", ""))
                    .Items(lngRow).SubItems.Add(Replace(strFields(1), """", ""))
                    .Items(lngRow).SubItems.Add(Replace(strFields(2), """", ""))
                    .Items(lngRow).SubItems.Add(Replace(strFields(3), """", ""))
                    .Items(lngRow).SubItems.Add(Replace(strFields(4), """", ""))
                    .Items(lngRow).SubItems.Add(Replace(strFields(5), """", ""))
                    .Items(lngRow).SubItems.Add(Replace(strFields(6), """", ""))
                    lngRow = lngRow + 1

                Loop
                .EndUpdate()
            End With

            SetRowNumbers()

            ' Dir returns just the file name, so the title shows the name without its folder.
            If strCsvFileName <> "" Then
                Me.Text = "はいぱー宛名ラベル作成 EX [" & Dir(strCsvFileName) & "]"

                StatusBarPanel2.Text = "出力件数: " & ListView1.Items.Count
                StatusBarPanel3.Text = strCsvFileName
            End If
            ' The list now matches the file on disk, so there is nothing unsaved.
            blnChanged = False
            MenuItemSaveFile.Enabled = False
            r.Close()

            Cursor.Current = System.Windows.Forms.Cursors.AppStarting
            ' Selecting the first row raises SelectedIndexChanged, which loads that row into the
            ' edit fields through SetTextBox.
            If ListView1.Items.Count Then
                ListView1.Items(0).Selected = True
            End If

        Catch ex As Exception
            Cursor.Current = System.Windows.Forms.Cursors.AppStarting
            ' Any read or split error closes the main form, and FormClosed then ends the
            ' application.
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbNewLine & _
                            "読み込んだファイルが「はいぱー宛名ラベル作成 EX」の住所録の形式を満たしているかどうか確認してください." & vbNewLine & vbNewLine & _
                            "発生場所:frmMain.ReadFile" & vbNewLine & _
                            "エラー内容:" & ex.Message, _
                            "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the keys that GetInitialFile reads. Names must match exactly, including LlabelWidth
    ''' as spelled. The return values of WritePrivateProfileString are not checked.
    ''' </summary>
    Private Sub SetInitialFile()

        Dim lngRet As Integer
        Dim i As Integer

        Try
            'レイアウト情報
            With ListView1
                ' The column width offset is the mirror of SetGridHeader: key i holds column i+1,
                ' and key "7" holds column 0 (No.). With 250 as column 1's width, ColWidth key "0"
                ' becomes "250".
                For i = 0 To 6
                    lngRet = WritePrivateProfileString("ColWidth", CType(i, String), CType(.Columns(i + 1).Width, String), strIniFile)
                Next
                lngRet = WritePrivateProfileString("ColWidth", "7", CType(.Columns(0).Width, String), strIniFile)
            End With
            'デザイン
            lngRet = WritePrivateProfileString("Design", "FontFamily", strFontFamily, strIniFile)
            ' Five entries are kept for each of size, style and alignment, suffixed 0 to 4.
            For i = 0 To 4
                lngRet = WritePrivateProfileString("Design", "FontSize" & i, strFontSize(i), strIniFile)
                lngRet = WritePrivateProfileString("Design", "FontStyle" & i, strFontStyle(i), strIniFile)
                lngRet = WritePrivateProfileString("Design", "FontAlign" & i, strFontAlign(i), strIniFile)
            Next
            lngRet = WritePrivateProfileString("Design", "SDiv", CType(intSDivision, String), strIniFile)
            lngRet = WritePrivateProfileString("Design", "LDiv", CType(intLDivision, String), strIniFile)
            lngRet = WritePrivateProfileString("Design", "LabelHeight", strLabelHeight, strIniFile)
            lngRet = WritePrivateProfileString("Design", "LlabelWidth", strLabelWidth, strIniFile)
            lngRet = WritePrivateProfileString("Design", "LMTop", strLabelMarginTop, strIniFile)
            lngRet = WritePrivateProfileString("Design", "LMLeft", strLabelMarginLeft, strIniFile)
            lngRet = WritePrivateProfileString("Design", "OPA", CType(bytOutputAdd2, String), strIniFile)
            lngRet = WritePrivateProfileString("Design", "OPO", CType(bytOutputOrg, String), strIniFile)
            lngRet = WritePrivateProfileString("Design", "TDP", CType(bytTDPadding, String), strIniFile)
            lngRet = WritePrivateProfileString("Design", "LineInterval", strTDPadding, strIniFile)
            lngRet = WritePrivateProfileString("List", "FSize", CType(intListFontSize, String), strIniFile)
            lngRet = WritePrivateProfileString("BR", "Used", CType(bytUsedBrowser, String), strIniFile)
            lngRet = WritePrivateProfileString("BR", "Path", strBrowserPath, strIniFile)

        Catch ex As Exception
            ' Errors with Err.Number 5 are cleared without a message; every other error is shown
            ' with its number and then cleared.
            If Err.Number = 5 Then
                Err.Clear()
            Else
                MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbNewLine & _
                                "発生場所:frmMain.SetInitialFile" & vbNewLine & _
                                "エラー№:" & Err.Number & vbNewLine & _
                                "エラー内容:" & ex.Message, _
                                "エラー情報:", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Err.Clear()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Sets every default first, then replaces each value that is present in the INI file.
    ''' GetPrivateProfileString returns the "" default for a missing key, so the default is kept. A
    ''' non-numeric or out-of-range value, such as OPA=300 for a Byte, makes CType throw. The keys
    ''' after it are then never read and keep their defaults.
    ''' </summary>
    Private Sub GetInitialFile()

        Dim i As Integer
        Dim strBuffer As New StringBuilder
        Dim lngRet As Integer

        ' The capacity is passed as the buffer size, so the call cuts off any value longer than
        ' that.
        strBuffer.Capacity = 1024

        Try
            strColWidth(0) = "150"
            strColWidth(1) = "50"
            strColWidth(2) = "150"
            strColWidth(3) = "50"
            strColWidth(4) = "100"
            strColWidth(5) = "200"
            strColWidth(6) = "200"
            strColWidth(7) = "60"
            For i = 0 To 4
                strFontSize(i) = "4.0"
            Next
            For i = 0 To 4
                strFontStyle(i) = "通常"
            Next
            For i = 0 To 4
                strFontAlign(i) = "左揃え"
            Next
            intSDivision = 2
            intLDivision = 6
            strLabelHeight = "42.0"
            strLabelWidth = "86.0"
            strLabelMarginTop = "5.0"
            strLabelMarginLeft = "5.0"
            bytOutputAdd2 = 1
            bytOutputOrg = 1
            intListFontSize = 9
            bytTDPadding = 1
            strTDPadding = "2.0"

            'レイアウト情報
            For i = 0 To 6
                lngRet = GetPrivateProfileString("ColWidth", CType(i, String), "", strBuffer, strBuffer.Capacity, strIniFile)
                If strBuffer.ToString <> "" Then
                    strColWidth(i) = strBuffer.ToString
                End If
            Next

            lngRet = GetPrivateProfileString("ColWidth", "7", "", strBuffer, strBuffer.Capacity, strIniFile)
            If strBuffer.ToString <> "" Then
                strColWidth(7) = strBuffer.ToString
            End If

            'デザイン
            lngRet = GetPrivateProfileString("Design", "FontFamily", "ＭＳ Ｐ明朝", strBuffer, strBuffer.Capacity, strIniFile)
            strFontFamily = strBuffer.ToString

            For i = 0 To 4
                lngRet = GetPrivateProfileString("Design", "FontSize" & i, "", strBuffer, strBuffer.Capacity, strIniFile)
                If strBuffer.ToString <> "" Then
                    strFontSize(i) = strBuffer.ToString
                End If
                lngRet = GetPrivateProfileString("Design", "FontStyle" & i, "", strBuffer, strBuffer.Capacity, strIniFile)
                If strBuffer.ToString <> "" Then
                    strFontStyle(i) = strBuffer.ToString
                End If
                lngRet = GetPrivateProfileString("Design", "FontAlign" & i, "", strBuffer, strBuffer.Capacity, strIniFile)
                If strBuffer.ToString <> "" Then
                    strFontAlign(i) = strBuffer.ToString
                End If
            Next

            lngRet = GetPrivateProfileString("Design", "SDiv", "", strBuffer, strBuffer.Capacity, strIniFile)
            If strBuffer.ToString <> "" Then
                intSDivision = CType(strBuffer.ToString, Integer)
            End If
            lngRet = GetPrivateProfileString("Design", "LDiv", "", strBuffer, strBuffer.Capacity, strIniFile)
            If strBuffer.ToString <> "" Then
                intLDivision = CType(strBuffer.ToString, Integer)
            End If
            lngRet = GetPrivateProfileString("Design", "LabelHeight", "", strBuffer, strBuffer.Capacity, strIniFile)
            If strBuffer.ToString <> "" Then
                strLabelHeight = strBuffer.ToString
            End If
            lngRet = GetPrivateProfileString("Design", "LlabelWidth", "", strBuffer, strBuffer.Capacity, strIniFile)
            If strBuffer.ToString <> "" Then
                strLabelWidth = strBuffer.ToString
            End If
            lngRet = GetPrivateProfileString("Design", "LMTop", "", strBuffer, strBuffer.Capacity, strIniFile)
            If strBuffer.ToString <> "" Then
                strLabelMarginTop = strBuffer.ToString
            End If
            lngRet = GetPrivateProfileString("Design", "LMLeft", "", strBuffer, strBuffer.Capacity, strIniFile)
            If strBuffer.ToString <> "" Then
                strLabelMarginLeft = strBuffer.ToString
            End If
            lngRet = GetPrivateProfileString("Design", "OPA", "", strBuffer, strBuffer.Capacity, strIniFile)
            If strBuffer.ToString <> "" Then
                bytOutputAdd2 = CType(strBuffer.ToString, Byte)
            End If
            lngRet = GetPrivateProfileString("Design", "OPO", "", strBuffer, strBuffer.Capacity, strIniFile)
            If strBuffer.ToString <> "" Then
                bytOutputOrg = CType(strBuffer.ToString, Byte)
            End If
            lngRet = GetPrivateProfileString("List", "FSize", "", strBuffer, strBuffer.Capacity, strIniFile)
            If strBuffer.ToString <> "" Then
                intListFontSize = CType(strBuffer.ToString, Integer)
            End If
            lngRet = GetPrivateProfileString("Design", "TDP", "", strBuffer, strBuffer.Capacity, strIniFile)
            If strBuffer.ToString <> "" Then
                bytTDPadding = CType(strBuffer.ToString, Byte)
            End If
            lngRet = GetPrivateProfileString("Design", "LineInterval", "", strBuffer, strBuffer.Capacity, strIniFile)
            If strBuffer.ToString <> "" Then
                strTDPadding = strBuffer.ToString
            End If
            ' A missing BR Used value gives 0, and a missing Path also forces 0, so browser use is
            ' never on without a path.
            lngRet = GetPrivateProfileString("BR", "Used", "", strBuffer, strBuffer.Capacity, strIniFile)
            If strBuffer.ToString <> "" Then
                bytUsedBrowser = CType(strBuffer.ToString, Byte)
            Else
                bytUsedBrowser = 0
            End If

            lngRet = GetPrivateProfileString("BR", "Path", "", strBuffer, strBuffer.Capacity, strIniFile)
            If strBuffer.ToString <> "" Then
                strBrowserPath = strBuffer.ToString
            Else
                strBrowserPath = ""
                bytUsedBrowser = 0
            End If

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbNewLine & _
                            "発生場所:frmMain.GetInitialFile" & vbNewLine & _
                            "エラー内容:" & ex.Message, _
                            "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            strBuffer = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' End stops the whole program as soon as this event runs.
    ''' </summary>
    Private Sub frmMain_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        End
    End Sub

    ''' <summary>
    ''' s is the target path. The title and status bar below show strCsvFileName, not s, so they
    ''' match the written file only when the two are equal.
    ''' </summary>
    Private Sub WriteFile(ByVal s As String)
        ' An empty list is never written, so an existing file is not emptied.
        If ListView1.Items.Count = 0 Then
            MessageBox.Show("保存するデータがありません.", "はいぱー宛名ラベル作成 EX", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim i As Integer
        Dim strDownPerson, strDownPersonO, strDownOrganization As String
        Dim strDownOrganizationO, strDownZip, strDownAddress1 As String
        Dim strDownAddress2 As String

        Dim w As StreamWriter = Nothing
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Try
            ' False truncates any existing file at s. Encoding.Default must stay the same as in
            ' ReadFile, or non-ASCII text will not read back correctly. Opened inside Try, so a
            ' file that cannot be written is reported below and the list stays unsaved.
            w = New StreamWriter(s, False, System.Text.Encoding.Default)
            'フィールドの順番は(宛名,敬称:個人,組織,敬称:組織,〒,住所1,住所2)
            With ListView1
                ' Each row becomes seven quoted fields in the order ReadFile expects. A row with
                ' 宛名 A, 様, empty organization, (なし), 123-4567, X and empty address 2 is written as
                ' "A","様","","(なし)","123-4567","X","".
                For i = 0 To .Items.Count - 1

                    ' Each field is wrapped in double quotes, and the input handlers keep commas and
                    ' quotes out of the fields.
                    strDownPerson = ControlChars.Quote & .Items(i).SubItems(1).Text & ControlChars.Quote
                    strDownPersonO = ControlChars.Quote & .Items(i).SubItems(2).Text & ControlChars.Quote
                    strDownOrganization = ControlChars.Quote & .Items(i).SubItems(3).Text & ControlChars.Quote
                    strDownOrganizationO = ControlChars.Quote & .Items(i).SubItems(4).Text & ControlChars.Quote
                    strDownZip = ControlChars.Quote & .Items(i).SubItems(5).Text & ControlChars.Quote
                    strDownAddress1 = ControlChars.Quote & .Items(i).SubItems(6).Text & ControlChars.Quote
                    strDownAddress2 = ControlChars.Quote & .Items(i).SubItems(7).Text & ControlChars.Quote

                    w.WriteLine(strDownPerson & "," & _
                                strDownPersonO & "," & _
                                strDownOrganization & "," & _
                                strDownOrganizationO & "," & _
                                strDownZip & "," & _
                                strDownAddress1 & "," & _
                                strDownAddress2)

                Next
            End With

            ' The status bar file count is not updated here; ReadFile sets it when a file is
            ' loaded.
            If strCsvFileName <> "" Then
                Me.Text = "はいぱー宛名ラベル作成 EX [" & Dir(strCsvFileName) & "]"

                StatusBarPanel3.Text = strCsvFileName
            End If
            blnChanged = False
            MenuItemSaveFile.Enabled = False
            ' Refreshes the edit fields and row buttons from the current selection after the save.
            SetTextBox()

        Catch ex As Exception
            Cursor.Current = System.Windows.Forms.Cursors.AppStarting
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbNewLine & _
                            "発生場所:frmMain.WriteFile" & vbNewLine & _
                            "エラー内容:" & ex.Message, _
                            "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Close flushes and releases the file even when an error stops the loop part way
            ' through, so the lines already written reach the disk.
            If w IsNot Nothing Then w.Close()
            Cursor.Current = System.Windows.Forms.Cursors.AppStarting
        End Try
    End Sub

    ''' <summary>
    ''' The event fires on deselection as well as selection. Moving the selection first runs
    ''' SetTextBox with no rows selected, which clears the fields, and then runs it again for the
    ''' new row. Focus returns to the list so the arrow keys keep moving through rows.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        SetTextBox()
        ListView1.Focus()
    End Sub
End Class
