<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AtDispensa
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
	Public WithEvents txt_NOMACO As System.Windows.Forms.TextBox
	Public WithEvents lbl_QuantidadeVias As System.Windows.Forms.Label
	Public WithEvents fra_QuantidadeVias As System.Windows.Forms.GroupBox
	Public WithEvents txt_Hospital As System.Windows.Forms.TextBox
	Public WithEvents fra_Dispensa As System.Windows.Forms.GroupBox
	Public WithEvents cbo_NUMPRO As System.Windows.Forms.ComboBox
	Public WithEvents cbo_TIPPRO As System.Windows.Forms.ComboBox
	Public WithEvents cbo_NUMDIA As System.Windows.Forms.ComboBox
	Public WithEvents lbl_a As System.Windows.Forms.Label
	Public WithEvents fra_Periodo As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Imprimir As System.Windows.Forms.Button
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents txt_NOMPAC As System.Windows.Forms.TextBox
	Public WithEvents cbo_MEDICO As System.Windows.Forms.ComboBox
	Public WithEvents cmd_Paciente As System.Windows.Forms.Button
	Public WithEvents lbl_NomeAcompanhante As System.Windows.Forms.Label
	Public WithEvents lbl_Procedimento As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lbl_Hospital As System.Windows.Forms.Label
	Public WithEvents lbl_Diagnosticos As System.Windows.Forms.Label
	Public WithEvents lbl_DataHistorico As System.Windows.Forms.Label
	Public WithEvents lbl_Nome As System.Windows.Forms.Label
	Public WithEvents lbl_Medico1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AtDispensa))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.txt_NOMACO = New System.Windows.Forms.TextBox()
		Me.fra_QuantidadeVias = New System.Windows.Forms.GroupBox()
		Me.Cbo_Vias = New System.Windows.Forms.ComboBox()
		Me.lbl_QuantidadeVias = New System.Windows.Forms.Label()
		Me.txt_Hospital = New System.Windows.Forms.TextBox()
		Me.fra_Dispensa = New System.Windows.Forms.GroupBox()
		Me.opt_DispensaAula = New System.Windows.Forms.RadioButton()
		Me.opt_DispensaTrabalho = New System.Windows.Forms.RadioButton()
		Me.cbo_NUMPRO = New System.Windows.Forms.ComboBox()
		Me.cbo_TIPPRO = New System.Windows.Forms.ComboBox()
		Me.cbo_NUMDIA = New System.Windows.Forms.ComboBox()
		Me.fra_Periodo = New System.Windows.Forms.GroupBox()
		Me.txt_DataFim = New System.Windows.Forms.DateTimePicker()
		Me.txt_DataInicio = New System.Windows.Forms.DateTimePicker()
		Me.lbl_a = New System.Windows.Forms.Label()
		Me.cmd_Imprimir = New System.Windows.Forms.Button()
		Me.cmd_Cancelar = New System.Windows.Forms.Button()
		Me.txt_NOMPAC = New System.Windows.Forms.TextBox()
		Me.cbo_MEDICO = New System.Windows.Forms.ComboBox()
		Me.cmd_Paciente = New System.Windows.Forms.Button()
		Me.lbl_NomeAcompanhante = New System.Windows.Forms.Label()
		Me.lbl_Procedimento = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.lbl_Hospital = New System.Windows.Forms.Label()
		Me.lbl_Diagnosticos = New System.Windows.Forms.Label()
		Me.lbl_DataHistorico = New System.Windows.Forms.Label()
		Me.lbl_Nome = New System.Windows.Forms.Label()
		Me.lbl_Medico1 = New System.Windows.Forms.Label()
		Me.txt_DATATE = New System.Windows.Forms.DateTimePicker()
		Me.fra_QuantidadeVias.SuspendLayout()
		Me.fra_Dispensa.SuspendLayout()
		Me.fra_Periodo.SuspendLayout()
		Me.SuspendLayout()
		'
		'txt_NOMACO
		'
		Me.txt_NOMACO.AcceptsReturn = True
		Me.txt_NOMACO.BackColor = System.Drawing.SystemColors.Window
		Me.txt_NOMACO.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_NOMACO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_NOMACO.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_NOMACO.Location = New System.Drawing.Point(8, 329)
		Me.txt_NOMACO.MaxLength = 40
		Me.txt_NOMACO.Name = "txt_NOMACO"
		Me.txt_NOMACO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_NOMACO.Size = New System.Drawing.Size(349, 21)
		Me.txt_NOMACO.TabIndex = 23
		Me.txt_NOMACO.Text = "NOMACO"
		'
		'fra_QuantidadeVias
		'
		Me.fra_QuantidadeVias.BackColor = System.Drawing.SystemColors.Control
		Me.fra_QuantidadeVias.Controls.Add(Me.Cbo_Vias)
		Me.fra_QuantidadeVias.Controls.Add(Me.lbl_QuantidadeVias)
		Me.fra_QuantidadeVias.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_QuantidadeVias.Location = New System.Drawing.Point(8, 357)
		Me.fra_QuantidadeVias.Name = "fra_QuantidadeVias"
		Me.fra_QuantidadeVias.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_QuantidadeVias.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_QuantidadeVias.Size = New System.Drawing.Size(349, 34)
		Me.fra_QuantidadeVias.TabIndex = 24
		Me.fra_QuantidadeVias.TabStop = False
		'
		'Cbo_Vias
		'
		Me.Cbo_Vias.FormattingEnabled = True
		Me.Cbo_Vias.Location = New System.Drawing.Point(203, 10)
		Me.Cbo_Vias.Name = "Cbo_Vias"
		Me.Cbo_Vias.Size = New System.Drawing.Size(53, 21)
		Me.Cbo_Vias.TabIndex = 26
		'
		'lbl_QuantidadeVias
		'
		Me.lbl_QuantidadeVias.AutoSize = True
		Me.lbl_QuantidadeVias.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_QuantidadeVias.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_QuantidadeVias.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_QuantidadeVias.Location = New System.Drawing.Point(97, 13)
		Me.lbl_QuantidadeVias.Name = "lbl_QuantidadeVias"
		Me.lbl_QuantidadeVias.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_QuantidadeVias.Size = New System.Drawing.Size(103, 13)
		Me.lbl_QuantidadeVias.TabIndex = 25
		Me.lbl_QuantidadeVias.Text = "Quantidade de Vias:"
		'
		'txt_Hospital
		'
		Me.txt_Hospital.AcceptsReturn = True
		Me.txt_Hospital.BackColor = System.Drawing.SystemColors.Window
		Me.txt_Hospital.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_Hospital.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_Hospital.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_Hospital.Location = New System.Drawing.Point(8, 288)
		Me.txt_Hospital.MaxLength = 0
		Me.txt_Hospital.Name = "txt_Hospital"
		Me.txt_Hospital.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_Hospital.Size = New System.Drawing.Size(349, 21)
		Me.txt_Hospital.TabIndex = 21
		Me.txt_Hospital.Text = "Hospital"
		'
		'fra_Dispensa
		'
		Me.fra_Dispensa.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Dispensa.Controls.Add(Me.opt_DispensaAula)
		Me.fra_Dispensa.Controls.Add(Me.opt_DispensaTrabalho)
		Me.fra_Dispensa.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Dispensa.Location = New System.Drawing.Point(224, 90)
		Me.fra_Dispensa.Name = "fra_Dispensa"
		Me.fra_Dispensa.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Dispensa.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Dispensa.Size = New System.Drawing.Size(133, 52)
		Me.fra_Dispensa.TabIndex = 11
		Me.fra_Dispensa.TabStop = False
		Me.fra_Dispensa.Text = "Dispensado do(a):"
		'
		'opt_DispensaAula
		'
		Me.opt_DispensaAula.AutoSize = True
		Me.opt_DispensaAula.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opt_DispensaAula.Location = New System.Drawing.Point(78, 20)
		Me.opt_DispensaAula.Name = "opt_DispensaAula"
		Me.opt_DispensaAula.Size = New System.Drawing.Size(50, 19)
		Me.opt_DispensaAula.TabIndex = 32
		Me.opt_DispensaAula.TabStop = True
		Me.opt_DispensaAula.Text = "Aula"
		Me.opt_DispensaAula.UseVisualStyleBackColor = True
		'
		'opt_DispensaTrabalho
		'
		Me.opt_DispensaTrabalho.AutoSize = True
		Me.opt_DispensaTrabalho.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opt_DispensaTrabalho.Location = New System.Drawing.Point(6, 20)
		Me.opt_DispensaTrabalho.Name = "opt_DispensaTrabalho"
		Me.opt_DispensaTrabalho.Size = New System.Drawing.Size(74, 19)
		Me.opt_DispensaTrabalho.TabIndex = 31
		Me.opt_DispensaTrabalho.TabStop = True
		Me.opt_DispensaTrabalho.Text = "Trabalho"
		Me.opt_DispensaTrabalho.UseVisualStyleBackColor = True
		'
		'cbo_NUMPRO
		'
		Me.cbo_NUMPRO.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_NUMPRO.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_NUMPRO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_NUMPRO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_NUMPRO.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_NUMPRO.Location = New System.Drawing.Point(8, 246)
		Me.cbo_NUMPRO.Name = "cbo_NUMPRO"
		Me.cbo_NUMPRO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_NUMPRO.Size = New System.Drawing.Size(349, 23)
		Me.cbo_NUMPRO.TabIndex = 19
		'
		'cbo_TIPPRO
		'
		Me.cbo_TIPPRO.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_TIPPRO.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_TIPPRO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_TIPPRO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_TIPPRO.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_TIPPRO.Location = New System.Drawing.Point(8, 204)
		Me.cbo_TIPPRO.Name = "cbo_TIPPRO"
		Me.cbo_TIPPRO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_TIPPRO.Size = New System.Drawing.Size(105, 23)
		Me.cbo_TIPPRO.TabIndex = 17
		'
		'cbo_NUMDIA
		'
		Me.cbo_NUMDIA.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_NUMDIA.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_NUMDIA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_NUMDIA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_NUMDIA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_NUMDIA.Location = New System.Drawing.Point(8, 162)
		Me.cbo_NUMDIA.Name = "cbo_NUMDIA"
		Me.cbo_NUMDIA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_NUMDIA.Size = New System.Drawing.Size(349, 23)
		Me.cbo_NUMDIA.TabIndex = 15
		'
		'fra_Periodo
		'
		Me.fra_Periodo.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Periodo.Controls.Add(Me.txt_DataFim)
		Me.fra_Periodo.Controls.Add(Me.txt_DataInicio)
		Me.fra_Periodo.Controls.Add(Me.lbl_a)
		Me.fra_Periodo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_Periodo.Location = New System.Drawing.Point(8, 90)
		Me.fra_Periodo.Name = "fra_Periodo"
		Me.fra_Periodo.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Periodo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Periodo.Size = New System.Drawing.Size(209, 52)
		Me.fra_Periodo.TabIndex = 7
		Me.fra_Periodo.TabStop = False
		Me.fra_Periodo.Text = "Período:"
		'
		'txt_DataFim
		'
		Me.txt_DataFim.Cursor = System.Windows.Forms.Cursors.Hand
		Me.txt_DataFim.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_DataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.txt_DataFim.Location = New System.Drawing.Point(112, 19)
		Me.txt_DataFim.Name = "txt_DataFim"
		Me.txt_DataFim.Size = New System.Drawing.Size(91, 21)
		Me.txt_DataFim.TabIndex = 10
		'
		'txt_DataInicio
		'
		Me.txt_DataInicio.Cursor = System.Windows.Forms.Cursors.Hand
		Me.txt_DataInicio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_DataInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.txt_DataInicio.Location = New System.Drawing.Point(6, 19)
		Me.txt_DataInicio.Name = "txt_DataInicio"
		Me.txt_DataInicio.Size = New System.Drawing.Size(91, 21)
		Me.txt_DataInicio.TabIndex = 8
		'
		'lbl_a
		'
		Me.lbl_a.AutoSize = True
		Me.lbl_a.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_a.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_a.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_a.Location = New System.Drawing.Point(99, 21)
		Me.lbl_a.Name = "lbl_a"
		Me.lbl_a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_a.Size = New System.Drawing.Size(13, 13)
		Me.lbl_a.TabIndex = 9
		Me.lbl_a.Text = "à"
		'
		'cmd_Imprimir
		'
		Me.cmd_Imprimir.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Imprimir.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Imprimir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Imprimir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Imprimir.Location = New System.Drawing.Point(112, 404)
		Me.cmd_Imprimir.Name = "cmd_Imprimir"
		Me.cmd_Imprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Imprimir.Size = New System.Drawing.Size(65, 22)
		Me.cmd_Imprimir.TabIndex = 29
		Me.cmd_Imprimir.Text = "&Imprimir"
		Me.cmd_Imprimir.UseVisualStyleBackColor = False
		'
		'cmd_Cancelar
		'
		Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Cancelar.Location = New System.Drawing.Point(196, 404)
		Me.cmd_Cancelar.Name = "cmd_Cancelar"
		Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Cancelar.Size = New System.Drawing.Size(65, 22)
		Me.cmd_Cancelar.TabIndex = 30
		Me.cmd_Cancelar.Text = "&Cancelar"
		Me.cmd_Cancelar.UseVisualStyleBackColor = False
		'
		'txt_NOMPAC
		'
		Me.txt_NOMPAC.AcceptsReturn = True
		Me.txt_NOMPAC.BackColor = System.Drawing.SystemColors.Window
		Me.txt_NOMPAC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_NOMPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_NOMPAC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_NOMPAC.Location = New System.Drawing.Point(8, 63)
		Me.txt_NOMPAC.MaxLength = 40
		Me.txt_NOMPAC.Name = "txt_NOMPAC"
		Me.txt_NOMPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_NOMPAC.Size = New System.Drawing.Size(326, 21)
		Me.txt_NOMPAC.TabIndex = 5
		Me.txt_NOMPAC.Text = "NOMPAC"
		'
		'cbo_MEDICO
		'
		Me.cbo_MEDICO.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_MEDICO.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_MEDICO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_MEDICO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_MEDICO.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_MEDICO.Location = New System.Drawing.Point(228, 21)
		Me.cbo_MEDICO.Name = "cbo_MEDICO"
		Me.cbo_MEDICO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_MEDICO.Size = New System.Drawing.Size(129, 23)
		Me.cbo_MEDICO.TabIndex = 3
		'
		'cmd_Paciente
		'
		Me.cmd_Paciente.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Paciente.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Paciente.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Paciente.Image = CType(resources.GetObject("cmd_Paciente.Image"), System.Drawing.Image)
		Me.cmd_Paciente.Location = New System.Drawing.Point(335, 62)
		Me.cmd_Paciente.Name = "cmd_Paciente"
		Me.cmd_Paciente.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Paciente.Size = New System.Drawing.Size(25, 22)
		Me.cmd_Paciente.TabIndex = 6
		Me.cmd_Paciente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmd_Paciente.UseVisualStyleBackColor = False
		'
		'lbl_NomeAcompanhante
		'
		Me.lbl_NomeAcompanhante.AutoSize = True
		Me.lbl_NomeAcompanhante.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_NomeAcompanhante.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_NomeAcompanhante.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_NomeAcompanhante.Location = New System.Drawing.Point(8, 315)
		Me.lbl_NomeAcompanhante.Name = "lbl_NomeAcompanhante"
		Me.lbl_NomeAcompanhante.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_NomeAcompanhante.Size = New System.Drawing.Size(177, 13)
		Me.lbl_NomeAcompanhante.TabIndex = 22
		Me.lbl_NomeAcompanhante.Text = "Nome do Acompanhante (opcional):"
		'
		'lbl_Procedimento
		'
		Me.lbl_Procedimento.AutoSize = True
		Me.lbl_Procedimento.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Procedimento.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Procedimento.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Procedimento.Location = New System.Drawing.Point(8, 232)
		Me.lbl_Procedimento.Name = "lbl_Procedimento"
		Me.lbl_Procedimento.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Procedimento.Size = New System.Drawing.Size(118, 13)
		Me.lbl_Procedimento.TabIndex = 18
		Me.lbl_Procedimento.Text = "Procedimeto (opcional):"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 190)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(91, 13)
		Me.Label2.TabIndex = 16
		Me.Label2.Text = "Motivo (opcional):"
		'
		'lbl_Hospital
		'
		Me.lbl_Hospital.AutoSize = True
		Me.lbl_Hospital.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Hospital.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Hospital.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Hospital.Location = New System.Drawing.Point(8, 274)
		Me.lbl_Hospital.Name = "lbl_Hospital"
		Me.lbl_Hospital.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Hospital.Size = New System.Drawing.Size(97, 13)
		Me.lbl_Hospital.TabIndex = 20
		Me.lbl_Hospital.Text = "Hospital (opcional):"
		'
		'lbl_Diagnosticos
		'
		Me.lbl_Diagnosticos.AutoSize = True
		Me.lbl_Diagnosticos.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Diagnosticos.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Diagnosticos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Diagnosticos.Location = New System.Drawing.Point(8, 148)
		Me.lbl_Diagnosticos.Name = "lbl_Diagnosticos"
		Me.lbl_Diagnosticos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Diagnosticos.Size = New System.Drawing.Size(120, 13)
		Me.lbl_Diagnosticos.TabIndex = 14
		Me.lbl_Diagnosticos.Text = "Diagnósticos (opcional):"
		'
		'lbl_DataHistorico
		'
		Me.lbl_DataHistorico.AutoSize = True
		Me.lbl_DataHistorico.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_DataHistorico.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_DataHistorico.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_DataHistorico.Location = New System.Drawing.Point(8, 7)
		Me.lbl_DataHistorico.Name = "lbl_DataHistorico"
		Me.lbl_DataHistorico.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_DataHistorico.Size = New System.Drawing.Size(33, 13)
		Me.lbl_DataHistorico.TabIndex = 0
		Me.lbl_DataHistorico.Text = "Data:"
		'
		'lbl_Nome
		'
		Me.lbl_Nome.AutoSize = True
		Me.lbl_Nome.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Nome.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Nome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Nome.Location = New System.Drawing.Point(8, 49)
		Me.lbl_Nome.Name = "lbl_Nome"
		Me.lbl_Nome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Nome.Size = New System.Drawing.Size(52, 13)
		Me.lbl_Nome.TabIndex = 4
		Me.lbl_Nome.Text = "Paciente:"
		'
		'lbl_Medico1
		'
		Me.lbl_Medico1.AutoSize = True
		Me.lbl_Medico1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Medico1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Medico1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Medico1.Location = New System.Drawing.Point(228, 7)
		Me.lbl_Medico1.Name = "lbl_Medico1"
		Me.lbl_Medico1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Medico1.Size = New System.Drawing.Size(116, 13)
		Me.lbl_Medico1.TabIndex = 1
		Me.lbl_Medico1.Text = "Médico ou Profissional:"
		'
		'txt_DATATE
		'
		Me.txt_DATATE.Cursor = System.Windows.Forms.Cursors.Hand
		Me.txt_DATATE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_DATATE.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.txt_DATATE.Location = New System.Drawing.Point(10, 22)
		Me.txt_DATATE.Name = "txt_DATATE"
		Me.txt_DATATE.Size = New System.Drawing.Size(91, 21)
		Me.txt_DATATE.TabIndex = 2
		'
		'frm_AtDispensa
		'
		Me.AcceptButton = Me.cmd_Imprimir
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmd_Cancelar
		Me.ClientSize = New System.Drawing.Size(365, 437)
		Me.Controls.Add(Me.txt_DATATE)
		Me.Controls.Add(Me.txt_NOMACO)
		Me.Controls.Add(Me.fra_QuantidadeVias)
		Me.Controls.Add(Me.txt_Hospital)
		Me.Controls.Add(Me.fra_Dispensa)
		Me.Controls.Add(Me.cbo_NUMPRO)
		Me.Controls.Add(Me.cbo_TIPPRO)
		Me.Controls.Add(Me.cbo_NUMDIA)
		Me.Controls.Add(Me.fra_Periodo)
		Me.Controls.Add(Me.cmd_Imprimir)
		Me.Controls.Add(Me.cmd_Cancelar)
		Me.Controls.Add(Me.txt_NOMPAC)
		Me.Controls.Add(Me.cbo_MEDICO)
		Me.Controls.Add(Me.cmd_Paciente)
		Me.Controls.Add(Me.lbl_NomeAcompanhante)
		Me.Controls.Add(Me.lbl_Procedimento)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.lbl_Hospital)
		Me.Controls.Add(Me.lbl_Diagnosticos)
		Me.Controls.Add(Me.lbl_DataHistorico)
		Me.Controls.Add(Me.lbl_Nome)
		Me.Controls.Add(Me.lbl_Medico1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.Name = "frm_AtDispensa"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Atestado de Dispensa"
		Me.fra_QuantidadeVias.ResumeLayout(False)
		Me.fra_QuantidadeVias.PerformLayout()
		Me.fra_Dispensa.ResumeLayout(False)
		Me.fra_Dispensa.PerformLayout()
		Me.fra_Periodo.ResumeLayout(False)
		Me.fra_Periodo.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents txt_DATATE As System.Windows.Forms.DateTimePicker
	Public WithEvents txt_DataInicio As System.Windows.Forms.DateTimePicker
	Public WithEvents txt_DataFim As System.Windows.Forms.DateTimePicker
	Friend WithEvents Cbo_Vias As System.Windows.Forms.ComboBox
	Friend WithEvents opt_DispensaTrabalho As System.Windows.Forms.RadioButton
	Friend WithEvents opt_DispensaAula As System.Windows.Forms.RadioButton
#End Region 
End Class
