''' <summary>
''' Lets the user edit the address-label layout and font design. On load it fills the font list and
''' copies the design values held outside this form into the controls; OK copies them back through
''' SetValues, and Cancel closes without copying. A design can also be opened from or saved to a
''' .dfl file in a Design INI section through GetPrivateProfileString and WritePrivateProfileString,
''' with strDesignFile naming the open file and blnDChanged (mirrored by the Save menu item)
''' tracking unsaved edits. Change handlers mark the design dirty only while a file is open, and
''' CheckDChanged offers to save such edits before OK and before another file is opened. Selecting
''' the third tab snapshots the controls into the strPr fields, writes a one-label HTML page with
''' matching CSS to Prev.html and shows it in WebBrowser1.
''' </summary>
Public Class frmDesign
    ''' <summary>
    ''' Set by the change handlers only while strDesignFile is non-empty, and cleared after a
    ''' successful ReadDFile or WriteDFile; CheckDChanged prompts only when it is True, and every
    ''' place that changes it also sets MenuItemDSave.Enabled to the same value.
    ''' </summary>
    Dim blnDChanged As Boolean          'デザインに変更があればTrue
    ''' <summary>
    ''' Full path of the open design file. While it is Nothing or empty, VB's &lt;&gt; "" comparison
    ''' treats it as empty, so no edit marks the design dirty and no save prompt appears.
    ''' </summary>
    Dim strDesignFile As String         'デザインファイル名
    ''' <summary>
    ''' Fixed to Prev.html under strAppDataPath in Load; MakePrevHtml overwrites it on every visit
    ''' to the preview tab and ShowPrev navigates to it.
    ''' </summary>
    Dim strPrevFile As String           'プレビューファイル名
    'プレビュー保持用変数
    Dim strPrFontFamily As String
    ''' <summary>
    ''' The preview snapshot is filled by SetPrevValue and read only by MakePrevHtml, so building a
    ''' preview never touches the shared design values. Each array has upper bound 4, giving
    ''' elements 0 to 4 for the five table cells area0 to area4.
    ''' </summary>
    Dim strPrFontSize(4) As String
    Dim strPrFontStyle(4) As String
    Dim strPrFontAlign(4) As String
    Dim strPrLabelHeight As String
    Dim strPrLabelWidth As String
    Dim strPrLabelMarginTop As String
    Dim strPrLabelMarginLeft As String
    Dim bytPrOutputAdd2 As Byte
    Dim bytPrOutputOrg As Byte
    ''' <summary>
    ''' A value of 1 adds a bottom padding of strPrTDPadding millimetres to every area cell; any
    ''' other value adds none.
    ''' </summary>
    Dim bytPrTDPadding As Byte
    Dim strPrTDPadding As String


    '-----------------------------------------
    Private Sub frmDesign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim f As FontFamily
        '(1)フォント名を追加
        Try
            ' An exception here stops the loop and shows a message, but loading continues with
            ' whatever names were already added.
            For Each f In FontFamily.Families
                cmbFontFamily.Items.Add(f.Name)         '全てのフォント名
            Next
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.GetFont" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' The flag is cleared before GetValues fills the controls. Any change handlers fired by
        ' that filling leave the design clean anyway, because strDesignFile has not been set yet.
        blnDChanged = False
        MenuItemDSave.Enabled = False

        ' This path must be set before the preview tab can be shown, since MakePrevHtml writes
        ' this file and ShowPrev reads it.
        strPrevFile = strAppDataPath & "\Prev.html"

        GetValues()                             '値の取り出し

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing here skips SetValues, so the shared design values keep what they held when the
        ' form opened, and any unsaved design-file edits are dropped without a prompt.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reverse of SetValues: copies the shared design values into the controls, with index n of
    ''' each array going to the controls numbered n.
    ''' </summary>
    Private Sub GetValues()
        Try

            cmbFontFamily.Text = strFontFamily
            lblSize0.Text = strFontSize(0)
            lblSize1.Text = strFontSize(1)
            lblSize2.Text = strFontSize(2)
            lblSize3.Text = strFontSize(3)
            lblSize4.Text = strFontSize(4)
            lblStyle0.Text = strFontStyle(0)
            lblStyle1.Text = strFontStyle(1)
            lblStyle2.Text = strFontStyle(2)
            lblStyle3.Text = strFontStyle(3)
            lblStyle4.Text = strFontStyle(4)
            lblAlign0.Text = strFontAlign(0)
            lblAlign1.Text = strFontAlign(1)
            lblAlign2.Text = strFontAlign(2)
            lblAlign3.Text = strFontAlign(3)
            lblAlign4.Text = strFontAlign(4)
            ' The integer is converted implicitly to the combo box text.
            cmbSDiv.Text = intSDivision
            cmbLDiv.Text = intLDivision
            ' The string is converted to Decimal on assignment. A value outside the control's
            ' Minimum to Maximum range raises an exception that the catch below reports, and every
            ' control after that point keeps its designer value.
            nudLabelHeight.Value = strLabelHeight
            nudLabelWidth.Value = strLabelWidth
            nudLabelMarginTop.Value = strLabelMarginTop
            nudLabelMarginLeft.Value = strLabelMarginLeft
            ' The shared flags use 1 for on, and any other value shows the box unchecked;
            ' SetValues writes them back only as 1 or 0.
            If bytOutputAdd2 = 1 Then
                CheckBoxAdd2.Checked = True
            Else
                CheckBoxAdd2.Checked = False
            End If
            If bytOutputOrg = 1 Then
                CheckBoxOrg.Checked = True
            Else
                CheckBoxOrg.Checked = False
            End If

            If bytTDPadding = 1 Then
                CheckBoxTDPadding.Checked = True
            Else
                CheckBoxTDPadding.Checked = False
            End If
            ' The same amount is stored in the design file under the LineInterval key.
            UpDownTDPadding.Value = strTDPadding


        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.GetValues" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the controls back into the shared design globals. The divisions are converted first,
    ''' so that CInt on an empty cmbSDiv.Text fails before any field has changed.
    ''' </summary>
    Private Sub SetValues()
        Try

            intSDivision = CInt(cmbSDiv.Text)
            intLDivision = CInt(cmbLDiv.Text)
            strFontFamily = cmbFontFamily.Text
            strFontSize(0) = lblSize0.Text
            strFontSize(1) = lblSize1.Text
            strFontSize(2) = lblSize2.Text
            strFontSize(3) = lblSize3.Text
            strFontSize(4) = lblSize4.Text
            strFontStyle(0) = lblStyle0.Text
            strFontStyle(1) = lblStyle1.Text
            strFontStyle(2) = lblStyle2.Text
            strFontStyle(3) = lblStyle3.Text
            strFontStyle(4) = lblStyle4.Text
            strFontAlign(0) = lblAlign0.Text
            strFontAlign(1) = lblAlign1.Text
            strFontAlign(2) = lblAlign2.Text
            strFontAlign(3) = lblAlign3.Text
            strFontAlign(4) = lblAlign4.Text
            ' The Decimal Value is stored in string form, which is the form GetValues converts
            ' back on the next open.
            strLabelHeight = nudLabelHeight.Value
            strLabelWidth = nudLabelWidth.Value
            strLabelMarginTop = nudLabelMarginTop.Value
            strLabelMarginLeft = nudLabelMarginLeft.Value
            ' Flags are written back strictly as 1 or 0, matching the test in GetValues.
            If CheckBoxAdd2.Checked Then
                bytOutputAdd2 = 1
            Else
                bytOutputAdd2 = 0
            End If
            If CheckBoxOrg.Checked Then
                bytOutputOrg = 1
            Else
                bytOutputOrg = 0
            End If

            If CheckBoxTDPadding.Checked Then
                bytTDPadding = 1
            Else
                bytTDPadding = 0
            End If
            ' This takes Value, while WriteDFile and SetPrevValue take the control's Text.
            strTDPadding = UpDownTDPadding.Value

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.SetValues" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click


        ' CheckDChanged returns Cancel only when its save attempt fails; SetValues is then
        ' skipped and the dialog stays open. With nothing to save it returns the default value,
        ' which is not Cancel.
        If CheckDChanged() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' SetValues runs only after the save prompt has passed, so a failed save keeps the dialog
        ' open with nothing copied to the shared values.
        SetValues()                             '値の設定
        Me.Close()

    End Sub

    ''' <summary>
    ''' Edits the size, style and alignment of area 0 (the first preview row) through a dlgSetFont
    ''' dialog. btnSet1 to btnSet4 repeat this for areas 1 to 4 and differ only in which three
    ''' labels they read and write.
    ''' </summary>
    Private Sub btnSet0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet0.Click
        ' A new dialog is created on every click and disposed in Finally, because a form shown
        ' with ShowDialog is not disposed when it closes.
        Dim dlgFont As New dlgSetFont
        ' If the size label is not a number, CDec raises; a size outside nudSize's range raises
        ' too. Either way this happens before the dialog is shown, and the catch leaves all three
        ' labels unchanged.
        Try
            '呼び出された画面のlblClick を作成
            dlgFont.nudSize.Value = CDec(lblSize0.Text)
            dlgFont.cmbStyle.Text = lblStyle0.Text
            dlgFont.cmbAlign.Text = lblAlign0.Text

            ' ShowDialog blocks until dlgFont closes, so its DialogResult and fields are read
            ' after the user has finished.
            dlgFont.ShowDialog(Me)

            'dlgSetFont がOKボタンであれば,lbl の値を変更
            If dlgFont.DialogResult = Windows.Forms.DialogResult.OK Then
                ' CStr turns the Decimal into the label text that CDec parses on the next click
                ' and that WriteDFile stores; for example, 5.5 becomes "5.5".
                lblSize0.Text = CStr(dlgFont.nudSize.Value)
                lblStyle0.Text = dlgFont.cmbStyle.Text
                lblAlign0.Text = dlgFont.cmbAlign.Text
                ' A font change counts as unsaved only while a design file is open. With no file
                ' open, the new values reach the shared design only through OK.
                If strDesignFile <> "" Then
                    blnDChanged = True
                    MenuItemDSave.Enabled = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.btnSet0_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dlgFont.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same as btnSet0_Click, for area 1, the first address line in the preview.
    ''' </summary>
    Private Sub btnSet1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet1.Click
        Dim dlgFont As New dlgSetFont
        Try
            '呼び出された画面のlblClick を作成
            dlgFont.nudSize.Value = CDec(lblSize1.Text)
            dlgFont.cmbStyle.Text = lblStyle1.Text
            dlgFont.cmbAlign.Text = lblAlign1.Text

            dlgFont.ShowDialog(Me)

            'dlgSetFont がOKボタンであれば,lbl の値を変更
            If dlgFont.DialogResult = Windows.Forms.DialogResult.OK Then
                lblSize1.Text = CStr(dlgFont.nudSize.Value)
                lblStyle1.Text = dlgFont.cmbStyle.Text
                lblAlign1.Text = dlgFont.cmbAlign.Text
                If strDesignFile <> "" Then
                    blnDChanged = True
                    MenuItemDSave.Enabled = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.btnSet1_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dlgFont.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same as btnSet0_Click, for area 2, the preview cell that holds the second address line when
    ''' CheckBoxAdd2 is checked.
    ''' </summary>
    Private Sub btnSet2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet2.Click
        Dim dlgFont As New dlgSetFont
        Try
            '呼び出された画面のlblClick を作成
            dlgFont.nudSize.Value = CDec(lblSize2.Text)
            dlgFont.cmbStyle.Text = lblStyle2.Text
            dlgFont.cmbAlign.Text = lblAlign2.Text

            dlgFont.ShowDialog(Me)

            'dlgSetFont がOKボタンであれば,lbl の値を変更
            If dlgFont.DialogResult = Windows.Forms.DialogResult.OK Then
                lblSize2.Text = CStr(dlgFont.nudSize.Value)
                lblStyle2.Text = dlgFont.cmbStyle.Text
                lblAlign2.Text = dlgFont.cmbAlign.Text
                If strDesignFile <> "" Then
                    blnDChanged = True
                    MenuItemDSave.Enabled = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.btnSet2_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dlgFont.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same as btnSet0_Click, for area 3, the preview cell that holds the organisation name when
    ''' CheckBoxOrg is checked.
    ''' </summary>
    Private Sub btnSet3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet3.Click
        Dim dlgFont As New dlgSetFont
        Try
            '呼び出された画面のlblClick を作成
            dlgFont.nudSize.Value = CDec(lblSize3.Text)
            dlgFont.cmbStyle.Text = lblStyle3.Text
            dlgFont.cmbAlign.Text = lblAlign3.Text

            dlgFont.ShowDialog(Me)

            'dlgSetFont がOKボタンであれば,lbl の値を変更
            If dlgFont.DialogResult = Windows.Forms.DialogResult.OK Then
                lblSize3.Text = CStr(dlgFont.nudSize.Value)
                lblStyle3.Text = dlgFont.cmbStyle.Text
                lblAlign3.Text = dlgFont.cmbAlign.Text
                If strDesignFile <> "" Then
                    blnDChanged = True
                    MenuItemDSave.Enabled = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.btnSet3_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dlgFont.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same as btnSet0_Click, for area 4, the addressee-name row of the preview.
    ''' </summary>
    Private Sub btnSet4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet4.Click
        Dim dlgFont As New dlgSetFont
        Try
            '呼び出された画面のlblClick を作成
            dlgFont.nudSize.Value = CDec(lblSize4.Text)
            dlgFont.cmbStyle.Text = lblStyle4.Text
            dlgFont.cmbAlign.Text = lblAlign4.Text

            dlgFont.ShowDialog(Me)

            'dlgSetFont がOKボタンであれば,lbl の値を変更
            If dlgFont.DialogResult = Windows.Forms.DialogResult.OK Then
                lblSize4.Text = CStr(dlgFont.nudSize.Value)
                lblStyle4.Text = dlgFont.cmbStyle.Text
                lblAlign4.Text = dlgFont.cmbAlign.Text
                If strDesignFile <> "" Then
                    blnDChanged = True
                    MenuItemDSave.Enabled = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.btnSet4_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dlgFont.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Each change handler from here on follows the same rule: it marks the design dirty and
    ''' enables Save, but only while a design file is open.
    ''' </summary>
    Private Sub cmbSDiv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSDiv.SelectedIndexChanged
        If strDesignFile <> "" Then
            blnDChanged = True
            MenuItemDSave.Enabled = True
        End If
    End Sub

    Private Sub cmbLDiv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLDiv.SelectedIndexChanged
        If strDesignFile <> "" Then
            blnDChanged = True
            MenuItemDSave.Enabled = True
        End If
    End Sub

    Private Sub CheckBoxAdd2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAdd2.CheckedChanged
        If strDesignFile <> "" Then
            blnDChanged = True
            MenuItemDSave.Enabled = True
        End If
    End Sub

    Private Sub CheckBoxOrg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxOrg.CheckedChanged
        If strDesignFile <> "" Then
            blnDChanged = True
            MenuItemDSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' ValueChanged also fires when ReadDFile or the reset menus assign Text in code. ReadDFile
    ''' clears the flag again once it has finished loading, so a freshly loaded file starts clean.
    ''' </summary>
    Private Sub nudLabelHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudLabelHeight.ValueChanged
        If strDesignFile <> "" Then
            blnDChanged = True
            MenuItemDSave.Enabled = True
        End If
    End Sub

    Private Sub nudLabelWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudLabelWidth.ValueChanged
        If strDesignFile <> "" Then
            blnDChanged = True
            MenuItemDSave.Enabled = True
        End If
    End Sub

    Private Sub nudLabelMarginTop_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudLabelMarginTop.ValueChanged
        If strDesignFile <> "" Then
            blnDChanged = True
            MenuItemDSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' CheckBoxTDPadding and UpDownTDPadding have no change handlers here.
    ''' </summary>
    Private Sub nudLabelMarginLeft_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudLabelMarginLeft.ValueChanged
        If strDesignFile <> "" Then
            blnDChanged = True
            MenuItemDSave.Enabled = True
        End If
    End Sub

    Private Sub cmbFontFamily_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFontFamily.SelectedIndexChanged
        If strDesignFile <> "" Then
            blnDChanged = True
            MenuItemDSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the current control values, not the shared design values, to the Design section of
    ''' INI file s. Every key must stay identical to the key ReadDFile reads, including the spelling
    ''' LlabelWidth; a renamed key would fall back to its default on the next read.
    ''' </summary>
    Private Sub WriteDFile(ByVal s As String)
        'デザインファイルの書き込み
        Dim l As Integer                'WritePrivateProfileString の戻り値


        Try
            ' Each call overwrites l, so the check after the last write sees only that call's
            ' result.
            l = WritePrivateProfileString("Design", "FontFamily", cmbFontFamily.Text, s)
            l = WritePrivateProfileString("Design", "FontSize0", lblSize0.Text, s)
            l = WritePrivateProfileString("Design", "FontSize1", lblSize1.Text, s)
            l = WritePrivateProfileString("Design", "FontSize2", lblSize2.Text, s)
            l = WritePrivateProfileString("Design", "FontSize3", lblSize3.Text, s)
            l = WritePrivateProfileString("Design", "FontSize4", lblSize4.Text, s)
            l = WritePrivateProfileString("Design", "FontStyle0", lblStyle0.Text, s)
            l = WritePrivateProfileString("Design", "FontStyle1", lblStyle1.Text, s)
            l = WritePrivateProfileString("Design", "FontStyle2", lblStyle2.Text, s)
            l = WritePrivateProfileString("Design", "FontStyle3", lblStyle3.Text, s)
            l = WritePrivateProfileString("Design", "FontStyle4", lblStyle4.Text, s)
            l = WritePrivateProfileString("Design", "FontAlign0", lblAlign0.Text, s)
            l = WritePrivateProfileString("Design", "FontAlign1", lblAlign1.Text, s)
            l = WritePrivateProfileString("Design", "FontAlign2", lblAlign2.Text, s)
            l = WritePrivateProfileString("Design", "FontAlign3", lblAlign3.Text, s)
            l = WritePrivateProfileString("Design", "FontAlign4", lblAlign4.Text, s)
            l = WritePrivateProfileString("Design", "SDiv", cmbSDiv.Text, s)
            l = WritePrivateProfileString("Design", "LDiv", cmbLDiv.Text, s)
            ' The numeric controls are written by their Text, so the file holds the displayed
            ' text; the label height default, for example, is stored as "42.0".
            l = WritePrivateProfileString("Design", "LabelHeight", nudLabelHeight.Text, s)
            l = WritePrivateProfileString("Design", "LlabelWidth", nudLabelWidth.Text, s)
            l = WritePrivateProfileString("Design", "LMTop", nudLabelMarginTop.Text, s)
            l = WritePrivateProfileString("Design", "LMLeft", nudLabelMarginLeft.Text, s)
            ' Check states are stored as "1" or "0"; ReadDFile treats only "1" as checked.
            If CheckBoxAdd2.Checked Then
                l = WritePrivateProfileString("Design", "OPA", "1", s)
            Else
                l = WritePrivateProfileString("Design", "OPA", "0", s)
            End If
            If CheckBoxOrg.Checked Then
                l = WritePrivateProfileString("Design", "OPO", "1", s)
            Else
                l = WritePrivateProfileString("Design", "OPO", "0", s)
            End If

            If CheckBoxTDPadding.Checked Then
                l = WritePrivateProfileString("Design", "TDP", "1", s)
            Else
                l = WritePrivateProfileString("Design", "TDP", "0", s)
            End If
            l = WritePrivateProfileString("Design", "LineInterval", UpDownTDPadding.Text, s)
            ' WritePrivateProfileString returns 0 when the file cannot be written.
            If l = 0 Then Throw New System.IO.IOException(s & " に書き込めませんでした.")
            ' The title is built from strDesignFile, not from s, so a caller saving under a new
            ' name sets strDesignFile first, as MenuItemDSaveAs_Click does. Dir returns only the
            ' file-name part, so "C:\d\a.dfl" shows as "a.dfl".
            Me.Text = "デザイン [" & Dir(strDesignFile) & "]"
            ' These lines are reached only if nothing above threw. CheckDChanged relies on this,
            ' reading a cleared flag as proof that the write succeeded.
            blnDChanged = False
            MenuItemDSave.Enabled = False
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.WriteFile" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads strDesignFile into the controls. For any key that is missing, or when the file itself
    ''' is missing, the default given in that call is used. The shared design values stay unchanged
    ''' until OK runs SetValues.
    ''' </summary>
    Private Sub ReadDFile()
        'デザインファイルの読み込み
        Dim l As Integer                'GetPrivateProfileString の戻り値
        Dim s As New System.Text.StringBuilder     'GetPrivateProfileString の戻り値用
        ' The capacity is also passed as the buffer size, so the API copies at most 1023
        ' characters of any value plus its terminator. The same builder is reused, and each call
        ' replaces its content.
        s.Capacity = 1024               '変数sのキャパシティの初期値を1024に設定

        Try
            '指定されたファイルから設定値を取得する
            l = GetPrivateProfileString("Design", "FontFamily", "MS UI Gothic", s, s.Capacity, strDesignFile)
            cmbFontFamily.Text = s.ToString
            ' The file defaults are 4.0, 5.0, 5.0, 6.0 and 6.0 for sizes 0 to 4, while both reset
            ' menus set every size to 5.0.
            l = GetPrivateProfileString("Design", "FontSize0", "4.0", s, s.Capacity, strDesignFile)
            lblSize0.Text = s.ToString
            l = GetPrivateProfileString("Design", "FontSize1", "5.0", s, s.Capacity, strDesignFile)
            lblSize1.Text = s.ToString
            l = GetPrivateProfileString("Design", "FontSize2", "5.0", s, s.Capacity, strDesignFile)
            lblSize2.Text = s.ToString
            l = GetPrivateProfileString("Design", "FontSize3", "6.0", s, s.Capacity, strDesignFile)
            lblSize3.Text = s.ToString
            l = GetPrivateProfileString("Design", "FontSize4", "6.0", s, s.Capacity, strDesignFile)
            lblSize4.Text = s.ToString
            l = GetPrivateProfileString("Design", "FontStyle0", "通常", s, s.Capacity, strDesignFile)
            lblStyle0.Text = s.ToString
            l = GetPrivateProfileString("Design", "FontStyle1", "通常", s, s.Capacity, strDesignFile)
            lblStyle1.Text = s.ToString
            l = GetPrivateProfileString("Design", "FontStyle2", "通常", s, s.Capacity, strDesignFile)
            lblStyle2.Text = s.ToString
            l = GetPrivateProfileString("Design", "FontStyle3", "通常", s, s.Capacity, strDesignFile)
            lblStyle3.Text = s.ToString
            l = GetPrivateProfileString("Design", "FontStyle4", "通常", s, s.Capacity, strDesignFile)
            lblStyle4.Text = s.ToString
            l = GetPrivateProfileString("Design", "FontAlign0", "左揃え", s, s.Capacity, strDesignFile)
            lblAlign0.Text = s.ToString
            l = GetPrivateProfileString("Design", "FontAlign1", "左揃え", s, s.Capacity, strDesignFile)
            lblAlign1.Text = s.ToString
            l = GetPrivateProfileString("Design", "FontAlign2", "左揃え", s, s.Capacity, strDesignFile)
            lblAlign2.Text = s.ToString
            l = GetPrivateProfileString("Design", "FontAlign3", "左揃え", s, s.Capacity, strDesignFile)
            lblAlign3.Text = s.ToString
            l = GetPrivateProfileString("Design", "FontAlign4", "左揃え", s, s.Capacity, strDesignFile)
            lblAlign4.Text = s.ToString
            l = GetPrivateProfileString("Design", "SDiv", "2", s, s.Capacity, strDesignFile)
            ' Setting Text here fires the change handlers, and because strDesignFile is already
            ' set they mark the design dirty; the lines at the end of the Try clear that again.
            cmbSDiv.Text = s.ToString
            l = GetPrivateProfileString("Design", "LDiv", "6", s, s.Capacity, strDesignFile)
            cmbLDiv.Text = s.ToString
            l = GetPrivateProfileString("Design", "LabelHeight", "42.0", s, s.Capacity, strDesignFile)
            nudLabelHeight.Text = s.ToString
            l = GetPrivateProfileString("Design", "LlabelWidth", "86.0", s, s.Capacity, strDesignFile)
            nudLabelWidth.Text = s.ToString
            l = GetPrivateProfileString("Design", "LMTop", "5.0", s, s.Capacity, strDesignFile)
            nudLabelMarginTop.Text = s.ToString
            l = GetPrivateProfileString("Design", "LMLeft", "5.0", s, s.Capacity, strDesignFile)
            nudLabelMarginLeft.Text = s.ToString
            l = GetPrivateProfileString("Design", "OPA", "0", s, s.Capacity, strDesignFile)
            ' Only the exact text "1" checks the box, so a missing key or any other value leaves
            ' it unchecked.
            If s.ToString = "1" Then
                CheckBoxAdd2.Checked = True
            Else
                CheckBoxAdd2.Checked = False
            End If
            l = GetPrivateProfileString("Design", "OPO", "0", s, s.Capacity, strDesignFile)
            If s.ToString = "1" Then
                CheckBoxOrg.Checked = True
            Else
                CheckBoxOrg.Checked = False
            End If

            l = GetPrivateProfileString("Design", "TDP", "0", s, s.Capacity, strDesignFile)
            If s.ToString = "1" Then
                CheckBoxTDPadding.Checked = True
            Else
                CheckBoxTDPadding.Checked = False
            End If
            l = GetPrivateProfileString("Design", "LineInterval", "1.0", s, s.Capacity, strDesignFile)
            UpDownTDPadding.Text = s.ToString
            ' The title shows only the file name, taken with Dir, as WriteDFile also does.
            If strDesignFile <> "" Then
                Me.Text = "デザイン [" & Dir(strDesignFile) & "]"
            End If

            ' Clearing here undoes the dirty marks left by the handlers fired above, so a freshly
            ' loaded file counts as unchanged. If any read throws first, the flag stays as those
            ' handlers left it.
            blnDChanged = False
            MenuItemDSave.Enabled = False

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.ReadFile" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            s = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Offers to save unsaved changes to an open design file. Returns Yes after saving, No when
    ''' declined, Cancel if saving fails, and the default DialogResult when there is nothing to
    ''' save. Callers test only for Cancel.
    ''' </summary>
    Private Function CheckDChanged() As System.Windows.Forms.DialogResult
        '変更時の保存確認
        Dim r As DialogResult
        Try
            ' And evaluates both operands. The prompt appears only when a file is open and there
            ' are edits pending; otherwise the function returns without assigning a result.
            If blnDChanged And strDesignFile <> "" Then

                r = MessageBox.Show(Dir(strDesignFile) & " の変更を保存しますか?", "変更確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                If r = Windows.Forms.DialogResult.Yes Then
                    Select Case strDesignFile
                        Case ""         '未登録なら新規作成
                            With SaveFileDialog1
                                .FileName = ""
                                .Filter = "デザインファイル(*.DFL)|*.dfl"
                                .InitialDirectory = strMyDocPath
                                .Title = "名前を付けてデザインファイルを保存"
                                .DefaultExt = "dfl"
                                .OverwritePrompt = True

                                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                                    WriteDFile(.FileName)       '書き込み
                                    strDesignFile = .FileName   '書き込んだファイル名を保存
                                End If
                            End With
                        Case Else       '登録済みなら上書き保存
                            ' WriteDFile reports its own errors and does not rethrow them, so
                            ' success is judged below from blnDChanged rather than from an
                            ' exception.
                            WriteDFile(strDesignFile)
                    End Select

                    ' WriteDFile leaves blnDChanged set when the file was not written.
                    If blnDChanged Then
                        CheckDChanged = Windows.Forms.DialogResult.Cancel
                    Else
                        CheckDChanged = Windows.Forms.DialogResult.Yes
                    End If
                ElseIf r = Windows.Forms.DialogResult.No Then
                    ' The edits are left unsaved and blnDChanged stays True, so the caller
                    ' continues with them pending.
                    CheckDChanged = Windows.Forms.DialogResult.No
                Else
                    CheckDChanged = Windows.Forms.DialogResult.Cancel
                End If
            End If
        Catch ex As Exception
            ' Any exception is mapped to Cancel, so btnOK_Click and MenuItemDOpen_Click stop
            ' instead of going on.
            CheckDChanged = Windows.Forms.DialogResult.Cancel
        End Try
    End Function

    Private Sub frmDesign_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed

    End Sub

    ''' <summary>
    ''' Index 2 is the preview tab. Indexes 0 and 1 are the general and font tabs that
    ''' MenuItemDDefaultThisTab resets.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        Dim intTab As Integer               'タブ番号

        intTab = TabControl1.SelectedIndex

        If intTab = 2 Then                  'プレビュータブなら
            ' Reset is turned off on the preview tab, since MenuItemDDefaultThisTab has no case
            ' for index 2.
            MenuItemDDefault.Enabled = False
            ' The order matters: the snapshot must be taken before the HTML is built from it, and
            ' the file must be written before ShowPrev checks for it.
            SetPrevValue()                  'プレビュー設定値の設定
            MakePrevHtml()                  'プレビュー作成
            ShowPrev()                      'プレビュー表示
        Else
            MenuItemDDefault.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Builds a one-label HTML page from the strPr snapshot fields. Each design setting becomes CSS
    ''' on the label div or on the five area cells, and sample text fills the cells. The page is
    ''' written to strPrevFile for ShowPrev.
    ''' </summary>
    Private Sub MakePrevHtml()
        Dim i As Integer                    'インデックス
        Dim s As String = ""                '文字列作成用
        Dim strAddress2 As String           '住所２作成用
        Dim strOrgName As String            '組織名作成用
        Dim strFamily As String             'フォント名作成用
        Dim strF() As String                'fontsyle(i字形のみ) から作成
        Dim strA() As String                'fontalign(i字形のみ) から作成
        Dim strTDP As String                'TD padding用

        ' Each array gets five elements, 0 to 4, one per area cell, filled by the loop below.
        ReDim strF(4)
        ReDim strA(4)

        Try
            '住所2,組織名の作成選択あればa(f)
            If bytPrOutputAdd2 = 1 Then
                ' Sample text appears only when the flag is 1. Otherwise the area2 row is still
                ' emitted but empty, so the rows after it keep their place.
                strAddress2 = "丸の内中央口ビル1-1"
            Else
                strAddress2 = ""
            End If
            If bytPrOutputOrg = 1 Then
                strOrgName = "(株)サンプル商事"
            Else
                strOrgName = ""
            End If

            ' The five CSS generic family keywords must stay unquoted; any other name is wrapped
            ' in double quotes, so a family named Meiryo is written as "Meiryo".
            Select Case strPrFontFamily
                Case "serif", "sans-serif", "cursive", "fantasy", "monospace"
                    strFamily = strPrFontFamily
                Case Else
                    strFamily = """" & strPrFontFamily & """"
            End Select

            'strLabelStyle, strLabelAlign よりスタイルシート用名称生成
            For i = 0 To 4
                ' Builds the style, variant and weight parts of the CSS font shorthand, in that
                ' order. For 太字 at size 5.0 in MS UI Gothic the rule becomes font:normal normal
                ' bold 5.0mm "MS UI Gothic". A style text that matches no case leaves strF(i)
                ' Nothing, which concatenates as an empty string and leaves only size and family.
                Select Case strPrFontStyle(i)
                    Case "太字"
                        strF(i) = "normal normal bold "
                    Case "斜体"
                        strF(i) = "italic normal normal "
                    Case "太字/斜体"
                        strF(i) = "italic normal bold "
                    Case "通常"
                        strF(i) = "normal normal normal "
                End Select

                ' An alignment text that matches no case leaves strA(i) Nothing, which gives an
                ' empty text-align value.
                Select Case strPrFontAlign(i)
                    Case "右揃え"
                        strA(i) = "right"
                    Case "左揃え"
                        strA(i) = "left"
                    Case "中央揃え"
                        strA(i) = "center"
                End Select
            Next

            'TD padding 用
            Select Case bytPrTDPadding
                ' With the box checked and a padding of 1.0, this gives "padding-top:0
                ' ;padding-bottom:1.0mm; ", which is appended to the rule of every area cell.
                Case 1
                    strTDP = "padding-top:0 ;padding-bottom:" & strPrTDPadding & "mm; "
                Case Else
                    strTDP = ""
            End Select

            'ファイルヘッダー書き込み
            s = ""          'HTML初期化
            ' The whole page is accumulated in s by concatenation. The doctype and the
            ' X-UA-Compatible meta fix the rendering mode that the WebBrowser control's engine
            ' uses.
            s = s & "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">" & vbCrLf
            s = s & "<html lang=""ja"">" & vbCrLf
            s = s & "<head>" & vbCrLf
            s = s & "<meta http-equiv=""X-UA-Compatible"" content=""IE=EmulateIE7"">" & vbCrLf
            ' The page declares Shift_JIS, while the writer below uses Encoding.Default, so the
            ' two agree where the system ANSI code page is Shift_JIS.
            s = s & "<meta http-equiv=""Content-Type"" content=""text/html; charset=Shift_JIS"">" & vbCrLf
            s = s & "<meta http-equiv=""Content-Style-Type"" content=""text/css"">" & vbCrLf
            s = s & "<title>はいぱー宛名ラベル作成 EX</title>" & vbCrLf
            s = s & "<style type=""text/css"">" & vbCrLf
            s = s & "<!--" & vbCrLf

            'ページブレークの設定
            s = s & "table.pagebreak {page-break-after:always; border-style:none; table-layout:fixed;" & vbCrLf
            s = s & "    margin:0; }" & vbCrLf
            s = s & "table.nobreak {border-style:none; table-layout:fixed;" & vbCrLf
            s = s & "    margin:0; }" & vbCrLf

            'ハガキの設定
            s = s & "div.label {height:" & strPrLabelHeight & "mm; width:" & strPrLabelWidth & "mm; border-style:none;" & vbCrLf
            ' The label margins become padding inside a div of fixed size with overflow hidden, so
            ' text that runs past the label edge is clipped. With the defaults, this is a 42mm by
            ' 86mm box with 5mm top and left padding.
            s = s & "    margin:0; padding-top:" & strPrLabelMarginTop & "mm ; padding-left:" & strPrLabelMarginLeft & "mm; overflow:hidden;" & vbCrLf
            ' The grey border only outlines the label in the preview.
            s = s & "    border:1px solid #C0C0C0; }" & vbCrLf

            'テーブルの設定
            s = s & "table.inside {width:100%; margin:0; }" & vbCrLf
            s = s & "td.area0 {font:" & strF(0) & strPrFontSize(0) & "mm " & strFamily & ";" & vbCrLf
            ' The text-align value comes from strA, and the optional bottom padding from strTDP;
            ' both are repeated for each of the five areas.
            s = s & "    text-align:" & strA(0) & ";  " & strTDP & "}" & vbCrLf
            s = s & "td.area1 {font:" & strF(1) & strPrFontSize(1) & "mm " & strFamily & ";" & vbCrLf
            s = s & "    text-align:" & strA(1) & ";  " & strTDP & "}" & vbCrLf
            s = s & "td.area2 {font:" & strF(2) & strPrFontSize(2) & "mm " & strFamily & ";" & vbCrLf
            s = s & "    text-align:" & strA(2) & ";  " & strTDP & "}" & vbCrLf
            s = s & "td.area3 {font:" & strF(3) & strPrFontSize(3) & "mm " & strFamily & ";" & vbCrLf
            s = s & "    text-align:" & strA(3) & ";  " & strTDP & "}" & vbCrLf
            s = s & "td.area4 {font:" & strF(4) & strPrFontSize(4) & "mm " & strFamily & ";" & vbCrLf
            s = s & "    text-align:" & strA(4) & ";  " & strTDP & "}" & vbCrLf

            'ファイルフッター書き込み
            s = s & "-->" & vbCrLf
            s = s & "</style>" & vbCrLf
            s = s & "</head>" & vbCrLf
            s = s & "<body>" & vbCrLf

            '1ページ目の書き込み
            s = s & "<div class=""label""><table class=""inside"" cellspacing=""0""><tr><td class=""area0"">100-0005</td></tr><tr><td class=""area1"">東京都千代田区丸の内１丁目9-1</td></tr><tr><td class=""area2"">" & strAddress2 & "</td></tr><tr><td class=""area3"">" & strOrgName & "</td></tr><tr><td class=""area4"">山田太郎 様</td></tr></table></div>" & vbCrLf

            s = s & "</body>" & vbCrLf
            s = s & "</html>" & vbCrLf

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.MakePrevHtml_1" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' False replaces any earlier preview. This runs even after the build step above reports an
        ' error, writing whatever s holds at that point.
        Dim sw As New System.IO.StreamWriter(strPrevFile, False, System.Text.Encoding.Default)
        Try
            sw.Write(s)
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.MakePrevHtml_sw" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Close in Finally flushes the text and releases the file, so the WebBrowser can read
            ' it when ShowPrev navigates.
            sw.Close()
        End Try

    End Sub

    Private Sub ShowPrev()
        Try
            ' Dir returns an empty string for a path that does not exist, so the browser is asked
            ' to navigate only when the preview file is present.
            If Dir(strPrevFile) <> "" Then
                WebBrowser1.Navigate("file://" & strPrevFile)
            End If
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.ShowPrev" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the controls into the strPr fields in the same way SetValues copies them into the
    ''' shared design values, so a preview reflects unsaved edits without committing them.
    ''' </summary>
    Private Sub SetPrevValue()
        Try

            strPrFontFamily = cmbFontFamily.Text
            strPrFontSize(0) = lblSize0.Text
            strPrFontSize(1) = lblSize1.Text
            strPrFontSize(2) = lblSize2.Text
            strPrFontSize(3) = lblSize3.Text
            strPrFontSize(4) = lblSize4.Text
            strPrFontStyle(0) = lblStyle0.Text
            strPrFontStyle(1) = lblStyle1.Text
            strPrFontStyle(2) = lblStyle2.Text
            strPrFontStyle(3) = lblStyle3.Text
            strPrFontStyle(4) = lblStyle4.Text
            strPrFontAlign(0) = lblAlign0.Text
            strPrFontAlign(1) = lblAlign1.Text
            strPrFontAlign(2) = lblAlign2.Text
            strPrFontAlign(3) = lblAlign3.Text
            strPrFontAlign(4) = lblAlign4.Text
            ' Each Decimal Value is converted implicitly to the string that MakePrevHtml places
            ' before "mm".
            strPrLabelHeight = nudLabelHeight.Value
            strPrLabelWidth = nudLabelWidth.Value
            strPrLabelMarginTop = nudLabelMarginTop.Value
            strPrLabelMarginLeft = nudLabelMarginLeft.Value
            If CheckBoxAdd2.Checked Then
                bytPrOutputAdd2 = 1
            Else
                bytPrOutputAdd2 = 0
            End If
            If CheckBoxOrg.Checked Then
                bytPrOutputOrg = 1
            Else
                bytPrOutputOrg = 0
            End If

            If CheckBoxTDPadding.Checked Then
                bytPrTDPadding = 1
            Else
                bytPrTDPadding = 0
            End If
            ' Text is used here, as in WriteDFile, so the CSS gets the padding exactly as
            ' displayed.
            strPrTDPadding = UpDownTDPadding.Text

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.SetPrevValue" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub MenuItemDOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemDOpen.Click

        ' Pending edits to the current file are offered for saving first; a failed save cancels
        ' the open.
        If CheckDChanged() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Try
            'ファイルオープン
            With OpenFileDialog1
                .FileName = ""
                .Filter = "デザインファイル(*.DFL)|*.dfl"
                .InitialDirectory = strMyDocPath
                .Title = "デザインファイルを開く"
                ' Cancelling the dialog returns at once, keeping the current file name and control
                ' values.
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    strDesignFile = .FileName
                Else
                    Exit Sub
                End If
            End With

            If strDesignFile = "" Then
                Exit Sub
            End If
            ' ReadDFile replaces every control value and clears the dirty flag. The shared design
            ' values change only if the user then presses OK.
            ReadDFile()
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.mnuDOpen_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub MenuItemDSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemDSave.Click
        ' This item is enabled only while edits are pending with a file open, so strDesignFile
        ' names the file to overwrite.
        WriteDFile(strDesignFile)
    End Sub

    Private Sub MenuItemDSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemDSaveAs.Click
        Try
            With SaveFileDialog1
                ' The dialog is pre-filled with the current path so that a plain OK overwrites the
                ' same file; OverwritePrompt asks for confirmation in that case.
                .FileName = strDesignFile
                .Filter = "デザインファイル(*.DFL)|*.dfl"
                .InitialDirectory = strMyDocPath
                .Title = "名前を付けてデザインファイルを保存"
                .DefaultExt = "dfl"
                .OverwritePrompt = True

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' strDesignFile is set before the write because WriteDFile builds the window
                    ' title from it.
                    strDesignFile = .FileName
                    WriteDFile(.FileName)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.menuitemDSaveAs_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub MenuItemDDefaultThisTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemDDefaultThisTab.Click
        Dim r As DialogResult
        r = MessageBox.Show("このタブ上のデータをインストール時の初期値に戻します." & vbCrLf & _
                            "よろしいですか?", "はいぱー宛名ラベル作成 EX", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)
        ' Button2, No, is the default, so pressing Enter leaves the values untouched.
        If r = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            ' Case 0 resets the general tab and Case 1 the font tab, including the padding
            ' controls. No other index changes any control.
            Select Case TabControl1.SelectedIndex
                Case 0    '全般
                    cmbSDiv.Text = "2"
                    cmbLDiv.Text = "6"
                    nudLabelHeight.Text = "42.0"
                    nudLabelWidth.Text = "86.0"
                    nudLabelMarginTop.Text = "5.0"
                    nudLabelMarginLeft.Text = "5.0"
                    CheckBoxAdd2.Checked = False
                    CheckBoxOrg.Checked = False


                Case 1    'フォント
                    cmbFontFamily.Text = "MS UI Gothic"
                    lblSize0.Text = "5.0"
                    lblSize1.Text = "5.0"
                    lblSize2.Text = "5.0"
                    lblSize3.Text = "5.0"
                    lblSize4.Text = "5.0"
                    lblStyle0.Text = "通常"
                    lblStyle1.Text = "通常"
                    lblStyle2.Text = "通常"
                    lblStyle3.Text = "通常"
                    lblStyle4.Text = "通常"
                    lblAlign0.Text = "左揃え"
                    lblAlign1.Text = "左揃え"
                    lblAlign2.Text = "左揃え"
                    lblAlign3.Text = "左揃え"
                    lblAlign4.Text = "左揃え"
                    CheckBoxTDPadding.Checked = False
                    UpDownTDPadding.Text = "1.0"
            End Select

            ' The reset counts as an unsaved change only while a design file is open, like any
            ' other edit.
            If strDesignFile <> "" Then
                blnDChanged = True
                MenuItemDSave.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.mnuDDefaultThisTab_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub MenuItemDDefaultAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemDDefaultAll.Click
        Dim r As DialogResult
        r = MessageBox.Show("インストール時の初期値に戻します." & vbCrLf & _
                            "よろしいですか?", "はいぱー宛名ラベル作成 EX", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)
        ' As in the single-tab reset, No is the default answer.
        If r = Windows.Forms.DialogResult.No Then Exit Sub

        Try

            ' These are the same values the single-tab reset uses for tabs 0 and 1, assigned
            ' through Text so the change handlers run.
            cmbSDiv.Text = "2"
            cmbLDiv.Text = "6"
            nudLabelHeight.Text = "42.0"
            nudLabelWidth.Text = "86.0"
            nudLabelMarginTop.Text = "5.0"
            nudLabelMarginLeft.Text = "5.0"
            CheckBoxAdd2.Checked = False
            CheckBoxOrg.Checked = False

            cmbFontFamily.Text = "MS UI Gothic"
            lblSize0.Text = "5.0"
            lblSize1.Text = "5.0"
            lblSize2.Text = "5.0"
            lblSize3.Text = "5.0"
            lblSize4.Text = "5.0"
            lblStyle0.Text = "通常"
            lblStyle1.Text = "通常"
            lblStyle2.Text = "通常"
            lblStyle3.Text = "通常"
            lblStyle4.Text = "通常"
            lblAlign0.Text = "左揃え"
            lblAlign1.Text = "左揃え"
            lblAlign2.Text = "左揃え"
            lblAlign3.Text = "左揃え"
            lblAlign4.Text = "左揃え"
            CheckBoxTDPadding.Checked = False
            UpDownTDPadding.Text = "1.0"

            ' Both tabs are reset before the design is marked dirty, and it is marked dirty only
            ' when a file is open.
            If strDesignFile <> "" Then
                blnDChanged = True
                MenuItemDSave.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgDesign.mnuDDefaultAll_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
