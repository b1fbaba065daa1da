' Search dialog that hands the typed text to its owning frmMain and drives forward and backward
' searches there. Each search stores the text in the shared strFind, clears blnEndFind, then calls
' the owner's FindNext or FindRev. Afterwards blnEndFind decides whether that direction's button
' stays enabled, and the opposite direction's button is always re-enabled. The dialog expects a
' frmMain owner, and closing it re-enables the owner's MenuItemFind and focuses its ListView1.
Imports System.Windows.Forms

Public Class dlgFind
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#End Region

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' This guard repeats the TextChanged rule, so an empty box does nothing; an owner that is
        ' not a frmMain makes CType throw, and the Catch reports it.
        If Me.txtFind.Text.Length > 0 Then
            Try
                strFind = Me.txtFind.Text
                blnEndFind = False
                CType(Me.Owner, frmMain).FindNext()
                ' Brings the dialog back to the front after the owner's search has run, so another
                ' search can follow straight away.
                Me.Activate()
                ' If blnEndFind is True after FindNext, forward search is disabled; a backward
                ' search re-enables it.
                If blnEndFind Then btnFind.Enabled = False
                btnFindRev.Enabled = True
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." + vbCrLf + _
                        "発生場所:dlgFind.btnFind_Click" + vbCrLf + _
                        "エラー内容:" + ex.Message, "エラー情報", _
                        System.Windows.Forms.MessageBoxButtons.OK, _
                        System.Windows.Forms.MessageBoxIcon.Error)
            End Try

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    Private Sub dlgFind_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both buttons start disabled and are enabled only when TextChanged sees non-empty text.
        Me.btnFind.Enabled = False
        Me.btnFindRev.Enabled = False

    End Sub


    Private Sub dlgFind_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Try
            ' Restores the owner's find menu item and moves focus to its list once this dialog has
            ' closed.
            CType(Me.Owner, frmMain).MenuItemFind.Enabled = True
            CType(Me.Owner, frmMain).ListView1.Select()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." + vbCrLf + _
                    "発生場所:dlgFind.closed" + vbCrLf + _
                    "エラー内容:" + ex.Message, "エラー情報", _
                    System.Windows.Forms.MessageBoxButtons.OK, _
                    System.Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub txtFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged
        '文字列ある場合ボタンを押せるようにする
        If Me.txtFind.Text <> "" Then
            Me.btnFind.Enabled = True
            Me.btnFindRev.Enabled = True
        Else
            Me.btnFind.Enabled = False
            Me.btnFindRev.Enabled = False
        End If
    End Sub


    Private Sub btnFindRev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindRev.Click
        If Me.txtFind.Text.Length > 0 Then
            Try
                strFind = Me.txtFind.Text
                blnEndFind = False
                CType(Me.Owner, frmMain).FindRev()
                Me.Activate()
                ' Mirrors the forward case: if blnEndFind is True, reverse search is disabled, and
                ' forward search is enabled again.
                If blnEndFind Then btnFindRev.Enabled = False
                btnFind.Enabled = True
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." + vbCrLf + _
                        "発生場所:dlgFind.btnFindRev_Click" + vbCrLf + _
                        "エラー内容:" + ex.Message, "エラー情報", _
                        System.Windows.Forms.MessageBoxButtons.OK, _
                        System.Windows.Forms.MessageBoxIcon.Error)
            End Try

        End If
    End Sub

End Class
