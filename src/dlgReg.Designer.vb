Partial Public Class dlgReg
	Inherits System.Windows.Forms.Form

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer

	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents txtLicenseKey As System.Windows.Forms.TextBox
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.txtLicenseKey = New System.Windows.Forms.TextBox()
		Me.btnOK = New System.Windows.Forms.Button()
		Me.btnCancel = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(17, 13)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(166, 18)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "ライセンスキーを入力して下さい"
		'
		'txtLicenseKey
		'
		Me.txtLicenseKey.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtLicenseKey.Location = New System.Drawing.Point(17, 38)
		Me.txtLicenseKey.MaxLength = 30
		Me.txtLicenseKey.Name = "txtLicenseKey"
		Me.txtLicenseKey.Size = New System.Drawing.Size(184, 19)
		Me.txtLicenseKey.TabIndex = 0
		'
		'btnOK
		'
		Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnOK.Location = New System.Drawing.Point(17, 70)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(89, 26)
		Me.btnOK.TabIndex = 1
		Me.btnOK.Text = "O K"
		'
		'btnCancel
		'
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCancel.Location = New System.Drawing.Point(112, 70)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(89, 26)
		Me.btnCancel.TabIndex = 2
		Me.btnCancel.Text = "キャンセル"
		'
		'dlgReg
		'
		Me.AcceptButton = Me.btnOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(229, 119)
		Me.ControlBox = False
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.txtLicenseKey)
		Me.Controls.Add(Me.Label1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "dlgReg"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "はいぱー宛名ラベル作成 EX　登録"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
