<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ImpOrientacao
#Region "Código gerado pelo Windows Form Designer "
	Public Sub New()
		MyBase.New()
		'Chamada requerida pelo Windows Form Designer
		InitializeComponent()

		Me.MdiParent = frmMDI_Sistema
		frmMDI_Sistema.Show()
	End Sub
	'Form substitui o método Dispose para limpar a lista de componentes.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Exigido pelo Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txt_NOMPAC As System.Windows.Forms.TextBox
	Public WithEvents cmd_Paciente As System.Windows.Forms.Button
	Public WithEvents cbo_MEDICO As System.Windows.Forms.ComboBox
	Public WithEvents cmd_Orientacoes As System.Windows.Forms.Button
	Public WithEvents txt_TEXTOO As System.Windows.Forms.TextBox
	Public WithEvents lbl_Texto As System.Windows.Forms.Label
	Public WithEvents lbl_Paciente As System.Windows.Forms.Label
	Public WithEvents lbl_Medico As System.Windows.Forms.Label
	Public WithEvents lbl_Data As System.Windows.Forms.Label
	'NOTA: el following procedimiento es requerido por el Windows Form Designer
	'Puede modificarse usando el Windows Form Designer.
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ImpOrientacao))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbo_MEDICO = New System.Windows.Forms.ComboBox()
        Me.txt_NOMPAC = New System.Windows.Forms.TextBox()
        Me.cmd_Paciente = New System.Windows.Forms.Button()
        Me.cmd_Orientacoes = New System.Windows.Forms.Button()
        Me.txt_TEXTOO = New System.Windows.Forms.TextBox()
        Me.lbl_Texto = New System.Windows.Forms.Label()
        Me.lbl_Paciente = New System.Windows.Forms.Label()
        Me.lbl_Medico = New System.Windows.Forms.Label()
        Me.lbl_Data = New System.Windows.Forms.Label()
        Me.txt_DATCON = New System.Windows.Forms.DateTimePicker()
        Me.lbl_QuantidadeVias = New System.Windows.Forms.Label()
        Me.Cbo_Vias = New System.Windows.Forms.ComboBox()
        Me.cmd_VerificarOrtografia = New System.Windows.Forms.Button()
        Me.cmd_EnvioWhatsAppSMS = New System.Windows.Forms.Button()
        Me.cmd_EnvioEmail = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.cmd_Imprimir = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cbo_MEDICO
        '
        Me.cbo_MEDICO.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_MEDICO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_MEDICO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_MEDICO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_MEDICO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_MEDICO.Location = New System.Drawing.Point(528, 14)
        Me.cbo_MEDICO.Name = "cbo_MEDICO"
        Me.cbo_MEDICO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_MEDICO.Size = New System.Drawing.Size(129, 23)
        Me.cbo_MEDICO.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cbo_MEDICO, "Escolha o médico ")
        '
        'txt_NOMPAC
        '
        Me.txt_NOMPAC.AcceptsReturn = True
        Me.txt_NOMPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOMPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMPAC.Location = New System.Drawing.Point(64, 48)
        Me.txt_NOMPAC.MaxLength = 40
        Me.txt_NOMPAC.Name = "txt_NOMPAC"
        Me.txt_NOMPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMPAC.Size = New System.Drawing.Size(326, 21)
        Me.txt_NOMPAC.TabIndex = 5
        Me.txt_NOMPAC.Text = "NOMPAC"
        '
        'cmd_Paciente
        '
        Me.cmd_Paciente.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Paciente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Paciente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Paciente.Image = CType(resources.GetObject("cmd_Paciente.Image"), System.Drawing.Image)
        Me.cmd_Paciente.Location = New System.Drawing.Point(392, 47)
        Me.cmd_Paciente.Name = "cmd_Paciente"
        Me.cmd_Paciente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Paciente.Size = New System.Drawing.Size(25, 22)
        Me.cmd_Paciente.TabIndex = 6
        Me.cmd_Paciente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Paciente.UseVisualStyleBackColor = False
        '
        'cmd_Orientacoes
        '
        Me.cmd_Orientacoes.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Orientacoes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Orientacoes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Orientacoes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Orientacoes.Location = New System.Drawing.Point(528, 48)
        Me.cmd_Orientacoes.Name = "cmd_Orientacoes"
        Me.cmd_Orientacoes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Orientacoes.Size = New System.Drawing.Size(129, 22)
        Me.cmd_Orientacoes.TabIndex = 7
        Me.cmd_Orientacoes.Text = "&Orientações [F10]"
        Me.cmd_Orientacoes.UseVisualStyleBackColor = False
        '
        'txt_TEXTOO
        '
        Me.txt_TEXTOO.AcceptsReturn = True
        Me.txt_TEXTOO.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TEXTOO.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TEXTOO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TEXTOO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TEXTOO.Location = New System.Drawing.Point(8, 99)
        Me.txt_TEXTOO.MaxLength = 0
        Me.txt_TEXTOO.Multiline = True
        Me.txt_TEXTOO.Name = "txt_TEXTOO"
        Me.txt_TEXTOO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TEXTOO.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_TEXTOO.Size = New System.Drawing.Size(651, 229)
        Me.txt_TEXTOO.TabIndex = 9
        Me.txt_TEXTOO.Text = "TEX"
        '
        'lbl_Texto
        '
        Me.lbl_Texto.AutoSize = True
        Me.lbl_Texto.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Texto.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Texto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Texto.Location = New System.Drawing.Point(8, 81)
        Me.lbl_Texto.Name = "lbl_Texto"
        Me.lbl_Texto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Texto.Size = New System.Drawing.Size(37, 13)
        Me.lbl_Texto.TabIndex = 8
        Me.lbl_Texto.Text = "Texto:"
        '
        'lbl_Paciente
        '
        Me.lbl_Paciente.AutoSize = True
        Me.lbl_Paciente.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Paciente.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Paciente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Paciente.Location = New System.Drawing.Point(8, 51)
        Me.lbl_Paciente.Name = "lbl_Paciente"
        Me.lbl_Paciente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Paciente.Size = New System.Drawing.Size(52, 13)
        Me.lbl_Paciente.TabIndex = 4
        Me.lbl_Paciente.Text = "Paciente:"
        '
        'lbl_Medico
        '
        Me.lbl_Medico.AutoSize = True
        Me.lbl_Medico.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Medico.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Medico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Medico.Location = New System.Drawing.Point(407, 19)
        Me.lbl_Medico.Name = "lbl_Medico"
        Me.lbl_Medico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Medico.Size = New System.Drawing.Size(116, 13)
        Me.lbl_Medico.TabIndex = 2
        Me.lbl_Medico.Text = "Médico ou Profissional:"
        '
        'lbl_Data
        '
        Me.lbl_Data.AutoSize = True
        Me.lbl_Data.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Data.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Data.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Data.Location = New System.Drawing.Point(8, 19)
        Me.lbl_Data.Name = "lbl_Data"
        Me.lbl_Data.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Data.Size = New System.Drawing.Size(33, 13)
        Me.lbl_Data.TabIndex = 0
        Me.lbl_Data.Text = "Data:"
        '
        'txt_DATCON
        '
        Me.txt_DATCON.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_DATCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DATCON.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_DATCON.Location = New System.Drawing.Point(64, 16)
        Me.txt_DATCON.Name = "txt_DATCON"
        Me.txt_DATCON.Size = New System.Drawing.Size(91, 21)
        Me.txt_DATCON.TabIndex = 1
        '
        'lbl_QuantidadeVias
        '
        Me.lbl_QuantidadeVias.AutoSize = True
        Me.lbl_QuantidadeVias.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_QuantidadeVias.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_QuantidadeVias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_QuantidadeVias.Location = New System.Drawing.Point(444, 344)
        Me.lbl_QuantidadeVias.Name = "lbl_QuantidadeVias"
        Me.lbl_QuantidadeVias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_QuantidadeVias.Size = New System.Drawing.Size(103, 13)
        Me.lbl_QuantidadeVias.TabIndex = 11
        Me.lbl_QuantidadeVias.Text = "Quantidade de Vias:"
        '
        'Cbo_Vias
        '
        Me.Cbo_Vias.FormattingEnabled = True
        Me.Cbo_Vias.Location = New System.Drawing.Point(553, 341)
        Me.Cbo_Vias.Name = "Cbo_Vias"
        Me.Cbo_Vias.Size = New System.Drawing.Size(53, 21)
        Me.Cbo_Vias.TabIndex = 12
        '
        'cmd_VerificarOrtografia
        '
        Me.cmd_VerificarOrtografia.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_VerificarOrtografia.Location = New System.Drawing.Point(256, 340)
        Me.cmd_VerificarOrtografia.Name = "cmd_VerificarOrtografia"
        Me.cmd_VerificarOrtografia.Size = New System.Drawing.Size(157, 22)
        Me.cmd_VerificarOrtografia.TabIndex = 10
        Me.cmd_VerificarOrtografia.Text = "Verificar Ortografia"
        Me.cmd_VerificarOrtografia.UseVisualStyleBackColor = True
        '
        'cmd_EnvioWhatsAppSMS
        '
        Me.cmd_EnvioWhatsAppSMS.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_EnvioWhatsAppSMS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_EnvioWhatsAppSMS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_EnvioWhatsAppSMS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_EnvioWhatsAppSMS.Location = New System.Drawing.Point(335, 374)
        Me.cmd_EnvioWhatsAppSMS.Name = "cmd_EnvioWhatsAppSMS"
        Me.cmd_EnvioWhatsAppSMS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_EnvioWhatsAppSMS.Size = New System.Drawing.Size(72, 22)
        Me.cmd_EnvioWhatsAppSMS.TabIndex = 15
        Me.cmd_EnvioWhatsAppSMS.Text = "WhatsApp"
        Me.cmd_EnvioWhatsAppSMS.UseVisualStyleBackColor = False
        '
        'cmd_EnvioEmail
        '
        Me.cmd_EnvioEmail.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_EnvioEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_EnvioEmail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_EnvioEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_EnvioEmail.Location = New System.Drawing.Point(260, 374)
        Me.cmd_EnvioEmail.Name = "cmd_EnvioEmail"
        Me.cmd_EnvioEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_EnvioEmail.Size = New System.Drawing.Size(72, 22)
        Me.cmd_EnvioEmail.TabIndex = 14
        Me.cmd_EnvioEmail.Text = "e-mail"
        Me.cmd_EnvioEmail.UseVisualStyleBackColor = False
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(411, 374)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(72, 22)
        Me.cmd_Cancelar.TabIndex = 16
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'cmd_Imprimir
        '
        Me.cmd_Imprimir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Imprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Imprimir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Imprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Imprimir.Location = New System.Drawing.Point(184, 374)
        Me.cmd_Imprimir.Name = "cmd_Imprimir"
        Me.cmd_Imprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Imprimir.Size = New System.Drawing.Size(72, 22)
        Me.cmd_Imprimir.TabIndex = 13
        Me.cmd_Imprimir.Text = "&Imprimir"
        Me.cmd_Imprimir.UseVisualStyleBackColor = False
        '
        'frm_ImpOrientacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(667, 409)
        Me.Controls.Add(Me.cmd_EnvioWhatsAppSMS)
        Me.Controls.Add(Me.cmd_EnvioEmail)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Controls.Add(Me.cmd_Imprimir)
        Me.Controls.Add(Me.cmd_VerificarOrtografia)
        Me.Controls.Add(Me.Cbo_Vias)
        Me.Controls.Add(Me.txt_DATCON)
        Me.Controls.Add(Me.txt_NOMPAC)
        Me.Controls.Add(Me.cmd_Paciente)
        Me.Controls.Add(Me.cbo_MEDICO)
        Me.Controls.Add(Me.cmd_Orientacoes)
        Me.Controls.Add(Me.txt_TEXTOO)
        Me.Controls.Add(Me.lbl_QuantidadeVias)
        Me.Controls.Add(Me.lbl_Texto)
        Me.Controls.Add(Me.lbl_Paciente)
        Me.Controls.Add(Me.lbl_Medico)
        Me.Controls.Add(Me.lbl_Data)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(51, 113)
        Me.MaximizeBox = False
        Me.Name = "frm_ImpOrientacao"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Impressão de Orientação"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txt_DATCON As System.Windows.Forms.DateTimePicker
    Public WithEvents lbl_QuantidadeVias As System.Windows.Forms.Label
    Friend WithEvents Cbo_Vias As System.Windows.Forms.ComboBox
    Friend WithEvents cmd_VerificarOrtografia As System.Windows.Forms.Button
    Public WithEvents cmd_EnvioWhatsAppSMS As System.Windows.Forms.Button
    Public WithEvents cmd_EnvioEmail As System.Windows.Forms.Button
    Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
    Public WithEvents cmd_Imprimir As System.Windows.Forms.Button
#End Region
End Class
