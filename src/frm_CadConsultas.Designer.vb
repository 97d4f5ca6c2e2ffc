<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CadConsultas
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = frmMDI_Sistema
		frmMDI_Sistema.Show()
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
	Public WithEvents txt_Email As System.Windows.Forms.TextBox
	Public WithEvents cmd_Pacientes As System.Windows.Forms.Button
        Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents cmd_Salvar As System.Windows.Forms.Button
	Public WithEvents cbo_Convenios As System.Windows.Forms.ComboBox
	Public WithEvents txt_Telefone As System.Windows.Forms.TextBox
	Public WithEvents txt_Paciente As System.Windows.Forms.TextBox
	Public WithEvents cbo_Tipo As System.Windows.Forms.ComboBox
	Public WithEvents lbl_email As Label
	Public WithEvents lbl_Convenio As Label
	Public WithEvents lbl_Telefone As Label
	Public WithEvents lbl_Paciente As Label
	Public WithEvents lbl_Tipo As Label
	Public WithEvents lbl_Hora As Label
	Public WithEvents lbl_Data As Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CadConsultas))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.txt_Email = New System.Windows.Forms.TextBox()
		Me.cmd_Pacientes = New System.Windows.Forms.Button()
		Me.cmd_Cancelar = New System.Windows.Forms.Button()
		Me.cmd_Salvar = New System.Windows.Forms.Button()
		Me.cbo_Convenios = New System.Windows.Forms.ComboBox()
		Me.txt_Telefone = New System.Windows.Forms.TextBox()
		Me.txt_Paciente = New System.Windows.Forms.TextBox()
		Me.cbo_Tipo = New System.Windows.Forms.ComboBox()
		Me.lbl_email = New System.Windows.Forms.Label()
		Me.lbl_Convenio = New System.Windows.Forms.Label()
		Me.lbl_Telefone = New System.Windows.Forms.Label()
		Me.lbl_Paciente = New System.Windows.Forms.Label()
		Me.lbl_Tipo = New System.Windows.Forms.Label()
		Me.lbl_Hora = New System.Windows.Forms.Label()
		Me.lbl_Data = New System.Windows.Forms.Label()
		Me.txt_Data = New System.Windows.Forms.DateTimePicker()
		Me.txt_Hora = New System.Windows.Forms.DateTimePicker()
		Me.txt_observacao = New System.Windows.Forms.TextBox()
		Me.lbl_obs = New System.Windows.Forms.Label()
		Me.cbo_Modo = New System.Windows.Forms.ComboBox()
		Me.lbl_Modo = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		'
		'txt_Email
		'
		Me.txt_Email.AcceptsReturn = True
		Me.txt_Email.BackColor = System.Drawing.SystemColors.Window
		Me.txt_Email.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txt_Email.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_Email.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_Email.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_Email.Location = New System.Drawing.Point(13, 185)
		Me.txt_Email.MaxLength = 40
		Me.txt_Email.Name = "txt_Email"
		Me.txt_Email.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_Email.Size = New System.Drawing.Size(387, 21)
		Me.txt_Email.TabIndex = 14
		Me.txt_Email.Text = "EMA"
		'
		'cmd_Pacientes
		'
		Me.cmd_Pacientes.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Pacientes.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Pacientes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Pacientes.Image = CType(resources.GetObject("cmd_Pacientes.Image"), System.Drawing.Image)
		Me.cmd_Pacientes.Location = New System.Drawing.Point(375, 81)
		Me.cmd_Pacientes.Name = "cmd_Pacientes"
		Me.cmd_Pacientes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Pacientes.Size = New System.Drawing.Size(25, 22)
		Me.cmd_Pacientes.TabIndex = 8
		Me.cmd_Pacientes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmd_Pacientes.UseVisualStyleBackColor = False
		'
		'cmd_Cancelar
		'
		Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Cancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Cancelar.Location = New System.Drawing.Point(221, 269)
		Me.cmd_Cancelar.Name = "cmd_Cancelar"
		Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Cancelar.Size = New System.Drawing.Size(73, 22)
		Me.cmd_Cancelar.TabIndex = 16
		Me.cmd_Cancelar.Text = "&Cancelar"
		Me.cmd_Cancelar.UseVisualStyleBackColor = False
		'
		'cmd_Salvar
		'
		Me.cmd_Salvar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Salvar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Salvar.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.cmd_Salvar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Salvar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Salvar.Location = New System.Drawing.Point(127, 269)
		Me.cmd_Salvar.Name = "cmd_Salvar"
		Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Salvar.Size = New System.Drawing.Size(73, 22)
		Me.cmd_Salvar.TabIndex = 15
		Me.cmd_Salvar.Text = "&Salvar"
		Me.cmd_Salvar.UseVisualStyleBackColor = False
		'
		'cbo_Convenios
		'
		Me.cbo_Convenios.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_Convenios.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_Convenios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_Convenios.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_Convenios.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_Convenios.Location = New System.Drawing.Point(200, 133)
		Me.cbo_Convenios.Name = "cbo_Convenios"
		Me.cbo_Convenios.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_Convenios.Size = New System.Drawing.Size(200, 23)
		Me.cbo_Convenios.TabIndex = 12
		'
		'txt_Telefone
		'
		Me.txt_Telefone.AcceptsReturn = True
		Me.txt_Telefone.BackColor = System.Drawing.SystemColors.Window
		Me.txt_Telefone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txt_Telefone.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_Telefone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_Telefone.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_Telefone.Location = New System.Drawing.Point(13, 134)
		Me.txt_Telefone.MaxLength = 20
		Me.txt_Telefone.Name = "txt_Telefone"
		Me.txt_Telefone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_Telefone.Size = New System.Drawing.Size(181, 21)
		Me.txt_Telefone.TabIndex = 11
		Me.txt_Telefone.Text = "XXXXXXXXXXXXXXXXXXXX"
		'
		'txt_Paciente
		'
		Me.txt_Paciente.AcceptsReturn = True
		Me.txt_Paciente.BackColor = System.Drawing.SystemColors.Window
		Me.txt_Paciente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txt_Paciente.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_Paciente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_Paciente.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_Paciente.Location = New System.Drawing.Point(13, 81)
		Me.txt_Paciente.MaxLength = 40
		Me.txt_Paciente.Name = "txt_Paciente"
		Me.txt_Paciente.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_Paciente.Size = New System.Drawing.Size(362, 21)
		Me.txt_Paciente.TabIndex = 7
		Me.txt_Paciente.Text = "XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
		'
		'cbo_Tipo
		'
		Me.cbo_Tipo.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_Tipo.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_Tipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_Tipo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_Tipo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_Tipo.Location = New System.Drawing.Point(172, 29)
		Me.cbo_Tipo.Name = "cbo_Tipo"
		Me.cbo_Tipo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_Tipo.Size = New System.Drawing.Size(116, 23)
		Me.cbo_Tipo.TabIndex = 5
		'
		'lbl_email
		'
		Me.lbl_email.AutoSize = True
		Me.lbl_email.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_email.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_email.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_email.Location = New System.Drawing.Point(12, 169)
		Me.lbl_email.Name = "lbl_email"
		Me.lbl_email.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_email.Size = New System.Drawing.Size(37, 13)
		Me.lbl_email.TabIndex = 13
		Me.lbl_email.Text = "e-mail:"
		'
		'lbl_Convenio
		'
		Me.lbl_Convenio.AutoSize = True
		Me.lbl_Convenio.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Convenio.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Convenio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Convenio.Location = New System.Drawing.Point(202, 117)
		Me.lbl_Convenio.Name = "lbl_Convenio"
		Me.lbl_Convenio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Convenio.Size = New System.Drawing.Size(87, 13)
		Me.lbl_Convenio.TabIndex = 10
		Me.lbl_Convenio.Text = "Convênio/Plano:"
		'
		'lbl_Telefone
		'
		Me.lbl_Telefone.AutoSize = True
		Me.lbl_Telefone.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Telefone.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Telefone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Telefone.Location = New System.Drawing.Point(13, 118)
		Me.lbl_Telefone.Name = "lbl_Telefone"
		Me.lbl_Telefone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Telefone.Size = New System.Drawing.Size(85, 13)
		Me.lbl_Telefone.TabIndex = 9
		Me.lbl_Telefone.Text = "DDD+Telefone :"
		'
		'lbl_Paciente
		'
		Me.lbl_Paciente.AutoSize = True
		Me.lbl_Paciente.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Paciente.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Paciente.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Paciente.Location = New System.Drawing.Point(10, 65)
		Me.lbl_Paciente.Name = "lbl_Paciente"
		Me.lbl_Paciente.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Paciente.Size = New System.Drawing.Size(52, 13)
		Me.lbl_Paciente.TabIndex = 6
		Me.lbl_Paciente.Text = "Paciente:"
		'
		'lbl_Tipo
		'
		Me.lbl_Tipo.AutoSize = True
		Me.lbl_Tipo.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Tipo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Tipo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Tipo.Location = New System.Drawing.Point(167, 13)
		Me.lbl_Tipo.Name = "lbl_Tipo"
		Me.lbl_Tipo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Tipo.Size = New System.Drawing.Size(31, 13)
		Me.lbl_Tipo.TabIndex = 2
		Me.lbl_Tipo.Text = "Tipo:"
		'
		'lbl_Hora
		'
		Me.lbl_Hora.AutoSize = True
		Me.lbl_Hora.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Hora.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Hora.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Hora.Location = New System.Drawing.Point(106, 13)
		Me.lbl_Hora.Name = "lbl_Hora"
		Me.lbl_Hora.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Hora.Size = New System.Drawing.Size(33, 13)
		Me.lbl_Hora.TabIndex = 1
		Me.lbl_Hora.Text = "Hora:"
		'
		'lbl_Data
		'
		Me.lbl_Data.AutoSize = True
		Me.lbl_Data.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Data.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Data.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Data.Location = New System.Drawing.Point(12, 13)
		Me.lbl_Data.Name = "lbl_Data"
		Me.lbl_Data.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Data.Size = New System.Drawing.Size(33, 13)
		Me.lbl_Data.TabIndex = 0
		Me.lbl_Data.Text = "Data:"
		'
		'txt_Data
		'
		Me.txt_Data.Cursor = System.Windows.Forms.Cursors.Hand
		Me.txt_Data.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_Data.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.txt_Data.Location = New System.Drawing.Point(13, 31)
		Me.txt_Data.Name = "txt_Data"
		Me.txt_Data.Size = New System.Drawing.Size(91, 21)
		Me.txt_Data.TabIndex = 3
		'
		'txt_Hora
		'
		Me.txt_Hora.Cursor = System.Windows.Forms.Cursors.Hand
		Me.txt_Hora.CustomFormat = "HH:mm"
		Me.txt_Hora.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_Hora.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.txt_Hora.Location = New System.Drawing.Point(109, 31)
		Me.txt_Hora.Name = "txt_Hora"
		Me.txt_Hora.ShowUpDown = True
		Me.txt_Hora.Size = New System.Drawing.Size(56, 21)
		Me.txt_Hora.TabIndex = 4
		'
		'txt_observacao
		'
		Me.txt_observacao.AcceptsReturn = True
		Me.txt_observacao.BackColor = System.Drawing.SystemColors.Window
		Me.txt_observacao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txt_observacao.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_observacao.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_observacao.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_observacao.Location = New System.Drawing.Point(13, 233)
		Me.txt_observacao.MaxLength = 50
		Me.txt_observacao.Name = "txt_observacao"
		Me.txt_observacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_observacao.Size = New System.Drawing.Size(387, 21)
		Me.txt_observacao.TabIndex = 18
		Me.txt_observacao.Text = "OBS"
		'
		'lbl_obs
		'
		Me.lbl_obs.AutoSize = True
		Me.lbl_obs.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_obs.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_obs.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_obs.Location = New System.Drawing.Point(12, 217)
		Me.lbl_obs.Name = "lbl_obs"
		Me.lbl_obs.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_obs.Size = New System.Drawing.Size(125, 13)
		Me.lbl_obs.TabIndex = 17
		Me.lbl_obs.Text = "Observação / Anotação:"
		'
		'cbo_Modo
		'
		Me.cbo_Modo.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_Modo.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_Modo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_Modo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_Modo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_Modo.Location = New System.Drawing.Point(296, 29)
		Me.cbo_Modo.Name = "cbo_Modo"
		Me.cbo_Modo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_Modo.Size = New System.Drawing.Size(104, 23)
		Me.cbo_Modo.TabIndex = 20
		'
		'lbl_Modo
		'
		Me.lbl_Modo.AutoSize = True
		Me.lbl_Modo.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Modo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Modo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Modo.Location = New System.Drawing.Point(294, 13)
		Me.lbl_Modo.Name = "lbl_Modo"
		Me.lbl_Modo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Modo.Size = New System.Drawing.Size(37, 13)
		Me.lbl_Modo.TabIndex = 19
		Me.lbl_Modo.Text = "Modo:"
		'
		'frm_CadConsultas
		'
		Me.AcceptButton = Me.cmd_Salvar
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmd_Cancelar
		Me.ClientSize = New System.Drawing.Size(412, 307)
        Me.Controls.Add(Me.cbo_Modo)
        Me.Controls.Add(Me.lbl_Modo)
        Me.Controls.Add(Me.txt_observacao)
        Me.Controls.Add(Me.lbl_obs)
        Me.Controls.Add(Me.txt_Hora)
        Me.Controls.Add(Me.txt_Data)
        Me.Controls.Add(Me.txt_Email)
        Me.Controls.Add(Me.cmd_Pacientes)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Controls.Add(Me.cmd_Salvar)
        Me.Controls.Add(Me.cbo_Convenios)
        Me.Controls.Add(Me.txt_Telefone)
        Me.Controls.Add(Me.txt_Paciente)
        Me.Controls.Add(Me.cbo_Tipo)
        Me.Controls.Add(Me.lbl_email)
        Me.Controls.Add(Me.lbl_Convenio)
        Me.Controls.Add(Me.lbl_Telefone)
        Me.Controls.Add(Me.lbl_Paciente)
        Me.Controls.Add(Me.lbl_Tipo)
        Me.Controls.Add(Me.lbl_Hora)
        Me.Controls.Add(Me.lbl_Data)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.Name = "frm_CadConsultas"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Cadastro de Consultas"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents txt_Data As DateTimePicker
	Public WithEvents txt_Hora As DateTimePicker
	Public WithEvents txt_observacao As TextBox
	Public WithEvents lbl_obs As Label
	Public WithEvents cbo_Modo As ComboBox
	Public WithEvents lbl_Modo As Label
#End Region
End Class
