<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_LevEstatisticos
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
	Public WithEvents cbo_NUMCON As System.Windows.Forms.ComboBox
	Public WithEvents cmd_Processar As System.Windows.Forms.Button
	Public WithEvents cmd_Fechar As System.Windows.Forms.Button
	Public WithEvents txt_Historico As System.Windows.Forms.TextBox
	Public WithEvents cbo_NUMPRO As System.Windows.Forms.ComboBox
	Public WithEvents cbo_TIPPRO As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents cbo_NUMDIA As System.Windows.Forms.ComboBox
	Public WithEvents lbl_Historico As System.Windows.Forms.Label
	Public WithEvents lbl_Diagnosticos As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents txt_IdadeMaxima As System.Windows.Forms.TextBox
	Public WithEvents txt_IdadeMinima As System.Windows.Forms.TextBox
	Public WithEvents cbo_CORPAC As System.Windows.Forms.ComboBox
	Public WithEvents cbo_SEXPAC As System.Windows.Forms.ComboBox
	Public WithEvents cbo_ECIPAC As System.Windows.Forms.ComboBox
	Public WithEvents lbl_anos As System.Windows.Forms.Label
	Public WithEvents _lbl_a_0 As System.Windows.Forms.Label
	Public WithEvents lbl_FaixaEtaria As System.Windows.Forms.Label
	Public WithEvents lbl_Cor As System.Windows.Forms.Label
	Public WithEvents lbl_Sexo As System.Windows.Forms.Label
	Public WithEvents lbl_EstadoCivil As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cbo_MEDICO As System.Windows.Forms.ComboBox
	Public WithEvents lbl_Convenio As System.Windows.Forms.Label
	Public WithEvents _lbl_a_1 As System.Windows.Forms.Label
	Public WithEvents lbl_Periodo As System.Windows.Forms.Label
	Public WithEvents lbl_Medico1 As System.Windows.Forms.Label
	Public WithEvents txt_PeriodoInicio As System.Windows.Forms.DateTimePicker
	Public WithEvents txt_PeriodoFim As System.Windows.Forms.DateTimePicker
	Friend WithEvents chk_Idade As System.Windows.Forms.CheckBox
    Public WithEvents txt_Profisao As System.Windows.Forms.TextBox
    Public WithEvents lbl_Profissao As System.Windows.Forms.Label
    Public WithEvents lbl_DtaNasc As System.Windows.Forms.Label
    Public WithEvents txt_Dia As System.Windows.Forms.TextBox
    Public WithEvents txt_Mes As System.Windows.Forms.TextBox
    Public WithEvents lbl_Dia As System.Windows.Forms.Label
    Public WithEvents lbl_mes As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_LevEstatisticos))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbo_NUMCON = New System.Windows.Forms.ComboBox()
        Me.cmd_Processar = New System.Windows.Forms.Button()
        Me.cmd_Fechar = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.txt_Historico = New System.Windows.Forms.TextBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.cbo_NUMPRO = New System.Windows.Forms.ComboBox()
        Me.cbo_TIPPRO = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbo_NUMDIA = New System.Windows.Forms.ComboBox()
        Me.lbl_Historico = New System.Windows.Forms.Label()
        Me.lbl_Diagnosticos = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.lbl_DtaNasc = New System.Windows.Forms.Label()
        Me.txt_Dia = New System.Windows.Forms.TextBox()
        Me.txt_Mes = New System.Windows.Forms.TextBox()
        Me.lbl_Dia = New System.Windows.Forms.Label()
        Me.lbl_mes = New System.Windows.Forms.Label()
        Me.txt_Profisao = New System.Windows.Forms.TextBox()
        Me.lbl_Profissao = New System.Windows.Forms.Label()
        Me.chk_Idade = New System.Windows.Forms.CheckBox()
        Me.txt_IdadeMaxima = New System.Windows.Forms.TextBox()
        Me.txt_IdadeMinima = New System.Windows.Forms.TextBox()
        Me.cbo_CORPAC = New System.Windows.Forms.ComboBox()
        Me.cbo_SEXPAC = New System.Windows.Forms.ComboBox()
        Me.cbo_ECIPAC = New System.Windows.Forms.ComboBox()
        Me.lbl_anos = New System.Windows.Forms.Label()
        Me._lbl_a_0 = New System.Windows.Forms.Label()
        Me.lbl_FaixaEtaria = New System.Windows.Forms.Label()
        Me.lbl_Cor = New System.Windows.Forms.Label()
        Me.lbl_Sexo = New System.Windows.Forms.Label()
        Me.lbl_EstadoCivil = New System.Windows.Forms.Label()
        Me.cbo_MEDICO = New System.Windows.Forms.ComboBox()
        Me.lbl_Convenio = New System.Windows.Forms.Label()
        Me._lbl_a_1 = New System.Windows.Forms.Label()
        Me.lbl_Periodo = New System.Windows.Forms.Label()
        Me.lbl_Medico1 = New System.Windows.Forms.Label()
        Me.txt_PeriodoInicio = New System.Windows.Forms.DateTimePicker()
        Me.txt_PeriodoFim = New System.Windows.Forms.DateTimePicker()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbo_NUMCON
        '
        Me.cbo_NUMCON.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMCON.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_NUMCON.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMCON.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMCON.Location = New System.Drawing.Point(356, 24)
        Me.cbo_NUMCON.Name = "cbo_NUMCON"
        Me.cbo_NUMCON.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMCON.Size = New System.Drawing.Size(210, 23)
        Me.cbo_NUMCON.TabIndex = 8
        '
        'cmd_Processar
        '
        Me.cmd_Processar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Processar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Processar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Processar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Processar.Location = New System.Drawing.Point(203, 392)
        Me.cmd_Processar.Name = "cmd_Processar"
        Me.cmd_Processar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Processar.Size = New System.Drawing.Size(75, 22)
        Me.cmd_Processar.TabIndex = 40
        Me.cmd_Processar.Text = "&Processar"
        Me.cmd_Processar.UseVisualStyleBackColor = False
        '
        'cmd_Fechar
        '
        Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Fechar.Location = New System.Drawing.Point(299, 392)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fechar.Size = New System.Drawing.Size(75, 22)
        Me.cmd_Fechar.TabIndex = 41
        Me.cmd_Fechar.Text = "&Finalizar"
        Me.cmd_Fechar.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txt_Historico)
        Me.Frame2.Controls.Add(Me.Frame3)
        Me.Frame2.Controls.Add(Me.cbo_NUMDIA)
        Me.Frame2.Controls.Add(Me.lbl_Historico)
        Me.Frame2.Controls.Add(Me.lbl_Diagnosticos)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 192)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(558, 186)
        Me.Frame2.TabIndex = 30
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Prontuário"
        '
        'txt_Historico
        '
        Me.txt_Historico.AcceptsReturn = True
        Me.txt_Historico.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Historico.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Historico.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Historico.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Historico.Location = New System.Drawing.Point(17, 102)
        Me.txt_Historico.MaxLength = 0
        Me.txt_Historico.Name = "txt_Historico"
        Me.txt_Historico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Historico.Size = New System.Drawing.Size(522, 21)
        Me.txt_Historico.TabIndex = 37
        Me.txt_Historico.Text = "TxtHis"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cbo_NUMPRO)
        Me.Frame3.Controls.Add(Me.cbo_TIPPRO)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Controls.Add(Me.Label3)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(16, 14)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(524, 64)
        Me.Frame3.TabIndex = 31
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Procedimento"
        '
        'cbo_NUMPRO
        '
        Me.cbo_NUMPRO.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMPRO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_NUMPRO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMPRO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMPRO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMPRO.Location = New System.Drawing.Point(147, 29)
        Me.cbo_NUMPRO.Name = "cbo_NUMPRO"
        Me.cbo_NUMPRO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMPRO.Size = New System.Drawing.Size(362, 23)
        Me.cbo_NUMPRO.TabIndex = 35
        '
        'cbo_TIPPRO
        '
        Me.cbo_TIPPRO.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TIPPRO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_TIPPRO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPRO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPRO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TIPPRO.Location = New System.Drawing.Point(13, 29)
        Me.cbo_TIPPRO.Name = "cbo_TIPPRO"
        Me.cbo_TIPPRO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TIPPRO.Size = New System.Drawing.Size(113, 23)
        Me.cbo_TIPPRO.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(148, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Descrição"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(11, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Tipo"
        '
        'cbo_NUMDIA
        '
        Me.cbo_NUMDIA.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMDIA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_NUMDIA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMDIA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMDIA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMDIA.Location = New System.Drawing.Point(17, 150)
        Me.cbo_NUMDIA.Name = "cbo_NUMDIA"
        Me.cbo_NUMDIA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMDIA.Size = New System.Drawing.Size(523, 23)
        Me.cbo_NUMDIA.TabIndex = 39
        '
        'lbl_Historico
        '
        Me.lbl_Historico.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Historico.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Historico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Historico.Location = New System.Drawing.Point(16, 84)
        Me.lbl_Historico.Name = "lbl_Historico"
        Me.lbl_Historico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Historico.Size = New System.Drawing.Size(113, 15)
        Me.lbl_Historico.TabIndex = 36
        Me.lbl_Historico.Text = "Histórico (expressões):"
        '
        'lbl_Diagnosticos
        '
        Me.lbl_Diagnosticos.AutoSize = True
        Me.lbl_Diagnosticos.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Diagnosticos.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Diagnosticos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Diagnosticos.Location = New System.Drawing.Point(15, 133)
        Me.lbl_Diagnosticos.Name = "lbl_Diagnosticos"
        Me.lbl_Diagnosticos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Diagnosticos.Size = New System.Drawing.Size(66, 13)
        Me.lbl_Diagnosticos.TabIndex = 38
        Me.lbl_Diagnosticos.Text = "Diagnóstico:"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.TextBox2)
        Me.Frame1.Controls.Add(Me.lbl_DtaNasc)
        Me.Frame1.Controls.Add(Me.txt_Dia)
        Me.Frame1.Controls.Add(Me.txt_Mes)
        Me.Frame1.Controls.Add(Me.lbl_Dia)
        Me.Frame1.Controls.Add(Me.lbl_mes)
        Me.Frame1.Controls.Add(Me.txt_Profisao)
        Me.Frame1.Controls.Add(Me.lbl_Profissao)
        Me.Frame1.Controls.Add(Me.chk_Idade)
        Me.Frame1.Controls.Add(Me.txt_IdadeMaxima)
        Me.Frame1.Controls.Add(Me.txt_IdadeMinima)
        Me.Frame1.Controls.Add(Me.cbo_CORPAC)
        Me.Frame1.Controls.Add(Me.cbo_SEXPAC)
        Me.Frame1.Controls.Add(Me.cbo_ECIPAC)
        Me.Frame1.Controls.Add(Me.lbl_anos)
        Me.Frame1.Controls.Add(Me._lbl_a_0)
        Me.Frame1.Controls.Add(Me.lbl_FaixaEtaria)
        Me.Frame1.Controls.Add(Me.lbl_Cor)
        Me.Frame1.Controls.Add(Me.lbl_Sexo)
        Me.Frame1.Controls.Add(Me.lbl_EstadoCivil)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 56)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(558, 130)
        Me.Frame1.TabIndex = 9
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Pacientes"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(388, 21)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(152, 49)
        Me.TextBox2.TabIndex = 21
        Me.TextBox2.Text = "OBS: Quando definido a faxa etária os pacientes sem data de nascimento serão desc" & _
            "onciderados do levantamento (pesquisa)."
        '
        'lbl_DtaNasc
        '
        Me.lbl_DtaNasc.AutoSize = True
        Me.lbl_DtaNasc.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_DtaNasc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_DtaNasc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_DtaNasc.Location = New System.Drawing.Point(14, 20)
        Me.lbl_DtaNasc.Name = "lbl_DtaNasc"
        Me.lbl_DtaNasc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_DtaNasc.Size = New System.Drawing.Size(107, 13)
        Me.lbl_DtaNasc.TabIndex = 10
        Me.lbl_DtaNasc.Text = "Data de Nascimento:"
        '
        'txt_Dia
        '
        Me.txt_Dia.AcceptsReturn = True
        Me.txt_Dia.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Dia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Dia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Dia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Dia.Location = New System.Drawing.Point(39, 35)
        Me.txt_Dia.MaxLength = 2
        Me.txt_Dia.Name = "txt_Dia"
        Me.txt_Dia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Dia.Size = New System.Drawing.Size(25, 21)
        Me.txt_Dia.TabIndex = 12
        Me.txt_Dia.Text = "00"
        '
        'txt_Mes
        '
        Me.txt_Mes.AcceptsReturn = True
        Me.txt_Mes.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Mes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Mes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Mes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Mes.Location = New System.Drawing.Point(93, 35)
        Me.txt_Mes.MaxLength = 2
        Me.txt_Mes.Name = "txt_Mes"
        Me.txt_Mes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Mes.Size = New System.Drawing.Size(25, 21)
        Me.txt_Mes.TabIndex = 14
        Me.txt_Mes.Text = "00"
        '
        'lbl_Dia
        '
        Me.lbl_Dia.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lbl_Dia.AutoSize = True
        Me.lbl_Dia.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Dia.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Dia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Dia.Location = New System.Drawing.Point(15, 38)
        Me.lbl_Dia.Name = "lbl_Dia"
        Me.lbl_Dia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Dia.Size = New System.Drawing.Size(26, 13)
        Me.lbl_Dia.TabIndex = 11
        Me.lbl_Dia.Text = "Dia:"
        Me.lbl_Dia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_mes
        '
        Me.lbl_mes.AutoSize = True
        Me.lbl_mes.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_mes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_mes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_mes.Location = New System.Drawing.Point(66, 39)
        Me.lbl_mes.Name = "lbl_mes"
        Me.lbl_mes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_mes.Size = New System.Drawing.Size(30, 13)
        Me.lbl_mes.TabIndex = 13
        Me.lbl_mes.Text = "Mês:"
        Me.lbl_mes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_Profisao
        '
        Me.txt_Profisao.AcceptsReturn = True
        Me.txt_Profisao.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Profisao.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Profisao.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Profisao.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Profisao.Location = New System.Drawing.Point(375, 93)
        Me.txt_Profisao.MaxLength = 20
        Me.txt_Profisao.Name = "txt_Profisao"
        Me.txt_Profisao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Profisao.Size = New System.Drawing.Size(165, 21)
        Me.txt_Profisao.TabIndex = 29
        Me.txt_Profisao.Text = "PRO"
        '
        'lbl_Profissao
        '
        Me.lbl_Profissao.AutoSize = True
        Me.lbl_Profissao.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Profissao.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Profissao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Profissao.Location = New System.Drawing.Point(373, 77)
        Me.lbl_Profissao.Name = "lbl_Profissao"
        Me.lbl_Profissao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Profissao.Size = New System.Drawing.Size(53, 13)
        Me.lbl_Profissao.TabIndex = 28
        Me.lbl_Profissao.Text = "Profissão:"
        '
        'chk_Idade
        '
        Me.chk_Idade.AutoSize = True
        Me.chk_Idade.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Idade.Location = New System.Drawing.Point(261, 38)
        Me.chk_Idade.Name = "chk_Idade"
        Me.chk_Idade.Size = New System.Drawing.Size(123, 17)
        Me.chk_Idade.TabIndex = 20
        Me.chk_Idade.Text = "Desconsiderar idade"
        Me.chk_Idade.UseVisualStyleBackColor = True
        '
        'txt_IdadeMaxima
        '
        Me.txt_IdadeMaxima.AcceptsReturn = True
        Me.txt_IdadeMaxima.BackColor = System.Drawing.SystemColors.Window
        Me.txt_IdadeMaxima.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_IdadeMaxima.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_IdadeMaxima.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_IdadeMaxima.Location = New System.Drawing.Point(191, 35)
        Me.txt_IdadeMaxima.MaxLength = 3
        Me.txt_IdadeMaxima.Name = "txt_IdadeMaxima"
        Me.txt_IdadeMaxima.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_IdadeMaxima.Size = New System.Drawing.Size(29, 21)
        Me.txt_IdadeMaxima.TabIndex = 18
        Me.txt_IdadeMaxima.Text = "100"
        '
        'txt_IdadeMinima
        '
        Me.txt_IdadeMinima.AcceptsReturn = True
        Me.txt_IdadeMinima.BackColor = System.Drawing.SystemColors.Window
        Me.txt_IdadeMinima.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_IdadeMinima.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_IdadeMinima.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_IdadeMinima.Location = New System.Drawing.Point(147, 35)
        Me.txt_IdadeMinima.MaxLength = 2
        Me.txt_IdadeMinima.Name = "txt_IdadeMinima"
        Me.txt_IdadeMinima.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_IdadeMinima.Size = New System.Drawing.Size(25, 21)
        Me.txt_IdadeMinima.TabIndex = 16
        Me.txt_IdadeMinima.Text = "00"
        '
        'cbo_CORPAC
        '
        Me.cbo_CORPAC.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_CORPAC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_CORPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_CORPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_CORPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_CORPAC.Items.AddRange(New Object() {"Branca", "Morena", "Preta"})
        Me.cbo_CORPAC.Location = New System.Drawing.Point(264, 92)
        Me.cbo_CORPAC.Name = "cbo_CORPAC"
        Me.cbo_CORPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_CORPAC.Size = New System.Drawing.Size(85, 23)
        Me.cbo_CORPAC.TabIndex = 27
        '
        'cbo_SEXPAC
        '
        Me.cbo_SEXPAC.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_SEXPAC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_SEXPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_SEXPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_SEXPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_SEXPAC.Location = New System.Drawing.Point(145, 91)
        Me.cbo_SEXPAC.Name = "cbo_SEXPAC"
        Me.cbo_SEXPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_SEXPAC.Size = New System.Drawing.Size(93, 23)
        Me.cbo_SEXPAC.TabIndex = 25
        '
        'cbo_ECIPAC
        '
        Me.cbo_ECIPAC.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ECIPAC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_ECIPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ECIPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ECIPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_ECIPAC.Location = New System.Drawing.Point(16, 90)
        Me.cbo_ECIPAC.Name = "cbo_ECIPAC"
        Me.cbo_ECIPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_ECIPAC.Size = New System.Drawing.Size(108, 23)
        Me.cbo_ECIPAC.TabIndex = 23
        '
        'lbl_anos
        '
        Me.lbl_anos.AutoSize = True
        Me.lbl_anos.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_anos.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_anos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_anos.Location = New System.Drawing.Point(222, 40)
        Me.lbl_anos.Name = "lbl_anos"
        Me.lbl_anos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_anos.Size = New System.Drawing.Size(30, 13)
        Me.lbl_anos.TabIndex = 19
        Me.lbl_anos.Text = "anos"
        '
        '_lbl_a_0
        '
        Me._lbl_a_0.AutoSize = True
        Me._lbl_a_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_a_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_a_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_a_0.Location = New System.Drawing.Point(175, 39)
        Me._lbl_a_0.Name = "_lbl_a_0"
        Me._lbl_a_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_a_0.Size = New System.Drawing.Size(13, 13)
        Me._lbl_a_0.TabIndex = 17
        Me._lbl_a_0.Text = "à"
        '
        'lbl_FaixaEtaria
        '
        Me.lbl_FaixaEtaria.AutoSize = True
        Me.lbl_FaixaEtaria.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_FaixaEtaria.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_FaixaEtaria.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_FaixaEtaria.Location = New System.Drawing.Point(144, 20)
        Me.lbl_FaixaEtaria.Name = "lbl_FaixaEtaria"
        Me.lbl_FaixaEtaria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_FaixaEtaria.Size = New System.Drawing.Size(214, 13)
        Me.lbl_FaixaEtaria.TabIndex = 15
        Me.lbl_FaixaEtaria.Text = "Faixa etária (idade) na data do atendimento:"
        '
        'lbl_Cor
        '
        Me.lbl_Cor.AutoSize = True
        Me.lbl_Cor.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Cor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Cor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Cor.Location = New System.Drawing.Point(265, 76)
        Me.lbl_Cor.Name = "lbl_Cor"
        Me.lbl_Cor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Cor.Size = New System.Drawing.Size(26, 13)
        Me.lbl_Cor.TabIndex = 26
        Me.lbl_Cor.Text = "Cor:"
        '
        'lbl_Sexo
        '
        Me.lbl_Sexo.AutoSize = True
        Me.lbl_Sexo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Sexo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Sexo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Sexo.Location = New System.Drawing.Point(142, 75)
        Me.lbl_Sexo.Name = "lbl_Sexo"
        Me.lbl_Sexo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Sexo.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Sexo.TabIndex = 24
        Me.lbl_Sexo.Text = "Sexo:"
        '
        'lbl_EstadoCivil
        '
        Me.lbl_EstadoCivil.AutoSize = True
        Me.lbl_EstadoCivil.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_EstadoCivil.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_EstadoCivil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_EstadoCivil.Location = New System.Drawing.Point(14, 74)
        Me.lbl_EstadoCivil.Name = "lbl_EstadoCivil"
        Me.lbl_EstadoCivil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_EstadoCivil.Size = New System.Drawing.Size(65, 13)
        Me.lbl_EstadoCivil.TabIndex = 22
        Me.lbl_EstadoCivil.Text = "Estado Civil:"
        '
        'cbo_MEDICO
        '
        Me.cbo_MEDICO.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_MEDICO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_MEDICO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_MEDICO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_MEDICO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_MEDICO.Location = New System.Drawing.Point(9, 24)
        Me.cbo_MEDICO.Name = "cbo_MEDICO"
        Me.cbo_MEDICO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_MEDICO.Size = New System.Drawing.Size(137, 23)
        Me.cbo_MEDICO.TabIndex = 4
        '
        'lbl_Convenio
        '
        Me.lbl_Convenio.AutoSize = True
        Me.lbl_Convenio.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Convenio.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Convenio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Convenio.Location = New System.Drawing.Point(357, 8)
        Me.lbl_Convenio.Name = "lbl_Convenio"
        Me.lbl_Convenio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Convenio.Size = New System.Drawing.Size(93, 13)
        Me.lbl_Convenio.TabIndex = 3
        Me.lbl_Convenio.Text = "Convênio / Plano:"
        '
        '_lbl_a_1
        '
        Me._lbl_a_1.AutoSize = True
        Me._lbl_a_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_a_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_a_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_a_1.Location = New System.Drawing.Point(245, 30)
        Me._lbl_a_1.Name = "_lbl_a_1"
        Me._lbl_a_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_a_1.Size = New System.Drawing.Size(13, 13)
        Me._lbl_a_1.TabIndex = 6
        Me._lbl_a_1.Text = "à"
        '
        'lbl_Periodo
        '
        Me.lbl_Periodo.AutoSize = True
        Me.lbl_Periodo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Periodo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Periodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Periodo.Location = New System.Drawing.Point(154, 8)
        Me.lbl_Periodo.Name = "lbl_Periodo"
        Me.lbl_Periodo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Periodo.Size = New System.Drawing.Size(48, 13)
        Me.lbl_Periodo.TabIndex = 2
        Me.lbl_Periodo.Text = "Período:"
        '
        'lbl_Medico1
        '
        Me.lbl_Medico1.AutoSize = True
        Me.lbl_Medico1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Medico1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Medico1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Medico1.Location = New System.Drawing.Point(8, 8)
        Me.lbl_Medico1.Name = "lbl_Medico1"
        Me.lbl_Medico1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Medico1.Size = New System.Drawing.Size(128, 13)
        Me.lbl_Medico1.TabIndex = 0
        Me.lbl_Medico1.Text = "Médico(a) ou Profissional:"
        '
        'txt_PeriodoInicio
        '
        Me.txt_PeriodoInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_PeriodoInicio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PeriodoInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_PeriodoInicio.Location = New System.Drawing.Point(155, 25)
        Me.txt_PeriodoInicio.Name = "txt_PeriodoInicio"
        Me.txt_PeriodoInicio.Size = New System.Drawing.Size(88, 21)
        Me.txt_PeriodoInicio.TabIndex = 5
        '
        'txt_PeriodoFim
        '
        Me.txt_PeriodoFim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_PeriodoFim.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PeriodoFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_PeriodoFim.Location = New System.Drawing.Point(259, 25)
        Me.txt_PeriodoFim.Name = "txt_PeriodoFim"
        Me.txt_PeriodoFim.Size = New System.Drawing.Size(88, 21)
        Me.txt_PeriodoFim.TabIndex = 7
        '
        'frm_LevEstatisticos
        '
        Me.AcceptButton = Me.cmd_Processar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(573, 427)
        Me.Controls.Add(Me.txt_PeriodoFim)
        Me.Controls.Add(Me.txt_PeriodoInicio)
        Me.Controls.Add(Me.cbo_NUMCON)
        Me.Controls.Add(Me.cmd_Processar)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cbo_MEDICO)
        Me.Controls.Add(Me.lbl_Convenio)
        Me.Controls.Add(Me._lbl_a_1)
        Me.Controls.Add(Me.lbl_Periodo)
        Me.Controls.Add(Me.lbl_Medico1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 26)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_LevEstatisticos"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Levantamentos Estatísticos"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
