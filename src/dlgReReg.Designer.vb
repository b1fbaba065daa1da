Partial Public Class dlgReReg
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
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents txtLicenseKey As System.Windows.Forms.TextBox
	Friend WithEvents btnRegist As System.Windows.Forms.Button
	Friend WithEvents btnOntime As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.txtLicenseKey = New System.Windows.Forms.TextBox()
		Me.btnRegist = New System.Windows.Forms.Button()
		Me.btnOntime = New System.Windows.Forms.Button()
		Me.btnCancel = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(11, 13)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(155, 18)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "ご試用ありがとうございました."
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(11, 38)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(178, 19)
		Me.Label2.TabIndex = 1
		Me.Label2.Text = "ライセンスキーを入力してください."
		'
		'txtLicenseKey
		'
		Me.txtLicenseKey.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtLicenseKey.Location = New System.Drawing.Point(11, 64)
		Me.txtLicenseKey.MaxLength = 30
		Me.txtLicenseKey.Name = "txtLicenseKey"
		Me.txtLicenseKey.Size = New System.Drawing.Size(155, 19)
		Me.txtLicenseKey.TabIndex = 0
		'
		'btnRegist
		'
		Me.btnRegist.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnRegist.Location = New System.Drawing.Point(200, 13)
		Me.btnRegist.Name = "btnRegist"
		Me.btnRegist.Size = New System.Drawing.Size(109, 25)
		Me.btnRegist.TabIndex = 1
		Me.btnRegist.Text = "登　録"
		'
		'btnOntime
		'
		Me.btnOntime.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnOntime.Location = New System.Drawing.Point(200, 45)
		Me.btnOntime.Name = "btnOntime"
		Me.btnOntime.Size = New System.Drawing.Size(109, 25)
		Me.btnOntime.TabIndex = 2
		Me.btnOntime.Text = "ワンタイム試用"
		'
		'btnCancel
		'
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCancel.Location = New System.Drawing.Point(200, 77)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(109, 25)
		Me.btnCancel.TabIndex = 3
		Me.btnCancel.Text = "キャンセル"
		'
		'dlgReReg
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(321, 118)
		Me.ControlBox = False
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOntime)
		Me.Controls.Add(Me.btnRegist)
		Me.Controls.Add(Me.txtLicenseKey)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "dlgReReg"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "はいぱー宛名ラベル作成 EX　試用期間終了"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
