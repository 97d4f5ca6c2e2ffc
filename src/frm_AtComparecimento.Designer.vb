<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AtComparecimento
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MDIParent = RaltaZa.frmMDI_Sistema
        RaltaZa.frmMDI_Sistema.Show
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
    Public WithEvents cbo_NUMDIA As System.Windows.Forms.ComboBox
    Public WithEvents lbl_a As System.Windows.Forms.Label
    Public WithEvents Lbl_Horas As System.Windows.Forms.Label
    Public WithEvents fra_Periodo As System.Windows.Forms.GroupBox
    Public WithEvents cmd_Imprimir As System.Windows.Forms.Button
    Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
    Public WithEvents txt_NOMPAC As System.Windows.Forms.TextBox
    Public WithEvents cbo_MEDICO As System.Windows.Forms.ComboBox
    Public WithEvents cmd_Paciente As System.Windows.Forms.Button
    Public WithEvents lbl_NomeAcompanhante As System.Windows.Forms.Label
    Public WithEvents lbl_Diagnosticos As System.Windows.Forms.Label
    Public WithEvents lbl_DataHistorico As System.Windows.Forms.Label
	Public WithEvents lbl_Nome As System.Windows.Forms.Label
    Public WithEvents lbl_Medico1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AtComparecimento))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_NOMACO = New System.Windows.Forms.TextBox()
        Me.fra_QuantidadeVias = New System.Windows.Forms.GroupBox()
        Me.Cbo_Vias = New System.Windows.Forms.ComboBox()
        Me.lbl_QuantidadeVias = New System.Windows.Forms.Label()
        Me.cbo_NUMDIA = New System.Windows.Forms.ComboBox()
        Me.fra_Periodo = New System.Windows.Forms.GroupBox()
        Me.txt_HoraFim = New System.Windows.Forms.DateTimePicker()
        Me.txt_HoraInicio = New System.Windows.Forms.DateTimePicker()
        Me.lbl_a = New System.Windows.Forms.Label()
        Me.Lbl_Horas = New System.Windows.Forms.Label()
        Me.cmd_Imprimir = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.txt_NOMPAC = New System.Windows.Forms.TextBox()
        Me.cbo_MEDICO = New System.Windows.Forms.ComboBox()
        Me.cmd_Paciente = New System.Windows.Forms.Button()
        Me.lbl_NomeAcompanhante = New System.Windows.Forms.Label()
        Me.lbl_Diagnosticos = New System.Windows.Forms.Label()
        Me.lbl_DataHistorico = New System.Windows.Forms.Label()
        Me.lbl_Nome = New System.Windows.Forms.Label()
        Me.lbl_Medico1 = New System.Windows.Forms.Label()
        Me.txt_DATATE = New System.Windows.Forms.DateTimePicker()
        Me.opt_PeriodoManha = New System.Windows.Forms.RadioButton()
        Me.opt_PeriodoTarde = New System.Windows.Forms.RadioButton()
        Me.opt_PeriodoNoite = New System.Windows.Forms.RadioButton()
        Me.opt_PeriodoADefinir = New System.Windows.Forms.RadioButton()
        Me.fra_QuantidadeVias.SuspendLayout()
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
        Me.txt_NOMACO.Location = New System.Drawing.Point(8, 267)
        Me.txt_NOMACO.MaxLength = 40
        Me.txt_NOMACO.Name = "txt_NOMACO"
        Me.txt_NOMACO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMACO.Size = New System.Drawing.Size(349, 21)
        Me.txt_NOMACO.TabIndex = 19
        Me.txt_NOMACO.Text = "NOMACO"
        '
        'fra_QuantidadeVias
        '
        Me.fra_QuantidadeVias.BackColor = System.Drawing.SystemColors.Control
        Me.fra_QuantidadeVias.Controls.Add(Me.Cbo_Vias)
        Me.fra_QuantidadeVias.Controls.Add(Me.lbl_QuantidadeVias)
        Me.fra_QuantidadeVias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_QuantidadeVias.Location = New System.Drawing.Point(8, 299)
        Me.fra_QuantidadeVias.Name = "fra_QuantidadeVias"
        Me.fra_QuantidadeVias.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_QuantidadeVias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_QuantidadeVias.Size = New System.Drawing.Size(349, 34)
        Me.fra_QuantidadeVias.TabIndex = 20
        Me.fra_QuantidadeVias.TabStop = False
        '
        'Cbo_Vias
        '
        Me.Cbo_Vias.FormattingEnabled = True
        Me.Cbo_Vias.Location = New System.Drawing.Point(202, 9)
        Me.Cbo_Vias.Name = "Cbo_Vias"
        Me.Cbo_Vias.Size = New System.Drawing.Size(53, 21)
        Me.Cbo_Vias.TabIndex = 27
        '
        'lbl_QuantidadeVias
        '
        Me.lbl_QuantidadeVias.AutoSize = True
        Me.lbl_QuantidadeVias.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_QuantidadeVias.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_QuantidadeVias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_QuantidadeVias.Location = New System.Drawing.Point(96, 13)
        Me.lbl_QuantidadeVias.Name = "lbl_QuantidadeVias"
        Me.lbl_QuantidadeVias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_QuantidadeVias.Size = New System.Drawing.Size(103, 13)
        Me.lbl_QuantidadeVias.TabIndex = 21
        Me.lbl_QuantidadeVias.Text = "Quantidade de Vias:"
        '
        'cbo_NUMDIA
        '
        Me.cbo_NUMDIA.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMDIA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_NUMDIA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMDIA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMDIA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMDIA.Location = New System.Drawing.Point(8, 224)
        Me.cbo_NUMDIA.Name = "cbo_NUMDIA"
        Me.cbo_NUMDIA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMDIA.Size = New System.Drawing.Size(349, 23)
        Me.cbo_NUMDIA.TabIndex = 17
        '
        'fra_Periodo
        '
        Me.fra_Periodo.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Periodo.Controls.Add(Me.opt_PeriodoADefinir)
        Me.fra_Periodo.Controls.Add(Me.opt_PeriodoNoite)
        Me.fra_Periodo.Controls.Add(Me.opt_PeriodoTarde)
        Me.fra_Periodo.Controls.Add(Me.opt_PeriodoManha)
        Me.fra_Periodo.Controls.Add(Me.txt_HoraFim)
        Me.fra_Periodo.Controls.Add(Me.txt_HoraInicio)
        Me.fra_Periodo.Controls.Add(Me.lbl_a)
        Me.fra_Periodo.Controls.Add(Me.Lbl_Horas)
        Me.fra_Periodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Periodo.Location = New System.Drawing.Point(8, 91)
        Me.fra_Periodo.Name = "fra_Periodo"
        Me.fra_Periodo.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Periodo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Periodo.Size = New System.Drawing.Size(349, 113)
        Me.fra_Periodo.TabIndex = 7
        Me.fra_Periodo.TabStop = False
        Me.fra_Periodo.Text = "Período"
        '
        'txt_HoraFim
        '
        Me.txt_HoraFim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_HoraFim.CustomFormat = "HH:mm"
        Me.txt_HoraFim.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_HoraFim.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_HoraFim.Location = New System.Drawing.Point(190, 81)
        Me.txt_HoraFim.Name = "txt_HoraFim"
        Me.txt_HoraFim.ShowUpDown = True
        Me.txt_HoraFim.Size = New System.Drawing.Size(56, 21)
        Me.txt_HoraFim.TabIndex = 14
        '
        'txt_HoraInicio
        '
        Me.txt_HoraInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_HoraInicio.CustomFormat = "HH:mm"
        Me.txt_HoraInicio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_HoraInicio.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_HoraInicio.Location = New System.Drawing.Point(110, 81)
        Me.txt_HoraInicio.Name = "txt_HoraInicio"
        Me.txt_HoraInicio.ShowUpDown = True
        Me.txt_HoraInicio.Size = New System.Drawing.Size(56, 21)
        Me.txt_HoraInicio.TabIndex = 12
        '
        'lbl_a
        '
        Me.lbl_a.AutoSize = True
        Me.lbl_a.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_a.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_a.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_a.Location = New System.Drawing.Point(172, 84)
        Me.lbl_a.Name = "lbl_a"
        Me.lbl_a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_a.Size = New System.Drawing.Size(13, 13)
        Me.lbl_a.TabIndex = 13
        Me.lbl_a.Text = "à"
        '
        'Lbl_Horas
        '
        Me.Lbl_Horas.AutoSize = True
        Me.Lbl_Horas.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_Horas.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_Horas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_Horas.Location = New System.Drawing.Point(258, 84)
        Me.Lbl_Horas.Name = "Lbl_Horas"
        Me.Lbl_Horas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_Horas.Size = New System.Drawing.Size(33, 13)
        Me.Lbl_Horas.TabIndex = 15
        Me.Lbl_Horas.Text = "horas"
        '
        'cmd_Imprimir
        '
        Me.cmd_Imprimir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Imprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Imprimir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Imprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Imprimir.Location = New System.Drawing.Point(107, 347)
        Me.cmd_Imprimir.Name = "cmd_Imprimir"
        Me.cmd_Imprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Imprimir.Size = New System.Drawing.Size(65, 22)
        Me.cmd_Imprimir.TabIndex = 25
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
        Me.cmd_Cancelar.Location = New System.Drawing.Point(195, 347)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(65, 22)
        Me.cmd_Cancelar.TabIndex = 26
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
        Me.cbo_MEDICO.Location = New System.Drawing.Point(228, 24)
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
        Me.lbl_NomeAcompanhante.Location = New System.Drawing.Point(8, 253)
        Me.lbl_NomeAcompanhante.Name = "lbl_NomeAcompanhante"
        Me.lbl_NomeAcompanhante.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_NomeAcompanhante.Size = New System.Drawing.Size(177, 13)
        Me.lbl_NomeAcompanhante.TabIndex = 18
        Me.lbl_NomeAcompanhante.Text = "Nome do Acompanhante (opcional):"
        '
        'lbl_Diagnosticos
        '
        Me.lbl_Diagnosticos.AutoSize = True
        Me.lbl_Diagnosticos.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Diagnosticos.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Diagnosticos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Diagnosticos.Location = New System.Drawing.Point(8, 210)
        Me.lbl_Diagnosticos.Name = "lbl_Diagnosticos"
        Me.lbl_Diagnosticos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Diagnosticos.Size = New System.Drawing.Size(120, 13)
        Me.lbl_Diagnosticos.TabIndex = 16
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
        Me.lbl_Medico1.Location = New System.Drawing.Point(228, 8)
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
        Me.txt_DATATE.Location = New System.Drawing.Point(9, 23)
        Me.txt_DATATE.Name = "txt_DATATE"
        Me.txt_DATATE.Size = New System.Drawing.Size(91, 21)
        Me.txt_DATATE.TabIndex = 2
        '
        'opt_PeriodoManha
        '
        Me.opt_PeriodoManha.AutoSize = True
        Me.opt_PeriodoManha.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_PeriodoManha.Location = New System.Drawing.Point(14, 16)
        Me.opt_PeriodoManha.Name = "opt_PeriodoManha"
        Me.opt_PeriodoManha.Size = New System.Drawing.Size(63, 19)
        Me.opt_PeriodoManha.TabIndex = 16
        Me.opt_PeriodoManha.TabStop = True
        Me.opt_PeriodoManha.Text = "Manhã"
        Me.opt_PeriodoManha.UseVisualStyleBackColor = True
        '
        'opt_PeriodoTarde
        '
        Me.opt_PeriodoTarde.AutoSize = True
        Me.opt_PeriodoTarde.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_PeriodoTarde.Location = New System.Drawing.Point(14, 37)
        Me.opt_PeriodoTarde.Name = "opt_PeriodoTarde"
        Me.opt_PeriodoTarde.Size = New System.Drawing.Size(57, 19)
        Me.opt_PeriodoTarde.TabIndex = 17
        Me.opt_PeriodoTarde.TabStop = True
        Me.opt_PeriodoTarde.Text = "Tarde"
        Me.opt_PeriodoTarde.UseVisualStyleBackColor = True
        '
        'opt_PeriodoNoite
        '
        Me.opt_PeriodoNoite.AutoSize = True
        Me.opt_PeriodoNoite.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_PeriodoNoite.Location = New System.Drawing.Point(14, 58)
        Me.opt_PeriodoNoite.Name = "opt_PeriodoNoite"
        Me.opt_PeriodoNoite.Size = New System.Drawing.Size(54, 19)
        Me.opt_PeriodoNoite.TabIndex = 18
        Me.opt_PeriodoNoite.TabStop = True
        Me.opt_PeriodoNoite.Text = "Noite"
        Me.opt_PeriodoNoite.UseVisualStyleBackColor = True
        '
        'opt_PeriodoADefinir
        '
        Me.opt_PeriodoADefinir.AutoSize = True
        Me.opt_PeriodoADefinir.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_PeriodoADefinir.Location = New System.Drawing.Point(14, 81)
        Me.opt_PeriodoADefinir.Name = "opt_PeriodoADefinir"
        Me.opt_PeriodoADefinir.Size = New System.Drawing.Size(72, 19)
        Me.opt_PeriodoADefinir.TabIndex = 19
        Me.opt_PeriodoADefinir.TabStop = True
        Me.opt_PeriodoADefinir.Text = "Período:"
        Me.opt_PeriodoADefinir.UseVisualStyleBackColor = True
        '
        'frm_AtComparecimento
        '
        Me.AcceptButton = Me.cmd_Imprimir
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancelar
        Me.ClientSize = New System.Drawing.Size(365, 382)
        Me.Controls.Add(Me.txt_DATATE)
        Me.Controls.Add(Me.txt_NOMACO)
        Me.Controls.Add(Me.fra_QuantidadeVias)
        Me.Controls.Add(Me.cbo_NUMDIA)
        Me.Controls.Add(Me.fra_Periodo)
        Me.Controls.Add(Me.cmd_Imprimir)
        Me.Controls.Add(Me.cmd_Cancelar)
        Me.Controls.Add(Me.txt_NOMPAC)
        Me.Controls.Add(Me.cbo_MEDICO)
        Me.Controls.Add(Me.cmd_Paciente)
        Me.Controls.Add(Me.lbl_NomeAcompanhante)
        Me.Controls.Add(Me.lbl_Diagnosticos)
        Me.Controls.Add(Me.lbl_DataHistorico)
        Me.Controls.Add(Me.lbl_Nome)
        Me.Controls.Add(Me.lbl_Medico1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "frm_AtComparecimento"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Atestado de Comparecimento"
        Me.fra_QuantidadeVias.ResumeLayout(False)
        Me.fra_QuantidadeVias.PerformLayout()
        Me.fra_Periodo.ResumeLayout(False)
        Me.fra_Periodo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txt_DATATE As System.Windows.Forms.DateTimePicker
    Public WithEvents txt_HoraInicio As System.Windows.Forms.DateTimePicker
    Public WithEvents txt_HoraFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cbo_Vias As System.Windows.Forms.ComboBox
    Friend WithEvents opt_PeriodoADefinir As System.Windows.Forms.RadioButton
    Friend WithEvents opt_PeriodoNoite As System.Windows.Forms.RadioButton
    Friend WithEvents opt_PeriodoTarde As System.Windows.Forms.RadioButton
    Friend WithEvents opt_PeriodoManha As System.Windows.Forms.RadioButton
#End Region 
End Class
