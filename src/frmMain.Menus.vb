' Menu and context-menu handlers for the main form, which keeps an address list in ListView1. Most
' handlers either hand off to routines elsewhere in the class (SetNewData, WriteData, RemoveData,
' MakeLabel and others) or open a dialog, then dispose of it in a Finally block. The handlers
' share class state: strCsvFileName and strMyDocPath for saving, intFindIndex for the search
' dialog, intListFontSize for the list font, and strOutputFile for the print browser. Nearly every
' handler catches its own exceptions and shows them in a message box, so one failed menu action
' does not end the program.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '検索中のインデックス


    '保存メニュー
    Private Sub MenuItemSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSaveAs.Click

        ' With no rows there is nothing to write, so the save dialog is never opened.
        If ListView1.Items.Count = 0 Then
            MessageBox.Show("保存するデータがありません.", "はいぱー宛名ラベル作成 EX", _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Any exception from the dialog or from WriteFile ends up in the single Catch below, which
        ' names this handler and shows the exception text.
        Try
            With Me.SaveFileDialog1
                '初期表示ファイル名がすでにある場合
                If strCsvFileName <> "" Then
                    ' Dir returns only the file-name part of a path whose file exists; for a path
                    ' such as C:\data\list.csv it gives list.csv, so the dialog suggests the
                    ' current file's name.
                    .FileName = Dir(strCsvFileName)
                Else
                    .FileName = ""
                End If
                .Filter = "住所録ファイル(*.CSV)|*.csv"
                .InitialDirectory = strMyDocPath
                .Title = "名前を付けて住所録ファイルを保存"
                .DefaultExt = "csv"
                ' The dialog asks before replacing an existing file, so WriteFile is only reached
                ' after the user has confirmed.
                .OverwritePrompt = True
                'ダイアログを表示する
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    'ファイルを保存する
                    strCsvFileName = .FileName
                    'ファイルに書き込む
                    WriteFile(.FileName)
                Else
                    ' Cancelling leaves strCsvFileName as it was, so a later save still suggests
                    ' the previous file.
                    Exit Sub
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.MenuSaveAs_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    'アプリケーション終了
    Private Sub MenuItemQuit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemQuit.Click
        '終了
        Me.Close()
    End Sub

    '検索メニュー
    Private Sub MenuItemFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemFind.Click

        ' The search dialog is only useful with rows to search, so an empty list stops here.
        If ListView1.Items.Count = 0 Then
            MessageBox.Show("検索するデータがありません", "はいぱー宛名ラベル作成 EX", _
                            MessageBoxButtons.OK)
            Exit Sub
        End If


        Dim f As dlgFind

        Try
            If ListView1.SelectedItems.Count = 0 Then
                intFindIndex = -1
            Else
                ' The index stored is one less than the selected row's. With row 3 selected it is
                ' 2; with no selection it is -1, one before row 0.
                intFindIndex = ListView1.SelectedItems(0).Index - 1
            End If

            ' Show is modeless and returns at once, so the menu stays disabled after this handler
            ' ends while the dialog is still open.
            MenuItemFind.Enabled = False 'メニューを使用不可にする
            f = New dlgFind
            ' As an owned form, the dialog stays above this form and is closed with it.
            Me.AddOwnedForm(f)
            f.Owner = Me
            f.Show()

        Catch ex As Exception

            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.Menuitemfind_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    '郵便番号サービス
    Private Sub MenuItemZip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemZip.Click
        SearchZipNum()
    End Sub

    '新規入力リセット
    Private Sub MenuItemNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemNew.Click
        SetNewData()
    End Sub

    '削除
    Private Sub MenuItemRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemRemove.Click
        ' The menu item and the context-menu item at the end of this class both call RemoveData,
        ' so both remove rows the same way.
        RemoveData()
    End Sub

    'データ書き込み
    Private Sub MenuItemWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemWrite.Click
        WriteData()

    End Sub

    '１行↑ に移動
    Private Sub MenuItemListUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemListUp.Click
        ListItemUp()
    End Sub

    '１行↓ に移動
    Private Sub MenuItemListDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemListDown.Click
        ListItemDown()
    End Sub

    'ラベル設定
    Private Sub MenuItemDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemDesign.Click
        Dim f As frmDesign
        f = New frmDesign
        Try
            ' ShowDialog(Me) blocks until the settings window closes. A form shown this way is not
            ' disposed on close, which is why Finally disposes of it.
            f.ShowDialog(Me)

        Catch ex As Exception

            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.MenuDesign_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            f.Dispose()
        End Try

    End Sub

    'リスト表示文字ポイント
    Private Sub MenuItemListFontSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemListFontSize.Click

        Dim f As New dlgListFontSize

        Try
            ' The current size is shown as the combo box's starting text. After OK the edited text
            ' is read back and a new font is built from it; cancelling leaves the list font as it
            ' was.
            f.cmbListFontSize.Text = intListFontSize
            f.ShowDialog(Me)
            If f.DialogResult = Windows.Forms.DialogResult.OK Then
                intListFontSize = f.cmbListFontSize.Text
                ' A new Font object is assigned to the whole list, so every row is redrawn at the
                ' chosen size.
                ListView1.Font = New System.Drawing.Font("MS UI Gothic", intListFontSize, Drawing.FontStyle.Regular)
            End If

        Catch ex As Exception

            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.MenuListFontSize_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            f.Dispose()
        End Try

    End Sub

    'ラベル作成メニュー
    Private Sub MenuItemMake_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemMake.Click
        ' Label creation needs at least one row. MakeLabel is reached only past this check.
        If ListView1.Items.Count = 0 Then
            MessageBox.Show("作成するデータがありません", "はいぱー宛名ラベル作成 EX", _
                MessageBoxButtons.OK)
            Exit Sub
        End If
        MakeLabel()

    End Sub

    'ブラウザーで表示
    Private Sub MenuItemShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemShow.Click
        ShowHtml()

    End Sub

    'ヘルプ
    Private Sub MenuItemShowHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemShowHelp.Click
        ' The help file is looked up in the folder the program started from.
        Try
            ' In the program folder, as for Readme.txt.
            Help.ShowHelp(New System.Windows.Forms.Control, Application.StartupPath & "\halmakerEx.chm")

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.MenuHelp_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

    'バージョン情報
    Private Sub MenuItemVersion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemVersion.Click
        Dim f As New dlgVersion
        Try
            ' The version dialog is modal and is disposed in Finally, whether or not it raised an
            ' error.
            f.ShowDialog(Me)

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.MenuVersion_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            f.Dispose()
        End Try
    End Sub

    'READ ME
    Private Sub MenuItemReadMe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemReadMe.Click

        ' Process.Start opens the text file with whatever program the system associates with it.
        Try
            System.Diagnostics.Process.Start(Application.StartupPath & "\Readme.txt")

        Catch ex As Exception
            ' Any failure gets this fixed message instead of the exception text.
            MessageBox.Show("Readme.txt を開くことができませんでした.", "ReadMeを開く", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    '登録メニュー
    Private Sub MenuItemRegist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemRegist.Click
        Dim f As New dlgReg
        Dim regRet As Boolean
        Try
            ' The three WriteReg calls, the title change and the menu disabling happen only when
            ' the dialog returns OK. Any other result leaves the form unchanged.
            f.ShowDialog(Me)
            If f.DialogResult = Windows.Forms.DialogResult.OK Then
                regRet = WriteReg("R", "1")
                regRet = WriteReg("S", "0")
                regRet = WriteReg("F", "HDYFH8HRT")
                Me.Text = "はいぱー宛名ラベル作成 EX ご登録ありがとうございました"
                ' Disabling the item keeps the registration dialog from being opened again in this
                ' session.
                MenuItemRegist.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.MenuReg_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            f.Dispose()

        End Try


    End Sub

    ' ************************************************************************
    '                   コンテキストメニュー
    ' ************************************************************************
    '全てをチェック
    Private Sub CMenuCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuCheckAll.Click
        Dim i As Integer
        Try

            ' Every item is checked in a loop from 0 to Count - 1. The early exit on an empty list
            ' means the loop never starts with an upper bound of -1.
            With Me.ListView1
                If .Items.Count = 0 Then
                    Exit Sub
                End If

                For i = 0 To .Items.Count - 1
                    .Items.Item(i).Checked = True
                Next i
            End With

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.MenuCheckAll_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    '全てチェックオフ
    Private Sub CMenuCheckOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuCheckOff.Click
        Dim i As Integer
        Try

            ' This mirrors CMenuCheckAll_Click but clears each check box.
            With Me.ListView1
                If .Items.Count = 0 Then
                    Exit Sub
                End If

                For i = 0 To .Items.Count - 1
                    .Items.Item(i).Checked = False
                Next i
            End With

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.MenuCheckOff_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    '削除
    Private Sub CMenuRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuRemoveItem.Click
        RemoveData()

    End Sub

    '　WEBサイトへ
    Private Sub MnuWebSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuWebSite.Click
        Try
            ' The site is opened through f_OpenUrl, with this form passed along.
            f_OpenUrl("http://www.hyperlabel.example/", Me)
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.mnuWebSite_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub MnuZipData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuZipData.Click

        Try
            ' This works like MnuWebSite_Click, with a different page on the same site.
            f_OpenUrl("http://www.hyperlabel.example/download/index.html#hal", Me)

        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & _
                            "発生場所:frmMain.mnuZipData_Click" & vbCrLf & _
                            "エラー内容:" & ex.Message, "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub MenuItemSelectBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSelectBrowser.Click
        ' The browser-choice dialog is shown modally on its default instance, without an owner
        ' argument.
        dlgBrowser.ShowDialog()
    End Sub


    ''' <summary>
    ''' Shows strOutputFile in the shared print-browser window. The navigation comes first, so a
    ''' window that is already open still loads the latest output before the check below.
    ''' </summary>
    Private Sub ShowOrgBrowser()

        Try
            frmOrgBrowser.WebBrowser1.Navigate(New Uri("file://" & strOutputFile))
            frmOrgBrowser.ToolStripStatusLabel1.Text = strOutputFile
            frmOrgBrowser.Text = "印刷用ブラウザ"
            ' The first call shows the window as owned by this form. Later calls only report that
            ' it is open and restore it from minimized or maximized to normal size.
            If frmOrgBrowser.Visible = False Then
                frmOrgBrowser.Show(Me)
            Else
                MsgBox("印刷用ブラウザはすでに起動しています。", vbInformation, "印刷用ブラウザ")
                frmOrgBrowser.WindowState = FormWindowState.Normal
            End If

        Catch ex As Exception
            Dim iErrNum As Integer

            ' Inside a Catch, Visual Basic fills Err from the caught exception, so Err.Number
            ' holds that exception's error number.
            iErrNum = Err.Number

            Select Case iErrNum
                ' Number 5 is handled exactly like the already-open branch above: an information
                ' message, then the window is restored.
                Case 5
                    MsgBox("印刷用ブラウザはすでに起動しています。", vbInformation, "印刷用ブラウザ")
                    frmOrgBrowser.WindowState = FormWindowState.Normal
                Case Else
                    MsgBox("ご迷惑をおかけしています.(frmMain.ShowOrgBrowser)" & vbCrLf & _
                            "想定外の事象が発生しました。" & vbCrLf & _
                            "番号: " & Str(Err.Number) & vbCrLf & _
                            "内容: " & Err.Description, vbCritical, "エラー情報")
            End Select
            ' Err is reset so the error number from this failure does not carry over to later code
            ' that reads Err.
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Closes the print browser if it is currently shown. Any exception is swallowed, so callers
    ''' can run this without checking the window's state first.
    ''' </summary>
    Private Sub CheckBrowserClosed()
        Try
            If frmOrgBrowser.Visible = True Then
                frmOrgBrowser.Close()
            End If

        Catch ex As Exception
            'Do Nothing
        End Try
    End Sub

End Class
