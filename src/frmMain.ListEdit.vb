Imports System.IO
Imports System.Text

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Show reg date "
    ''' <summary>
    ''' Reads the stored value "S" as a date. Depending on how that date compares with now, it shows
    ''' the remaining trial days in the title, offers re-registration through dlgReReg, or sets
    ''' blnCancelAll. Every cancel path and every exception leaves blnCancelAll True, so callers can
    ''' test that flag after this returns.
    ''' </summary>
    Private Sub GetTrialDate()
        Dim strDate As String
        Dim dateTrial, dateNow As Date
        Dim lngRimit As Long
        Dim blnResult As Boolean

        ' Now is read once, so the future-date test and the day difference below both use the same
        ' moment.
        dateNow = Date.Now
        Try
            ' A failure inside ReadReg, or a value that String2Date cannot parse, is handled by
            ' the Catch below rather than here.
            strDate = ReadReg("S")
            ' 0なら期限切れしていないので、スルー
            If strDate <> "0" And strDate <> "" Then
                ' Only a value other than "0" and empty is parsed. Those two values go straight to
                ' the Else branch, which sets blnCancelAll without showing a dialog or changing
                ' the title.
                dateTrial = String2Date(strDate)

                ' 期限切れの日付が、現在の日付より大きい場合は、再登録
                If dateTrial > dateNow Then
                    ' Reached only when the stored date lies after the current moment. The dialog
                    ' is modal with this form as owner, so the code below runs only after it
                    ' closes.
                    Dim dlg = New dlgReReg
                    dlg.ShowDialog(Me)
                    ' blnOneTime is read after the dialog closes. When it is set, the dialog
                    ' result is ignored and the window title shows one-time trial use.
                    If blnOneTime Then
                        dlg.Dispose()
                        Me.Text = "はいぱー宛名ラベル作成 EX ワンタイム試用中"
                        Return
                    End If
                    ' DialogResult can still be read after ShowDialog returns, which is why each
                    ' branch disposes the dialog only after checking it.
                    Select Case dlg.DialogResult
                        Case DialogResult.OK
                            ' 再登録完了後、ステータスをリセット
                            blnResult = WriteReg("R", "1")       'フラグクリア
                            blnResult = WriteReg("S", "0")      '期限切れフラグクリア
                            blnResult = WriteReg("F", "HDYFH8HRT") '最後に起動した日付クリア

                            Me.Text = "はいぱー宛名ラベル作成 EX ご登録ありがとうございました"
                            ' The registration menu is disabled once registration succeeds, so it
                            ' cannot be run again in this session.
                            MenuItemRegist.Enabled = False
                            dlg.Dispose()
                            Return
                        Case DialogResult.Cancel
                            dlg.Dispose()
                            If blnOneTime = False Then
                                blnCancelAll = True
                            End If
                            Return
                        ' Any other result disposes the dialog and falls through to the
                        ' remaining-days check below, still with the same future date.
                        Case Else
                            dlg.Dispose()
                    End Select
                End If

                ' 差分を算出
                lngRimit = 7 - DateDiff(DateInterval.Day, dateTrial, dateNow)

                ' マイナス、または経過日数が８かどうか確認
                If lngRimit < 0 Or lngRimit > 8 Then
                    ' 再登録確認
                    Dim dlg = New dlgReReg
                    ' Reached when the remaining days, 7 minus the whole days since the stored
                    ' date, fall outside 0 to 8. A date 10 days back gives 7 - 10 = -3. A date 2
                    ' days ahead, after the dialog above closed some other way, gives 7 - (-2) =
                    ' 9. Both open the dialog again.
                    dlg.ShowDialog(Me)
                    If blnOneTime Then
                        dlg.Dispose()
                        Me.Text = "はいぱー宛名ラベル作成 EX ワンタイム試用中"
                        Return
                    End If
                    Select Case dlg.DialogResult
                        ' Unlike the block above, this case does not return at once, but it
                        ' reaches the Return after the If anyway.
                        Case DialogResult.OK
                            blnResult = WriteReg("R", "1")       'フラグクリア
                            blnResult = WriteReg("S", "0")      '期限切れフラグクリア
                            blnResult = WriteReg("F", "HDYFH8HRT") '最後に起動した日付クリア

                            Me.Text = "はいぱー宛名ラベル作成 EX ご登録ありがとうございました"
                            MenuItemRegist.Enabled = False
                            dlg.Dispose()
                        Case DialogResult.Cancel
                            dlg.Dispose()
                            If blnOneTime = False Then
                                blnCancelAll = True
                            End If
                        Case Else
                            dlg.Dispose()
                    End Select
                Else
                    ' Remaining days from 0 to 8 only update the title and leave the registry
                    ' values as they are. A date 3 days back gives 7 - 3 = 4, and the title reads
                    ' あと4日.
                    Me.Text = "はいぱー宛名ラベル作成 EX　試用期間はあと" & lngRimit & "日です"
                End If
            Else
                ' キャンセル情報クリア
                blnCancelAll = True
            End If
            ' Every path that does not throw reaches this Return, including both dialog blocks and
            ' the "0" or empty case.
            Return
        Catch ex As Exception
            ' Any failure while reading or writing the registry values or parsing the date ends
            ' here and sets blnCancelAll, as the cancel paths do.
            MessageBox.Show("GTD:初期化ファイルの読み込みに失敗しました", "はいぱー宛名ラベル作成 EX", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' キャンセル情報クリア
            blnCancelAll = True
            Return
        Finally
        End Try
    End Sub
#End Region

#Region "Zip Number Search"
    ''' <summary>
    ''' Opens dlgZipNum prefilled from whichever entry field has text, with the postal code taking
    ''' priority over the first address line.
    ''' </summary>
    Private Sub SearchZipNum()
        ' The dialog is created before the Try so the Finally block can dispose it even when
        ' preparing or showing it throws.
        Dim dlg = New dlgZipNum
        Try
            ' 郵便番号から検索
            If txtZipNum.Text <> "" Then
                dlg.txtZipNum.Text = txtZipNum.Text
                ' With a postal code present, RadioButton1 is selected and the address line is not
                ' passed on, even if it also has text.
                dlg.RadioButton1.Checked = True
            ElseIf txtAddress1.Text <> "" Then
                dlg.lblAddress.Text = txtAddress1.Text
                dlg.RadioButton2.Checked = True
            Else
                ' When both fields are empty, nothing is prefilled and RadioButton2 is selected,
                ' the same choice as in the address case.
                dlg.RadioButton2.Checked = True
            End If
            dlg.ShowDialog(Me)

            ' On OK both the postal code and the first address line are replaced with the dialog's
            ' values.
            If dlg.DialogResult = DialogResult.OK Then
                txtZipNum.Text = dlg.txtZipNum.Text
                txtAddress1.Text = dlg.lblAddress.Text
            End If
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
       "発生場所:frmMain.SearchZipNum" & vbCrLf & _
       "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The dialog is disposed in every case, including when an error was shown.
            dlg.Dispose()
        End Try
    End Sub
#End Region

#Region "Set New Data"
    ''' <summary>
    ''' Prepares the entry area for a new record: it clears the text fields, resets both honorific
    ''' combos and clears the list selection. Clearing the selection is what makes the next
    ''' WriteData append a row instead of overwriting one.
    ''' </summary>
    Private Sub SetNewData()
        Dim item As ListViewItem
        Try
            ' テキストボックスクリア
            txtAddress1.Text = ""
            txtAddress2.Text = ""
            txtOrganization.Text = ""
            txtPerson.Text = ""
            txtZipNum.Text = ""

            ' 初期設定（コンボボックス）
            cmbOrganization.Text = "(なし)"
            ' The combos get these defaults rather than empty text. MenuItemNewFile_Click and
            ' MenuItemOpenFile_Click set the same pair.
            cmbPerson.Text = "様"


            ' select解除
            For Each item In ListView1.Items
                item.Selected = False
            Next

            ' コントロールの使用可能／不可設定
            btnNew.Enabled = False
            MenuItemNew.Enabled = False
            btnUp.Enabled = False
            btnDown.Enabled = False
            MenuItemListUp.Enabled = False
            MenuItemListDown.Enabled = False

            ' フォーカス移動
            txtZipNum.Focus()

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
        "発生場所:frmMain.SetNewData" & vbCrLf & _
        "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Remove Data"
    ''' <summary>
    ''' Asks for confirmation and removes the first selected row, then updates the output count,
    ''' sets blnChanged and renumbers the remaining rows. Nothing happens when no row is selected or
    ''' the answer is No.
    ''' </summary>
    Private Sub RemoveData()
        Dim result As DialogResult
        Dim view As ListView
        Try
            view = ListView1
            ' 選択行が存在しない場合はそのままです
            If view.SelectedItems.Count = 0 Then Return

            ' Only the first selected row is removed, even when several are selected.
            intRowPosition = view.SelectedItems.Item(0).Index

            ' 更新する前に確認する
            result = MessageBox.Show("No." & _
                view.Items(intRowPosition).SubItems(0).Text & _
                " " & view.Items(intRowPosition).SubItems(1).Text & _
                " を削除しますか?", "削除確認", MessageBoxButtons.YesNo, _
                 MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            ' The confirmation defaults to No (Button2), so pressing Enter keeps the row.
            ' intRowPosition is a form-level field that WriteData also sets, so here it holds the
            ' row chosen just above.
            If result = DialogResult.Yes Then
                ' （チェック有の場合）カウントを減らす
                If view.Items(intRowPosition).Checked Then
                    ' The count is reduced before RemoveAt, while the row is still counted as
                    ' checked. If it was the only checked row, the check below replaces the count
                    ' with the total number of rows.
                    StatusBarPanel2.Text = "出力件数: " & view.CheckedItems.Count - 1
                End If

                ' リストを削除
                view.Items.RemoveAt(intRowPosition)

                ' テキストボックス処理
                SetTextBox()

                ' 出力件数セット
                If view.CheckedItems.Count = 0 Then
                    ' With no checked rows, all rows count as output, so the panel shows the total
                    ' after the removal. Removing one row of 4 unchecked rows shows 3.
                    StatusBarPanel2.Text = "出力件数: " & view.Items.Count
                End If

                ' 変更フラグオン
                blnChanged = True

                'ファイル変更の時は保存可能
                If strCsvFileName <> "" Then
                    ' Save is enabled only for a list that came from a file. After
                    ' MenuItemNewFile_Click the file name is empty, and the menu is left as it is.
                    MenuItemSaveFile.Enabled = True
                End If

                ' 行番号再設定
                SetRowNumbers()

            Else
                ' No leaves the list, the counts and the flags untouched.
                Return
            End If
            ' オブジェクト破棄
            view = Nothing
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
        "発生場所:frmMain.RemoveData" & vbCrLf & _
        "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Write Data"
    ''' <summary>
    ''' Stores the entry fields into the list. It appends a new row when nothing is selected, or
    ''' overwrites the first selected row after a Yes/No confirmation. Commas are removed from every
    ''' value, so no column text holds a comma. Afterwards the rows are renumbered, the stored row
    ''' is selected and scrolled into view, and blnChanged is set.
    ''' </summary>
    Private Sub WriteData()
        Dim result As DialogResult
        Dim view As ListView
        ' 宛名の入力チェックをします
        If txtPerson.Text = "" Then
            ' The person field is the only required one, and this check runs outside the Try.
            result = MessageBox.Show("宛名 は必須です.", "住所データ登録確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' フォーカス移動
            txtPerson.Focus()
            Return
        End If

        Try
            view = ListView1
            ' For an append, intRowPosition takes the current row count, which is the index the
            ' new row gets; with 5 rows it becomes 5.
            If view.SelectedItems.Count = 0 Then
                ' 更新する場所が存在しない場合は追加する（番号の採番も必要)
                intRowPosition = view.Items.Count

                ' 新しい行を追加
                view.Items.Add("", intRowPosition)

                ' 各値を入力
                view.Items(intRowPosition).SubItems.Add(Replace(txtPerson.Text, ",", ""))                               '7:宛名
                ' Items.Add created SubItems(0) with empty text, so these seven Adds become
                ' SubItems(1) to SubItems(7) in this order. The overwrite branch uses the same
                ' order, and SetRowNumbers fills SubItems(0) afterwards.
                view.Items(intRowPosition).SubItems.Add(Replace(cmbPerson.Text, ",", ""))                             '8:宛名敬称
                view.Items(intRowPosition).SubItems.Add(Replace(txtOrganization.Text, ",", ""))                         '5:勤務先 
                view.Items(intRowPosition).SubItems.Add(Replace(cmbOrganization.Text, ",", ""))                       '6:勤務先敬称
                view.Items(intRowPosition).SubItems.Add(Replace(txtZipNum.Text, ",", ""))                              '1:郵便番号
                view.Items(intRowPosition).SubItems.Add(Replace(txtAddress1.Text, ",", ""))                             '2:住所１
                view.Items(intRowPosition).SubItems.Add(Replace(txtAddress2.Text, ",", ""))                             '3:住所２

            Else
                intRowPosition = view.SelectedItems(0).Index

                ' 更新する前に確認する
                result = MessageBox.Show("No." & _
                    view.Items(intRowPosition).SubItems(0).Text & _
                    " " & view.Items(intRowPosition).SubItems(1).Text & _
                    " を上書きしますか?", "上書き確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' The dialog is YesNo, so any answer other than No overwrites the row.
                If result = Windows.Forms.DialogResult.No Then
                    ' 「いいえ」時はなにもしない
                    Return
                End If

                ' Indexes 1 to 7 follow the same field order as the append branch, so a row keeps
                ' the same layout however it was written.
                view.Items(intRowPosition).SubItems(1).Text = Replace(txtPerson.Text, ",", "")                              '7:宛名
                view.Items(intRowPosition).SubItems(2).Text = Replace(cmbPerson.Text, ",", "")                  '8:宛名敬称
                view.Items(intRowPosition).SubItems(3).Text = Replace(txtOrganization.Text, ",", "")                        '5:勤務先 
                view.Items(intRowPosition).SubItems(4).Text = Replace(cmbOrganization.Text, ",", "")            '6:勤務先敬称
                view.Items(intRowPosition).SubItems(5).Text = Replace(txtZipNum.Text, ",", "")                          '1:郵便番号
                view.Items(intRowPosition).SubItems(6).Text = Replace(txtAddress1.Text, ",", "")                            '2:住所１
                view.Items(intRowPosition).SubItems(7).Text = Replace(txtAddress2.Text, ",", "")                            '3:住所２
            End If

            ' 行番号再設定
            SetRowNumbers()

            ' 出力件数セット
            If view.CheckedItems.Count = 0 Then
                ' The count is refreshed only when nothing is checked. With checked rows, the
                ' panel keeps the checked count that ListView1_ItemCheck maintains, and a new row
                ' starts unchecked.
                StatusBarPanel2.Text = "出力件数: " & view.Items.Count
            End If

            ' 更新後の行にフォーカスを移動する
            view.Items(intRowPosition).Selected = True
            ' The row was selected on the line above. Keeping it selected means a second WriteData
            ' without SetNewData overwrites this same row after confirmation.
            view.EnsureVisible(intRowPosition)

            ' リストへフォーカス移動
            view.Focus()

            ' オブジェクト破棄
            view = Nothing

            ' 変更フラグオン
            blnChanged = True

            'ファイル変更の時は保存可能
            If strCsvFileName <> "" Then
                MenuItemSaveFile.Enabled = True
            End If

            ' 新規追加の可・不可設定
            btnNew.Enabled = True
            MenuItemNew.Enabled = True

            ' テキストボックス処理
            SetTextBox()

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
     "発生場所:frmMain.WriteData" & vbCrLf & _
     "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "List View Item Check"
    ''' <summary>
    ''' ItemCheck is raised before the check state changes, so CheckedItems.Count still holds the
    ''' old count and the new one is worked out with +1 or -1. With 3 rows checked and one being
    ''' unchecked, the panel shows 2. With no rows checked, the panel shows the total number of rows
    ''' instead.
    ''' </summary>
    Private Sub ListView1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView1.ItemCheck
        Dim view As ListView
        Try
            view = ListView1
            ' An empty list shows (なし) whatever the change is.
            If view.Items.Count <> 0 Then
                Select Case view.CheckedItems.Count
                    ' 全件未選択状態から選択される場合
                    Case 0
                        ' Unchecking while no row is checked changes nothing here, so the panel
                        ' keeps its text.
                        If e.NewValue = CheckState.Checked Then
                            StatusBarPanel2.Text = "出力件数: 1"
                        End If
                        ' 1件選択状態から未選択になった場合
                    Case 1
                        If e.NewValue = CheckState.Unchecked Then
                            ' The last checked row is being cleared, so the output falls back to
                            ' every row; with 6 rows the panel shows 6.
                            StatusBarPanel2.Text = "出力件数: " & view.Items.Count
                        Else
                            ' A second row is being checked, so CheckedItems.Count + 1 gives 1 + 1
                            ' and the panel shows 2.
                            StatusBarPanel2.Text = "出力件数: " & view.CheckedItems.Count + 1
                        End If
                        ' それ以外の状態
                    Case Else
                        Select Case e.NewValue
                            Case CheckState.Checked
                                StatusBarPanel2.Text = "出力件数: " & view.CheckedItems.Count + 1
                            Case CheckState.Unchecked
                                StatusBarPanel2.Text = "出力件数: " & view.CheckedItems.Count - 1
                        End Select
                End Select
            Else
                ' データが０件の場合は、何もしない
                StatusBarPanel2.Text = "出力件数: " & "(なし)"
            End If

            ' オブジェクト破棄
            view = Nothing
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain_ListView1_ItemCheck" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "set Row Number"
    ''' <summary>
    ''' Writes 1-based sequence numbers into SubItems(0) of every row; this is the No. shown in the
    ''' remove and overwrite confirmations. RemoveData and WriteData call it after changing rows.
    ''' ListItemUp and ListItemDown swap only SubItems 1 to 7, so their numbering stays in order
    ''' without it.
    ''' </summary>
    Private Sub SetRowNumbers()
        Dim i As Int32
        Dim view As ListView

        ' 削除後すべてデータが存在しない場合は処理せずに戻る
        If ListView1.Items.Count = 0 Then
            ' With no rows, BeginUpdate is never called, so there is no EndUpdate to pair with it.
            Return
        End If

        Try
            ' BeginUpdate below suspends repainting until EndUpdate, so the list redraws once
            ' instead of once per row.
            view = ListView1
            ' 表示の更新を一時停止する
            view.BeginUpdate()

            ' 1から始まる行番号のセット
            For i = 0 To view.Items.Count - 1
                ' Row numbers start at 1, so 3 rows are numbered 1, 2 and 3. The Int32 is
                ' converted to text by implicit conversion.
                view.Items(i).SubItems(0).Text = i + 1
            Next

            ' リストの更新を停止する
            view.EndUpdate()

            ' オブジェクト破棄
            view = Nothing

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                           "発生場所:frmMain_SetRowNumbers" & vbCrLf & _
                           "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "List Mouse Down"
    ''' <summary>
    ''' Runs on each mouse press over the list, so the context menu's remove item follows the
    ''' current selection.
    ''' </summary>
    Private Sub ListView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        Try
            ' The context menu's remove item is enabled only while a row is selected.
            If ListView1.SelectedItems.Count <> 0 Then
                CMenuRemoveItem.Enabled = True
            Else
                CMenuRemoveItem.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain_ListView1_MouseDown" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Get Zip Ini"
    ''' <summary>
    ''' Reads the D key of the Date section from zip.ini in strZipPath into strZipDate. A missing
    ''' file or an empty value sets strZipDate to (不明). An exception shows an error and leaves
    ''' strZipDate unchanged.
    ''' </summary>
    Private Sub GetZipIni()
        ' 初期ファイル値読み込み
        Dim strDate As New StringBuilder
        Dim strFileName As String
        Dim val As Integer
        ' GetPrivateProfileString copies at most this many characters including the terminating
        ' null, so values up to 1023 characters fit.
        strDate.Capacity = 1024
        ' strZipPath is joined directly to the file name, so it has to end with a path separator.
        strFileName = strZipPath & "zip.ini"

        ' 郵便番号データファイルの存在確認 
        If Dir(strFileName) = "" Then
            ' Dir returns an empty string when no file matches the path, which is the not-found
            ' case here.
            strZipDate = "(不明)"
            Return
        End If

        Try
            ' The buffer capacity is passed as the size limit. A missing section or key returns
            ' the empty default, which is shown as "(不明)".
            val = GetPrivateProfileString("Date", "D", "", strDate, strDate.Capacity, strFileName)
            If strDate.ToString <> "" Then
                ' The buffer holds only the characters copied, so its text is the stored value
                ' itself.
                strZipDate = strDate.ToString
            Else
                strZipDate = "(不明)"
            End If
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
       "発生場所:frmMain_GetZipIni" & vbCrLf & _
       "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "List Item Up/Down"
    ''' <summary>
    ''' Moves the first selected row up by one. It swaps the text of SubItems 1 to 7 and the check
    ''' state with the row above, then selects that row. SubItems(0) is not swapped, so moving row 3
    ''' up leaves the rows numbered 1, 2, 3 with the contents of rows 2 and 3 exchanged.
    ''' </summary>
    Private Sub ListItemUp()
        Dim i, intTarget As Int32
        Dim strWork(7) As String
        Dim blnChecked As Boolean
        Dim view As ListView

        ' Requires a selected row, because SelectedItems(0) is read before the Try. When the first
        ' row is selected, focus returns to the list and nothing moves.
        If ListView1.SelectedItems(0).Index = 0 Then
            ListView1.Select()
            Return
        End If

        Try
            view = ListView1
            ' The target is the row directly above; with row index 4 selected it is 3.
            intTarget = view.SelectedItems(0).Index - 1

            ' selectに移動
            For i = 1 To 7
                ' The selected row's values are copied first because the loop below overwrites
                ' them before they are written to the target.
                strWork(i) = view.SelectedItems(0).SubItems(i).Text
            Next
            blnChecked = view.SelectedItems(0).Checked

            ' サブアイテム部分を入れ替える
            For i = 1 To 7
                view.SelectedItems(0).SubItems(i).Text = view.Items(intTarget).SubItems(i).Text
                view.Items(intTarget).SubItems(i).Text = strWork(i)
            Next

            ' チェック部分を入れ替える
            view.SelectedItems(0).Checked = view.Items(intTarget).Checked
            ' The check states are swapped through blnChecked for the same reason, so the number
            ' of checked rows stays the same.
            view.Items(intTarget).Checked = blnChecked

            ' 位置をセット
            view.Items(intTarget).Selected = True

            ' 保存フラグの操作
            blnChanged = True
            If strCsvFileName <> "" Then
                ' As with the other edits, the save menu is enabled only when the list belongs to
                ' a file.
                MenuItemSaveFile.Enabled = True
            End If

            ' Scrolls so the target row is in view after the swap.
            view.EnsureVisible(intTarget)
            view = Nothing


        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
     "発生場所:frmMain_ListItemUp" & vbCrLf & _
     "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors ListItemUp toward the end of the list, swapping SubItems 1 to 7 and the check state
    ''' with the row below.
    ''' </summary>
    Private Sub ListItemDown()
        Dim i, intTarget As Int32
        Dim strWork(7) As String
        Dim blnChecked As Boolean
        Dim view As ListView

        ' Requires a selected row, because SelectedItems(0) is read before the Try. When the last
        ' row is selected, nothing moves.
        If ListView1.SelectedItems(0).Index = ListView1.Items.Count - 1 Then
            ListView1.Select()
            Return
        End If

        Try
            view = ListView1
            ' The target is the row directly below. With index 2 of 5 rows selected it is 3; index
            ' 4 was rejected above as the last row.
            intTarget = view.SelectedItems(0).Index + 1
            For i = 1 To 7
                strWork(i) = view.SelectedItems(0).SubItems(i).Text
            Next
            blnChecked = view.SelectedItems(0).Checked

            ' サブアイテム部分を入れ替える
            For i = 1 To 7
                view.SelectedItems(0).SubItems(i).Text = view.Items(intTarget).SubItems(i).Text
                view.Items(intTarget).SubItems(i).Text = strWork(i)
            Next

            ' チェック部分を入れ替える
            view.SelectedItems(0).Checked = view.Items(intTarget).Checked
            view.Items(intTarget).Checked = blnChecked

            ' 位置をセット
            view.Items(intTarget).Selected = True

            ' 保存フラグの操作
            blnChanged = True
            If strCsvFileName <> "" Then
                MenuItemSaveFile.Enabled = True
            End If

            view.EnsureVisible(intTarget)
            view = Nothing

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
     "発生場所:frmMain_ListItemDown" & vbCrLf & _
     "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Both buttons only forward to ListItemUp and ListItemDown, which read SelectedItems(0) before
    ''' their Try block.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        ListItemUp()
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        ListItemDown()
    End Sub
#End Region

#Region "AppDataPath"

#Region "Make Special Folder"
    ''' <summary>
    ''' Creates the document and application-data folders when they are missing, and copies
    ''' sample.csv from the program folder into strMyDocPath once. Any exception ends the remaining
    ''' steps silently, so a failure at one folder skips the folders and the copy after it.
    ''' </summary>
    Private Sub MakeSpecialFolder()
        Try
            ' マイドキュメントがない場合（通常は存在しているはず）
            If Not System.IO.Directory.Exists(strMyDocumentPath) Then
                System.IO.Directory.CreateDirectory(strMyDocumentPath)
            End If

            ' Documentフォルダがない場合（最初だけ作る）
            If Not System.IO.Directory.Exists(strMyDocPath) Then
                System.IO.Directory.CreateDirectory(strMyDocPath)
            End If

            ' ApplicationDataフォルダがない場合（最初だけ作る）
            If Not System.IO.Directory.Exists(strApplicationDataPath) Then
                System.IO.Directory.CreateDirectory(strApplicationDataPath)
            End If

            ' AppDataフォルダがない場合（最初だけ作る）
            If Not System.IO.Directory.Exists(strAppDataPath) Then
                System.IO.Directory.CreateDirectory(strAppDataPath)
            End If

            ' サンプルCSVがない場合（最初だけ作る）
            If Not System.IO.File.Exists(strMyDocPath & "\sample.csv") Then
                ' File.Copy is called without overwrite and only when the target is missing. If
                ' the program folder has no sample.csv, the exception is swallowed below.
                System.IO.File.Copy(Application.StartupPath & "\sample.csv", strMyDocPath & "\sample.csv")
            End If

        Catch ex As Exception
            ' スルー
        End Try

    End Sub
#End Region

#Region "AppDataFile Copy"
    ''' <summary>
    ''' Copies the files of the program's Zip folder into a Zip folder under strAppDataPath. The
    ''' copy runs only on the call that creates the target folder. Once that folder exists, later
    ''' calls copy nothing, even if an earlier copy stopped part way.
    ''' </summary>
    Private Sub AppDataFilesCopy()
        Dim strSourcePath As String
        Dim strCopyPath As String
        Dim strFiles As String() = Nothing
        Dim strFullName As String
        Try
            ' 郵便番号データファイルのパス
            strSourcePath = Application.StartupPath & "\Zip\"
            ' Both paths end in a separator, so file names are appended directly.
            strCopyPath = strAppDataPath & "\Zip\"

            ' AppDataに郵便番号データファイルがない場合（最初だけ作る）
            If Not System.IO.Directory.Exists(strCopyPath) Then
                ' The folder is created before the source is checked. A missing source therefore
                ' still leaves an empty target folder, and no later call tries the copy again.
                System.IO.Directory.CreateDirectory(strCopyPath)

                ' 郵便番号データファイルが存在しない場合
                If Not System.IO.Directory.Exists(strSourcePath) Then
                    ' 何もしない
                Else
                    ' 郵便番号データファイルがある場合はコピー

                    ' ファイル名を取得するため、アプリケーションパス直下以外を読み込まない
                    strFiles = System.IO.Directory.GetFiles(strSourcePath)

                    ' ファイル数分スルーループ
                    For Each strFullName In strFiles
                        '  コピー
                        System.IO.File.Copy(strFullName, strCopyPath & System.IO.Path.GetFileName(strFullName), True)
                    Next

                End If

            End If

        Catch ex As Exception
            ' スルー
        End Try
    End Sub
#End Region

#End Region

#Region "Main Menu Item Click"
#Region "New"
    ''' <summary>
    ''' Runs only after CheckChanged lets it continue. It empties the list and entry fields,
    ''' restores the default honorifics, disables the row buttons and menus, and clears
    ''' strCsvFileName. With an empty file name, later edits still set blnChanged but no longer
    ''' enable MenuItemSaveFile.
    ''' </summary>
    Private Sub MenuItemNewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemNewFile.Click
        ' 新規選択時に未保存データがあれば確認
        If CheckChanged() = DialogResult.Cancel Then
            Return
        End If
        Try
            ' ファイル名を空にして保留データも初期化
            ListView1.Items.Clear()
            txtPerson.Text = ""
            ' The combos are emptied here and given their defaults a few lines below.
            cmbPerson.Text = ""
            txtOrganization.Text = ""
            cmbOrganization.Text = ""
            txtZipNum.Text = ""
            txtAddress1.Text = ""
            txtAddress2.Text = ""
            ' 初期設定（コンボボックス）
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


            ' フォーカス移動
            txtZipNum.Focus()

            ' ファイル名をクリア
            strCsvFileName = ""
            Me.Text = "はいぱー宛名ラベル作成 EX [新規]"

            ' 出力件数をクリア
            StatusBarPanel2.Text = "出力件数: " & "(なし)"

            ' ファイルパスクリア
            StatusBarPanel3.Text = ""

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
           "発生場所:frmMain.MenuitemNewFile_Click" & vbCrLf & _
           "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Open"
    ''' <summary>
    ''' Lets the user pick a CSV file and stores its path in strCsvFileName. It then resets the
    ''' entry area and controls as a new file does, and calls ReadFile last. A cancel in
    ''' CheckChanged or in the file dialog returns before anything is cleared.
    ''' </summary>
    Private Sub MenuItemOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemOpenFile.Click
        ' 新規選択時に未保存データがあれば確認
        If CheckChanged() = DialogResult.Cancel Then
            Return
        End If
        Try
            With OpenFileDialog1
                ' ファイル名を空にしておく
                .FileName = ""

                ' ファイルの種類を設定する
                .Filter = "住所録ファイル(*.CSV)|*.CSV"

                ' カレントディレクトリの設定
                .InitialDirectory = strMyDocPath

                ' タイトルの設定
                .Title = "住所録ファイルを開く"
                ' strCsvFileName is replaced only when the user confirms with OK; a cancel leaves
                ' the open address book as it is.
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' CSVファイルパスをセット
                    strCsvFileName = .FileName
                Else
                    Return
                End If
            End With

            ' ファイルが存在しない場合、スルー
            If strCsvFileName = "" Then
                Return
            End If
            ' テキストボックスをクリア
            txtPerson.Text = ""
            cmbPerson.Text = ""
            txtOrganization.Text = ""
            cmbOrganization.Text = ""
            txtZipNum.Text = ""
            txtAddress1.Text = ""
            txtAddress2.Text = ""
            cmbOrganization.Text = "(なし)"
            cmbPerson.Text = "様"

            ' These are the same controls MenuItemNewFile_Click disables, and they are disabled
            ' before ReadFile runs.
            btnDelete.Enabled = False
            btnNew.Enabled = False
            MenuItemNew.Enabled = False
            MenuItemRemove.Enabled = False
            btnUp.Enabled = False
            btnDown.Enabled = False
            MenuItemListUp.Enabled = False
            MenuItemListDown.Enabled = False


            ' フォーカス移動
            txtZipNum.Focus()

            ' ファイル読み込み
            ReadFile()

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
           "発生場所:frmMain.MenuOpenFile" & vbCrLf & _
           "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Save"
    ''' <summary>
    ''' Refuses an empty list, then passes strCsvFileName to WriteFile. The file name itself is not
    ''' checked here; the edit methods in this class enable the menu only when strCsvFileName is not
    ''' empty.
    ''' </summary>
    Private Sub MenuItemSaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSaveFile.Click
        '    ファイルへ保存
        If ListView1.Items.Count = 0 Then
            MessageBox.Show("保存するデータがありません.", "はいぱー宛名ラベル作成 EX", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' The file is written to the path the list was opened from, which is held in
        ' strCsvFileName.
        WriteFile(strCsvFileName)

    End Sub
#End Region

#End Region

End Class
