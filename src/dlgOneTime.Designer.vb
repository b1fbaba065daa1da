Partial Public Class dlgOneTime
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
	Friend WithEvents lblKeyWord As System.Windows.Forms.Label
	Friend WithEvents txtKeyWord As System.Windows.Forms.TextBox
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.lblKeyWord = New System.Windows.Forms.Label()
		Me.txtKeyWord = New System.Windows.Forms.TextBox()
		Me.btnOK = New System.Windows.Forms.Button()
		Me.btnCancel = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(11, 13)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(355, 18)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "テキストボックスにキーワードを手入力した後「OK」をクリックしてください."
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(11, 38)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(58, 19)
		Me.Label2.TabIndex = 1
		Me.Label2.Text = "キーワード:"
		'
		'lblKeyWord
		'
		Me.lblKeyWord.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblKeyWord.Location = New System.Drawing.Point(74, 38)
		Me.lblKeyWord.Name = "lblKeyWord"
		Me.lblKeyWord.Size = New System.Drawing.Size(172, 19)
		Me.lblKeyWord.TabIndex = 2
		Me.lblKeyWord.Text = "Label3"
		'
		'txtKeyWord
		'
		Me.txtKeyWord.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtKeyWord.Location = New System.Drawing.Point(11, 64)
		Me.txtKeyWord.Name = "txtKeyWord"
		Me.txtKeyWord.Size = New System.Drawing.Size(172, 19)
		Me.txtKeyWord.TabIndex = 0
		'
		'btnOK
		'
		Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnOK.Location = New System.Drawing.Point(236, 64)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(74, 26)
		Me.btnOK.TabIndex = 1
		Me.btnOK.Text = "O K"
		'
		'btnCancel
		'
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCancel.Location = New System.Drawing.Point(316, 64)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(74, 26)
		Me.btnCancel.TabIndex = 2
		Me.btnCancel.Text = "キャンセル"
		'
		'dlgOneTime
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.ClientSize = New System.Drawing.Size(411, 107)
		Me.ControlBox = False
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.txtKeyWord)
		Me.Controls.Add(Me.lblKeyWord)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "dlgOneTime"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "ワンタイム試用"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
