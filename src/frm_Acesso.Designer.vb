<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Acesso
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents cmd_Entrar As System.Windows.Forms.Button
	Public WithEvents txt_NOMUSU As System.Windows.Forms.TextBox
	Public WithEvents txt_SENUSU As System.Windows.Forms.TextBox
	Public WithEvents lbl_Usuario As System.Windows.Forms.Label
	Public WithEvents lbl_Senha As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.cmd_Cancelar = New System.Windows.Forms.Button
		Me.cmd_Entrar = New System.Windows.Forms.Button
		Me.txt_NOMUSU = New System.Windows.Forms.TextBox
		Me.txt_SENUSU = New System.Windows.Forms.TextBox
		Me.lbl_Usuario = New System.Windows.Forms.Label
		Me.lbl_Senha = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.lbl_Usuario.AutoSize = True
		Me.lbl_Usuario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Usuario.Location = New System.Drawing.Point(24, 18)
		Me.lbl_Usuario.Name = "lbl_Usuario"
		Me.lbl_Usuario.TabIndex = 4
		Me.lbl_Usuario.Text = "Usuário:"
		Me.txt_NOMUSU.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txt_NOMUSU.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_NOMUSU.Location = New System.Drawing.Point(90, 15)
		Me.txt_NOMUSU.MaxLength = 12
		Me.txt_NOMUSU.Name = "txt_NOMUSU"
		Me.txt_NOMUSU.Size = New System.Drawing.Size(106, 21)
		Me.txt_NOMUSU.TabIndex = 0
		Me.lbl_Senha.AutoSize = True
		Me.lbl_Senha.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Senha.Location = New System.Drawing.Point(24, 45)
		Me.lbl_Senha.Name = "lbl_Senha"
		Me.lbl_Senha.TabIndex = 5
		Me.lbl_Senha.Text = "Senha:"
		Me.txt_SENUSU.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_SENUSU.Location = New System.Drawing.Point(90, 42)
		Me.txt_SENUSU.MaxLength = 12
		Me.txt_SENUSU.Name = "txt_SENUSU"
		Me.txt_SENUSU.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txt_SENUSU.Size = New System.Drawing.Size(106, 21)
		Me.txt_SENUSU.TabIndex = 1
		Me.cmd_Entrar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Entrar.Location = New System.Drawing.Point(24, 80)
		Me.cmd_Entrar.Name = "cmd_Entrar"
		Me.cmd_Entrar.Size = New System.Drawing.Size(80, 22)
		Me.cmd_Entrar.TabIndex = 2
		Me.cmd_Entrar.Text = "&Entrar"
		Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Cancelar.Location = New System.Drawing.Point(116, 80)
		Me.cmd_Cancelar.Name = "cmd_Cancelar"
		Me.cmd_Cancelar.Size = New System.Drawing.Size(80, 22)
		Me.cmd_Cancelar.TabIndex = 3
		Me.cmd_Cancelar.Text = "&Cancelar"
		Me.AcceptButton = Me.cmd_Entrar
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cmd_Cancelar
		Me.ClientSize = New System.Drawing.Size(220, 118)
		Me.Controls.Add(Me.txt_SENUSU)
		Me.Controls.Add(Me.txt_NOMUSU)
		Me.Controls.Add(Me.lbl_Senha)
		Me.Controls.Add(Me.lbl_Usuario)
		Me.Controls.Add(Me.cmd_Cancelar)
		Me.Controls.Add(Me.cmd_Entrar)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frm_Acesso"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Acesso ao RaltaZa"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region
End Class
