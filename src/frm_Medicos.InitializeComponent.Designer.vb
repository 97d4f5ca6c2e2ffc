Partial Class frm_Medicos
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Medicos))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_CUFMED = New System.Windows.Forms.TextBox()
        Me.frm_Participacao = New System.Windows.Forms.GroupBox()
        Me.txt_PPAMED = New System.Windows.Forms.TextBox()
        Me.txt_PCOMED = New System.Windows.Forms.TextBox()
        Me.lbl_ParticipaçãoParticular = New System.Windows.Forms.Label()
        Me.lbl_ParticipaçãoConvenio = New System.Windows.Forms.Label()
        Me.chk_CANMED = New System.Windows.Forms.CheckBox()
        Me.txt_CNEMED = New System.Windows.Forms.TextBox()
        Me.cbo_CRGMED = New System.Windows.Forms.ComboBox()
        Me.cbo_SEXMED = New System.Windows.Forms.ComboBox()
        Me.fra_Administracao = New System.Windows.Forms.GroupBox()
        Me.cmd_Incluir = New System.Windows.Forms.Button()
        Me.cmd_Excluir = New System.Windows.Forms.Button()
        Me.cmd_Fechar = New System.Windows.Forms.Button()
        Me.fra_Manutencao = New System.Windows.Forms.GroupBox()
        Me.cmd_Modificar = New System.Windows.Forms.Button()
        Me.cmd_Salvar = New System.Windows.Forms.Button()
        Me.cmd_Localizar = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.fra_Ordem = New System.Windows.Forms.GroupBox()
        Me.cmd_OrdNome = New System.Windows.Forms.Button()
        Me.cmd_OrdCodigo = New System.Windows.Forms.Button()
        Me.fra_Movimentacao = New System.Windows.Forms.GroupBox()
        Me.cmd_Anterior = New System.Windows.Forms.Button()
        Me.cmd_Proximo = New System.Windows.Forms.Button()
        Me.cmd_Primeiro = New System.Windows.Forms.Button()
        Me.cmd_Ultimo = New System.Windows.Forms.Button()
        Me.cbo_CTPMED = New System.Windows.Forms.ComboBox()
        Me.txt_EMAMED = New System.Windows.Forms.TextBox()
        Me.txt_SIGMED = New System.Windows.Forms.TextBox()
        Me.txt_CBIMED = New System.Windows.Forms.TextBox()
        Me.txt_TBIMED = New System.Windows.Forms.TextBox()
        Me.txt_TCEMED = New System.Windows.Forms.TextBox()
        Me.txt_TREMED = New System.Windows.Forms.TextBox()
        Me.txt_CRMMED = New System.Windows.Forms.TextBox()
        Me.cbo_ESPECI = New System.Windows.Forms.ComboBox()
        Me.txt_NUMMED = New System.Windows.Forms.TextBox()
        Me.txt_NOMMED = New System.Windows.Forms.TextBox()
        Me.txt_CPFMED = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_CNES = New System.Windows.Forms.Label()
        Me.lbl_Titularidades = New System.Windows.Forms.Label()
        Me.lbl_Sexo = New System.Windows.Forms.Label()
        Me.lbl_ImprimeCabecalho = New System.Windows.Forms.Label()
        Me.lbl_EMail = New System.Windows.Forms.Label()
        Me.lbl_DiasTrab = New System.Windows.Forms.Label()
        Me.Lbl_Pausa = New System.Windows.Forms.Label()
        Me.lbl_Sabado = New System.Windows.Forms.Label()
        Me.lbl_Sexta = New System.Windows.Forms.Label()
        Me.lbl_Quinta = New System.Windows.Forms.Label()
        Me.lbl_Quarta = New System.Windows.Forms.Label()
        Me.lbl_Terca = New System.Windows.Forms.Label()
        Me.lbl_Segunda = New System.Windows.Forms.Label()
        Me.lbl_Domingo = New System.Windows.Forms.Label()
        Me.lbl_minutos = New System.Windows.Forms.Label()
        Me.lbl_TelBip = New System.Windows.Forms.Label()
        Me.lbl_IntConsulta = New System.Windows.Forms.Label()
        Me.lbl_TelCel = New System.Windows.Forms.Label()
        Me.lbl_TelRes = New System.Windows.Forms.Label()
        Me.lbl_CRM = New System.Windows.Forms.Label()
        Me.lbl_CPF = New System.Windows.Forms.Label()
        Me.lbl_Apelido = New System.Windows.Forms.Label()
        Me.lbl_Especialidade = New System.Windows.Forms.Label()
        Me.lbl_AMB = New System.Windows.Forms.Label()
        Me.lbl_Nome = New System.Windows.Forms.Label()
        Me.lbl_Uti_as_1 = New System.Windows.Forms.Label()
        Me.lbl_Uti_as_2 = New System.Windows.Forms.Label()
        Me.lbl_Uti_as_3 = New System.Windows.Forms.Label()
        Me.lbl_Uti_as_4 = New System.Windows.Forms.Label()
        Me.lbl_Uti_as_5 = New System.Windows.Forms.Label()
        Me.lbl_Uti_as_6 = New System.Windows.Forms.Label()
        Me.lbl_Uti_as_7 = New System.Windows.Forms.Label()
        Me.lbl_Pau_as_1 = New System.Windows.Forms.Label()
        Me.lbl_Pau_as_2 = New System.Windows.Forms.Label()
        Me.lbl_Pau_as_3 = New System.Windows.Forms.Label()
        Me.lbl_Pau_as_4 = New System.Windows.Forms.Label()
        Me.lbl_Pau_as_5 = New System.Windows.Forms.Label()
        Me.lbl_Pau_as_6 = New System.Windows.Forms.Label()
        Me.lbl_Pau_as_7 = New System.Windows.Forms.Label()
        Me.chk_UTIMED_1 = New System.Windows.Forms.CheckBox()
        Me.chk_UTIMED_2 = New System.Windows.Forms.CheckBox()
        Me.chk_UTIMED_3 = New System.Windows.Forms.CheckBox()
        Me.chk_UTIMED_4 = New System.Windows.Forms.CheckBox()
        Me.chk_UTIMED_5 = New System.Windows.Forms.CheckBox()
        Me.chk_UTIMED_6 = New System.Windows.Forms.CheckBox()
        Me.chk_UTIMED_7 = New System.Windows.Forms.CheckBox()
        Me.txt_ICOMED_1 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_ICOMED_2 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_ICOMED_3 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_ICOMED_4 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_ICOMED_5 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_ICOMED_6 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_ICOMED_7 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_TCOMED_1 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_TCOMED_2 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_TCOMED_3 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_TCOMED_4 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_TCOMED_5 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_TCOMED_6 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_TCOMED_7 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_IPAMED_1 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_IPAMED_2 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_IPAMED_3 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_IPAMED_4 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_IPAMED_5 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_IPAMED_6 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_IPAMED_7 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_TPAMED_1 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_TPAMED_2 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_TPAMED_3 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_TPAMED_4 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_TPAMED_5 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_TPAMED_6 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_TPAMED_7 = New System.Windows.Forms.MaskedTextBox()
        Me.chk_PAUMED_1 = New System.Windows.Forms.CheckBox()
        Me.chk_PAUMED_2 = New System.Windows.Forms.CheckBox()
        Me.chk_PAUMED_3 = New System.Windows.Forms.CheckBox()
        Me.chk_PAUMED_4 = New System.Windows.Forms.CheckBox()
        Me.chk_PAUMED_5 = New System.Windows.Forms.CheckBox()
        Me.chk_PAUMED_6 = New System.Windows.Forms.CheckBox()
        Me.chk_PAUMED_7 = New System.Windows.Forms.CheckBox()
        Me.nud_INTMED = New System.Windows.Forms.NumericUpDown()
        Me.txt_TITMED_1 = New System.Windows.Forms.TextBox()
        Me.txt_TITMED_2 = New System.Windows.Forms.TextBox()
        Me.txt_TITMED_3 = New System.Windows.Forms.TextBox()
        Me.frm_Participacao.SuspendLayout()
        Me.fra_Administracao.SuspendLayout()
        Me.fra_Manutencao.SuspendLayout()
        Me.fra_Ordem.SuspendLayout()
        Me.fra_Movimentacao.SuspendLayout()
        CType(Me.nud_INTMED, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_CUFMED
        '
        Me.txt_CUFMED.AcceptsReturn = True
        Me.txt_CUFMED.BackColor = System.Drawing.SystemColors.Control
        Me.txt_CUFMED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CUFMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CUFMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CUFMED.Location = New System.Drawing.Point(171, 32)
        Me.txt_CUFMED.MaxLength = 2
        Me.txt_CUFMED.Name = "txt_CUFMED"
        Me.txt_CUFMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CUFMED.Size = New System.Drawing.Size(25, 21)
        Me.txt_CUFMED.TabIndex = 8
        Me.txt_CUFMED.Text = "UF"
        '
        'frm_Participacao
        '
        Me.frm_Participacao.BackColor = System.Drawing.SystemColors.Control
        Me.frm_Participacao.Controls.Add(Me.txt_PPAMED)
        Me.frm_Participacao.Controls.Add(Me.txt_PCOMED)
        Me.frm_Participacao.Controls.Add(Me.lbl_ParticipaçãoParticular)
        Me.frm_Participacao.Controls.Add(Me.lbl_ParticipaçãoConvenio)
        Me.frm_Participacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm_Participacao.Location = New System.Drawing.Point(467, 234)
        Me.frm_Participacao.Name = "frm_Participacao"
        Me.frm_Participacao.Padding = New System.Windows.Forms.Padding(0)
        Me.frm_Participacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm_Participacao.Size = New System.Drawing.Size(134, 109)
        Me.frm_Participacao.TabIndex = 88
        Me.frm_Participacao.TabStop = False
        Me.frm_Participacao.Text = "Participação:"
        '
        'txt_PPAMED
        '
        Me.txt_PPAMED.AcceptsReturn = True
        Me.txt_PPAMED.BackColor = System.Drawing.SystemColors.Window
        Me.txt_PPAMED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_PPAMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PPAMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_PPAMED.Location = New System.Drawing.Point(80, 37)
        Me.txt_PPAMED.MaxLength = 6
        Me.txt_PPAMED.Name = "txt_PPAMED"
        Me.txt_PPAMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_PPAMED.Size = New System.Drawing.Size(46, 21)
        Me.txt_PPAMED.TabIndex = 90
        Me.txt_PPAMED.Text = "PPAMED"
        '
        'txt_PCOMED
        '
        Me.txt_PCOMED.AcceptsReturn = True
        Me.txt_PCOMED.BackColor = System.Drawing.SystemColors.Window
        Me.txt_PCOMED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_PCOMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PCOMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_PCOMED.Location = New System.Drawing.Point(80, 66)
        Me.txt_PCOMED.MaxLength = 6
        Me.txt_PCOMED.Name = "txt_PCOMED"
        Me.txt_PCOMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_PCOMED.Size = New System.Drawing.Size(46, 21)
        Me.txt_PCOMED.TabIndex = 92
        Me.txt_PCOMED.Text = "PCOMED"
        '
        'lbl_ParticipaçãoParticular
        '
        Me.lbl_ParticipaçãoParticular.AutoSize = True
        Me.lbl_ParticipaçãoParticular.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ParticipaçãoParticular.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ParticipaçãoParticular.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_ParticipaçãoParticular.Location = New System.Drawing.Point(6, 41)
        Me.lbl_ParticipaçãoParticular.Name = "lbl_ParticipaçãoParticular"
        Me.lbl_ParticipaçãoParticular.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ParticipaçãoParticular.Size = New System.Drawing.Size(71, 13)
        Me.lbl_ParticipaçãoParticular.TabIndex = 89
        Me.lbl_ParticipaçãoParticular.Text = "Particular (%):"
        '
        'lbl_ParticipaçãoConvenio
        '
        Me.lbl_ParticipaçãoConvenio.AutoSize = True
        Me.lbl_ParticipaçãoConvenio.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ParticipaçãoConvenio.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ParticipaçãoConvenio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_ParticipaçãoConvenio.Location = New System.Drawing.Point(5, 70)
        Me.lbl_ParticipaçãoConvenio.Name = "lbl_ParticipaçãoConvenio"
        Me.lbl_ParticipaçãoConvenio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ParticipaçãoConvenio.Size = New System.Drawing.Size(72, 13)
        Me.lbl_ParticipaçãoConvenio.TabIndex = 91
        Me.lbl_ParticipaçãoConvenio.Text = "Convênio (%):"
        '
        'chk_CANMED
        '
        Me.chk_CANMED.BackColor = System.Drawing.SystemColors.Control
        Me.chk_CANMED.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_CANMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_CANMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_CANMED.Location = New System.Drawing.Point(486, 349)
        Me.chk_CANMED.Name = "chk_CANMED"
        Me.chk_CANMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_CANMED.Size = New System.Drawing.Size(98, 25)
        Me.chk_CANMED.TabIndex = 93
        Me.chk_CANMED.Text = "Cancelado"
        Me.chk_CANMED.UseVisualStyleBackColor = False
        '
        'txt_CNEMED
        '
        Me.txt_CNEMED.AcceptsReturn = True
        Me.txt_CNEMED.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CNEMED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CNEMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CNEMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CNEMED.Location = New System.Drawing.Point(553, 60)
        Me.txt_CNEMED.MaxLength = 7
        Me.txt_CNEMED.Name = "txt_CNEMED"
        Me.txt_CNEMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CNEMED.Size = New System.Drawing.Size(66, 21)
        Me.txt_CNEMED.TabIndex = 17
        Me.txt_CNEMED.Text = "CNE"
        '
        'cbo_CRGMED
        '
        Me.cbo_CRGMED.BackColor = System.Drawing.SystemColors.Control
        Me.cbo_CRGMED.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_CRGMED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_CRGMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_CRGMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_CRGMED.Location = New System.Drawing.Point(93, 32)
        Me.cbo_CRGMED.Name = "cbo_CRGMED"
        Me.cbo_CRGMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_CRGMED.Size = New System.Drawing.Size(74, 23)
        Me.cbo_CRGMED.TabIndex = 7
        '
        'cbo_SEXMED
        '
        Me.cbo_SEXMED.BackColor = System.Drawing.SystemColors.Control
        Me.cbo_SEXMED.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_SEXMED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_SEXMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_SEXMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_SEXMED.Location = New System.Drawing.Point(517, 32)
        Me.cbo_SEXMED.Name = "cbo_SEXMED"
        Me.cbo_SEXMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_SEXMED.Size = New System.Drawing.Size(101, 23)
        Me.cbo_SEXMED.TabIndex = 13
        '
        'fra_Administracao
        '
        Me.fra_Administracao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Administracao.Controls.Add(Me.cmd_Incluir)
        Me.fra_Administracao.Controls.Add(Me.cmd_Excluir)
        Me.fra_Administracao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Administracao.Location = New System.Drawing.Point(364, 392)
        Me.fra_Administracao.Name = "fra_Administracao"
        Me.fra_Administracao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Administracao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Administracao.Size = New System.Drawing.Size(77, 66)
        Me.fra_Administracao.TabIndex = 121
        Me.fra_Administracao.TabStop = False
        Me.fra_Administracao.Text = "Adm"
        '
        'cmd_Incluir
        '
        Me.cmd_Incluir.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmd_Incluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Incluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Incluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Incluir.Location = New System.Drawing.Point(8, 16)
        Me.cmd_Incluir.Name = "cmd_Incluir"
        Me.cmd_Incluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Incluir.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Incluir.TabIndex = 123
        Me.cmd_Incluir.TabStop = False
        Me.cmd_Incluir.Text = "&Incluir"
        Me.cmd_Incluir.UseVisualStyleBackColor = False
        '
        'cmd_Excluir
        '
        Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Excluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Excluir.Location = New System.Drawing.Point(8, 37)
        Me.cmd_Excluir.Name = "cmd_Excluir"
        Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Excluir.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Excluir.TabIndex = 122
        Me.cmd_Excluir.TabStop = False
        Me.cmd_Excluir.Text = "&Excluir"
        Me.cmd_Excluir.UseVisualStyleBackColor = False
        '
        'cmd_Fechar
        '
        Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Fechar.Location = New System.Drawing.Point(499, 414)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fechar.Size = New System.Drawing.Size(81, 31)
        Me.cmd_Fechar.TabIndex = 120
        Me.cmd_Fechar.Text = "&Fechar"
        Me.cmd_Fechar.UseVisualStyleBackColor = False
        '
        'fra_Manutencao
        '
        Me.fra_Manutencao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Manutencao.Controls.Add(Me.cmd_Modificar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Salvar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Localizar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Cancelar)
        Me.fra_Manutencao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Manutencao.Location = New System.Drawing.Point(224, 389)
        Me.fra_Manutencao.Name = "fra_Manutencao"
        Me.fra_Manutencao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Manutencao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Manutencao.Size = New System.Drawing.Size(133, 66)
        Me.fra_Manutencao.TabIndex = 115
        Me.fra_Manutencao.TabStop = False
        Me.fra_Manutencao.Text = "Manutenção"
        '
        'cmd_Modificar
        '
        Me.cmd_Modificar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Modificar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Modificar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Modificar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Modificar.Location = New System.Drawing.Point(8, 16)
        Me.cmd_Modificar.Name = "cmd_Modificar"
        Me.cmd_Modificar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Modificar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Modificar.TabIndex = 116
        Me.cmd_Modificar.Text = "&Modificar"
        Me.cmd_Modificar.UseVisualStyleBackColor = False
        '
        'cmd_Salvar
        '
        Me.cmd_Salvar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Salvar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Salvar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salvar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Salvar.Location = New System.Drawing.Point(68, 18)
        Me.cmd_Salvar.Name = "cmd_Salvar"
        Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Salvar.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Salvar.TabIndex = 118
        Me.cmd_Salvar.Text = "&Salvar"
        Me.cmd_Salvar.UseVisualStyleBackColor = False
        '
        'cmd_Localizar
        '
        Me.cmd_Localizar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Localizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Localizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Localizar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Localizar.Location = New System.Drawing.Point(8, 37)
        Me.cmd_Localizar.Name = "cmd_Localizar"
        Me.cmd_Localizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Localizar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Localizar.TabIndex = 117
        Me.cmd_Localizar.Text = "&Localizar"
        Me.cmd_Localizar.UseVisualStyleBackColor = False
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(68, 37)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Cancelar.TabIndex = 119
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'fra_Ordem
        '
        Me.fra_Ordem.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Ordem.Controls.Add(Me.cmd_OrdNome)
        Me.fra_Ordem.Controls.Add(Me.cmd_OrdCodigo)
        Me.fra_Ordem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Ordem.Location = New System.Drawing.Point(144, 389)
        Me.fra_Ordem.Name = "fra_Ordem"
        Me.fra_Ordem.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Ordem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Ordem.Size = New System.Drawing.Size(73, 66)
        Me.fra_Ordem.TabIndex = 112
        Me.fra_Ordem.TabStop = False
        Me.fra_Ordem.Text = "Ordem"
        '
        'cmd_OrdNome
        '
        Me.cmd_OrdNome.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_OrdNome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_OrdNome.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_OrdNome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_OrdNome.Location = New System.Drawing.Point(8, 18)
        Me.cmd_OrdNome.Name = "cmd_OrdNome"
        Me.cmd_OrdNome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_OrdNome.Size = New System.Drawing.Size(57, 22)
        Me.cmd_OrdNome.TabIndex = 113
        Me.cmd_OrdNome.Text = "&Nome"
        Me.cmd_OrdNome.UseVisualStyleBackColor = False
        '
        'cmd_OrdCodigo
        '
        Me.cmd_OrdCodigo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_OrdCodigo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_OrdCodigo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_OrdCodigo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_OrdCodigo.Location = New System.Drawing.Point(8, 37)
        Me.cmd_OrdCodigo.Name = "cmd_OrdCodigo"
        Me.cmd_OrdCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_OrdCodigo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_OrdCodigo.TabIndex = 114
        Me.cmd_OrdCodigo.Text = "&Código"
        Me.cmd_OrdCodigo.UseVisualStyleBackColor = False
        '
        'fra_Movimentacao
        '
        Me.fra_Movimentacao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Anterior)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Proximo)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Primeiro)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Ultimo)
        Me.fra_Movimentacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Movimentacao.Location = New System.Drawing.Point(8, 391)
        Me.fra_Movimentacao.Name = "fra_Movimentacao"
        Me.fra_Movimentacao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Movimentacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Movimentacao.Size = New System.Drawing.Size(129, 66)
        Me.fra_Movimentacao.TabIndex = 107
        Me.fra_Movimentacao.TabStop = False
        Me.fra_Movimentacao.Text = "Movimentação"
        '
        'cmd_Anterior
        '
        Me.cmd_Anterior.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Anterior.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Anterior.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Anterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Anterior.Location = New System.Drawing.Point(8, 16)
        Me.cmd_Anterior.Name = "cmd_Anterior"
        Me.cmd_Anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Anterior.Size = New System.Drawing.Size(57, 21)
        Me.cmd_Anterior.TabIndex = 108
        Me.cmd_Anterior.Text = "&Anterior"
        Me.cmd_Anterior.UseVisualStyleBackColor = False
        '
        'cmd_Proximo
        '
        Me.cmd_Proximo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Proximo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Proximo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Proximo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Proximo.Location = New System.Drawing.Point(64, 16)
        Me.cmd_Proximo.Name = "cmd_Proximo"
        Me.cmd_Proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Proximo.Size = New System.Drawing.Size(57, 21)
        Me.cmd_Proximo.TabIndex = 109
        Me.cmd_Proximo.Text = "&Próximo"
        Me.cmd_Proximo.UseVisualStyleBackColor = False
        '
        'cmd_Primeiro
        '
        Me.cmd_Primeiro.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Primeiro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Primeiro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Primeiro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Primeiro.Location = New System.Drawing.Point(8, 37)
        Me.cmd_Primeiro.Name = "cmd_Primeiro"
        Me.cmd_Primeiro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Primeiro.Size = New System.Drawing.Size(57, 21)
        Me.cmd_Primeiro.TabIndex = 110
        Me.cmd_Primeiro.Text = "Primeiro"
        Me.cmd_Primeiro.UseVisualStyleBackColor = False
        '
        'cmd_Ultimo
        '
        Me.cmd_Ultimo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Ultimo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Ultimo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ultimo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Ultimo.Location = New System.Drawing.Point(64, 37)
        Me.cmd_Ultimo.Name = "cmd_Ultimo"
        Me.cmd_Ultimo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Ultimo.Size = New System.Drawing.Size(57, 21)
        Me.cmd_Ultimo.TabIndex = 111
        Me.cmd_Ultimo.Text = "Último"
        Me.cmd_Ultimo.UseVisualStyleBackColor = False
        '
        'cbo_CTPMED
        '
        Me.cbo_CTPMED.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_CTPMED.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_CTPMED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_CTPMED.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_CTPMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_CTPMED.Location = New System.Drawing.Point(397, 180)
        Me.cbo_CTPMED.Name = "cbo_CTPMED"
        Me.cbo_CTPMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_CTPMED.Size = New System.Drawing.Size(222, 22)
        Me.cbo_CTPMED.TabIndex = 37
        '
        'txt_EMAMED
        '
        Me.txt_EMAMED.AcceptsReturn = True
        Me.txt_EMAMED.BackColor = System.Drawing.SystemColors.Window
        Me.txt_EMAMED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_EMAMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_EMAMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_EMAMED.Location = New System.Drawing.Point(48, 156)
        Me.txt_EMAMED.MaxLength = 40
        Me.txt_EMAMED.Name = "txt_EMAMED"
        Me.txt_EMAMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_EMAMED.Size = New System.Drawing.Size(260, 21)
        Me.txt_EMAMED.TabIndex = 29
        Me.txt_EMAMED.Text = "EMA"
        '
        'txt_SIGMED
        '
        Me.txt_SIGMED.AcceptsReturn = True
        Me.txt_SIGMED.BackColor = System.Drawing.SystemColors.Control
        Me.txt_SIGMED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_SIGMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_SIGMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_SIGMED.Location = New System.Drawing.Point(137, 7)
        Me.txt_SIGMED.MaxLength = 12
        Me.txt_SIGMED.Name = "txt_SIGMED"
        Me.txt_SIGMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_SIGMED.Size = New System.Drawing.Size(98, 21)
        Me.txt_SIGMED.TabIndex = 3
        Me.txt_SIGMED.Text = "SIG"
        '
        'txt_CBIMED
        '
        Me.txt_CBIMED.AcceptsReturn = True
        Me.txt_CBIMED.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CBIMED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CBIMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CBIMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CBIMED.Location = New System.Drawing.Point(204, 133)
        Me.txt_CBIMED.MaxLength = 10
        Me.txt_CBIMED.Name = "txt_CBIMED"
        Me.txt_CBIMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CBIMED.Size = New System.Drawing.Size(82, 21)
        Me.txt_CBIMED.TabIndex = 24
        Me.txt_CBIMED.Text = "CBI"
        '
        'txt_TBIMED
        '
        Me.txt_TBIMED.AcceptsReturn = True
        Me.txt_TBIMED.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TBIMED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TBIMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TBIMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TBIMED.Location = New System.Drawing.Point(92, 133)
        Me.txt_TBIMED.MaxLength = 14
        Me.txt_TBIMED.Name = "txt_TBIMED"
        Me.txt_TBIMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TBIMED.Size = New System.Drawing.Size(105, 21)
        Me.txt_TBIMED.TabIndex = 23
        Me.txt_TBIMED.Text = "BIP"
        '
        'txt_TCEMED
        '
        Me.txt_TCEMED.AcceptsReturn = True
        Me.txt_TCEMED.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TCEMED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TCEMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TCEMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TCEMED.Location = New System.Drawing.Point(92, 112)
        Me.txt_TCEMED.MaxLength = 14
        Me.txt_TCEMED.Name = "txt_TCEMED"
        Me.txt_TCEMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TCEMED.Size = New System.Drawing.Size(105, 21)
        Me.txt_TCEMED.TabIndex = 21
        Me.txt_TCEMED.Text = "CEL"
        '
        'txt_TREMED
        '
        Me.txt_TREMED.AcceptsReturn = True
        Me.txt_TREMED.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TREMED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TREMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TREMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TREMED.Location = New System.Drawing.Point(92, 90)
        Me.txt_TREMED.MaxLength = 14
        Me.txt_TREMED.Name = "txt_TREMED"
        Me.txt_TREMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TREMED.Size = New System.Drawing.Size(105, 21)
        Me.txt_TREMED.TabIndex = 19
        Me.txt_TREMED.Text = "TEL"
        '
        'txt_CRMMED
        '
        Me.txt_CRMMED.AcceptsReturn = True
        Me.txt_CRMMED.BackColor = System.Drawing.SystemColors.Control
        Me.txt_CRMMED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CRMMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CRMMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CRMMED.Location = New System.Drawing.Point(200, 33)
        Me.txt_CRMMED.MaxLength = 14
        Me.txt_CRMMED.Name = "txt_CRMMED"
        Me.txt_CRMMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CRMMED.Size = New System.Drawing.Size(114, 21)
        Me.txt_CRMMED.TabIndex = 9
        Me.txt_CRMMED.Text = "CRM"
        '
        'cbo_ESPECI
        '
        Me.cbo_ESPECI.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ESPECI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_ESPECI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ESPECI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ESPECI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_ESPECI.Location = New System.Drawing.Point(93, 60)
        Me.cbo_ESPECI.Name = "cbo_ESPECI"
        Me.cbo_ESPECI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_ESPECI.Size = New System.Drawing.Size(309, 23)
        Me.cbo_ESPECI.TabIndex = 15
        '
        'txt_NUMMED
        '
        Me.txt_NUMMED.AcceptsReturn = True
        Me.txt_NUMMED.BackColor = System.Drawing.SystemColors.Control
        Me.txt_NUMMED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NUMMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NUMMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NUMMED.Location = New System.Drawing.Point(51, 5)
        Me.txt_NUMMED.MaxLength = 3
        Me.txt_NUMMED.Name = "txt_NUMMED"
        Me.txt_NUMMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NUMMED.Size = New System.Drawing.Size(33, 21)
        Me.txt_NUMMED.TabIndex = 1
        Me.txt_NUMMED.Text = "NU"
        '
        'txt_NOMMED
        '
        Me.txt_NOMMED.AcceptsReturn = True
        Me.txt_NOMMED.BackColor = System.Drawing.SystemColors.Control
        Me.txt_NOMMED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMMED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMMED.Location = New System.Drawing.Point(276, 6)
        Me.txt_NOMMED.MaxLength = 40
        Me.txt_NOMMED.Name = "txt_NOMMED"
        Me.txt_NOMMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMMED.Size = New System.Drawing.Size(342, 21)
        Me.txt_NOMMED.TabIndex = 5
        Me.txt_NOMMED.Text = "NOM"
        '
        'txt_CPFMED
        '
        Me.txt_CPFMED.AllowPromptAsInput = False
        Me.txt_CPFMED.BackColor = System.Drawing.SystemColors.Control
        Me.txt_CPFMED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CPFMED.Location = New System.Drawing.Point(360, 33)
        Me.txt_CPFMED.Mask = "###,###,###-##"
        Me.txt_CPFMED.Name = "txt_CPFMED"
        Me.txt_CPFMED.Size = New System.Drawing.Size(104, 21)
        Me.txt_CPFMED.TabIndex = 11
        Me.txt_CPFMED.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lbl_CNES
        '
        Me.lbl_CNES.AutoSize = True
        Me.lbl_CNES.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_CNES.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_CNES.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_CNES.Location = New System.Drawing.Point(514, 64)
        Me.lbl_CNES.Name = "lbl_CNES"
        Me.lbl_CNES.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_CNES.Size = New System.Drawing.Size(39, 13)
        Me.lbl_CNES.TabIndex = 16
        Me.lbl_CNES.Text = "CNES:"
        '
        'lbl_Titularidades
        '
        Me.lbl_Titularidades.AutoSize = True
        Me.lbl_Titularidades.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Titularidades.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Titularidades.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Titularidades.Location = New System.Drawing.Point(260, 90)
        Me.lbl_Titularidades.Name = "lbl_Titularidades"
        Me.lbl_Titularidades.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Titularidades.Size = New System.Drawing.Size(70, 13)
        Me.lbl_Titularidades.TabIndex = 124
        Me.lbl_Titularidades.Text = "Titularidades:"
        '
        'lbl_Sexo
        '
        Me.lbl_Sexo.AutoSize = True
        Me.lbl_Sexo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Sexo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Sexo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Sexo.Location = New System.Drawing.Point(482, 35)
        Me.lbl_Sexo.Name = "lbl_Sexo"
        Me.lbl_Sexo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Sexo.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Sexo.TabIndex = 12
        Me.lbl_Sexo.Text = "Sexo:"
        '
        'lbl_ImprimeCabecalho
        '
        Me.lbl_ImprimeCabecalho.AutoSize = True
        Me.lbl_ImprimeCabecalho.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ImprimeCabecalho.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ImprimeCabecalho.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_ImprimeCabecalho.Location = New System.Drawing.Point(250, 183)
        Me.lbl_ImprimeCabecalho.Name = "lbl_ImprimeCabecalho"
        Me.lbl_ImprimeCabecalho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ImprimeCabecalho.Size = New System.Drawing.Size(143, 13)
        Me.lbl_ImprimeCabecalho.TabIndex = 36
        Me.lbl_ImprimeCabecalho.Text = "Imprime Cabeçalho/Rodapé:"
        '
        'lbl_EMail
        '
        Me.lbl_EMail.AutoSize = True
        Me.lbl_EMail.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_EMail.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_EMail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_EMail.Location = New System.Drawing.Point(8, 158)
        Me.lbl_EMail.Name = "lbl_EMail"
        Me.lbl_EMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_EMail.Size = New System.Drawing.Size(39, 13)
        Me.lbl_EMail.TabIndex = 28
        Me.lbl_EMail.Text = "E-Mail:"
        '
        'lbl_DiasTrab
        '
        Me.lbl_DiasTrab.AutoSize = True
        Me.lbl_DiasTrab.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_DiasTrab.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_DiasTrab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_DiasTrab.Location = New System.Drawing.Point(75, 210)
        Me.lbl_DiasTrab.Name = "lbl_DiasTrab"
        Me.lbl_DiasTrab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_DiasTrab.Size = New System.Drawing.Size(135, 13)
        Me.lbl_DiasTrab.TabIndex = 38
        Me.lbl_DiasTrab.Text = "Dias trabalhados e horários"
        '
        'Lbl_Pausa
        '
        Me.Lbl_Pausa.AutoSize = True
        Me.Lbl_Pausa.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_Pausa.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_Pausa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_Pausa.Location = New System.Drawing.Point(275, 210)
        Me.Lbl_Pausa.Name = "Lbl_Pausa"
        Me.Lbl_Pausa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_Pausa.Size = New System.Drawing.Size(91, 13)
        Me.Lbl_Pausa.TabIndex = 39
        Me.Lbl_Pausa.Text = "Pausas e horários"
        '
        'lbl_Sabado
        '
        Me.lbl_Sabado.AutoSize = True
        Me.lbl_Sabado.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Sabado.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Sabado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Sabado.Location = New System.Drawing.Point(14, 363)
        Me.lbl_Sabado.Name = "lbl_Sabado"
        Me.lbl_Sabado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Sabado.Size = New System.Drawing.Size(47, 13)
        Me.lbl_Sabado.TabIndex = 81
        Me.lbl_Sabado.Text = "Sábado:"
        '
        'lbl_Sexta
        '
        Me.lbl_Sexta.AutoSize = True
        Me.lbl_Sexta.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Sexta.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Sexta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Sexta.Location = New System.Drawing.Point(14, 342)
        Me.lbl_Sexta.Name = "lbl_Sexta"
        Me.lbl_Sexta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Sexta.Size = New System.Drawing.Size(37, 13)
        Me.lbl_Sexta.TabIndex = 74
        Me.lbl_Sexta.Text = "Sexta:"
        '
        'lbl_Quinta
        '
        Me.lbl_Quinta.AutoSize = True
        Me.lbl_Quinta.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Quinta.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Quinta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Quinta.Location = New System.Drawing.Point(14, 319)
        Me.lbl_Quinta.Name = "lbl_Quinta"
        Me.lbl_Quinta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Quinta.Size = New System.Drawing.Size(41, 13)
        Me.lbl_Quinta.TabIndex = 67
        Me.lbl_Quinta.Text = "Quinta:"
        '
        'lbl_Quarta
        '
        Me.lbl_Quarta.AutoSize = True
        Me.lbl_Quarta.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Quarta.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Quarta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Quarta.Location = New System.Drawing.Point(14, 297)
        Me.lbl_Quarta.Name = "lbl_Quarta"
        Me.lbl_Quarta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Quarta.Size = New System.Drawing.Size(42, 13)
        Me.lbl_Quarta.TabIndex = 61
        Me.lbl_Quarta.Text = "Quarta:"
        '
        'lbl_Terca
        '
        Me.lbl_Terca.AutoSize = True
        Me.lbl_Terca.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Terca.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Terca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Terca.Location = New System.Drawing.Point(14, 275)
        Me.lbl_Terca.Name = "lbl_Terca"
        Me.lbl_Terca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Terca.Size = New System.Drawing.Size(38, 13)
        Me.lbl_Terca.TabIndex = 54
        Me.lbl_Terca.Text = "Terça:"
        '
        'lbl_Segunda
        '
        Me.lbl_Segunda.AutoSize = True
        Me.lbl_Segunda.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Segunda.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Segunda.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Segunda.Location = New System.Drawing.Point(14, 253)
        Me.lbl_Segunda.Name = "lbl_Segunda"
        Me.lbl_Segunda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Segunda.Size = New System.Drawing.Size(53, 13)
        Me.lbl_Segunda.TabIndex = 47
        Me.lbl_Segunda.Text = "Segunda:"
        '
        'lbl_Domingo
        '
        Me.lbl_Domingo.AutoSize = True
        Me.lbl_Domingo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Domingo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Domingo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Domingo.Location = New System.Drawing.Point(14, 231)
        Me.lbl_Domingo.Name = "lbl_Domingo"
        Me.lbl_Domingo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Domingo.Size = New System.Drawing.Size(52, 13)
        Me.lbl_Domingo.TabIndex = 40
        Me.lbl_Domingo.Text = "Domingo:"
        '
        'lbl_minutos
        '
        Me.lbl_minutos.AutoSize = True
        Me.lbl_minutos.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_minutos.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_minutos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_minutos.Location = New System.Drawing.Point(190, 184)
        Me.lbl_minutos.Name = "lbl_minutos"
        Me.lbl_minutos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_minutos.Size = New System.Drawing.Size(43, 13)
        Me.lbl_minutos.TabIndex = 35
        Me.lbl_minutos.Text = "minutos"
        '
        'lbl_TelBip
        '
        Me.lbl_TelBip.AutoSize = True
        Me.lbl_TelBip.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_TelBip.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_TelBip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_TelBip.Location = New System.Drawing.Point(60, 135)
        Me.lbl_TelBip.Name = "lbl_TelBip"
        Me.lbl_TelBip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_TelBip.Size = New System.Drawing.Size(28, 13)
        Me.lbl_TelBip.TabIndex = 22
        Me.lbl_TelBip.Text = "(Bip)"
        '
        'lbl_IntConsulta
        '
        Me.lbl_IntConsulta.AutoSize = True
        Me.lbl_IntConsulta.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IntConsulta.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IntConsulta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_IntConsulta.Location = New System.Drawing.Point(8, 183)
        Me.lbl_IntConsulta.Name = "lbl_IntConsulta"
        Me.lbl_IntConsulta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IntConsulta.Size = New System.Drawing.Size(141, 13)
        Me.lbl_IntConsulta.TabIndex = 33
        Me.lbl_IntConsulta.Text = "Intervalo entre as Consultas:"
        '
        'lbl_TelCel
        '
        Me.lbl_TelCel.AutoSize = True
        Me.lbl_TelCel.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_TelCel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_TelCel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_TelCel.Location = New System.Drawing.Point(60, 114)
        Me.lbl_TelCel.Name = "lbl_TelCel"
        Me.lbl_TelCel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_TelCel.Size = New System.Drawing.Size(28, 13)
        Me.lbl_TelCel.TabIndex = 20
        Me.lbl_TelCel.Text = "(Cel)"
        '
        'lbl_TelRes
        '
        Me.lbl_TelRes.AutoSize = True
        Me.lbl_TelRes.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_TelRes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_TelRes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_TelRes.Location = New System.Drawing.Point(4, 91)
        Me.lbl_TelRes.Name = "lbl_TelRes"
        Me.lbl_TelRes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_TelRes.Size = New System.Drawing.Size(85, 13)
        Me.lbl_TelRes.TabIndex = 18
        Me.lbl_TelRes.Text = "Telefones: (Res)"
        '
        'lbl_CRM
        '
        Me.lbl_CRM.AutoSize = True
        Me.lbl_CRM.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_CRM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_CRM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_CRM.Location = New System.Drawing.Point(9, 35)
        Me.lbl_CRM.Name = "lbl_CRM"
        Me.lbl_CRM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_CRM.Size = New System.Drawing.Size(84, 13)
        Me.lbl_CRM.TabIndex = 6
        Me.lbl_CRM.Text = "C.R. / UF / No.:"
        '
        'lbl_CPF
        '
        Me.lbl_CPF.AutoSize = True
        Me.lbl_CPF.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_CPF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_CPF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_CPF.Location = New System.Drawing.Point(321, 36)
        Me.lbl_CPF.Name = "lbl_CPF"
        Me.lbl_CPF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_CPF.Size = New System.Drawing.Size(39, 13)
        Me.lbl_CPF.TabIndex = 10
        Me.lbl_CPF.Text = "C.P.F.:"
        '
        'lbl_Apelido
        '
        Me.lbl_Apelido.AutoSize = True
        Me.lbl_Apelido.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Apelido.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Apelido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Apelido.Location = New System.Drawing.Point(91, 8)
        Me.lbl_Apelido.Name = "lbl_Apelido"
        Me.lbl_Apelido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Apelido.Size = New System.Drawing.Size(45, 13)
        Me.lbl_Apelido.TabIndex = 2
        Me.lbl_Apelido.Text = "Apelido:"
        '
        'lbl_Especialidade
        '
        Me.lbl_Especialidade.AutoSize = True
        Me.lbl_Especialidade.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Especialidade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Especialidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Especialidade.Location = New System.Drawing.Point(8, 61)
        Me.lbl_Especialidade.Name = "lbl_Especialidade"
        Me.lbl_Especialidade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Especialidade.Size = New System.Drawing.Size(76, 13)
        Me.lbl_Especialidade.TabIndex = 14
        Me.lbl_Especialidade.Text = "Especialidade:"
        '
        'lbl_AMB
        '
        Me.lbl_AMB.AutoSize = True
        Me.lbl_AMB.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_AMB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_AMB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_AMB.Location = New System.Drawing.Point(8, 7)
        Me.lbl_AMB.Name = "lbl_AMB"
        Me.lbl_AMB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_AMB.Size = New System.Drawing.Size(43, 13)
        Me.lbl_AMB.TabIndex = 0
        Me.lbl_AMB.Text = "Código:"
        '
        'lbl_Nome
        '
        Me.lbl_Nome.AutoSize = True
        Me.lbl_Nome.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Nome.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Nome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Nome.Location = New System.Drawing.Point(238, 8)
        Me.lbl_Nome.Name = "lbl_Nome"
        Me.lbl_Nome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Nome.Size = New System.Drawing.Size(38, 13)
        Me.lbl_Nome.TabIndex = 4
        Me.lbl_Nome.Text = "Nome:"
        '
        'lbl_Uti_as_1
        '
        Me.lbl_Uti_as_1.AutoSize = True
        Me.lbl_Uti_as_1.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uti_as_1.Location = New System.Drawing.Point(185, 234)
        Me.lbl_Uti_as_1.Name = "lbl_Uti_as_1"
        Me.lbl_Uti_as_1.Size = New System.Drawing.Size(15, 11)
        Me.lbl_Uti_as_1.TabIndex = 125
        Me.lbl_Uti_as_1.Text = "às"
        '
        'lbl_Uti_as_2
        '
        Me.lbl_Uti_as_2.AutoSize = True
        Me.lbl_Uti_as_2.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uti_as_2.Location = New System.Drawing.Point(185, 256)
        Me.lbl_Uti_as_2.Name = "lbl_Uti_as_2"
        Me.lbl_Uti_as_2.Size = New System.Drawing.Size(15, 11)
        Me.lbl_Uti_as_2.TabIndex = 125
        Me.lbl_Uti_as_2.Text = "às"
        '
        'lbl_Uti_as_3
        '
        Me.lbl_Uti_as_3.AutoSize = True
        Me.lbl_Uti_as_3.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uti_as_3.Location = New System.Drawing.Point(185, 277)
        Me.lbl_Uti_as_3.Name = "lbl_Uti_as_3"
        Me.lbl_Uti_as_3.Size = New System.Drawing.Size(15, 11)
        Me.lbl_Uti_as_3.TabIndex = 125
        Me.lbl_Uti_as_3.Text = "às"
        '
        'lbl_Uti_as_4
        '
        Me.lbl_Uti_as_4.AutoSize = True
        Me.lbl_Uti_as_4.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uti_as_4.Location = New System.Drawing.Point(185, 298)
        Me.lbl_Uti_as_4.Name = "lbl_Uti_as_4"
        Me.lbl_Uti_as_4.Size = New System.Drawing.Size(15, 11)
        Me.lbl_Uti_as_4.TabIndex = 125
        Me.lbl_Uti_as_4.Text = "às"
        '
        'lbl_Uti_as_5
        '
        Me.lbl_Uti_as_5.AutoSize = True
        Me.lbl_Uti_as_5.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uti_as_5.Location = New System.Drawing.Point(185, 320)
        Me.lbl_Uti_as_5.Name = "lbl_Uti_as_5"
        Me.lbl_Uti_as_5.Size = New System.Drawing.Size(15, 11)
        Me.lbl_Uti_as_5.TabIndex = 125
        Me.lbl_Uti_as_5.Text = "às"
        '
        'lbl_Uti_as_6
        '
        Me.lbl_Uti_as_6.AutoSize = True
        Me.lbl_Uti_as_6.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uti_as_6.Location = New System.Drawing.Point(184, 342)
        Me.lbl_Uti_as_6.Name = "lbl_Uti_as_6"
        Me.lbl_Uti_as_6.Size = New System.Drawing.Size(15, 11)
        Me.lbl_Uti_as_6.TabIndex = 125
        Me.lbl_Uti_as_6.Text = "às"
        '
        'lbl_Uti_as_7
        '
        Me.lbl_Uti_as_7.AutoSize = True
        Me.lbl_Uti_as_7.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uti_as_7.Location = New System.Drawing.Point(185, 363)
        Me.lbl_Uti_as_7.Name = "lbl_Uti_as_7"
        Me.lbl_Uti_as_7.Size = New System.Drawing.Size(15, 11)
        Me.lbl_Uti_as_7.TabIndex = 125
        Me.lbl_Uti_as_7.Text = "às"
        '
        'lbl_Pau_as_1
        '
        Me.lbl_Pau_as_1.AutoSize = True
        Me.lbl_Pau_as_1.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Pau_as_1.Location = New System.Drawing.Point(384, 231)
        Me.lbl_Pau_as_1.Name = "lbl_Pau_as_1"
        Me.lbl_Pau_as_1.Size = New System.Drawing.Size(15, 11)
        Me.lbl_Pau_as_1.TabIndex = 125
        Me.lbl_Pau_as_1.Text = "às"
        '
        'lbl_Pau_as_2
        '
        Me.lbl_Pau_as_2.AutoSize = True
        Me.lbl_Pau_as_2.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Pau_as_2.Location = New System.Drawing.Point(384, 254)
        Me.lbl_Pau_as_2.Name = "lbl_Pau_as_2"
        Me.lbl_Pau_as_2.Size = New System.Drawing.Size(15, 11)
        Me.lbl_Pau_as_2.TabIndex = 125
        Me.lbl_Pau_as_2.Text = "às"
        '
        'lbl_Pau_as_3
        '
        Me.lbl_Pau_as_3.AutoSize = True
        Me.lbl_Pau_as_3.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Pau_as_3.Location = New System.Drawing.Point(384, 276)
        Me.lbl_Pau_as_3.Name = "lbl_Pau_as_3"
        Me.lbl_Pau_as_3.Size = New System.Drawing.Size(15, 11)
        Me.lbl_Pau_as_3.TabIndex = 125
        Me.lbl_Pau_as_3.Text = "às"
        '
        'lbl_Pau_as_4
        '
        Me.lbl_Pau_as_4.AutoSize = True
        Me.lbl_Pau_as_4.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Pau_as_4.Location = New System.Drawing.Point(384, 297)
        Me.lbl_Pau_as_4.Name = "lbl_Pau_as_4"
        Me.lbl_Pau_as_4.Size = New System.Drawing.Size(15, 11)
        Me.lbl_Pau_as_4.TabIndex = 125
        Me.lbl_Pau_as_4.Text = "às"
        '
        'lbl_Pau_as_5
        '
        Me.lbl_Pau_as_5.AutoSize = True
        Me.lbl_Pau_as_5.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Pau_as_5.Location = New System.Drawing.Point(384, 320)
        Me.lbl_Pau_as_5.Name = "lbl_Pau_as_5"
        Me.lbl_Pau_as_5.Size = New System.Drawing.Size(15, 11)
        Me.lbl_Pau_as_5.TabIndex = 125
        Me.lbl_Pau_as_5.Text = "às"
        '
        'lbl_Pau_as_6
        '
        Me.lbl_Pau_as_6.AutoSize = True
        Me.lbl_Pau_as_6.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Pau_as_6.Location = New System.Drawing.Point(384, 341)
        Me.lbl_Pau_as_6.Name = "lbl_Pau_as_6"
        Me.lbl_Pau_as_6.Size = New System.Drawing.Size(15, 11)
        Me.lbl_Pau_as_6.TabIndex = 125
        Me.lbl_Pau_as_6.Text = "às"
        '
        'lbl_Pau_as_7
        '
        Me.lbl_Pau_as_7.AutoSize = True
        Me.lbl_Pau_as_7.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Pau_as_7.Location = New System.Drawing.Point(384, 363)
        Me.lbl_Pau_as_7.Name = "lbl_Pau_as_7"
        Me.lbl_Pau_as_7.Size = New System.Drawing.Size(15, 11)
        Me.lbl_Pau_as_7.TabIndex = 125
        Me.lbl_Pau_as_7.Text = "às"
        '
        'chk_UTIMED_1
        '
        Me.chk_UTIMED_1.AutoSize = True
        Me.chk_UTIMED_1.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_UTIMED_1.Location = New System.Drawing.Point(76, 232)
        Me.chk_UTIMED_1.Name = "chk_UTIMED_1"
        Me.chk_UTIMED_1.Size = New System.Drawing.Size(58, 15)
        Me.chk_UTIMED_1.TabIndex = 41
        Me.chk_UTIMED_1.Tag = "1"
        Me.chk_UTIMED_1.Text = "Sim de:"
        Me.chk_UTIMED_1.UseVisualStyleBackColor = True
        '
        'chk_UTIMED_2
        '
        Me.chk_UTIMED_2.AutoSize = True
        Me.chk_UTIMED_2.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_UTIMED_2.Location = New System.Drawing.Point(76, 254)
        Me.chk_UTIMED_2.Name = "chk_UTIMED_2"
        Me.chk_UTIMED_2.Size = New System.Drawing.Size(58, 15)
        Me.chk_UTIMED_2.TabIndex = 48
        Me.chk_UTIMED_2.Tag = "2"
        Me.chk_UTIMED_2.Text = "Sim de:"
        Me.chk_UTIMED_2.UseVisualStyleBackColor = True
        '
        'chk_UTIMED_3
        '
        Me.chk_UTIMED_3.AutoSize = True
        Me.chk_UTIMED_3.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_UTIMED_3.Location = New System.Drawing.Point(76, 276)
        Me.chk_UTIMED_3.Name = "chk_UTIMED_3"
        Me.chk_UTIMED_3.Size = New System.Drawing.Size(58, 15)
        Me.chk_UTIMED_3.TabIndex = 55
        Me.chk_UTIMED_3.Tag = "3"
        Me.chk_UTIMED_3.Text = "Sim de:"
        Me.chk_UTIMED_3.UseVisualStyleBackColor = True
        '
        'chk_UTIMED_4
        '
        Me.chk_UTIMED_4.AutoSize = True
        Me.chk_UTIMED_4.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_UTIMED_4.Location = New System.Drawing.Point(76, 298)
        Me.chk_UTIMED_4.Name = "chk_UTIMED_4"
        Me.chk_UTIMED_4.Size = New System.Drawing.Size(58, 15)
        Me.chk_UTIMED_4.TabIndex = 61
        Me.chk_UTIMED_4.Tag = "4"
        Me.chk_UTIMED_4.Text = "Sim de:"
        Me.chk_UTIMED_4.UseVisualStyleBackColor = True
        '
        'chk_UTIMED_5
        '
        Me.chk_UTIMED_5.AutoSize = True
        Me.chk_UTIMED_5.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_UTIMED_5.Location = New System.Drawing.Point(76, 320)
        Me.chk_UTIMED_5.Name = "chk_UTIMED_5"
        Me.chk_UTIMED_5.Size = New System.Drawing.Size(58, 15)
        Me.chk_UTIMED_5.TabIndex = 68
        Me.chk_UTIMED_5.Tag = "5"
        Me.chk_UTIMED_5.Text = "Sim de:"
        Me.chk_UTIMED_5.UseVisualStyleBackColor = True
        '
        'chk_UTIMED_6
        '
        Me.chk_UTIMED_6.AutoSize = True
        Me.chk_UTIMED_6.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_UTIMED_6.Location = New System.Drawing.Point(76, 342)
        Me.chk_UTIMED_6.Name = "chk_UTIMED_6"
        Me.chk_UTIMED_6.Size = New System.Drawing.Size(58, 15)
        Me.chk_UTIMED_6.TabIndex = 75
        Me.chk_UTIMED_6.Tag = "6"
        Me.chk_UTIMED_6.Text = "Sim de:"
        Me.chk_UTIMED_6.UseVisualStyleBackColor = True
        '
        'chk_UTIMED_7
        '
        Me.chk_UTIMED_7.AutoSize = True
        Me.chk_UTIMED_7.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_UTIMED_7.Location = New System.Drawing.Point(76, 363)
        Me.chk_UTIMED_7.Name = "chk_UTIMED_7"
        Me.chk_UTIMED_7.Size = New System.Drawing.Size(58, 15)
        Me.chk_UTIMED_7.TabIndex = 82
        Me.chk_UTIMED_7.Tag = "7"
        Me.chk_UTIMED_7.Text = "Sim de:"
        Me.chk_UTIMED_7.UseVisualStyleBackColor = True
        '
        'txt_ICOMED_1
        '
        Me.txt_ICOMED_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ICOMED_1.Location = New System.Drawing.Point(140, 228)
        Me.txt_ICOMED_1.Mask = "##:##"
        Me.txt_ICOMED_1.Name = "txt_ICOMED_1"
        Me.txt_ICOMED_1.Size = New System.Drawing.Size(40, 21)
        Me.txt_ICOMED_1.TabIndex = 42
        Me.txt_ICOMED_1.Tag = "1"
        '
        'txt_ICOMED_2
        '
        Me.txt_ICOMED_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ICOMED_2.Location = New System.Drawing.Point(140, 250)
        Me.txt_ICOMED_2.Mask = "##:##"
        Me.txt_ICOMED_2.Name = "txt_ICOMED_2"
        Me.txt_ICOMED_2.Size = New System.Drawing.Size(40, 21)
        Me.txt_ICOMED_2.TabIndex = 49
        Me.txt_ICOMED_2.Tag = "2"
        '
        'txt_ICOMED_3
        '
        Me.txt_ICOMED_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ICOMED_3.Location = New System.Drawing.Point(140, 272)
        Me.txt_ICOMED_3.Mask = "##:##"
        Me.txt_ICOMED_3.Name = "txt_ICOMED_3"
        Me.txt_ICOMED_3.Size = New System.Drawing.Size(40, 21)
        Me.txt_ICOMED_3.TabIndex = 56
        Me.txt_ICOMED_3.Tag = "3"
        '
        'txt_ICOMED_4
        '
        Me.txt_ICOMED_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ICOMED_4.Location = New System.Drawing.Point(140, 294)
        Me.txt_ICOMED_4.Mask = "##:##"
        Me.txt_ICOMED_4.Name = "txt_ICOMED_4"
        Me.txt_ICOMED_4.Size = New System.Drawing.Size(40, 21)
        Me.txt_ICOMED_4.TabIndex = 62
        Me.txt_ICOMED_4.Tag = "4"
        '
        'txt_ICOMED_5
        '
        Me.txt_ICOMED_5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ICOMED_5.Location = New System.Drawing.Point(140, 316)
        Me.txt_ICOMED_5.Mask = "##:##"
        Me.txt_ICOMED_5.Name = "txt_ICOMED_5"
        Me.txt_ICOMED_5.Size = New System.Drawing.Size(40, 21)
        Me.txt_ICOMED_5.TabIndex = 69
        Me.txt_ICOMED_5.Tag = "5"
        '
        'txt_ICOMED_6
        '
        Me.txt_ICOMED_6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ICOMED_6.Location = New System.Drawing.Point(140, 338)
        Me.txt_ICOMED_6.Mask = "##:##"
        Me.txt_ICOMED_6.Name = "txt_ICOMED_6"
        Me.txt_ICOMED_6.Size = New System.Drawing.Size(40, 21)
        Me.txt_ICOMED_6.TabIndex = 76
        Me.txt_ICOMED_6.Tag = "6"
        '
        'txt_ICOMED_7
        '
        Me.txt_ICOMED_7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ICOMED_7.Location = New System.Drawing.Point(140, 360)
        Me.txt_ICOMED_7.Mask = "##:##"
        Me.txt_ICOMED_7.Name = "txt_ICOMED_7"
        Me.txt_ICOMED_7.Size = New System.Drawing.Size(40, 21)
        Me.txt_ICOMED_7.TabIndex = 83
        Me.txt_ICOMED_7.Tag = "7"
        '
        'txt_TCOMED_1
        '
        Me.txt_TCOMED_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TCOMED_1.Location = New System.Drawing.Point(204, 228)
        Me.txt_TCOMED_1.Mask = "##:##"
        Me.txt_TCOMED_1.Name = "txt_TCOMED_1"
        Me.txt_TCOMED_1.Size = New System.Drawing.Size(40, 21)
        Me.txt_TCOMED_1.TabIndex = 43
        Me.txt_TCOMED_1.Tag = "1"
        '
        'txt_TCOMED_2
        '
        Me.txt_TCOMED_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TCOMED_2.Location = New System.Drawing.Point(204, 250)
        Me.txt_TCOMED_2.Mask = "##:##"
        Me.txt_TCOMED_2.Name = "txt_TCOMED_2"
        Me.txt_TCOMED_2.Size = New System.Drawing.Size(40, 21)
        Me.txt_TCOMED_2.TabIndex = 50
        Me.txt_TCOMED_2.Tag = "2"
        '
        'txt_TCOMED_3
        '
        Me.txt_TCOMED_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TCOMED_3.Location = New System.Drawing.Point(204, 272)
        Me.txt_TCOMED_3.Mask = "##:##"
        Me.txt_TCOMED_3.Name = "txt_TCOMED_3"
        Me.txt_TCOMED_3.Size = New System.Drawing.Size(40, 21)
        Me.txt_TCOMED_3.TabIndex = 57
        Me.txt_TCOMED_3.Tag = "3"
        '
        'txt_TCOMED_4
        '
        Me.txt_TCOMED_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TCOMED_4.Location = New System.Drawing.Point(204, 294)
        Me.txt_TCOMED_4.Mask = "##:##"
        Me.txt_TCOMED_4.Name = "txt_TCOMED_4"
        Me.txt_TCOMED_4.Size = New System.Drawing.Size(40, 21)
        Me.txt_TCOMED_4.TabIndex = 63
        Me.txt_TCOMED_4.Tag = "4"
        '
        'txt_TCOMED_5
        '
        Me.txt_TCOMED_5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TCOMED_5.Location = New System.Drawing.Point(204, 316)
        Me.txt_TCOMED_5.Mask = "##:##"
        Me.txt_TCOMED_5.Name = "txt_TCOMED_5"
        Me.txt_TCOMED_5.Size = New System.Drawing.Size(40, 21)
        Me.txt_TCOMED_5.TabIndex = 70
        Me.txt_TCOMED_5.Tag = "5"
        '
        'txt_TCOMED_6
        '
        Me.txt_TCOMED_6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TCOMED_6.Location = New System.Drawing.Point(204, 338)
        Me.txt_TCOMED_6.Mask = "##:##"
        Me.txt_TCOMED_6.Name = "txt_TCOMED_6"
        Me.txt_TCOMED_6.Size = New System.Drawing.Size(40, 21)
        Me.txt_TCOMED_6.TabIndex = 77
        Me.txt_TCOMED_6.Tag = "6"
        '
        'txt_TCOMED_7
        '
        Me.txt_TCOMED_7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TCOMED_7.Location = New System.Drawing.Point(204, 360)
        Me.txt_TCOMED_7.Mask = "##:##"
        Me.txt_TCOMED_7.Name = "txt_TCOMED_7"
        Me.txt_TCOMED_7.Size = New System.Drawing.Size(40, 21)
        Me.txt_TCOMED_7.TabIndex = 84
        Me.txt_TCOMED_7.Tag = "7"
        '
        'txt_IPAMED_1
        '
        Me.txt_IPAMED_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_IPAMED_1.Location = New System.Drawing.Point(340, 227)
        Me.txt_IPAMED_1.Mask = "##:##"
        Me.txt_IPAMED_1.Name = "txt_IPAMED_1"
        Me.txt_IPAMED_1.Size = New System.Drawing.Size(40, 21)
        Me.txt_IPAMED_1.TabIndex = 45
        Me.txt_IPAMED_1.Tag = "1"
        '
        'txt_IPAMED_2
        '
        Me.txt_IPAMED_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_IPAMED_2.Location = New System.Drawing.Point(340, 249)
        Me.txt_IPAMED_2.Mask = "##:##"
        Me.txt_IPAMED_2.Name = "txt_IPAMED_2"
        Me.txt_IPAMED_2.Size = New System.Drawing.Size(40, 21)
        Me.txt_IPAMED_2.TabIndex = 52
        Me.txt_IPAMED_2.Tag = "2"
        '
        'txt_IPAMED_3
        '
        Me.txt_IPAMED_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_IPAMED_3.Location = New System.Drawing.Point(340, 271)
        Me.txt_IPAMED_3.Mask = "##:##"
        Me.txt_IPAMED_3.Name = "txt_IPAMED_3"
        Me.txt_IPAMED_3.Size = New System.Drawing.Size(40, 21)
        Me.txt_IPAMED_3.TabIndex = 59
        Me.txt_IPAMED_3.Tag = "3"
        '
        'txt_IPAMED_4
        '
        Me.txt_IPAMED_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_IPAMED_4.Location = New System.Drawing.Point(340, 293)
        Me.txt_IPAMED_4.Mask = "##:##"
        Me.txt_IPAMED_4.Name = "txt_IPAMED_4"
        Me.txt_IPAMED_4.Size = New System.Drawing.Size(40, 21)
        Me.txt_IPAMED_4.TabIndex = 65
        Me.txt_IPAMED_4.Tag = "4"
        '
        'txt_IPAMED_5
        '
        Me.txt_IPAMED_5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_IPAMED_5.Location = New System.Drawing.Point(340, 315)
        Me.txt_IPAMED_5.Mask = "##:##"
        Me.txt_IPAMED_5.Name = "txt_IPAMED_5"
        Me.txt_IPAMED_5.Size = New System.Drawing.Size(40, 21)
        Me.txt_IPAMED_5.TabIndex = 72
        Me.txt_IPAMED_5.Tag = "5"
        '
        'txt_IPAMED_6
        '
        Me.txt_IPAMED_6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_IPAMED_6.Location = New System.Drawing.Point(340, 337)
        Me.txt_IPAMED_6.Mask = "##:##"
        Me.txt_IPAMED_6.Name = "txt_IPAMED_6"
        Me.txt_IPAMED_6.Size = New System.Drawing.Size(40, 21)
        Me.txt_IPAMED_6.TabIndex = 79
        Me.txt_IPAMED_6.Tag = "6"
        '
        'txt_IPAMED_7
        '
        Me.txt_IPAMED_7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_IPAMED_7.Location = New System.Drawing.Point(340, 359)
        Me.txt_IPAMED_7.Mask = "##:##"
        Me.txt_IPAMED_7.Name = "txt_IPAMED_7"
        Me.txt_IPAMED_7.Size = New System.Drawing.Size(40, 21)
        Me.txt_IPAMED_7.TabIndex = 86
        Me.txt_IPAMED_7.Tag = "7"
        '
        'txt_TPAMED_1
        '
        Me.txt_TPAMED_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TPAMED_1.Location = New System.Drawing.Point(402, 227)
        Me.txt_TPAMED_1.Mask = "##:##"
        Me.txt_TPAMED_1.Name = "txt_TPAMED_1"
        Me.txt_TPAMED_1.Size = New System.Drawing.Size(40, 21)
        Me.txt_TPAMED_1.TabIndex = 46
        Me.txt_TPAMED_1.Tag = "1"
        '
        'txt_TPAMED_2
        '
        Me.txt_TPAMED_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TPAMED_2.Location = New System.Drawing.Point(402, 249)
        Me.txt_TPAMED_2.Mask = "##:##"
        Me.txt_TPAMED_2.Name = "txt_TPAMED_2"
        Me.txt_TPAMED_2.Size = New System.Drawing.Size(40, 21)
        Me.txt_TPAMED_2.TabIndex = 53
        Me.txt_TPAMED_2.Tag = "2"
        '
        'txt_TPAMED_3
        '
        Me.txt_TPAMED_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TPAMED_3.Location = New System.Drawing.Point(402, 271)
        Me.txt_TPAMED_3.Mask = "##:##"
        Me.txt_TPAMED_3.Name = "txt_TPAMED_3"
        Me.txt_TPAMED_3.Size = New System.Drawing.Size(40, 21)
        Me.txt_TPAMED_3.TabIndex = 60
        Me.txt_TPAMED_3.Tag = "3"
        '
        'txt_TPAMED_4
        '
        Me.txt_TPAMED_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TPAMED_4.Location = New System.Drawing.Point(402, 293)
        Me.txt_TPAMED_4.Mask = "##:##"
        Me.txt_TPAMED_4.Name = "txt_TPAMED_4"
        Me.txt_TPAMED_4.Size = New System.Drawing.Size(40, 21)
        Me.txt_TPAMED_4.TabIndex = 66
        Me.txt_TPAMED_4.Tag = "4"
        '
        'txt_TPAMED_5
        '
        Me.txt_TPAMED_5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TPAMED_5.Location = New System.Drawing.Point(402, 315)
        Me.txt_TPAMED_5.Mask = "##:##"
        Me.txt_TPAMED_5.Name = "txt_TPAMED_5"
        Me.txt_TPAMED_5.Size = New System.Drawing.Size(40, 21)
        Me.txt_TPAMED_5.TabIndex = 73
        Me.txt_TPAMED_5.Tag = "5"
        '
        'txt_TPAMED_6
        '
        Me.txt_TPAMED_6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TPAMED_6.Location = New System.Drawing.Point(402, 337)
        Me.txt_TPAMED_6.Mask = "##:##"
        Me.txt_TPAMED_6.Name = "txt_TPAMED_6"
        Me.txt_TPAMED_6.Size = New System.Drawing.Size(40, 21)
        Me.txt_TPAMED_6.TabIndex = 80
        Me.txt_TPAMED_6.Tag = "6"
        '
        'txt_TPAMED_7
        '
        Me.txt_TPAMED_7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TPAMED_7.Location = New System.Drawing.Point(402, 359)
        Me.txt_TPAMED_7.Mask = "##:##"
        Me.txt_TPAMED_7.Name = "txt_TPAMED_7"
        Me.txt_TPAMED_7.Size = New System.Drawing.Size(40, 21)
        Me.txt_TPAMED_7.TabIndex = 87
        Me.txt_TPAMED_7.Tag = "7"
        '
        'chk_PAUMED_1
        '
        Me.chk_PAUMED_1.AutoSize = True
        Me.chk_PAUMED_1.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_PAUMED_1.Location = New System.Drawing.Point(277, 231)
        Me.chk_PAUMED_1.Name = "chk_PAUMED_1"
        Me.chk_PAUMED_1.Size = New System.Drawing.Size(58, 15)
        Me.chk_PAUMED_1.TabIndex = 44
        Me.chk_PAUMED_1.Tag = "1"
        Me.chk_PAUMED_1.Text = "Sim de:"
        Me.chk_PAUMED_1.UseVisualStyleBackColor = True
        '
        'chk_PAUMED_2
        '
        Me.chk_PAUMED_2.AutoSize = True
        Me.chk_PAUMED_2.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_PAUMED_2.Location = New System.Drawing.Point(277, 253)
        Me.chk_PAUMED_2.Name = "chk_PAUMED_2"
        Me.chk_PAUMED_2.Size = New System.Drawing.Size(58, 15)
        Me.chk_PAUMED_2.TabIndex = 51
        Me.chk_PAUMED_2.Tag = "2"
        Me.chk_PAUMED_2.Text = "Sim de:"
        Me.chk_PAUMED_2.UseVisualStyleBackColor = True
        '
        'chk_PAUMED_3
        '
        Me.chk_PAUMED_3.AutoSize = True
        Me.chk_PAUMED_3.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_PAUMED_3.Location = New System.Drawing.Point(277, 276)
        Me.chk_PAUMED_3.Name = "chk_PAUMED_3"
        Me.chk_PAUMED_3.Size = New System.Drawing.Size(58, 15)
        Me.chk_PAUMED_3.TabIndex = 58
        Me.chk_PAUMED_3.Tag = "3"
        Me.chk_PAUMED_3.Text = "Sim de:"
        Me.chk_PAUMED_3.UseVisualStyleBackColor = True
        '
        'chk_PAUMED_4
        '
        Me.chk_PAUMED_4.AutoSize = True
        Me.chk_PAUMED_4.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_PAUMED_4.Location = New System.Drawing.Point(277, 297)
        Me.chk_PAUMED_4.Name = "chk_PAUMED_4"
        Me.chk_PAUMED_4.Size = New System.Drawing.Size(58, 15)
        Me.chk_PAUMED_4.TabIndex = 64
        Me.chk_PAUMED_4.Tag = "4"
        Me.chk_PAUMED_4.Text = "Sim de:"
        Me.chk_PAUMED_4.UseVisualStyleBackColor = True
        '
        'chk_PAUMED_5
        '
        Me.chk_PAUMED_5.AutoSize = True
        Me.chk_PAUMED_5.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_PAUMED_5.Location = New System.Drawing.Point(277, 318)
        Me.chk_PAUMED_5.Name = "chk_PAUMED_5"
        Me.chk_PAUMED_5.Size = New System.Drawing.Size(58, 15)
        Me.chk_PAUMED_5.TabIndex = 71
        Me.chk_PAUMED_5.Tag = "5"
        Me.chk_PAUMED_5.Text = "Sim de:"
        Me.chk_PAUMED_5.UseVisualStyleBackColor = True
        '
        'chk_PAUMED_6
        '
        Me.chk_PAUMED_6.AutoSize = True
        Me.chk_PAUMED_6.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_PAUMED_6.Location = New System.Drawing.Point(277, 340)
        Me.chk_PAUMED_6.Name = "chk_PAUMED_6"
        Me.chk_PAUMED_6.Size = New System.Drawing.Size(58, 15)
        Me.chk_PAUMED_6.TabIndex = 78
        Me.chk_PAUMED_6.Tag = "6"
        Me.chk_PAUMED_6.Text = "Sim de:"
        Me.chk_PAUMED_6.UseVisualStyleBackColor = True
        '
        'chk_PAUMED_7
        '
        Me.chk_PAUMED_7.AutoSize = True
        Me.chk_PAUMED_7.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_PAUMED_7.Location = New System.Drawing.Point(277, 362)
        Me.chk_PAUMED_7.Name = "chk_PAUMED_7"
        Me.chk_PAUMED_7.Size = New System.Drawing.Size(58, 15)
        Me.chk_PAUMED_7.TabIndex = 85
        Me.chk_PAUMED_7.Tag = "7"
        Me.chk_PAUMED_7.Text = "Sim de:"
        Me.chk_PAUMED_7.UseVisualStyleBackColor = True
        '
        'nud_INTMED
        '
        Me.nud_INTMED.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nud_INTMED.Location = New System.Drawing.Point(152, 181)
        Me.nud_INTMED.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.nud_INTMED.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_INTMED.Name = "nud_INTMED"
        Me.nud_INTMED.ReadOnly = True
        Me.nud_INTMED.Size = New System.Drawing.Size(35, 20)
        Me.nud_INTMED.TabIndex = 34
        Me.nud_INTMED.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'txt_TITMED_1
        '
        Me.txt_TITMED_1.Location = New System.Drawing.Point(333, 90)
        Me.txt_TITMED_1.Name = "txt_TITMED_1"
        Me.txt_TITMED_1.Size = New System.Drawing.Size(285, 20)
        Me.txt_TITMED_1.TabIndex = 30
        '
        'txt_TITMED_2
        '
        Me.txt_TITMED_2.Location = New System.Drawing.Point(333, 111)
        Me.txt_TITMED_2.Name = "txt_TITMED_2"
        Me.txt_TITMED_2.Size = New System.Drawing.Size(285, 20)
        Me.txt_TITMED_2.TabIndex = 31
        '
        'txt_TITMED_3
        '
        Me.txt_TITMED_3.Location = New System.Drawing.Point(333, 133)
        Me.txt_TITMED_3.Name = "txt_TITMED_3"
        Me.txt_TITMED_3.Size = New System.Drawing.Size(285, 20)
        Me.txt_TITMED_3.TabIndex = 32
        '
        'frm_Medicos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(627, 468)
        Me.Controls.Add(Me.txt_TITMED_3)
        Me.Controls.Add(Me.txt_TITMED_2)
        Me.Controls.Add(Me.txt_TITMED_1)
        Me.Controls.Add(Me.nud_INTMED)
        Me.Controls.Add(Me.txt_TPAMED_7)
        Me.Controls.Add(Me.txt_IPAMED_7)
        Me.Controls.Add(Me.txt_TPAMED_6)
        Me.Controls.Add(Me.txt_TCOMED_7)
        Me.Controls.Add(Me.txt_IPAMED_6)
        Me.Controls.Add(Me.txt_ICOMED_7)
        Me.Controls.Add(Me.txt_TPAMED_5)
        Me.Controls.Add(Me.txt_TCOMED_6)
        Me.Controls.Add(Me.txt_IPAMED_5)
        Me.Controls.Add(Me.txt_ICOMED_6)
        Me.Controls.Add(Me.txt_TPAMED_4)
        Me.Controls.Add(Me.txt_TCOMED_5)
        Me.Controls.Add(Me.txt_IPAMED_4)
        Me.Controls.Add(Me.txt_ICOMED_5)
        Me.Controls.Add(Me.txt_TPAMED_3)
        Me.Controls.Add(Me.txt_TCOMED_4)
        Me.Controls.Add(Me.txt_IPAMED_3)
        Me.Controls.Add(Me.txt_ICOMED_4)
        Me.Controls.Add(Me.txt_TPAMED_2)
        Me.Controls.Add(Me.txt_TCOMED_3)
        Me.Controls.Add(Me.txt_IPAMED_2)
        Me.Controls.Add(Me.txt_ICOMED_3)
        Me.Controls.Add(Me.txt_TPAMED_1)
        Me.Controls.Add(Me.txt_TCOMED_2)
        Me.Controls.Add(Me.txt_IPAMED_1)
        Me.Controls.Add(Me.txt_ICOMED_2)
        Me.Controls.Add(Me.txt_TCOMED_1)
        Me.Controls.Add(Me.txt_ICOMED_1)
        Me.Controls.Add(Me.chk_PAUMED_7)
        Me.Controls.Add(Me.chk_PAUMED_6)
        Me.Controls.Add(Me.chk_UTIMED_7)
        Me.Controls.Add(Me.chk_PAUMED_5)
        Me.Controls.Add(Me.chk_UTIMED_6)
        Me.Controls.Add(Me.chk_PAUMED_4)
        Me.Controls.Add(Me.chk_UTIMED_5)
        Me.Controls.Add(Me.chk_PAUMED_3)
        Me.Controls.Add(Me.chk_UTIMED_4)
        Me.Controls.Add(Me.chk_PAUMED_2)
        Me.Controls.Add(Me.chk_UTIMED_3)
        Me.Controls.Add(Me.chk_PAUMED_1)
        Me.Controls.Add(Me.chk_UTIMED_2)
        Me.Controls.Add(Me.chk_UTIMED_1)
        Me.Controls.Add(Me.lbl_Pau_as_7)
        Me.Controls.Add(Me.lbl_Uti_as_7)
        Me.Controls.Add(Me.lbl_Pau_as_6)
        Me.Controls.Add(Me.lbl_Uti_as_6)
        Me.Controls.Add(Me.lbl_Pau_as_5)
        Me.Controls.Add(Me.lbl_Uti_as_5)
        Me.Controls.Add(Me.lbl_Pau_as_4)
        Me.Controls.Add(Me.lbl_Uti_as_4)
        Me.Controls.Add(Me.lbl_Pau_as_3)
        Me.Controls.Add(Me.lbl_Uti_as_3)
        Me.Controls.Add(Me.lbl_Pau_as_2)
        Me.Controls.Add(Me.lbl_Uti_as_2)
        Me.Controls.Add(Me.lbl_Pau_as_1)
        Me.Controls.Add(Me.lbl_Uti_as_1)
        Me.Controls.Add(Me.txt_CUFMED)
        Me.Controls.Add(Me.frm_Participacao)
        Me.Controls.Add(Me.chk_CANMED)
        Me.Controls.Add(Me.txt_CNEMED)
        Me.Controls.Add(Me.cbo_CRGMED)
        Me.Controls.Add(Me.cbo_SEXMED)
        Me.Controls.Add(Me.fra_Administracao)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.Controls.Add(Me.fra_Manutencao)
        Me.Controls.Add(Me.fra_Ordem)
        Me.Controls.Add(Me.fra_Movimentacao)
        Me.Controls.Add(Me.cbo_CTPMED)
        Me.Controls.Add(Me.txt_EMAMED)
        Me.Controls.Add(Me.txt_SIGMED)
        Me.Controls.Add(Me.txt_CBIMED)
        Me.Controls.Add(Me.txt_TBIMED)
        Me.Controls.Add(Me.txt_TCEMED)
        Me.Controls.Add(Me.txt_TREMED)
        Me.Controls.Add(Me.txt_CRMMED)
        Me.Controls.Add(Me.cbo_ESPECI)
        Me.Controls.Add(Me.txt_NUMMED)
        Me.Controls.Add(Me.txt_NOMMED)
        Me.Controls.Add(Me.txt_CPFMED)
        Me.Controls.Add(Me.lbl_CNES)
        Me.Controls.Add(Me.lbl_Titularidades)
        Me.Controls.Add(Me.lbl_Sexo)
        Me.Controls.Add(Me.lbl_ImprimeCabecalho)
        Me.Controls.Add(Me.lbl_EMail)
        Me.Controls.Add(Me.lbl_DiasTrab)
        Me.Controls.Add(Me.Lbl_Pausa)
        Me.Controls.Add(Me.lbl_Sabado)
        Me.Controls.Add(Me.lbl_Sexta)
        Me.Controls.Add(Me.lbl_Quinta)
        Me.Controls.Add(Me.lbl_Quarta)
        Me.Controls.Add(Me.lbl_Terca)
        Me.Controls.Add(Me.lbl_Segunda)
        Me.Controls.Add(Me.lbl_Domingo)
        Me.Controls.Add(Me.lbl_minutos)
        Me.Controls.Add(Me.lbl_TelBip)
        Me.Controls.Add(Me.lbl_IntConsulta)
        Me.Controls.Add(Me.lbl_TelCel)
        Me.Controls.Add(Me.lbl_TelRes)
        Me.Controls.Add(Me.lbl_CRM)
        Me.Controls.Add(Me.lbl_CPF)
        Me.Controls.Add(Me.lbl_Apelido)
        Me.Controls.Add(Me.lbl_Especialidade)
        Me.Controls.Add(Me.lbl_AMB)
        Me.Controls.Add(Me.lbl_Nome)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(51, 113)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Medicos"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "às"
        Me.frm_Participacao.ResumeLayout(False)
        Me.frm_Participacao.PerformLayout()
        Me.fra_Administracao.ResumeLayout(False)
        Me.fra_Manutencao.ResumeLayout(False)
        Me.fra_Ordem.ResumeLayout(False)
        Me.fra_Movimentacao.ResumeLayout(False)
        CType(Me.nud_INTMED, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
