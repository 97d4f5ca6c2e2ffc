<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Mensagem
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = frmMDI_Sistema
		frmMDI_Sistema.Show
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents cmd_Enviar As System.Windows.Forms.Button
	Public WithEvents lbo_Usuarios As System.Windows.Forms.CheckedListBox
	Public WithEvents txt_TXTMSG As System.Windows.Forms.TextBox
	Public WithEvents lbl_Usuario As System.Windows.Forms.Label
	Public WithEvents lbl_Mensagem As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Mensagem))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_Cancelar = New System.Windows.Forms.Button
        Me.cmd_Enviar = New System.Windows.Forms.Button
        Me.lbo_Usuarios = New System.Windows.Forms.CheckedListBox
        Me.txt_TXTMSG = New System.Windows.Forms.TextBox
        Me.lbl_Usuario = New System.Windows.Forms.Label
        Me.lbl_Mensagem = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(200, 280)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(81, 22)
        Me.cmd_Cancelar.TabIndex = 5
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.ToolTip1.SetToolTip(Me.cmd_Cancelar, "Cancela envio da mensagem")
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'cmd_Enviar
        '
        Me.cmd_Enviar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Enviar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Enviar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Enviar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Enviar.Location = New System.Drawing.Point(96, 280)
        Me.cmd_Enviar.Name = "cmd_Enviar"
        Me.cmd_Enviar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Enviar.Size = New System.Drawing.Size(81, 22)
        Me.cmd_Enviar.TabIndex = 4
        Me.cmd_Enviar.Text = "&Enviar"
        Me.ToolTip1.SetToolTip(Me.cmd_Enviar, "Envia mensagem")
        Me.cmd_Enviar.UseVisualStyleBackColor = False
        '
        'lbo_Usuarios
        '
        Me.lbo_Usuarios.BackColor = System.Drawing.SystemColors.Window
        Me.lbo_Usuarios.CheckOnClick = True
        Me.lbo_Usuarios.ColumnWidth = 121
        Me.lbo_Usuarios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbo_Usuarios.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbo_Usuarios.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbo_Usuarios.Location = New System.Drawing.Point(8, 133)
        Me.lbo_Usuarios.MultiColumn = True
        Me.lbo_Usuarios.Name = "lbo_Usuarios"
        Me.lbo_Usuarios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbo_Usuarios.Size = New System.Drawing.Size(361, 132)
        Me.lbo_Usuarios.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.lbo_Usuarios, "Escolha o(s) usuário(s) destinatário(s)")
        '
        'txt_TXTMSG
        '
        Me.txt_TXTMSG.AcceptsReturn = True
        Me.txt_TXTMSG.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TXTMSG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TXTMSG.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TXTMSG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TXTMSG.Location = New System.Drawing.Point(8, 32)
        Me.txt_TXTMSG.MaxLength = 0
        Me.txt_TXTMSG.Multiline = True
        Me.txt_TXTMSG.Name = "txt_TXTMSG"
        Me.txt_TXTMSG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TXTMSG.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_TXTMSG.Size = New System.Drawing.Size(361, 70)
        Me.txt_TXTMSG.TabIndex = 1
        Me.txt_TXTMSG.Text = "TXT" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ToolTip1.SetToolTip(Me.txt_TXTMSG, "Digite a mensagem a qual deseja enviar")
        '
        'lbl_Usuario
        '
        Me.lbl_Usuario.AutoSize = True
        Me.lbl_Usuario.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Usuario.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Usuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Usuario.Location = New System.Drawing.Point(8, 112)
        Me.lbl_Usuario.Name = "lbl_Usuario"
        Me.lbl_Usuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Usuario.Size = New System.Drawing.Size(51, 13)
        Me.lbl_Usuario.TabIndex = 2
        Me.lbl_Usuario.Text = "Usuários:"
        '
        'lbl_Mensagem
        '
        Me.lbl_Mensagem.AutoSize = True
        Me.lbl_Mensagem.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Mensagem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Mensagem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Mensagem.Location = New System.Drawing.Point(8, 14)
        Me.lbl_Mensagem.Name = "lbl_Mensagem"
        Me.lbl_Mensagem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Mensagem.Size = New System.Drawing.Size(62, 13)
        Me.lbl_Mensagem.TabIndex = 0
        Me.lbl_Mensagem.Text = "Mensagem:"
        '
        'frm_Mensagem
        '
        Me.AcceptButton = Me.cmd_Enviar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancelar
        Me.ClientSize = New System.Drawing.Size(379, 316)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Controls.Add(Me.cmd_Enviar)
        Me.Controls.Add(Me.lbo_Usuarios)
        Me.Controls.Add(Me.txt_TXTMSG)
        Me.Controls.Add(Me.lbl_Usuario)
        Me.Controls.Add(Me.lbl_Mensagem)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(99, 175)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Mensagem"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Mensagem"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
