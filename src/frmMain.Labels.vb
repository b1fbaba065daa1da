' Builds printable address labels from the ListView rows. It also checks for unsaved changes on
' close, sorts and searches the list, opens the result in a browser and runs the start-up registry
' check. Label output runs MakeLabel, then SetLabelData, then MakeHtml. The position dialog gives
' a starting slot, SetLabelData fills five shared field arrays and intCount, and MakeHtml turns
' them into an HTML table file at strOutputFile, which ShowHtml opens later. FindNext and FindRev
' share intFindIndex as a cursor between calls. GetWinIni sets blnCancelAll, and frmMain_Activated
' reads it to close the form.
Imports System.IO
Imports System.Text
Imports Microsoft.Win32

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks whether to save pending edits and reports the choice as a DialogResult, which
    ''' frmMain_Closing turns into e.Cancel.
    ''' </summary>
    Private Function CheckChanged() As DialogResult

        '変更が保存されているかを確認する。

        Dim dlgR As DialogResult

        Try

            If blnChanged = True Then

                ' Returns Yes after the save branch, No to discard, Cancel to stay (also when the
                ' save branch saved nothing), and Ignore when nothing changed or an error
                ' occurred. Closing treats every result except Cancel as permission to close.
                dlgR = MessageBox.Show("変更を保存しますか?", "変更確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If dlgR = DialogResult.Yes Then

                    ' An empty file name means the list has never been saved, so the Save As
                    ' dialog is shown. A chosen name is stored, so later saves write straight to
                    ' that file.
                    Select Case strCsvFileName
                        Case ""

                            With SaveFileDialog1
                                .FileName = ""
                                .Filter = "住所録ファイル(*.CSV)|*.csv"
                                .InitialDirectory = strMyDocPath
                                .Title = "名前を付けて住所録ファイルを保存"
                                .DefaultExt = "csv"
                                .OverwritePrompt = True
                                ' Cancelling the dialog writes nothing and leaves strCsvFileName
                                ' empty.
                                If .ShowDialog() = DialogResult.OK Then
                                    WriteFile(.FileName)
                                    strCsvFileName = .FileName
                                End If
                            End With
                        Case Else
                            WriteFile(strCsvFileName)
                    End Select
                    ' blnChanged stays set when Save As was cancelled or the file was not written.
                    If blnChanged Then
                        CheckChanged = DialogResult.Cancel
                    Else
                        CheckChanged = DialogResult.Yes
                    End If
                    Exit Function
                ElseIf dlgR = DialogResult.No Then
                    CheckChanged = DialogResult.No
                Else
                    CheckChanged = DialogResult.Cancel
                End If

            Else
                ' Nothing is pending, so no prompt is shown.
                CheckChanged = DialogResult.Ignore
            End If

        Catch ex As Exception

            CheckChanged = DialogResult.Ignore
        End Try

    End Function

    ''' <summary>
    ''' Shows the design settings dialog modally. It is disposed in Finally because a form shown
    ''' with ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub btnDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesign.Click

        '## デザイン設定ボタンをクリック

        Dim dlgD As New frmDesign

        Try

            dlgD.ShowDialog(Me)

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.btnDesign_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            dlgD.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the whole label sheet as one HTML document. A style block is built from the shared
    ''' font, size and layout settings, all in millimetres. Then there is one table per page, each
    ''' with up to intLDivision rows of intSDivision label cells, read in order from the arrays that
    ''' SetLabelData filled.
    ''' </summary>
    Private Sub MakeHtml()

        'HTMLファイル作成

        Dim i, j, k As Integer
        Dim sHtml As String = ""
        Dim intPage As Integer
        Dim sFStyle As String
        Dim strV As String                                        '文字縦位置
        Dim strF(4), strA(4) As String
        Dim sw As StreamWriter

        ' The wait cursor covers page building; AppStarting is set before each message box below.
        Cursor.Current = Cursors.WaitCursor

        Try

            ' CSS generic family keywords must stay unquoted, while any other font name is wrapped
            ' in double quotes so names containing spaces still parse.
            Select Case strFontFamily
                Case "serif", "sans-serif", "cursive", "fantasy", "monospace"
                    sFStyle = strFontFamily
                Case Else
                    sFStyle = """" & strFontFamily & """"
            End Select

            ' Maps each of the five print areas to a CSS font-shorthand prefix (style, variant,
            ' weight) and a text-align value. A setting not listed leaves that entry Nothing,
            ' which concatenates as an empty string.
            For i = 0 To 4
                Select Case strFontStyle(i)
                    Case "太字"
                        strF(i) = "normal normal bold "
                    Case "斜体"
                        strF(i) = "italic normal normal "
                    Case "太字/斜体"
                        strF(i) = "italic normal bold "
                    Case "通常"
                        strF(i) = "normal normal normal "
                End Select

                Select Case strFontAlign(i)
                    Case "右揃え"
                        strA(i) = "right"
                    Case "左揃え"
                        strA(i) = "left"
                    Case "中央揃え"
                        strA(i) = "center"
                    Case "均等割付"
                        strA(i) = "justify; text-justify:distribute-all-lines"
                End Select
            Next i

            ' Only value 1 gives every area cell zero top padding and strTDPadding mm of bottom
            ' padding; any other value adds no padding rule.
            Select Case bytTDPadding
                Case 1
                    strV = "padding-top:0 ;padding-bottom:" & strTDPadding & "mm; "
                Case Else
                    strV = ""
            End Select

            'html先頭
            sHtml = ""
            sHtml = sHtml & "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">" & vbCrLf
            sHtml = sHtml & "<html lang=""ja"">" & vbCrLf
            sHtml = sHtml & "<head>" & vbCrLf
            sHtml = sHtml & "<meta http-equiv=""X-UA-Compatible"" content=""IE=EmulateIE7"">" & vbCrLf
            sHtml = sHtml & "<meta http-equiv=""Content-Type"" content=""text/html; charset=Shift_JIS"">" & vbCrLf
            sHtml = sHtml & "<meta http-equiv=""Content-Style-Type"" content=""text/css"">" & vbCrLf
            sHtml = sHtml & "<title>はいぱー宛名ラベル作成 EX</title>" & vbCrLf
            sHtml = sHtml & "<style type=""text/css"">" & vbCrLf & "<!--" & vbCrLf

            'スタイルシート
            sHtml = sHtml & "table.pagebreak {page-break-after:always; border-style:none; table-layout:fixed;" & vbCrLf
            sHtml = sHtml & "    margin:0; }" & vbCrLf
            sHtml = sHtml & "table.nobreak {border-style:none; table-layout:fixed;" & vbCrLf
            sHtml = sHtml & "    margin:0; }" & vbCrLf
            ' Each label is a fixed-size box in millimetres with overflow hidden, so long text is
            ' clipped instead of shifting the grid. The top and left padding offset the text
            ' inside the label.
            sHtml = sHtml & "div.label {height:" & strLabelHeight & "mm; width:" & strLabelWidth & "mm; border-style:none;" & vbCrLf
            sHtml = sHtml & "    margin:0; padding-top:" & strLabelMarginTop & "mm ; padding-left:" & strLabelMarginLeft & "mm; overflow:hidden; }" & vbCrLf
            sHtml = sHtml & "table.inside {width:100%; margin:0; }" & vbCrLf

            ' Classes area0 to area4 style the postal code, address 1, address 2, organisation and
            ' name cells. The font shorthand reads style, variant, weight, size, family, e.g.
            ' "normal normal bold 4mm serif".
            sHtml = sHtml & "td.area0 {font:" & strF(0) & strFontSize(0) & "mm " & sFStyle & ";" & vbCrLf
            sHtml = sHtml & "    text-align:" & strA(0) & "; " & strV & "}" & vbCrLf
            sHtml = sHtml & "td.area1 {font:" & strF(1) & strFontSize(1) & "mm " & sFStyle & ";" & vbCrLf
            sHtml = sHtml & "    text-align:" & strA(1) & "; " & strV & "}" & vbCrLf
            sHtml = sHtml & "td.area2 {font:" & strF(2) & strFontSize(2) & "mm " & sFStyle & ";" & vbCrLf
            sHtml = sHtml & "    text-align:" & strA(2) & "; " & strV & "}" & vbCrLf
            sHtml = sHtml & "td.area3 {font:" & strF(3) & strFontSize(3) & "mm " & sFStyle & ";" & vbCrLf
            sHtml = sHtml & "    text-align:" & strA(3) & "; " & strV & "}" & vbCrLf
            sHtml = sHtml & "td.area4 {font:" & strF(4) & strFontSize(4) & "mm " & sFStyle & ";" & vbCrLf
            sHtml = sHtml & "    text-align:" & strA(4) & "; " & strV & "}" & vbCrLf
            sHtml = sHtml & "-->" & vbCrLf
            sHtml = sHtml & "</style>" & vbCrLf
            sHtml = sHtml & "</head>" & vbCrLf
            sHtml = sHtml & "<body>" & vbCrLf

            ' j indexes the label arrays across all pages and must start at 0. i runs on as the
            ' column counter from row to row.
            i = 0
            j = 0

            ' "/" is floating division and CInt rounds to nearest. With 25 labels at 3 columns by
            ' 4 rows (12 per page), 25/12 ≈ 2.08 rounds to 2, so pages 0 to 2 give three tables.
            For intPage = 0 To CInt(intCount / (intSDivision * intLDivision))

                'ページまたぎのラベルがなければ改ページ無しのテーブルタグ出力
                If (intPage + 1) * (intLDivision * intSDivision) <= intCount Then
                    sHtml = sHtml & "<table class=""pagebreak"" cellspacing=""0"">" & vbCrLf
                Else
                    sHtml = sHtml & "<table class=""nobreak"" cellspacing=""0"">" & vbCrLf
                End If


                '行ごとの処理
                For k = 1 To intLDivision

                    ' Stops adding rows once every label slot, blank leading ones included, has
                    ' been placed.
                    If j >= intCount Then
                        Exit For
                    End If

                    ' A row always emits intSDivision cells, even when fewer labels remain. The
                    ' arrays are sized intCount + intSDivision, so those trailing reads stay in
                    ' range, and their unset entries print as empty cells. The column loop's
                    ' bounds are fixed when it starts, so i only counts cells.
                    sHtml = sHtml & "<tr>" & vbCrLf

                    '列ごとの処理
                    For i = i To i + intSDivision - 1

                        ' The fields go in as stored. SetLabelData has already HTML-encoded the
                        ' entries, and blank slots hold &nbsp;. The print order is postal code,
                        ' address 1, address 2, organisation, name.
                        sHtml = sHtml & "<td class=""top""><div class=""label""><table class=""inside"" cellspacing=""0"">" & _
                            "<tr><td class=""area0"">" & sZipNum(j) & "</td></tr>" & _
                            "<tr><td class=""area1"">" & sAdd1(j) & "</td></tr>" & _
                            "<tr><td class=""area2"">" & sAdd2(j) & "</td></tr>" & _
                            "<tr><td class=""area3"">" & sOrg(j) & "</td></tr>" & _
                            "<tr><td class=""area4"">" & sPsn(j) & "</td></tr></table></div></td>" & vbCrLf

                        ' j advances once per cell and carries on across rows and pages.
                        j = j + 1
                    Next i
                    sHtml = sHtml & "</tr>" & vbCrLf

                Next k
                sHtml = sHtml & "</table>" & vbCrLf

            Next intPage

            sHtml = sHtml & "</body>" & vbCrLf & "</html>" & vbCrLf

        Catch ex As Exception
            Cursor.Current = Cursors.AppStarting
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.MakeHtml_1" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        ' The file is overwritten (append False) in Encoding.Default, the system's ANSI code page.
        ' The header above declares Shift_JIS, and the two agree on systems whose default code
        ' page is Shift_JIS.
        sw = New StreamWriter(strOutputFile, False, Encoding.Default)

        Try
            sw.Write(sHtml)
            Cursor.Current = Cursors.AppStarting
            MessageBox.Show("宛名ラベルを作成しました." & vbCrLf & "「表示(P)」をクリックするとブラウザが起動します.", "はいぱー宛名ラベル作成 EX", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Cursor.Current = Cursors.AppStarting
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.MakeHtml_sw" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' Closing in Finally flushes and releases the file whether or not Write succeeded.
            sw.Close()
            Cursor.Current = Cursors.AppStarting
        End Try

    End Sub

    ''' <summary>
    ''' Stops with a message when the list is empty, before the position dialog is opened.
    ''' </summary>
    Private Sub btnMake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMake.Click

        '##ラベル作成ボタンクリックまたはメニューの「ラベル作成」クリック

        If ListView1.Items.Count = 0 Then
            ' Nothing is generated, so btnShow keeps its current state.
            MessageBox.Show("作成するデータがありません", "はいぱー宛名ラベル作成 EX", MessageBoxButtons.OK)
            Exit Sub
        End If

        MakeLabel()

    End Sub

    ''' <summary>
    ''' Fills sZipNum, sAdd1, sAdd2, sOrg and sPsn by label slot and sets intCount for MakeHtml.
    ''' Only checked rows are used when any row is checked; otherwise every row is used. Each field
    ''' is HTML-encoded here, so MakeHtml can insert it unchanged.
    ''' </summary>
    Private Sub SetLabelData()

        'ラベル用のデータをセットする

        Dim blnNotSelectFlag As Boolean
        Dim i, Counter As Integer

        Try
            With ListView1

                '印刷する項目がチェックされているかを調べて、処理を分ける。
                If .CheckedItems.Count = 0 Then
                    '選択されていない場合
                    intCount = .Items.Count + intDummyLabel
                    blnNotSelectFlag = True
                Else
                    ' intCount counts slots, blank ones included: 3 checked rows with printing
                    ' from position 5 give 3 + 4 = 7.
                    intCount = .CheckedItems.Count + intDummyLabel
                    blnNotSelectFlag = False
                End If

                '配列の定義
                ReDim sZipNum(intCount + intSDivision)
                ReDim sAdd1(intCount + intSDivision)
                ReDim sAdd2(intCount + intSDivision)
                ReDim sPsn(intCount + intSDivision)
                ReDim sOrg(intCount + intSDivision)

                ' The leading blank labels skip positions already used on the sheet. If printing
                ' starts at position 5, intDummyLabel is 4: indexes 0 to 3 are &nbsp; and the
                ' first address goes to index 4.
                If intDummyLabel <> 0 Then

                    'A4で中のラベルがある場合

                    'ラベル
                    For Counter = 0 To intDummyLabel - 1
                        sZipNum(Counter) = "&nbsp;"
                        sAdd1(Counter) = "&nbsp;"
                        sAdd2(Counter) = "&nbsp;"
                        sPsn(Counter) = "&nbsp;"
                        sOrg(Counter) = "&nbsp;"
                    Next

                    '終了値を格納
                    Counter = intDummyLabel
                Else

                    '最初は0にしておく
                    Counter = 0
                End If


                '代入
                If blnNotSelectFlag = True Then

                    'チェックがついていない場合
                    For i = 0 To .Items.Count - 1
                        ' Subitems 1 and 2 form the name, 3 and 4 the organisation, 5 the postal
                        ' code, 6 address 1 and 7 address 2. Address 2 and the organisation are
                        ' printed only when their setting is 1; otherwise the slot is left empty.
                        Select Case bytOutputAdd2
                            Case 1
                                sAdd2(Counter) = HtmlText(.Items.Item(i).SubItems(7).Text)
                            Case Else
                                sAdd2(Counter) = ""
                        End Select

                        Select Case bytOutputOrg
                            Case 1
                                ' The two parts are joined with &nbsp; so they stay on one line.
                                ' "(なし)" is removed in its encoded form, so the Replace matches
                                ' whether the encoder keeps those characters or writes them as
                                ' numeric references (as Mono's does).
                                sOrg(Counter) = Replace(HtmlText(.Items.Item(i).SubItems(3).Text) & "&nbsp;" & HtmlText(.Items.Item(i).SubItems(4).Text), HtmlText("(なし)"), "")
                            Case Else
                                sOrg(Counter) = ""
                        End Select

                        ' The name is always printed, with "(なし)" removed the same way as for the
                        ' organisation.
                        sPsn(Counter) = Replace(HtmlText(.Items.Item(i).SubItems(1).Text) & "&nbsp;" & HtmlText(.Items.Item(i).SubItems(2).Text), HtmlText("(なし)"), "")
                        sZipNum(Counter) = HtmlText(.Items.Item(i).SubItems(5).Text)
                        sAdd1(Counter) = HtmlText(.Items.Item(i).SubItems(6).Text)

                        ' Counter starts after the blank slots and moves on once per row, so
                        ' labels follow list order.
                        Counter += 1
                    Next
                Else

                    'チェックがついている場合
                    For i = 0 To .Items.Count - 1
                        ' Uses the same field mapping as above, but only checked rows take a slot,
                        ' so the labels stay contiguous with no gaps for unchecked rows.
                        If .Items(i).Checked = True Then
                            Select Case bytOutputAdd2
                                Case 1
                                    sAdd2(Counter) = HtmlText(.Items.Item(i).SubItems(7).Text)
                                Case Else
                                    sAdd2(Counter) = ""
                            End Select

                            Select Case bytOutputOrg
                                Case 1
                                    sOrg(Counter) = Replace(HtmlText(.Items.Item(i).SubItems(3).Text) & "&nbsp;" & HtmlText(.Items.Item(i).SubItems(4).Text), HtmlText("(なし)"), "")
                                Case Else
                                    sOrg(Counter) = ""
                            End Select

                            sPsn(Counter) = Replace(HtmlText(.Items.Item(i).SubItems(1).Text) & "&nbsp;" & HtmlText(.Items.Item(i).SubItems(2).Text), HtmlText("(なし)"), "")
                            sZipNum(Counter) = HtmlText(.Items.Item(i).SubItems(5).Text)
                            sAdd1(Counter) = HtmlText(.Items.Item(i).SubItems(6).Text)

                            Counter += 1
                        End If
                    Next
                End If
            End With

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.SetLabelData" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Turns characters with meaning in HTML, such as &lt;, &gt; and &amp;, into entities, so
    ''' address text cannot break the generated markup.
    ''' </summary>
    Private Function HtmlText(ByVal s As String) As String

        'HTML出力用に文字列を変換する

        Return System.Net.WebUtility.HtmlEncode(s)

    End Function

    ''' <summary>
    ''' Opens the generated file; the button is enabled only after MakeLabel has run.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click

        '## ブラウザで表示ボタンクリック

        ShowHtml()

    End Sub

    ''' <summary>
    ''' IEの実行ファイルのパスを返す
    ''' </summary>
    ''' <returns>IEのパス、取得できない場合は空文字列を返す</returns>
    Private Function GetIEPath() As String

        'IEのパスを取得する。

        Dim IERegKey As Microsoft.Win32.RegistryKey
        Dim IERegValue As Object

        Try
            ' Opens the App Paths entry for IEXPLORE.EXE read-only (writable False); its default
            ' value holds the executable's path.
            IERegKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\IEXPLORE.EXE", False)
            If IERegKey Is Nothing Then
                GetIEPath = ""
                IERegKey.Close()
                Exit Function
            End If

            ' An empty name reads the key's unnamed default value, and the second "" is returned
            ' when that value is absent.
            IERegValue = IERegKey.GetValue("", "")
            IERegKey.Close()

            GetIEPath = CType(IERegValue, String)

        Catch ex As Exception
            ' Any exception while reading the registry also yields an empty string, matching the
            ' documented return.
            GetIEPath = ""

        End Try

    End Function

    ''' <summary>
    ''' Hands the postal-code lookup to SearchZipNum.
    ''' </summary>
    Private Sub btnZipCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZipCode.Click

        '## 郵便番号から住所設定ボタンをクリック

        SearchZipNum()
    End Sub

    ''' <summary>
    ''' Sorts the list by the clicked column, then renumbers and scrolls back to the selection.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick

        '##　リスト列クリック

        If ListView1.Items.Count = 0 Then
            Exit Sub
        End If

        ' Clicks on column 0 are ignored, so that column never drives a sort.
        If e.Column = 0 Then
            Exit Sub
        End If

        Try
            ' ListViewItemComparer（比較クラス）をインスタンス化
            ' クリックされた列番号をセットする
            ListView1.ListViewItemSorter = New ListViewItemComparer(e.Column)

            ' Assigning ListViewItemSorter sorts the items at once. Clearing it afterwards means
            ' later item changes are not re-sorted automatically.
            ListView1.ListViewItemSorter = Nothing

            ' Runs after the sort so it sees the new row order.
            SetRowNumbers()

            'ソート後選択行を表示
            If ListView1.SelectedItems.Count <> 0 Then
                ListView1.EnsureVisible(ListView1.SelectedItems(0).Index)
            End If
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.ListView1_ColumnClick" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Searches forward from the row after intFindIndex for the first row whose subitems 1 to 7
    ''' contain strFind, then selects it and scrolls to it. The hit's index is stored, so the next
    ''' call resumes below it. Reaching the end without a hit shows a message and sets blnEndFind.
    ''' </summary>
    Friend Sub FindNext()

        '次検索

        Dim j, i As Integer
        Dim flgFind As Integer

        Try
            flgFind = 0
            With ListView1

                For j = intFindIndex + 1 To .Items.Count - 1
                    For i = 1 To 7
                        ' String.IndexOf(String) compares case-sensitively using the current
                        ' culture.
                        If .Items(j).SubItems(i).Text.IndexOf(strFind) > -1 Then
                            .Items(j).Selected = True
                            .EnsureVisible(j)
                            flgFind = 1
                            intFindIndex = j
                            ' Exit For leaves only the column loop; flgFind then ends the row
                            ' loop.
                            Exit For
                        End If
                    Next i
                    If flgFind = 1 Then
                        Exit For
                    End If
                Next j

                If flgFind = 0 Then
                    MessageBox.Show("検索が終了しました.", "データ内検索", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    blnEndFind = True
                End If

            End With
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.FindNext" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Searches backward from intFindIndex toward row 0 using the same match rule as FindNext, and
    ''' sets blnEndFind when row 0 is passed without a hit.
    ''' </summary>
    Friend Sub FindRev()

        '前検索

        Dim j, i As Integer
        Dim flgFind As Integer

        Try
            flgFind = 0

            With ListView1

                ' j is decremented before use, so the first row examined is intFindIndex itself.
                ' If intFindIndex is -1, the loop body never runs and the end message is shown.
                j = intFindIndex + 1
                While j <> 0
                    j -= 1
                    For i = 1 To 7
                        If .Items(j).SubItems(i).Text.IndexOf(strFind) > -1 Then
                            .Items(j).Selected = True
                            .EnsureVisible(j)
                            flgFind = 1
                            ' Storing j - 1 makes the next call begin at the row above the hit.
                            ' With intFindIndex 5, rows 5, 4 and 3 are checked; a hit at 3 stores
                            ' 2, so the next search starts at row 2.
                            intFindIndex = j - 1
                            Exit For
                        End If
                    Next i
                    If flgFind = 1 Then
                        Exit While
                    End If
                End While

                If flgFind = 0 Then
                    MessageBox.Show("検索が終了しました.", "データ内検索", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    blnEndFind = True
                End If

            End With
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.FindRev" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Lets the form close only when CheckChanged does not return Cancel.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        '##フォーム終了イベント
        '=====================================================

        Select Case CheckChanged()
            Case DialogResult.Yes, DialogResult.No, DialogResult.Ignore
                e.Cancel = False
            Case Else
                ' Setting e.Cancel keeps the form open with its pending changes.
                e.Cancel = True
                Exit Sub
        End Select

        '==============================================


    End Sub

    ''' <summary>
    ''' Shows the print-position dialog and, on OK, generates the label file. The 1-based start
    ''' position becomes the count of blank leading labels: start 5 gives intDummyLabel 4.
    ''' SetLabelData must run before MakeHtml, because MakeHtml reads the arrays and intCount it
    ''' sets.
    ''' </summary>
    Private Sub MakeLabel()

        '## ラベル作成ダイアログを表示してラベル作成

        Dim dlgL As New dlgSetLabelPos

        Try
            dlgL.ShowDialog(Me)

            If dlgL.DialogResult = DialogResult.OK Then
                ' Start text that is not a number makes CInt throw, which the Catch below reports,
                ' so no file is built.
                intDummyLabel = CInt(dlgL.cmbPrintStart.Text) - 1
                SetLabelData()
                MakeHtml()

                ' The show controls are enabled once generation has run, and focus moves to
                ' btnShow.
                btnShow.Enabled = True
                MenuItemShow.Enabled = True
                btnShow.Select()
            End If

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.MakeLabel" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' The dialog is disposed whether or not generation succeeded.
            dlgL.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Opens strOutputFile for viewing. With bytUsedBrowser 0, or any value other than 1,
    ''' ShowOrgBrowser is used. With 1, the configured browser runs if its path is set and Dir finds
    ''' the file; otherwise, or if launching throws, it falls back to ShowOrgBrowser.
    ''' </summary>
    Private Sub ShowHtml()

        '## ラベル作成の用紙イメージを表示（IE･･）

        Dim i As Integer

        Try

            Cursor.Current = Cursors.WaitCursor
            'HTMLファイルを表示
            Select Case bytUsedBrowser
                Case 0
                    ShowOrgBrowser()
                Case 1
                    If strBrowserPath <> "" And Dir(strBrowserPath) <> "" Then
                        Try
                            ' Both the program path and the file are wrapped in quotes so paths
                            ' with spaces survive. Wait False returns the process id without
                            ' waiting for the browser.
                            i = Shell("""" & strBrowserPath & """ " & """" & strOutputFile & """", AppWinStyle.NormalFocus, False)
                        Catch ex As Exception
                            MessageBox.Show("指定されたブラウザがが見つかりませんでした." _
                                            , "表示", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ShowOrgBrowser()
                        End Try
                    Else
                        ShowOrgBrowser()
                    End If
                Case Else
                    ShowOrgBrowser()
            End Select
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.ShowHtml" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Writes the four registry values R, S, F and D, each as "0". The WriteReg results are stored
    ''' but never checked.
    ''' </summary>
    Private Sub MakeWinIni()

        Dim blnR As Boolean

        Try

            '初期化ファイル作成
            blnR = WriteReg("R", "0")
            blnR = WriteReg("S", "0")
            blnR = WriteReg("F", "0")
            blnR = WriteReg("D", "0")

        Catch ex As Exception

            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.MWI" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Runs the start-up registry check. When ExistReg reports nothing, MakeWinIni seeds the
    ''' values, so R reads "0" and the info dialog is shown. Yes records R "1", the current time
    ''' through Date2String in S, F "0", and D as yyyy/MM/dd. OK records R "1", S "0" and the fixed
    ''' F string, and disables the registration menu. Cancel, an unknown R, or any exception sets
    ''' blnCancelAll.
    ''' </summary>
    Private Sub GetWinIni()

        'レジストリのキーと値を確認

        Dim blnR As Boolean
        Dim sR, sV As String
        Dim dt As DateTime

        blnCancelAll = False

        Dim dlgI As dlgInfo

        Try

            '初期化ファイルが存在しない場合
            If ExistReg() = False Then

                '初期化ファイル作成
                MakeWinIni()
            End If

            '初期化ファイル読み込み
            sR = ReadReg("R")

            '登録回数による処理の分岐
            Select Case sR
                ' Each handled dialog result exits the method. Any other result falls through to
                ' the F check below.
                Case "0"

                    'ダイアログを表示
                    dlgI = New dlgInfo
                    dlgI.ShowDialog(Me)

                    Select Case dlgI.DialogResult
                        Case DialogResult.Yes

                            'お試し版の開始日を登録
                            '登録フラグ＝「1」
                            dt = Date.Now

                            'ファイル書き込み
                            blnR = WriteReg("R", "1")
                            blnR = WriteReg("S", Date2String(dt))
                            blnR = WriteReg("F", "0")
                            blnR = WriteReg("D", dt.ToString("yyyy/MM/dd"))
                            Me.Text = "はいぱー宛名ラベル作成 EX の試用を開始しました"
                            dlgI.Dispose()
                            Exit Sub
                        Case DialogResult.OK

                            '本登録の開始
                            'MW 登録フラグ＝「1」
                            'MW シリアル入力フラグ＝「HDYFH8HRT」

                            'ファイル書き込み
                            blnR = WriteReg("R", "1")
                            blnR = WriteReg("S", "0")
                            blnR = WriteReg("F", "HDYFH8HRT")
                            Me.Text = "はいぱー宛名ラベル作成 EX ご登録ありがとうございました"
                            MenuItemRegist.Enabled = False
                            dlgI.Dispose()
                            Exit Sub
                        Case DialogResult.Cancel
                            dlgI.Dispose()
                            blnCancelAll = True
                            Exit Sub
                    End Select

                ' R "1" needs no dialog and goes straight on to the F check.
                Case "1"

                    'お試し版未登録か、本登録されている場合

                Case Else
                    MessageBox.Show("GWI1:初期化ファイルの読み込みに失敗しました", "はいぱー宛名ラベル作成 EX", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    blnCancelAll = True
                    Exit Sub
            End Select

            '登録フラグを確認してシリアル入力済みなら
            sV = ReadReg("F")
            ' An F equal to the fixed string written in the OK branch disables the registration
            ' menu, "0" calls GetTrialDate, and any other value changes nothing.
            Select Case sV
                Case "HDYFH8HRT"

                    'すでに本登録されているならメニューの編集不可
                    MenuItemRegist.Enabled = False

                Case "0"

                    'シリアル未入力
                    GetTrialDate()
            End Select


        Catch ex As Exception

            MessageBox.Show("GWI2:初期化ファイルの読み込みに失敗しました", "はいぱー宛名ラベル作成 EX", MessageBoxButtons.OK, MessageBoxIcon.Error)
            blnCancelAll = True

        Finally

        End Try

    End Sub


    ''' <summary>
    ''' GetWinIni is the only place in this code that sets blnCancelAll. Once it is True, the next
    ''' activation closes the form, and frmMain_Closing still runs CheckChanged first.
    ''' </summary>
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        '========================================================================================
        '　　　　　　処理開始
        '========================================================================================
        If blnCancelAll = True Then
            Me.Close()
            Exit Sub
        End If

    End Sub

End Class
