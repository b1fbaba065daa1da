Imports System.Collections.Generic
Imports System.IO

''' <summary>
''' Postal-code search on the data files (*.CSV, in the column layout of Japan Post's national
''' postal-code file) in strZipPath: by code (RadioButton1) or by address (RadioButton2). The
''' chosen entry goes to txtZipNum and lblAddress, which the caller reads on OK.
''' </summary>
Public Class dlgZipNum

    ' 検索結果 (郵便番号7桁, 住所)
    Private lstCode As New List(Of String)
    ''' <summary>
    ''' lstCode and lstAddress are filled in step with ListBox1's items, so a list index picks the
    ''' matching code and address from both lists.
    ''' </summary>
    Private lstAddress As New List(Of String)

    Private Sub dlgZipNum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 呼び出し元が住所 1 を lblAddress に入れている
        txtAddress.Text = lblAddress.Text
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim strKey As String
        Dim strFile, strLine, strAddress As String
        Dim f() As String

        If RadioButton1.Checked Then
            ' Hyphens are removed so "100-0001" becomes "1000001" and can match the file's code.
            ' The match is by prefix, so "100" finds every code starting with it.
            strKey = Replace(txtZipNum.Text, "-", "").Trim
        Else
            strKey = txtAddress.Text.Trim
        End If
        If strKey = "" Then
            MessageBox.Show("検索する郵便番号または住所を入力して下さい.", "郵便番号検索", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' All three lists are cleared together, which keeps their indexes aligned.
        lstCode.Clear()
        lstAddress.Clear()
        ListBox1.Items.Clear()
        Cursor.Current = Cursors.WaitCursor
        Try
            For Each strFile In Directory.GetFiles(strZipPath)
                ' ToUpper makes the extension test case-insensitive, so ".csv" files are read too.
                If Path.GetExtension(strFile).ToUpper = ".CSV" Then
                    For Each strLine In File.ReadAllLines(strFile, System.Text.Encoding.Default)
                        ' (2)郵便番号, (6)都道府県, (7)市区町村, (8)町域
                        f = Split(Replace(strLine, """", ""), ",")
                        ' Lines with fewer than nine fields are skipped, which keeps f(8) in
                        ' range.
                        If f.Length > 8 Then
                            strAddress = f(6) & f(7) & f(8)
                            ' A code search matches from the start of the code, and an address
                            ' search matches anywhere in the joined prefecture, city and town
                            ' text.
                            If (RadioButton1.Checked And f(2).StartsWith(strKey)) Or _
                               (RadioButton2.Checked And strAddress.Contains(strKey)) Then
                                lstCode.Add(f(2))
                                lstAddress.Add(strAddress)
                                ListBox1.Items.Add(FormatZip(f(2)) & "  " & strAddress)
                            End If
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            ' An error ends the scan, but entries found before it stay in the list.
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:dlgZipNum.btnSearch_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor.Current = Cursors.Default

        If ListBox1.Items.Count = 0 Then
            MessageBox.Show("該当するデータが見つかりませんでした.", "郵便番号検索", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Selecting the first entry raises SelectedIndexChanged, which fills txtZipNum and
            ' lblAddress.
            ListBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' The index is -1 when nothing is selected, and indexing the lists with it would throw.
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        txtZipNum.Text = FormatZip(lstCode(ListBox1.SelectedIndex))
        lblAddress.Text = lstAddress(ListBox1.SelectedIndex)
    End Sub

    ' 1000001 → 100-0001
    Private Function FormatZip(ByVal s As String) As String
        ' Only 7-character codes get the hyphen, so "12345" is returned as it is.
        If s.Length <> 7 Then Return s
        Return s.Substring(0, 3) & "-" & s.Substring(3)
    End Function
End Class
