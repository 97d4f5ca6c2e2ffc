<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ImpListagemMovimento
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
	Public WithEvents chk_QuebraPagina As System.Windows.Forms.CheckBox
	Public WithEvents lbl_QuantidadeVias As System.Windows.Forms.Label
	Public WithEvents fra_QuantidadeVias As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Visualizar As System.Windows.Forms.Button
	Public WithEvents cbo_Convenios As System.Windows.Forms.ComboBox
	Public WithEvents opt_NaoPagante As System.Windows.Forms.RadioButton
	Public WithEvents opt_Geral As System.Windows.Forms.RadioButton
	Public WithEvents opt_Convenio As System.Windows.Forms.RadioButton
	Public WithEvents opt_Particular As System.Windows.Forms.RadioButton
	Public WithEvents fra_TipoMovimento As System.Windows.Forms.GroupBox
	Public WithEvents cbo_Medicos As System.Windows.Forms.ComboBox
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents cmd_Imprimir As System.Windows.Forms.Button
	Public WithEvents lbl_a As System.Windows.Forms.Label
	Public WithEvents lbl_Periodo As System.Windows.Forms.Label
	Public WithEvents lbl_Medico As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it, using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ImpListagemMovimento))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cbo_Medicos = New System.Windows.Forms.ComboBox()
		Me.fra_QuantidadeVias = New System.Windows.Forms.GroupBox()
		Me.chk_QuebraPagina = New System.Windows.Forms.CheckBox()
		Me.lbl_QuantidadeVias = New System.Windows.Forms.Label()
		Me.cmd_Visualizar = New System.Windows.Forms.Button()
		Me.fra_TipoMovimento = New System.Windows.Forms.GroupBox()
		Me.cbo_Convenios = New System.Windows.Forms.ComboBox()
		Me.opt_NaoPagante = New System.Windows.Forms.RadioButton()
		Me.opt_Geral = New System.Windows.Forms.RadioButton()
		Me.opt_Convenio = New System.Windows.Forms.RadioButton()
		Me.opt_Particular = New System.Windows.Forms.RadioButton()
		Me.cmd_Cancelar = New System.Windows.Forms.Button()
		Me.cmd_Imprimir = New System.Windows.Forms.Button()
		Me.lbl_a = New System.Windows.Forms.Label()
		Me.lbl_Periodo = New System.Windows.Forms.Label()
		Me.lbl_Medico = New System.Windows.Forms.Label()
		Me.txt_DataFim = New System.Windows.Forms.DateTimePicker()
		Me.txt_DataInicio = New System.Windows.Forms.DateTimePicker()
		Me.fra_Procedimento = New System.Windows.Forms.GroupBox()
		Me.cbo_TIPPRO = New System.Windows.Forms.ComboBox()
		Me.cbo_NUMPRO = New System.Windows.Forms.ComboBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Cbo_Vias = New System.Windows.Forms.ComboBox()
		Me.fra_QuantidadeVias.SuspendLayout()
		Me.fra_TipoMovimento.SuspendLayout()
		Me.fra_Procedimento.SuspendLayout()
		Me.SuspendLayout()
		'
		'cbo_Medicos
		'
		Me.cbo_Medicos.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_Medicos.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_Medicos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_Medicos.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_Medicos.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_Medicos.Location = New System.Drawing.Point(8, 33)
		Me.cbo_Medicos.Name = "cbo_Medicos"
		Me.cbo_Medicos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_Medicos.Size = New System.Drawing.Size(137, 23)
		Me.cbo_Medicos.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.cbo_Medicos, "Escolha o médico ")
		'
		'fra_QuantidadeVias
		'
		Me.fra_QuantidadeVias.BackColor = System.Drawing.SystemColors.Control
		Me.fra_QuantidadeVias.Controls.Add(Me.Cbo_Vias)
		Me.fra_QuantidadeVias.Controls.Add(Me.chk_QuebraPagina)
		Me.fra_QuantidadeVias.Controls.Add(Me.lbl_QuantidadeVias)
		Me.fra_QuantidadeVias.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_QuantidadeVias.Location = New System.Drawing.Point(8, 314)
		Me.fra_QuantidadeVias.Name = "fra_QuantidadeVias"
		Me.fra_QuantidadeVias.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_QuantidadeVias.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_QuantidadeVias.Size = New System.Drawing.Size(351, 61)
		Me.fra_QuantidadeVias.TabIndex = 17
		Me.fra_QuantidadeVias.TabStop = False
		'
		'chk_QuebraPagina
		'
		Me.chk_QuebraPagina.AutoSize = True
		Me.chk_QuebraPagina.BackColor = System.Drawing.SystemColors.Control
		Me.chk_QuebraPagina.Checked = True
		Me.chk_QuebraPagina.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chk_QuebraPagina.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_QuebraPagina.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_QuebraPagina.Location = New System.Drawing.Point(49, 36)
		Me.chk_QuebraPagina.Name = "chk_QuebraPagina"
		Me.chk_QuebraPagina.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_QuebraPagina.Size = New System.Drawing.Size(259, 17)
		Me.chk_QuebraPagina.TabIndex = 22
		Me.chk_QuebraPagina.Text = "Quebra de Página Médico/Profissional e Resumo"
		Me.chk_QuebraPagina.UseVisualStyleBackColor = False
		'
		'lbl_QuantidadeVias
		'
		Me.lbl_QuantidadeVias.AutoSize = True
		Me.lbl_QuantidadeVias.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_QuantidadeVias.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_QuantidadeVias.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_QuantidadeVias.Location = New System.Drawing.Point(95, 14)
		Me.lbl_QuantidadeVias.Name = "lbl_QuantidadeVias"
		Me.lbl_QuantidadeVias.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_QuantidadeVias.Size = New System.Drawing.Size(103, 13)
		Me.lbl_QuantidadeVias.TabIndex = 18
		Me.lbl_QuantidadeVias.Text = "Quantidade de Vias:"
		'
		'cmd_Visualizar
		'
		Me.cmd_Visualizar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Visualizar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Visualizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Visualizar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Visualizar.Location = New System.Drawing.Point(153, 385)
		Me.cmd_Visualizar.Name = "cmd_Visualizar"
		Me.cmd_Visualizar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Visualizar.Size = New System.Drawing.Size(70, 22)
		Me.cmd_Visualizar.TabIndex = 24
		Me.cmd_Visualizar.Text = "&Visualizar"
		Me.cmd_Visualizar.UseVisualStyleBackColor = False
		'
		'fra_TipoMovimento
		'
		Me.fra_TipoMovimento.BackColor = System.Drawing.SystemColors.Control
		Me.fra_TipoMovimento.Controls.Add(Me.cbo_Convenios)
		Me.fra_TipoMovimento.Controls.Add(Me.opt_NaoPagante)
		Me.fra_TipoMovimento.Controls.Add(Me.opt_Geral)
		Me.fra_TipoMovimento.Controls.Add(Me.opt_Convenio)
		Me.fra_TipoMovimento.Controls.Add(Me.opt_Particular)
		Me.fra_TipoMovimento.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fra_TipoMovimento.Location = New System.Drawing.Point(8, 64)
		Me.fra_TipoMovimento.Name = "fra_TipoMovimento"
		Me.fra_TipoMovimento.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_TipoMovimento.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_TipoMovimento.Size = New System.Drawing.Size(351, 134)
		Me.fra_TipoMovimento.TabIndex = 6
		Me.fra_TipoMovimento.TabStop = False
		Me.fra_TipoMovimento.Text = "Tipo de Atendimento(s):"
		'
		'cbo_Convenios
		'
		Me.cbo_Convenios.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_Convenios.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_Convenios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_Convenios.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_Convenios.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_Convenios.Location = New System.Drawing.Point(134, 73)
		Me.cbo_Convenios.Name = "cbo_Convenios"
		Me.cbo_Convenios.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_Convenios.Size = New System.Drawing.Size(209, 23)
		Me.cbo_Convenios.TabIndex = 10
		'
		'opt_NaoPagante
		'
		Me.opt_NaoPagante.AutoSize = True
		Me.opt_NaoPagante.BackColor = System.Drawing.SystemColors.Control
		Me.opt_NaoPagante.Cursor = System.Windows.Forms.Cursors.Hand
		Me.opt_NaoPagante.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opt_NaoPagante.ForeColor = System.Drawing.SystemColors.WindowText
		Me.opt_NaoPagante.Location = New System.Drawing.Point(11, 49)
		Me.opt_NaoPagante.Name = "opt_NaoPagante"
		Me.opt_NaoPagante.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_NaoPagante.Size = New System.Drawing.Size(97, 19)
		Me.opt_NaoPagante.TabIndex = 8
		Me.opt_NaoPagante.TabStop = True
		Me.opt_NaoPagante.Text = "Não Pagante"
		Me.opt_NaoPagante.UseVisualStyleBackColor = False
		'
		'opt_Geral
		'
		Me.opt_Geral.AutoSize = True
		Me.opt_Geral.BackColor = System.Drawing.SystemColors.Control
		Me.opt_Geral.Cursor = System.Windows.Forms.Cursors.Hand
		Me.opt_Geral.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opt_Geral.ForeColor = System.Drawing.SystemColors.WindowText
		Me.opt_Geral.Location = New System.Drawing.Point(11, 105)
		Me.opt_Geral.Name = "opt_Geral"
		Me.opt_Geral.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_Geral.Size = New System.Drawing.Size(55, 19)
		Me.opt_Geral.TabIndex = 11
		Me.opt_Geral.TabStop = True
		Me.opt_Geral.Text = "Geral"
		Me.opt_Geral.UseVisualStyleBackColor = False
		'
		'opt_Convenio
		'
		Me.opt_Convenio.AutoSize = True
		Me.opt_Convenio.BackColor = System.Drawing.SystemColors.Control
		Me.opt_Convenio.Cursor = System.Windows.Forms.Cursors.Hand
		Me.opt_Convenio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opt_Convenio.ForeColor = System.Drawing.SystemColors.WindowText
		Me.opt_Convenio.Location = New System.Drawing.Point(11, 77)
		Me.opt_Convenio.Name = "opt_Convenio"
		Me.opt_Convenio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_Convenio.Size = New System.Drawing.Size(112, 19)
		Me.opt_Convenio.TabIndex = 9
		Me.opt_Convenio.TabStop = True
		Me.opt_Convenio.Text = "Convênio/Plano"
		Me.opt_Convenio.UseVisualStyleBackColor = False
		'
		'opt_Particular
		'
		Me.opt_Particular.AutoSize = True
		Me.opt_Particular.BackColor = System.Drawing.SystemColors.Control
		Me.opt_Particular.Cursor = System.Windows.Forms.Cursors.Hand
		Me.opt_Particular.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opt_Particular.ForeColor = System.Drawing.SystemColors.WindowText
		Me.opt_Particular.Location = New System.Drawing.Point(11, 21)
		Me.opt_Particular.Name = "opt_Particular"
		Me.opt_Particular.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_Particular.Size = New System.Drawing.Size(81, 19)
		Me.opt_Particular.TabIndex = 7
		Me.opt_Particular.TabStop = True
		Me.opt_Particular.Text = "Particular"
		Me.opt_Particular.UseVisualStyleBackColor = False
		'
		'cmd_Cancelar
		'
		Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Cancelar.Location = New System.Drawing.Point(229, 385)
		Me.cmd_Cancelar.Name = "cmd_Cancelar"
		Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Cancelar.Size = New System.Drawing.Size(65, 22)
		Me.cmd_Cancelar.TabIndex = 25
		Me.cmd_Cancelar.Text = "&Finalizar"
		Me.cmd_Cancelar.UseVisualStyleBackColor = False
		'
		'cmd_Imprimir
		'
		Me.cmd_Imprimir.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Imprimir.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Imprimir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Imprimir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Imprimir.Location = New System.Drawing.Point(80, 385)
		Me.cmd_Imprimir.Name = "cmd_Imprimir"
		Me.cmd_Imprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Imprimir.Size = New System.Drawing.Size(65, 22)
		Me.cmd_Imprimir.TabIndex = 23
		Me.cmd_Imprimir.Text = "&Imprimir"
		Me.cmd_Imprimir.UseVisualStyleBackColor = False
		'
		'lbl_a
		'
		Me.lbl_a.AutoSize = True
		Me.lbl_a.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_a.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_a.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_a.Location = New System.Drawing.Point(254, 36)
		Me.lbl_a.Name = "lbl_a"
		Me.lbl_a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_a.Size = New System.Drawing.Size(13, 13)
		Me.lbl_a.TabIndex = 4
		Me.lbl_a.Text = "à"
		'
		'lbl_Periodo
		'
		Me.lbl_Periodo.AutoSize = True
		Me.lbl_Periodo.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Periodo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Periodo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Periodo.Location = New System.Drawing.Point(163, 18)
		Me.lbl_Periodo.Name = "lbl_Periodo"
		Me.lbl_Periodo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Periodo.Size = New System.Drawing.Size(48, 13)
		Me.lbl_Periodo.TabIndex = 1
		Me.lbl_Periodo.Text = "Período:"
		'
		'lbl_Medico
		'
		Me.lbl_Medico.AutoSize = True
		Me.lbl_Medico.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Medico.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Medico.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Medico.Location = New System.Drawing.Point(8, 18)
		Me.lbl_Medico.Name = "lbl_Medico"
		Me.lbl_Medico.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Medico.Size = New System.Drawing.Size(116, 13)
		Me.lbl_Medico.TabIndex = 0
		Me.lbl_Medico.Text = "Médico ou Profissional:"
		'
		'txt_DataFim
		'
		Me.txt_DataFim.Cursor = System.Windows.Forms.Cursors.Hand
		Me.txt_DataFim.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_DataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.txt_DataFim.Location = New System.Drawing.Point(268, 33)
		Me.txt_DataFim.Name = "txt_DataFim"
		Me.txt_DataFim.Size = New System.Drawing.Size(91, 21)
		Me.txt_DataFim.TabIndex = 5
		'
		'txt_DataInicio
		'
		Me.txt_DataInicio.Cursor = System.Windows.Forms.Cursors.Hand
		Me.txt_DataInicio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_DataInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.txt_DataInicio.Location = New System.Drawing.Point(161, 33)
		Me.txt_DataInicio.Name = "txt_DataInicio"
		Me.txt_DataInicio.Size = New System.Drawing.Size(91, 21)
		Me.txt_DataInicio.TabIndex = 3
		'
		'fra_Procedimento
		'
		Me.fra_Procedimento.Controls.Add(Me.cbo_TIPPRO)
		Me.fra_Procedimento.Controls.Add(Me.cbo_NUMPRO)
		Me.fra_Procedimento.Controls.Add(Me.Label3)
		Me.fra_Procedimento.Controls.Add(Me.Label2)
		Me.fra_Procedimento.Location = New System.Drawing.Point(8, 206)
		Me.fra_Procedimento.Name = "fra_Procedimento"
		Me.fra_Procedimento.Size = New System.Drawing.Size(351, 100)
		Me.fra_Procedimento.TabIndex = 12
		Me.fra_Procedimento.TabStop = False
		Me.fra_Procedimento.Text = "Tipo de Procedimento(s)"
		'
		'cbo_TIPPRO
		'
		Me.cbo_TIPPRO.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_TIPPRO.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_TIPPRO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_TIPPRO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_TIPPRO.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_TIPPRO.Location = New System.Drawing.Point(9, 30)
		Me.cbo_TIPPRO.Name = "cbo_TIPPRO"
		Me.cbo_TIPPRO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_TIPPRO.Size = New System.Drawing.Size(105, 23)
		Me.cbo_TIPPRO.TabIndex = 14
		'
		'cbo_NUMPRO
		'
		Me.cbo_NUMPRO.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_NUMPRO.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_NUMPRO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_NUMPRO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_NUMPRO.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_NUMPRO.Location = New System.Drawing.Point(9, 71)
		Me.cbo_NUMPRO.Name = "cbo_NUMPRO"
		Me.cbo_NUMPRO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_NUMPRO.Size = New System.Drawing.Size(334, 23)
		Me.cbo_NUMPRO.TabIndex = 16
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(7, 15)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(31, 13)
		Me.Label3.TabIndex = 13
		Me.Label3.Text = "Tipo:"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(7, 57)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(58, 13)
		Me.Label2.TabIndex = 15
		Me.Label2.Text = "Descrição:"
		'
		'Cbo_Vias
		'
		Me.Cbo_Vias.FormattingEnabled = True
		Me.Cbo_Vias.Location = New System.Drawing.Point(201, 11)
		Me.Cbo_Vias.Name = "Cbo_Vias"
		Me.Cbo_Vias.Size = New System.Drawing.Size(53, 21)
		Me.Cbo_Vias.TabIndex = 23
		'
		'frm_ImpListagemMovimento
		'
		Me.AcceptButton = Me.cmd_Imprimir
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmd_Cancelar
		Me.ClientSize = New System.Drawing.Size(369, 420)
		Me.Controls.Add(Me.fra_Procedimento)
		Me.Controls.Add(Me.txt_DataFim)
		Me.Controls.Add(Me.txt_DataInicio)
		Me.Controls.Add(Me.fra_QuantidadeVias)
		Me.Controls.Add(Me.cmd_Visualizar)
		Me.Controls.Add(Me.fra_TipoMovimento)
		Me.Controls.Add(Me.cbo_Medicos)
		Me.Controls.Add(Me.cmd_Cancelar)
		Me.Controls.Add(Me.cmd_Imprimir)
		Me.Controls.Add(Me.lbl_a)
		Me.Controls.Add(Me.lbl_Periodo)
		Me.Controls.Add(Me.lbl_Medico)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(51, 113)
		Me.MaximizeBox = False
		Me.Name = "frm_ImpListagemMovimento"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Impressão de Listagem do Movimento"
		Me.fra_QuantidadeVias.ResumeLayout(False)
		Me.fra_QuantidadeVias.PerformLayout()
		Me.fra_TipoMovimento.ResumeLayout(False)
		Me.fra_TipoMovimento.PerformLayout()
		Me.fra_Procedimento.ResumeLayout(False)
		Me.fra_Procedimento.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents txt_DataFim As System.Windows.Forms.DateTimePicker
	Public WithEvents txt_DataInicio As System.Windows.Forms.DateTimePicker
	Friend WithEvents fra_Procedimento As System.Windows.Forms.GroupBox
	Public WithEvents cbo_TIPPRO As System.Windows.Forms.ComboBox
	Public WithEvents cbo_NUMPRO As System.Windows.Forms.ComboBox
	Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Cbo_Vias As System.Windows.Forms.ComboBox
#End Region
End Class
