<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ImpEtiquetas
#Region "Windows Form Designer generated code "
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
	Public WithEvents _Frame1_2 As System.Windows.Forms.GroupBox
	Public WithEvents cbo_Medicos As System.Windows.Forms.ComboBox
	Public WithEvents cbo_FiltroOutros As System.Windows.Forms.ComboBox
	Public WithEvents txt_IntervaloInicio As System.Windows.Forms.TextBox
	Public WithEvents txt_IntervaloFim As System.Windows.Forms.TextBox
	Public WithEvents lbl_Medico As System.Windows.Forms.Label
	Public WithEvents lbl_FiltroOutros As System.Windows.Forms.Label
	Public WithEvents lbl_De As System.Windows.Forms.Label
	Public WithEvents lbl_a As System.Windows.Forms.Label
	Public WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
	Public WithEvents chk_Envelope As System.Windows.Forms.CheckBox
	Public WithEvents _Frame1_5 As System.Windows.Forms.GroupBox
	Public WithEvents lbl_ordem As System.Windows.Forms.Label
	Public WithEvents _Frame1_4 As System.Windows.Forms.GroupBox
	Public WithEvents lbl_filtro As System.Windows.Forms.Label
	Public WithEvents _Frame1_3 As System.Windows.Forms.GroupBox
	Public WithEvents lbl_tabela As System.Windows.Forms.Label
	Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
	Public WithEvents cbo_ColunaInicial As System.Windows.Forms.ComboBox
	Public WithEvents cbo_LinhaInicial As System.Windows.Forms.ComboBox
	Public WithEvents cbo_Etiquetas As System.Windows.Forms.ComboBox
	Public WithEvents lbl_InicioImpressao As System.Windows.Forms.Label
	Public WithEvents lbl_ColunaInicial As System.Windows.Forms.Label
	Public WithEvents lbl_LinhaInicial As System.Windows.Forms.Label
	Public WithEvents lbl_Etiqueta As System.Windows.Forms.Label
	Public WithEvents fra_Listagens As System.Windows.Forms.GroupBox
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
    Public WithEvents cmd_Imprimir As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ImpEtiquetas))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cbo_Medicos = New System.Windows.Forms.ComboBox()
		Me.cbo_Etiquetas = New System.Windows.Forms.ComboBox()
		Me.fra_Listagens = New System.Windows.Forms.GroupBox()
		Me._Frame1_4 = New System.Windows.Forms.GroupBox()
		Me.lbl_ordem = New System.Windows.Forms.Label()
		Me._Frame1_3 = New System.Windows.Forms.GroupBox()
		Me.lbl_filtro = New System.Windows.Forms.Label()
		Me._Frame1_0 = New System.Windows.Forms.GroupBox()
		Me.lbl_tabela = New System.Windows.Forms.Label()
		Me._Frame1_2 = New System.Windows.Forms.GroupBox()
		Me.opt_OrdemNome = New System.Windows.Forms.RadioButton()
		Me.opt_OrdemCodigo = New System.Windows.Forms.RadioButton()
		Me._Frame1_1 = New System.Windows.Forms.GroupBox()
		Me.cbo_FiltroOutros = New System.Windows.Forms.ComboBox()
		Me.txt_IntervaloInicio = New System.Windows.Forms.TextBox()
		Me.txt_IntervaloFim = New System.Windows.Forms.TextBox()
		Me.lbl_Medico = New System.Windows.Forms.Label()
		Me.lbl_FiltroOutros = New System.Windows.Forms.Label()
		Me.lbl_De = New System.Windows.Forms.Label()
		Me.lbl_a = New System.Windows.Forms.Label()
		Me._Frame1_5 = New System.Windows.Forms.GroupBox()
		Me.chk_ListagensIndicacoes = New System.Windows.Forms.CheckBox()
		Me.chk_Envelope = New System.Windows.Forms.CheckBox()
		Me.chk_ListagensConvenios = New System.Windows.Forms.CheckBox()
		Me.chk_ListagensAgTelefonica = New System.Windows.Forms.CheckBox()
		Me.chk_ListagensPacientes = New System.Windows.Forms.CheckBox()
		Me.cbo_ColunaInicial = New System.Windows.Forms.ComboBox()
		Me.cbo_LinhaInicial = New System.Windows.Forms.ComboBox()
		Me.lbl_InicioImpressao = New System.Windows.Forms.Label()
		Me.lbl_ColunaInicial = New System.Windows.Forms.Label()
		Me.lbl_LinhaInicial = New System.Windows.Forms.Label()
		Me.lbl_Etiqueta = New System.Windows.Forms.Label()
		Me.cmd_Cancelar = New System.Windows.Forms.Button()
		Me.cmd_Imprimir = New System.Windows.Forms.Button()
		Me.fra_Listagens.SuspendLayout()
		Me._Frame1_4.SuspendLayout()
		Me._Frame1_3.SuspendLayout()
		Me._Frame1_0.SuspendLayout()
		Me._Frame1_2.SuspendLayout()
		Me._Frame1_1.SuspendLayout()
		Me._Frame1_5.SuspendLayout()
		Me.SuspendLayout()
		'
		'cbo_Medicos
		'
		Me.cbo_Medicos.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_Medicos.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_Medicos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_Medicos.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_Medicos.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_Medicos.Location = New System.Drawing.Point(121, 20)
		Me.cbo_Medicos.Name = "cbo_Medicos"
		Me.cbo_Medicos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_Medicos.Size = New System.Drawing.Size(145, 23)
		Me.cbo_Medicos.TabIndex = 9
		Me.ToolTip1.SetToolTip(Me.cbo_Medicos, "Escolha o médico ")
		'
		'cbo_Etiquetas
		'
		Me.cbo_Etiquetas.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_Etiquetas.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_Etiquetas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_Etiquetas.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_Etiquetas.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_Etiquetas.Location = New System.Drawing.Point(112, 189)
		Me.cbo_Etiquetas.Name = "cbo_Etiquetas"
		Me.cbo_Etiquetas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_Etiquetas.Size = New System.Drawing.Size(416, 23)
		Me.cbo_Etiquetas.TabIndex = 19
		Me.ToolTip1.SetToolTip(Me.cbo_Etiquetas, "Escolha o médico ")
		'
		'fra_Listagens
		'
		Me.fra_Listagens.BackColor = System.Drawing.SystemColors.Control
		Me.fra_Listagens.Controls.Add(Me._Frame1_4)
		Me.fra_Listagens.Controls.Add(Me._Frame1_3)
		Me.fra_Listagens.Controls.Add(Me._Frame1_0)
		Me.fra_Listagens.Controls.Add(Me._Frame1_2)
		Me.fra_Listagens.Controls.Add(Me._Frame1_1)
		Me.fra_Listagens.Controls.Add(Me._Frame1_5)
		Me.fra_Listagens.Controls.Add(Me.cbo_ColunaInicial)
		Me.fra_Listagens.Controls.Add(Me.cbo_LinhaInicial)
		Me.fra_Listagens.Controls.Add(Me.cbo_Etiquetas)
		Me.fra_Listagens.Controls.Add(Me.lbl_InicioImpressao)
		Me.fra_Listagens.Controls.Add(Me.lbl_ColunaInicial)
		Me.fra_Listagens.Controls.Add(Me.lbl_LinhaInicial)
		Me.fra_Listagens.Controls.Add(Me.lbl_Etiqueta)
		Me.fra_Listagens.ForeColor = System.Drawing.SystemColors.WindowText
		Me.fra_Listagens.Location = New System.Drawing.Point(8, 6)
		Me.fra_Listagens.Name = "fra_Listagens"
		Me.fra_Listagens.Padding = New System.Windows.Forms.Padding(0)
		Me.fra_Listagens.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fra_Listagens.Size = New System.Drawing.Size(539, 262)
		Me.fra_Listagens.TabIndex = 27
		Me.fra_Listagens.TabStop = False
		'
		'_Frame1_4
		'
		Me._Frame1_4.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_4.Controls.Add(Me.lbl_ordem)
		Me._Frame1_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_4.Location = New System.Drawing.Point(416, 10)
		Me._Frame1_4.Name = "_Frame1_4"
		Me._Frame1_4.Padding = New System.Windows.Forms.Padding(0)
		Me._Frame1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_4.Size = New System.Drawing.Size(112, 35)
		Me._Frame1_4.TabIndex = 30
		Me._Frame1_4.TabStop = False
		'
		'lbl_ordem
		'
		Me.lbl_ordem.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_ordem.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_ordem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_ordem.Location = New System.Drawing.Point(22, 12)
		Me.lbl_ordem.Name = "lbl_ordem"
		Me.lbl_ordem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_ordem.Size = New System.Drawing.Size(74, 16)
		Me.lbl_ordem.TabIndex = 2
		Me.lbl_ordem.Text = "Ordem"
		Me.lbl_ordem.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_Frame1_3
		'
		Me._Frame1_3.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_3.Controls.Add(Me.lbl_filtro)
		Me._Frame1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_3.Location = New System.Drawing.Point(138, 10)
		Me._Frame1_3.Name = "_Frame1_3"
		Me._Frame1_3.Padding = New System.Windows.Forms.Padding(0)
		Me._Frame1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_3.Size = New System.Drawing.Size(272, 35)
		Me._Frame1_3.TabIndex = 29
		Me._Frame1_3.TabStop = False
		'
		'lbl_filtro
		'
		Me.lbl_filtro.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_filtro.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_filtro.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_filtro.Location = New System.Drawing.Point(57, 12)
		Me.lbl_filtro.Name = "lbl_filtro"
		Me.lbl_filtro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_filtro.Size = New System.Drawing.Size(158, 12)
		Me.lbl_filtro.TabIndex = 1
		Me.lbl_filtro.Text = "Filtro"
		Me.lbl_filtro.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_Frame1_0
		'
		Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_0.Controls.Add(Me.lbl_tabela)
		Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_0.Location = New System.Drawing.Point(9, 10)
		Me._Frame1_0.Name = "_Frame1_0"
		Me._Frame1_0.Padding = New System.Windows.Forms.Padding(0)
		Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_0.Size = New System.Drawing.Size(125, 35)
		Me._Frame1_0.TabIndex = 28
		Me._Frame1_0.TabStop = False
		'
		'lbl_tabela
		'
		Me.lbl_tabela.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_tabela.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_tabela.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_tabela.Location = New System.Drawing.Point(18, 11)
		Me.lbl_tabela.Name = "lbl_tabela"
		Me.lbl_tabela.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_tabela.Size = New System.Drawing.Size(88, 13)
		Me.lbl_tabela.TabIndex = 0
		Me.lbl_tabela.Text = "Cadastro"
		Me.lbl_tabela.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_Frame1_2
		'
		Me._Frame1_2.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_2.Controls.Add(Me.opt_OrdemNome)
		Me._Frame1_2.Controls.Add(Me.opt_OrdemCodigo)
		Me._Frame1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_2.Location = New System.Drawing.Point(417, 45)
		Me._Frame1_2.Name = "_Frame1_2"
		Me._Frame1_2.Padding = New System.Windows.Forms.Padding(0)
		Me._Frame1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_2.Size = New System.Drawing.Size(111, 137)
		Me._Frame1_2.TabIndex = 33
		Me._Frame1_2.TabStop = False
		'
		'opt_OrdemNome
		'
		Me.opt_OrdemNome.AutoSize = True
		Me.opt_OrdemNome.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opt_OrdemNome.Location = New System.Drawing.Point(24, 72)
		Me.opt_OrdemNome.Name = "opt_OrdemNome"
		Me.opt_OrdemNome.Size = New System.Drawing.Size(59, 18)
		Me.opt_OrdemNome.TabIndex = 29
		Me.opt_OrdemNome.TabStop = True
		Me.opt_OrdemNome.Text = "Nome"
		Me.opt_OrdemNome.UseVisualStyleBackColor = True
		'
		'opt_OrdemCodigo
		'
		Me.opt_OrdemCodigo.AutoSize = True
		Me.opt_OrdemCodigo.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opt_OrdemCodigo.Location = New System.Drawing.Point(24, 43)
		Me.opt_OrdemCodigo.Name = "opt_OrdemCodigo"
		Me.opt_OrdemCodigo.Size = New System.Drawing.Size(67, 18)
		Me.opt_OrdemCodigo.TabIndex = 28
		Me.opt_OrdemCodigo.TabStop = True
		Me.opt_OrdemCodigo.Text = "Código"
		Me.opt_OrdemCodigo.UseVisualStyleBackColor = True
		'
		'_Frame1_1
		'
		Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_1.Controls.Add(Me.cbo_Medicos)
		Me._Frame1_1.Controls.Add(Me.cbo_FiltroOutros)
		Me._Frame1_1.Controls.Add(Me.txt_IntervaloInicio)
		Me._Frame1_1.Controls.Add(Me.txt_IntervaloFim)
		Me._Frame1_1.Controls.Add(Me.lbl_Medico)
		Me._Frame1_1.Controls.Add(Me.lbl_FiltroOutros)
		Me._Frame1_1.Controls.Add(Me.lbl_De)
		Me._Frame1_1.Controls.Add(Me.lbl_a)
		Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_1.Location = New System.Drawing.Point(138, 44)
		Me._Frame1_1.Name = "_Frame1_1"
		Me._Frame1_1.Padding = New System.Windows.Forms.Padding(0)
		Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_1.Size = New System.Drawing.Size(273, 138)
		Me._Frame1_1.TabIndex = 32
		Me._Frame1_1.TabStop = False
		'
		'cbo_FiltroOutros
		'
		Me.cbo_FiltroOutros.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_FiltroOutros.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_FiltroOutros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_FiltroOutros.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_FiltroOutros.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_FiltroOutros.Location = New System.Drawing.Point(10, 73)
		Me.cbo_FiltroOutros.Name = "cbo_FiltroOutros"
		Me.cbo_FiltroOutros.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_FiltroOutros.Size = New System.Drawing.Size(256, 22)
		Me.cbo_FiltroOutros.TabIndex = 11
		'
		'txt_IntervaloInicio
		'
		Me.txt_IntervaloInicio.AcceptsReturn = True
		Me.txt_IntervaloInicio.BackColor = System.Drawing.SystemColors.Window
		Me.txt_IntervaloInicio.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_IntervaloInicio.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_IntervaloInicio.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_IntervaloInicio.Location = New System.Drawing.Point(83, 104)
		Me.txt_IntervaloInicio.MaxLength = 0
		Me.txt_IntervaloInicio.Name = "txt_IntervaloInicio"
		Me.txt_IntervaloInicio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_IntervaloInicio.Size = New System.Drawing.Size(47, 20)
		Me.txt_IntervaloInicio.TabIndex = 13
		Me.txt_IntervaloInicio.Text = "inicio"
		'
		'txt_IntervaloFim
		'
		Me.txt_IntervaloFim.AcceptsReturn = True
		Me.txt_IntervaloFim.BackColor = System.Drawing.SystemColors.Window
		Me.txt_IntervaloFim.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_IntervaloFim.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_IntervaloFim.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_IntervaloFim.Location = New System.Drawing.Point(174, 104)
		Me.txt_IntervaloFim.MaxLength = 0
		Me.txt_IntervaloFim.Name = "txt_IntervaloFim"
		Me.txt_IntervaloFim.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_IntervaloFim.Size = New System.Drawing.Size(47, 20)
		Me.txt_IntervaloFim.TabIndex = 15
		Me.txt_IntervaloFim.Text = "fim"
		'
		'lbl_Medico
		'
		Me.lbl_Medico.AutoSize = True
		Me.lbl_Medico.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Medico.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Medico.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Medico.Location = New System.Drawing.Point(6, 24)
		Me.lbl_Medico.Name = "lbl_Medico"
		Me.lbl_Medico.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Medico.Size = New System.Drawing.Size(116, 13)
		Me.lbl_Medico.TabIndex = 8
		Me.lbl_Medico.Text = "Médico ou Profissional:"
		'
		'lbl_FiltroOutros
		'
		Me.lbl_FiltroOutros.AutoSize = True
		Me.lbl_FiltroOutros.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_FiltroOutros.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_FiltroOutros.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_FiltroOutros.Location = New System.Drawing.Point(9, 54)
		Me.lbl_FiltroOutros.Name = "lbl_FiltroOutros"
		Me.lbl_FiltroOutros.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_FiltroOutros.Size = New System.Drawing.Size(41, 13)
		Me.lbl_FiltroOutros.TabIndex = 10
		Me.lbl_FiltroOutros.Text = "Outros:"
		'
		'lbl_De
		'
		Me.lbl_De.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.lbl_De.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_De.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_De.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_De.Location = New System.Drawing.Point(30, 106)
		Me.lbl_De.Name = "lbl_De"
		Me.lbl_De.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_De.Size = New System.Drawing.Size(50, 13)
		Me.lbl_De.TabIndex = 12
		Me.lbl_De.Text = "De:"
		Me.lbl_De.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lbl_a
		'
		Me.lbl_a.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.lbl_a.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_a.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_a.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_a.Location = New System.Drawing.Point(132, 108)
		Me.lbl_a.Name = "lbl_a"
		Me.lbl_a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_a.Size = New System.Drawing.Size(41, 12)
		Me.lbl_a.TabIndex = 14
		Me.lbl_a.Text = "à"
		Me.lbl_a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'_Frame1_5
		'
		Me._Frame1_5.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_5.Controls.Add(Me.chk_ListagensIndicacoes)
		Me._Frame1_5.Controls.Add(Me.chk_Envelope)
		Me._Frame1_5.Controls.Add(Me.chk_ListagensConvenios)
		Me._Frame1_5.Controls.Add(Me.chk_ListagensAgTelefonica)
		Me._Frame1_5.Controls.Add(Me.chk_ListagensPacientes)
		Me._Frame1_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_5.Location = New System.Drawing.Point(9, 44)
		Me._Frame1_5.Name = "_Frame1_5"
		Me._Frame1_5.Padding = New System.Windows.Forms.Padding(0)
		Me._Frame1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_5.Size = New System.Drawing.Size(125, 138)
		Me._Frame1_5.TabIndex = 31
		Me._Frame1_5.TabStop = False
		'
		'chk_ListagensIndicacoes
		'
		Me.chk_ListagensIndicacoes.AutoSize = True
		Me.chk_ListagensIndicacoes.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ListagensIndicacoes.Location = New System.Drawing.Point(10, 106)
		Me.chk_ListagensIndicacoes.Name = "chk_ListagensIndicacoes"
		Me.chk_ListagensIndicacoes.Size = New System.Drawing.Size(88, 19)
		Me.chk_ListagensIndicacoes.TabIndex = 31
		Me.chk_ListagensIndicacoes.Text = "Indicações"
		Me.chk_ListagensIndicacoes.UseVisualStyleBackColor = True
		'
		'chk_Envelope
		'
		Me.chk_Envelope.BackColor = System.Drawing.SystemColors.Control
		Me.chk_Envelope.Cursor = System.Windows.Forms.Cursors.Hand
		Me.chk_Envelope.Enabled = False
		Me.chk_Envelope.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_Envelope.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chk_Envelope.Location = New System.Drawing.Point(25, 37)
		Me.chk_Envelope.Name = "chk_Envelope"
		Me.chk_Envelope.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_Envelope.Size = New System.Drawing.Size(93, 18)
		Me.chk_Envelope.TabIndex = 4
		Me.chk_Envelope.Text = "Para Envelope"
		Me.chk_Envelope.UseVisualStyleBackColor = False
		'
		'chk_ListagensConvenios
		'
		Me.chk_ListagensConvenios.AutoSize = True
		Me.chk_ListagensConvenios.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ListagensConvenios.Location = New System.Drawing.Point(10, 81)
		Me.chk_ListagensConvenios.Name = "chk_ListagensConvenios"
		Me.chk_ListagensConvenios.Size = New System.Drawing.Size(85, 19)
		Me.chk_ListagensConvenios.TabIndex = 30
		Me.chk_ListagensConvenios.Text = "Convênios"
		Me.chk_ListagensConvenios.UseVisualStyleBackColor = True
		'
		'chk_ListagensAgTelefonica
		'
		Me.chk_ListagensAgTelefonica.AutoSize = True
		Me.chk_ListagensAgTelefonica.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ListagensAgTelefonica.Location = New System.Drawing.Point(10, 58)
		Me.chk_ListagensAgTelefonica.Name = "chk_ListagensAgTelefonica"
		Me.chk_ListagensAgTelefonica.Size = New System.Drawing.Size(102, 19)
		Me.chk_ListagensAgTelefonica.TabIndex = 29
		Me.chk_ListagensAgTelefonica.Text = "Ag.Telefônica"
		Me.chk_ListagensAgTelefonica.UseVisualStyleBackColor = True
		'
		'chk_ListagensPacientes
		'
		Me.chk_ListagensPacientes.AutoSize = True
		Me.chk_ListagensPacientes.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ListagensPacientes.Location = New System.Drawing.Point(10, 16)
		Me.chk_ListagensPacientes.Name = "chk_ListagensPacientes"
		Me.chk_ListagensPacientes.Size = New System.Drawing.Size(83, 19)
		Me.chk_ListagensPacientes.TabIndex = 28
		Me.chk_ListagensPacientes.Text = "Pacientes"
		Me.chk_ListagensPacientes.UseVisualStyleBackColor = True
		'
		'cbo_ColunaInicial
		'
		Me.cbo_ColunaInicial.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_ColunaInicial.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_ColunaInicial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ColunaInicial.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_ColunaInicial.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_ColunaInicial.Items.AddRange(New Object(){"1"})
		Me.cbo_ColunaInicial.Location = New System.Drawing.Point(484, 222)
		Me.cbo_ColunaInicial.Name = "cbo_ColunaInicial"
		Me.cbo_ColunaInicial.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_ColunaInicial.Size = New System.Drawing.Size(43, 22)
		Me.cbo_ColunaInicial.TabIndex = 24
		'
		'cbo_LinhaInicial
		'
		Me.cbo_LinhaInicial.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_LinhaInicial.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbo_LinhaInicial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_LinhaInicial.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_LinhaInicial.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_LinhaInicial.Items.AddRange(New Object(){"1"})
		Me.cbo_LinhaInicial.Location = New System.Drawing.Point(366, 223)
		Me.cbo_LinhaInicial.Name = "cbo_LinhaInicial"
		Me.cbo_LinhaInicial.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_LinhaInicial.Size = New System.Drawing.Size(43, 22)
		Me.cbo_LinhaInicial.TabIndex = 22
		'
		'lbl_InicioImpressao
		'
		Me.lbl_InicioImpressao.AutoSize = True
		Me.lbl_InicioImpressao.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_InicioImpressao.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_InicioImpressao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_InicioImpressao.Location = New System.Drawing.Point(12, 227)
		Me.lbl_InicioImpressao.Name = "lbl_InicioImpressao"
		Me.lbl_InicioImpressao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_InicioImpressao.Size = New System.Drawing.Size(310, 13)
		Me.lbl_InicioImpressao.TabIndex = 20
		Me.lbl_InicioImpressao.Text = "Etiqueta de Início da Impressão ------------------------------------------------>"
		'
		'lbl_ColunaInicial
		'
		Me.lbl_ColunaInicial.AutoSize = True
		Me.lbl_ColunaInicial.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_ColunaInicial.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_ColunaInicial.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_ColunaInicial.Location = New System.Drawing.Point(438, 227)
		Me.lbl_ColunaInicial.Name = "lbl_ColunaInicial"
		Me.lbl_ColunaInicial.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_ColunaInicial.Size = New System.Drawing.Size(43, 13)
		Me.lbl_ColunaInicial.TabIndex = 23
		Me.lbl_ColunaInicial.Text = "Coluna:"
		'
		'lbl_LinhaInicial
		'
		Me.lbl_LinhaInicial.AutoSize = True
		Me.lbl_LinhaInicial.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_LinhaInicial.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_LinhaInicial.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_LinhaInicial.Location = New System.Drawing.Point(328, 227)
		Me.lbl_LinhaInicial.Name = "lbl_LinhaInicial"
		Me.lbl_LinhaInicial.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_LinhaInicial.Size = New System.Drawing.Size(36, 13)
		Me.lbl_LinhaInicial.TabIndex = 21
		Me.lbl_LinhaInicial.Text = "Linha:"
		'
		'lbl_Etiqueta
		'
		Me.lbl_Etiqueta.AutoSize = True
		Me.lbl_Etiqueta.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Etiqueta.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Etiqueta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Etiqueta.Location = New System.Drawing.Point(11, 195)
		Me.lbl_Etiqueta.Name = "lbl_Etiqueta"
		Me.lbl_Etiqueta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Etiqueta.Size = New System.Drawing.Size(93, 13)
		Me.lbl_Etiqueta.TabIndex = 18
		Me.lbl_Etiqueta.Text = "Etiqueta (Modelo):"
		'
		'cmd_Cancelar
		'
		Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Cancelar.Location = New System.Drawing.Point(295, 285)
		Me.cmd_Cancelar.Name = "cmd_Cancelar"
		Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Cancelar.Size = New System.Drawing.Size(66, 22)
		Me.cmd_Cancelar.TabIndex = 26
		Me.cmd_Cancelar.Text = "&Cancelar"
		Me.cmd_Cancelar.UseVisualStyleBackColor = False
		'
		'cmd_Imprimir
		'
		Me.cmd_Imprimir.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Imprimir.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmd_Imprimir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_Imprimir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Imprimir.Location = New System.Drawing.Point(198, 285)
		Me.cmd_Imprimir.Name = "cmd_Imprimir"
		Me.cmd_Imprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Imprimir.Size = New System.Drawing.Size(65, 22)
		Me.cmd_Imprimir.TabIndex = 25
		Me.cmd_Imprimir.Text = "&Imprimir"
		Me.cmd_Imprimir.UseVisualStyleBackColor = False
		'
		'frm_ImpEtiquetas
		'
		Me.AcceptButton = Me.cmd_Imprimir
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmd_Cancelar
		Me.ClientSize = New System.Drawing.Size(555, 371)
		Me.Controls.Add(Me.fra_Listagens)
		Me.Controls.Add(Me.cmd_Cancelar)
		Me.Controls.Add(Me.cmd_Imprimir)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(51, 113)
		Me.MaximizeBox = False
		Me.Name = "frm_ImpEtiquetas"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Impressão de Etiquetas de Endereçamento / Envelope"
		Me.fra_Listagens.ResumeLayout(false)
		Me.fra_Listagens.PerformLayout
		Me._Frame1_4.ResumeLayout(false)
		Me._Frame1_3.ResumeLayout(false)
		Me._Frame1_0.ResumeLayout(false)
		Me._Frame1_2.ResumeLayout(false)
		Me._Frame1_2.PerformLayout
		Me._Frame1_1.ResumeLayout(false)
		Me._Frame1_1.PerformLayout
		Me._Frame1_5.ResumeLayout(false)
		Me._Frame1_5.PerformLayout
		Me.ResumeLayout(false)

End Sub
#End Region
	Friend WithEvents opt_OrdemNome As System.Windows.Forms.RadioButton
	Friend WithEvents opt_OrdemCodigo As System.Windows.Forms.RadioButton
	Friend WithEvents chk_ListagensPacientes As System.Windows.Forms.CheckBox
	Friend WithEvents chk_ListagensAgTelefonica As System.Windows.Forms.CheckBox
	Friend WithEvents chk_ListagensConvenios As System.Windows.Forms.CheckBox
	Friend WithEvents chk_ListagensIndicacoes As System.Windows.Forms.CheckBox
End class
