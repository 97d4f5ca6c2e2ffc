<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_AlteraSenha
#Region "Código gerado pelo Windows Form Designer "
	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents cmd_Alterar As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmd_Cancelar = New System.Windows.Forms.Button()
		Me.cmd_Alterar = New System.Windows.Forms.Button()
		Me.lbl_SenhaAtual = New System.Windows.Forms.Label()
		Me.lbl_NovaSenha1 = New System.Windows.Forms.Label()
		Me.lbl_NovaSenha2 = New System.Windows.Forms.Label()
		Me.txt_SenhaAtual = New System.Windows.Forms.TextBox()
		Me.txt_NovaSenha1 = New System.Windows.Forms.TextBox()
		Me.txt_NovaSenha2 = New System.Windows.Forms.TextBox()
		Me.SuspendLayout()
		'
		'cmd_Cancelar
		'
		Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Cancelar.Location = New System.Drawing.Point(112, 105)
		Me.cmd_Cancelar.Name = "cmd_Cancelar"
		Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Cancelar.Size = New System.Drawing.Size(73, 22)
		Me.cmd_Cancelar.TabIndex = 7
		Me.cmd_Cancelar.Text = "&Cancelar"
		Me.cmd_Cancelar.UseVisualStyleBackColor = False
		'
		'cmd_Alterar
		'
		Me.cmd_Alterar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Alterar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Alterar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Alterar.Location = New System.Drawing.Point(24, 105)
		Me.cmd_Alterar.Name = "cmd_Alterar"
		Me.cmd_Alterar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Alterar.Size = New System.Drawing.Size(73, 22)
		Me.cmd_Alterar.TabIndex = 6
		Me.cmd_Alterar.Text = "&Alterar"
		Me.cmd_Alterar.UseVisualStyleBackColor = False
		'
		'lbl_SenhaAtual
		'
		Me.lbl_SenhaAtual.AutoSize = True
		Me.lbl_SenhaAtual.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_SenhaAtual.Location = New System.Drawing.Point(24, 18)
		Me.lbl_SenhaAtual.Name = "lbl_SenhaAtual"
		Me.lbl_SenhaAtual.Size = New System.Drawing.Size(79, 15)
		Me.lbl_SenhaAtual.TabIndex = 8
		Me.lbl_SenhaAtual.Text = "Senha atual.:"
		'
		'lbl_NovaSenha1
		'
		Me.lbl_NovaSenha1.AutoSize = True
		Me.lbl_NovaSenha1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_NovaSenha1.Location = New System.Drawing.Point(24, 45)
		Me.lbl_NovaSenha1.Name = "lbl_NovaSenha1"
		Me.lbl_NovaSenha1.Size = New System.Drawing.Size(76, 15)
		Me.lbl_NovaSenha1.TabIndex = 8
		Me.lbl_NovaSenha1.Text = "Nova senha:"
		'
		'lbl_NovaSenha2
		'
		Me.lbl_NovaSenha2.AutoSize = True
		Me.lbl_NovaSenha2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_NovaSenha2.Location = New System.Drawing.Point(24, 69)
		Me.lbl_NovaSenha2.Name = "lbl_NovaSenha2"
		Me.lbl_NovaSenha2.Size = New System.Drawing.Size(76, 15)
		Me.lbl_NovaSenha2.TabIndex = 8
		Me.lbl_NovaSenha2.Text = "Nova senha:"
		'
		'txt_SenhaAtual
		'
		Me.txt_SenhaAtual.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_SenhaAtual.Location = New System.Drawing.Point(106, 15)
		Me.txt_SenhaAtual.MaxLength = 12
		Me.txt_SenhaAtual.Name = "txt_SenhaAtual"
		Me.txt_SenhaAtual.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txt_SenhaAtual.Size = New System.Drawing.Size(81, 21)
		Me.txt_SenhaAtual.TabIndex = 9
		Me.txt_SenhaAtual.Text = "000000000000000"
		'
		'txt_NovaSenha1
		'
		Me.txt_NovaSenha1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_NovaSenha1.Location = New System.Drawing.Point(106, 41)
		Me.txt_NovaSenha1.MaxLength = 12
		Me.txt_NovaSenha1.Name = "txt_NovaSenha1"
		Me.txt_NovaSenha1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txt_NovaSenha1.Size = New System.Drawing.Size(81, 21)
		Me.txt_NovaSenha1.TabIndex = 9
		Me.txt_NovaSenha1.Text = "000000000000000"
		'
		'txt_NovaSenha2
		'
		Me.txt_NovaSenha2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_NovaSenha2.Location = New System.Drawing.Point(106, 67)
		Me.txt_NovaSenha2.MaxLength = 12
		Me.txt_NovaSenha2.Name = "txt_NovaSenha2"
		Me.txt_NovaSenha2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txt_NovaSenha2.Size = New System.Drawing.Size(81, 21)
		Me.txt_NovaSenha2.TabIndex = 9
		Me.txt_NovaSenha2.Text = "000000000000000"
		'
		'frm_AlteraSenha
		'
		Me.AcceptButton = Me.cmd_Alterar
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmd_Cancelar
		Me.ClientSize = New System.Drawing.Size(210, 144)
		Me.Controls.Add(Me.txt_NovaSenha2)
		Me.Controls.Add(Me.txt_NovaSenha1)
		Me.Controls.Add(Me.txt_SenhaAtual)
		Me.Controls.Add(Me.lbl_NovaSenha2)
		Me.Controls.Add(Me.lbl_NovaSenha1)
		Me.Controls.Add(Me.lbl_SenhaAtual)
		Me.Controls.Add(Me.cmd_Cancelar)
		Me.Controls.Add(Me.cmd_Alterar)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(210, 328)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frm_AlteraSenha"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Alteração de senha"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents lbl_SenhaAtual As System.Windows.Forms.Label
	Friend WithEvents lbl_NovaSenha1 As System.Windows.Forms.Label
	Friend WithEvents lbl_NovaSenha2 As System.Windows.Forms.Label
	Friend WithEvents txt_SenhaAtual As System.Windows.Forms.TextBox
	Friend WithEvents txt_NovaSenha1 As System.Windows.Forms.TextBox
	Friend WithEvents txt_NovaSenha2 As System.Windows.Forms.TextBox
#End Region
End Class
