Partial Class frm_Pacientes
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Overloads Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Pacientes))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_Email = New System.Windows.Forms.Button()
        Me.cmd_ImprimeTermoLGPD = New System.Windows.Forms.Button()
        Me.fra_email = New System.Windows.Forms.GroupBox()
        Me.cmd_EnvioEmail = New System.Windows.Forms.Button()
        Me.txt_CPFPAC = New System.Windows.Forms.MaskedTextBox()
        Me.txt_CNSPAC = New System.Windows.Forms.TextBox()
        Me.chk_Excluido = New System.Windows.Forms.CheckBox()
        Me.chk_Cancela = New System.Windows.Forms.CheckBox()
        Me.chk_Obito = New System.Windows.Forms.CheckBox()
        Me.cmd_Endereco = New System.Windows.Forms.Button()
        Me.cmd_CEP = New System.Windows.Forms.Button()
        Me.txt_RGGPAC = New System.Windows.Forms.TextBox()
        Me.cbo_TUCPAC = New System.Windows.Forms.ComboBox()
        Me.fra_Prontuario = New System.Windows.Forms.GroupBox()
        Me.cmd_Prontuario = New System.Windows.Forms.Button()
        Me.cmd_ImgFotografia = New System.Windows.Forms.Button()
        Me.fra_Movimentacao = New System.Windows.Forms.GroupBox()
        Me.cmd_Anterior = New System.Windows.Forms.Button()
        Me.cmd_Primeiro = New System.Windows.Forms.Button()
        Me.cmd_Proximo = New System.Windows.Forms.Button()
        Me.cmd_Ultimo = New System.Windows.Forms.Button()
        Me.fra_Ordem = New System.Windows.Forms.GroupBox()
        Me.cmd_OrdNome = New System.Windows.Forms.Button()
        Me.cmd_OrdCodigo = New System.Windows.Forms.Button()
        Me.cmd_Fechar = New System.Windows.Forms.Button()
        Me.txt_EMAPAC = New System.Windows.Forms.TextBox()
        Me.txt_RGCPAC = New System.Windows.Forms.TextBox()
        Me.txt_FAXPAC = New System.Windows.Forms.TextBox()
        Me.txt_TE2PAC = New System.Windows.Forms.TextBox()
        Me.txt_TE1PAC = New System.Windows.Forms.TextBox()
        Me.txt_CEPPAC = New System.Windows.Forms.TextBox()
        Me.txt_ESTPAC = New System.Windows.Forms.TextBox()
        Me.txt_CIDPAC = New System.Windows.Forms.TextBox()
        Me.txt_ENDPAC = New System.Windows.Forms.TextBox()
        Me.txt_BAIPAC = New System.Windows.Forms.TextBox()
        Me.txt_NACPAC = New System.Windows.Forms.TextBox()
        Me.txt_PROPAC = New System.Windows.Forms.TextBox()
        Me.txt_PAIPAC = New System.Windows.Forms.TextBox()
        Me.txt_NUMPAC = New System.Windows.Forms.TextBox()
        Me.txt_NOMPAC = New System.Windows.Forms.TextBox()
        Me.cbo_MEDPAC = New System.Windows.Forms.ComboBox()
        Me.txt_OBSPAC = New System.Windows.Forms.TextBox()
        Me.txt_DTRPAC = New System.Windows.Forms.TextBox()
        Me.txt_DUCPAC = New System.Windows.Forms.TextBox()
        Me.cbo_NUMCON = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMIND = New System.Windows.Forms.ComboBox()
        Me.cbo_CORPAC = New System.Windows.Forms.ComboBox()
        Me.cbo_SEXPAC = New System.Windows.Forms.ComboBox()
        Me.cbo_ECIPAC = New System.Windows.Forms.ComboBox()
        Me.cbo_MUCPAC = New System.Windows.Forms.ComboBox()
        Me.txt_DTNPAC = New System.Windows.Forms.MaskedTextBox()
        Me.txt_DVCPAC = New System.Windows.Forms.MaskedTextBox()
        Me.txt_Status = New System.Windows.Forms.Label()
        Me.lbl_CNSPAC = New System.Windows.Forms.Label()
        Me.img_FOTPAC = New System.Windows.Forms.PictureBox()
        Me.lbl_FotografiaMsg = New System.Windows.Forms.Label()
        Me.txt_RG = New System.Windows.Forms.Label()
        Me.txt_CPF = New System.Windows.Forms.Label()
        Me.lbl_email = New System.Windows.Forms.Label()
        Me.lbl_Telefone2 = New System.Windows.Forms.Label()
        Me.lbl_Idade = New System.Windows.Forms.Label()
        Me.lbl_Tipo = New System.Windows.Forms.Label()
        Me.lbl_Medico2 = New System.Windows.Forms.Label()
        Me.lbl_RetornoPrevisto = New System.Windows.Forms.Label()
        Me.lbl_UltimaConsulta = New System.Windows.Forms.Label()
        Me.lbl_Observacao = New System.Windows.Forms.Label()
        Me.lbl_Validade = New System.Windows.Forms.Label()
        Me.lbl_Registro = New System.Windows.Forms.Label()
        Me.lbl_Convenio = New System.Windows.Forms.Label()
        Me.lbl_Indicacao = New System.Windows.Forms.Label()
        Me.lbl_Fax = New System.Windows.Forms.Label()
        Me.lbl_Telefone1 = New System.Windows.Forms.Label()
        Me.lbl_Nacionalidade = New System.Windows.Forms.Label()
        Me.lbl_Cep = New System.Windows.Forms.Label()
        Me.lbl_Estado = New System.Windows.Forms.Label()
        Me.lbl_Cidade = New System.Windows.Forms.Label()
        Me.lbl_bairro = New System.Windows.Forms.Label()
        Me.lbl_Endereco = New System.Windows.Forms.Label()
        Me.lbl_RespConjuge = New System.Windows.Forms.Label()
        Me.lbl_Profissao = New System.Windows.Forms.Label()
        Me.lbl_DataNascimento = New System.Windows.Forms.Label()
        Me.lbl_Cor = New System.Windows.Forms.Label()
        Me.lbl_Sexo = New System.Windows.Forms.Label()
        Me.lbl_EstadoCivil = New System.Windows.Forms.Label()
        Me.lbl_DataCadastro = New System.Windows.Forms.Label()
        Me.lbl_Nome = New System.Windows.Forms.Label()
        Me.lbl_Medico1 = New System.Windows.Forms.Label()
        Me.lbl_Codigo = New System.Windows.Forms.Label()
        Me.lbl_Fotografia = New System.Windows.Forms.Label()
        Me.txt_DTCPAC = New System.Windows.Forms.DateTimePicker()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.cmd_Localizar = New System.Windows.Forms.Button()
        Me.cmd_Excluir = New System.Windows.Forms.Button()
        Me.cmd_Salvar = New System.Windows.Forms.Button()
        Me.cmd_Modificar = New System.Windows.Forms.Button()
        Me.cmd_Incluir = New System.Windows.Forms.Button()
        Me.fra_Manutencao = New System.Windows.Forms.GroupBox()
        Me.chk_TCTD = New System.Windows.Forms.CheckBox()
        Me.Box_TCTD = New System.Windows.Forms.PictureBox()
        Me.cmd_ArquivaTermoTCTD = New System.Windows.Forms.Button()
        Me.grd_LGPD = New System.Windows.Forms.GroupBox()
        Me.img_TCTD = New System.Windows.Forms.PictureBox()
        Me.fra_email.SuspendLayout()
        Me.fra_Prontuario.SuspendLayout()
        Me.fra_Movimentacao.SuspendLayout()
        Me.fra_Ordem.SuspendLayout()
        CType(Me.img_FOTPAC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fra_Manutencao.SuspendLayout()
        CType(Me.Box_TCTD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grd_LGPD.SuspendLayout()
        CType(Me.img_TCTD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmd_Email
        '
        Me.cmd_Email.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Email.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Email.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Email.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Email.Image = CType(resources.GetObject("cmd_Email.Image"), System.Drawing.Image)
        Me.cmd_Email.Location = New System.Drawing.Point(399, 228)
        Me.cmd_Email.Name = "cmd_Email"
        Me.cmd_Email.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Email.Size = New System.Drawing.Size(25, 22)
        Me.cmd_Email.TabIndex = 49
        Me.ToolTip1.SetToolTip(Me.cmd_Email, "Enviar e-mail ")
        Me.cmd_Email.UseVisualStyleBackColor = False
        '
        'cmd_ImprimeTermoLGPD
        '
        Me.cmd_ImprimeTermoLGPD.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_ImprimeTermoLGPD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_ImprimeTermoLGPD.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_ImprimeTermoLGPD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_ImprimeTermoLGPD.Location = New System.Drawing.Point(4, 21)
        Me.cmd_ImprimeTermoLGPD.Name = "cmd_ImprimeTermoLGPD"
        Me.cmd_ImprimeTermoLGPD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_ImprimeTermoLGPD.Size = New System.Drawing.Size(55, 39)
        Me.cmd_ImprimeTermoLGPD.TabIndex = 40
        Me.cmd_ImprimeTermoLGPD.Text = "Imprimir TCTD"
        Me.ToolTip1.SetToolTip(Me.cmd_ImprimeTermoLGPD, "Termo de Consentimento para Tratamento de Dados")
        Me.cmd_ImprimeTermoLGPD.UseVisualStyleBackColor = False
        '
        'fra_email
        '
        Me.fra_email.BackColor = System.Drawing.SystemColors.Control
        Me.fra_email.Controls.Add(Me.cmd_EnvioEmail)
        Me.fra_email.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_email.Location = New System.Drawing.Point(506, 360)
        Me.fra_email.Name = "fra_email"
        Me.fra_email.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_email.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_email.Size = New System.Drawing.Size(66, 73)
        Me.fra_email.TabIndex = 93
        Me.fra_email.TabStop = False
        Me.fra_email.Text = "e-mail"
        '
        'cmd_EnvioEmail
        '
        Me.cmd_EnvioEmail.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_EnvioEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_EnvioEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_EnvioEmail.Location = New System.Drawing.Point(7, 21)
        Me.cmd_EnvioEmail.Name = "cmd_EnvioEmail"
        Me.cmd_EnvioEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_EnvioEmail.Size = New System.Drawing.Size(51, 39)
        Me.cmd_EnvioEmail.TabIndex = 86
        Me.cmd_EnvioEmail.Text = "Enviar e-mail"
        Me.cmd_EnvioEmail.UseVisualStyleBackColor = False
        '
        'txt_CPFPAC
        '
        Me.txt_CPFPAC.AllowPromptAsInput = False
        Me.txt_CPFPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CPFPAC.Location = New System.Drawing.Point(278, 106)
        Me.txt_CPFPAC.Mask = "###,###,###-##"
        Me.txt_CPFPAC.Name = "txt_CPFPAC"
        Me.txt_CPFPAC.Size = New System.Drawing.Size(104, 21)
        Me.txt_CPFPAC.TabIndex = 22
        Me.txt_CPFPAC.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txt_CNSPAC
        '
        Me.txt_CNSPAC.AcceptsReturn = True
        Me.txt_CNSPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CNSPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CNSPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CNSPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CNSPAC.Location = New System.Drawing.Point(433, 129)
        Me.txt_CNSPAC.MaxLength = 15
        Me.txt_CNSPAC.Name = "txt_CNSPAC"
        Me.txt_CNSPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CNSPAC.Size = New System.Drawing.Size(114, 21)
        Me.txt_CNSPAC.TabIndex = 28
        Me.txt_CNSPAC.Text = "RG"
        '
        'chk_Excluido
        '
        Me.chk_Excluido.BackColor = System.Drawing.SystemColors.Control
        Me.chk_Excluido.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Excluido.Enabled = False
        Me.chk_Excluido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Excluido.Location = New System.Drawing.Point(638, 204)
        Me.chk_Excluido.Name = "chk_Excluido"
        Me.chk_Excluido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Excluido.Size = New System.Drawing.Size(70, 17)
        Me.chk_Excluido.TabIndex = 90
        Me.chk_Excluido.TabStop = False
        Me.chk_Excluido.Text = "Excluído"
        Me.chk_Excluido.UseVisualStyleBackColor = False
        '
        'chk_Cancela
        '
        Me.chk_Cancela.BackColor = System.Drawing.SystemColors.Control
        Me.chk_Cancela.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Cancela.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Cancela.Location = New System.Drawing.Point(639, 248)
        Me.chk_Cancela.Name = "chk_Cancela"
        Me.chk_Cancela.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Cancela.Size = New System.Drawing.Size(77, 20)
        Me.chk_Cancela.TabIndex = 92
        Me.chk_Cancela.Text = "Cancelado"
        Me.chk_Cancela.UseVisualStyleBackColor = False
        '
        'chk_Obito
        '
        Me.chk_Obito.BackColor = System.Drawing.SystemColors.Control
        Me.chk_Obito.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Obito.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Obito.Location = New System.Drawing.Point(639, 228)
        Me.chk_Obito.Name = "chk_Obito"
        Me.chk_Obito.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Obito.Size = New System.Drawing.Size(52, 17)
        Me.chk_Obito.TabIndex = 91
        Me.chk_Obito.Text = "Óbito"
        Me.chk_Obito.UseVisualStyleBackColor = False
        '
        'cmd_Endereco
        '
        Me.cmd_Endereco.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Endereco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Endereco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Endereco.Image = CType(resources.GetObject("cmd_Endereco.Image"), System.Drawing.Image)
        Me.cmd_Endereco.Location = New System.Drawing.Point(368, 152)
        Me.cmd_Endereco.Name = "cmd_Endereco"
        Me.cmd_Endereco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Endereco.Size = New System.Drawing.Size(25, 22)
        Me.cmd_Endereco.TabIndex = 31
        Me.cmd_Endereco.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Endereco.UseVisualStyleBackColor = False
        '
        'cmd_CEP
        '
        Me.cmd_CEP.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_CEP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_CEP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_CEP.Image = CType(resources.GetObject("cmd_CEP.Image"), System.Drawing.Image)
        Me.cmd_CEP.Location = New System.Drawing.Point(581, 176)
        Me.cmd_CEP.Name = "cmd_CEP"
        Me.cmd_CEP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_CEP.Size = New System.Drawing.Size(25, 22)
        Me.cmd_CEP.TabIndex = 40
        Me.cmd_CEP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_CEP.UseVisualStyleBackColor = False
        '
        'txt_RGGPAC
        '
        Me.txt_RGGPAC.AcceptsReturn = True
        Me.txt_RGGPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_RGGPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_RGGPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_RGGPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_RGGPAC.Location = New System.Drawing.Point(442, 105)
        Me.txt_RGGPAC.MaxLength = 14
        Me.txt_RGGPAC.Name = "txt_RGGPAC"
        Me.txt_RGGPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_RGGPAC.Size = New System.Drawing.Size(104, 21)
        Me.txt_RGGPAC.TabIndex = 24
        Me.txt_RGGPAC.Text = "RG"
        '
        'cbo_TUCPAC
        '
        Me.cbo_TUCPAC.BackColor = System.Drawing.SystemColors.Control
        Me.cbo_TUCPAC.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cbo_TUCPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbo_TUCPAC.Enabled = False
        Me.cbo_TUCPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TUCPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TUCPAC.Location = New System.Drawing.Point(204, 330)
        Me.cbo_TUCPAC.Name = "cbo_TUCPAC"
        Me.cbo_TUCPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TUCPAC.Size = New System.Drawing.Size(81, 23)
        Me.cbo_TUCPAC.TabIndex = 63
        Me.cbo_TUCPAC.TabStop = False
        Me.cbo_TUCPAC.Text = "cbo_TUCPAC"
        '
        'fra_Prontuario
        '
        Me.fra_Prontuario.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Prontuario.Controls.Add(Me.cmd_Prontuario)
        Me.fra_Prontuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Prontuario.Location = New System.Drawing.Point(423, 360)
        Me.fra_Prontuario.Name = "fra_Prontuario"
        Me.fra_Prontuario.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Prontuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Prontuario.Size = New System.Drawing.Size(80, 73)
        Me.fra_Prontuario.TabIndex = 70
        Me.fra_Prontuario.TabStop = False
        Me.fra_Prontuario.Text = "Prontuário"
        '
        'cmd_Prontuario
        '
        Me.cmd_Prontuario.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Prontuario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Prontuario.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Prontuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Prontuario.Location = New System.Drawing.Point(8, 20)
        Me.cmd_Prontuario.Name = "cmd_Prontuario"
        Me.cmd_Prontuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Prontuario.Size = New System.Drawing.Size(65, 43)
        Me.cmd_Prontuario.TabIndex = 85
        Me.cmd_Prontuario.Text = "Pron&tuário"
        Me.cmd_Prontuario.UseVisualStyleBackColor = False
        '
        'cmd_ImgFotografia
        '
        Me.cmd_ImgFotografia.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_ImgFotografia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_ImgFotografia.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_ImgFotografia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_ImgFotografia.Location = New System.Drawing.Point(624, 144)
        Me.cmd_ImgFotografia.Name = "cmd_ImgFotografia"
        Me.cmd_ImgFotografia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_ImgFotografia.Size = New System.Drawing.Size(92, 22)
        Me.cmd_ImgFotografia.TabIndex = 68
        Me.cmd_ImgFotografia.Text = "Foto&grafia"
        Me.cmd_ImgFotografia.UseVisualStyleBackColor = False
        '
        'fra_Movimentacao
        '
        Me.fra_Movimentacao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Anterior)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Primeiro)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Proximo)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Ultimo)
        Me.fra_Movimentacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Movimentacao.Location = New System.Drawing.Point(9, 360)
        Me.fra_Movimentacao.Name = "fra_Movimentacao"
        Me.fra_Movimentacao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Movimentacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Movimentacao.Size = New System.Drawing.Size(129, 73)
        Me.fra_Movimentacao.TabIndex = 69
        Me.fra_Movimentacao.TabStop = False
        Me.fra_Movimentacao.Text = "Movimentação"
        '
        'cmd_Anterior
        '
        Me.cmd_Anterior.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Anterior.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Anterior.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Anterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Anterior.Location = New System.Drawing.Point(8, 21)
        Me.cmd_Anterior.Name = "cmd_Anterior"
        Me.cmd_Anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Anterior.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Anterior.TabIndex = 73
        Me.cmd_Anterior.Text = "&Anterior"
        Me.cmd_Anterior.UseVisualStyleBackColor = False
        '
        'cmd_Primeiro
        '
        Me.cmd_Primeiro.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Primeiro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Primeiro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Primeiro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Primeiro.Location = New System.Drawing.Point(8, 42)
        Me.cmd_Primeiro.Name = "cmd_Primeiro"
        Me.cmd_Primeiro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Primeiro.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Primeiro.TabIndex = 75
        Me.cmd_Primeiro.Text = "Primeiro"
        Me.cmd_Primeiro.UseVisualStyleBackColor = False
        '
        'cmd_Proximo
        '
        Me.cmd_Proximo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Proximo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Proximo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Proximo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Proximo.Location = New System.Drawing.Point(64, 21)
        Me.cmd_Proximo.Name = "cmd_Proximo"
        Me.cmd_Proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Proximo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Proximo.TabIndex = 74
        Me.cmd_Proximo.Text = "&Próximo"
        Me.cmd_Proximo.UseVisualStyleBackColor = False
        '
        'cmd_Ultimo
        '
        Me.cmd_Ultimo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Ultimo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Ultimo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ultimo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Ultimo.Location = New System.Drawing.Point(64, 42)
        Me.cmd_Ultimo.Name = "cmd_Ultimo"
        Me.cmd_Ultimo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Ultimo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Ultimo.TabIndex = 76
        Me.cmd_Ultimo.Text = "Último"
        Me.cmd_Ultimo.UseVisualStyleBackColor = False
        '
        'fra_Ordem
        '
        Me.fra_Ordem.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Ordem.Controls.Add(Me.cmd_OrdNome)
        Me.fra_Ordem.Controls.Add(Me.cmd_OrdCodigo)
        Me.fra_Ordem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Ordem.Location = New System.Drawing.Point(140, 360)
        Me.fra_Ordem.Name = "fra_Ordem"
        Me.fra_Ordem.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Ordem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Ordem.Size = New System.Drawing.Size(73, 73)
        Me.fra_Ordem.TabIndex = 71
        Me.fra_Ordem.TabStop = False
        Me.fra_Ordem.Text = "Ordem"
        '
        'cmd_OrdNome
        '
        Me.cmd_OrdNome.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_OrdNome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_OrdNome.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_OrdNome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_OrdNome.Location = New System.Drawing.Point(8, 21)
        Me.cmd_OrdNome.Name = "cmd_OrdNome"
        Me.cmd_OrdNome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_OrdNome.Size = New System.Drawing.Size(57, 22)
        Me.cmd_OrdNome.TabIndex = 77
        Me.cmd_OrdNome.Text = "&Nome"
        Me.cmd_OrdNome.UseVisualStyleBackColor = False
        '
        'cmd_OrdCodigo
        '
        Me.cmd_OrdCodigo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_OrdCodigo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_OrdCodigo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_OrdCodigo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_OrdCodigo.Location = New System.Drawing.Point(8, 42)
        Me.cmd_OrdCodigo.Name = "cmd_OrdCodigo"
        Me.cmd_OrdCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_OrdCodigo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_OrdCodigo.TabIndex = 78
        Me.cmd_OrdCodigo.Text = "&Código"
        Me.cmd_OrdCodigo.UseVisualStyleBackColor = False
        '
        'cmd_Fechar
        '
        Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Fechar.Location = New System.Drawing.Point(647, 384)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fechar.Size = New System.Drawing.Size(73, 31)
        Me.cmd_Fechar.TabIndex = 88
        Me.cmd_Fechar.Text = "&Fechar"
        Me.cmd_Fechar.UseVisualStyleBackColor = False
        '
        'txt_EMAPAC
        '
        Me.txt_EMAPAC.AcceptsReturn = True
        Me.txt_EMAPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_EMAPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_EMAPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_EMAPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_EMAPAC.Location = New System.Drawing.Point(65, 228)
        Me.txt_EMAPAC.MaxLength = 40
        Me.txt_EMAPAC.Name = "txt_EMAPAC"
        Me.txt_EMAPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_EMAPAC.Size = New System.Drawing.Size(333, 21)
        Me.txt_EMAPAC.TabIndex = 48
        Me.txt_EMAPAC.Text = "EMA"
        '
        'txt_RGCPAC
        '
        Me.txt_RGCPAC.AcceptsReturn = True
        Me.txt_RGCPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_RGCPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_RGCPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_RGCPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_RGCPAC.Location = New System.Drawing.Point(336, 279)
        Me.txt_RGCPAC.MaxLength = 25
        Me.txt_RGCPAC.Name = "txt_RGCPAC"
        Me.txt_RGCPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_RGCPAC.Size = New System.Drawing.Size(205, 21)
        Me.txt_RGCPAC.TabIndex = 55
        Me.txt_RGCPAC.Text = "RGC"
        '
        'txt_FAXPAC
        '
        Me.txt_FAXPAC.AcceptsReturn = True
        Me.txt_FAXPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_FAXPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_FAXPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_FAXPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_FAXPAC.Location = New System.Drawing.Point(501, 201)
        Me.txt_FAXPAC.MaxLength = 14
        Me.txt_FAXPAC.Name = "txt_FAXPAC"
        Me.txt_FAXPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_FAXPAC.Size = New System.Drawing.Size(105, 21)
        Me.txt_FAXPAC.TabIndex = 46
        Me.txt_FAXPAC.Text = "FAX"
        '
        'txt_TE2PAC
        '
        Me.txt_TE2PAC.AcceptsReturn = True
        Me.txt_TE2PAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TE2PAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TE2PAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TE2PAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TE2PAC.Location = New System.Drawing.Point(253, 201)
        Me.txt_TE2PAC.MaxLength = 20
        Me.txt_TE2PAC.Name = "txt_TE2PAC"
        Me.txt_TE2PAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TE2PAC.Size = New System.Drawing.Size(145, 21)
        Me.txt_TE2PAC.TabIndex = 44
        Me.txt_TE2PAC.Text = "TE2"
        '
        'txt_TE1PAC
        '
        Me.txt_TE1PAC.AcceptsReturn = True
        Me.txt_TE1PAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TE1PAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TE1PAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TE1PAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TE1PAC.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_TE1PAC.Location = New System.Drawing.Point(85, 201)
        Me.txt_TE1PAC.MaxLength = 20
        Me.txt_TE1PAC.Name = "txt_TE1PAC"
        Me.txt_TE1PAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TE1PAC.Size = New System.Drawing.Size(145, 21)
        Me.txt_TE1PAC.TabIndex = 42
        Me.txt_TE1PAC.Text = "00000000000000000000"
        '
        'txt_CEPPAC
        '
        Me.txt_CEPPAC.AcceptsReturn = True
        Me.txt_CEPPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CEPPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CEPPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CEPPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CEPPAC.Location = New System.Drawing.Point(510, 177)
        Me.txt_CEPPAC.MaxLength = 9
        Me.txt_CEPPAC.Name = "txt_CEPPAC"
        Me.txt_CEPPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CEPPAC.Size = New System.Drawing.Size(69, 21)
        Me.txt_CEPPAC.TabIndex = 39
        Me.txt_CEPPAC.Text = "CEP"
        '
        'txt_ESTPAC
        '
        Me.txt_ESTPAC.AcceptsReturn = True
        Me.txt_ESTPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ESTPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ESTPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ESTPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ESTPAC.Location = New System.Drawing.Point(305, 177)
        Me.txt_ESTPAC.MaxLength = 2
        Me.txt_ESTPAC.Name = "txt_ESTPAC"
        Me.txt_ESTPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ESTPAC.Size = New System.Drawing.Size(25, 21)
        Me.txt_ESTPAC.TabIndex = 37
        Me.txt_ESTPAC.Text = "ES"
        '
        'txt_CIDPAC
        '
        Me.txt_CIDPAC.AcceptsReturn = True
        Me.txt_CIDPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CIDPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CIDPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CIDPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CIDPAC.Location = New System.Drawing.Point(65, 177)
        Me.txt_CIDPAC.MaxLength = 20
        Me.txt_CIDPAC.Name = "txt_CIDPAC"
        Me.txt_CIDPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CIDPAC.Size = New System.Drawing.Size(165, 21)
        Me.txt_CIDPAC.TabIndex = 35
        Me.txt_CIDPAC.Text = "CID"
        '
        'txt_ENDPAC
        '
        Me.txt_ENDPAC.AcceptsReturn = True
        Me.txt_ENDPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ENDPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ENDPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ENDPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ENDPAC.Location = New System.Drawing.Point(65, 153)
        Me.txt_ENDPAC.MaxLength = 40
        Me.txt_ENDPAC.Name = "txt_ENDPAC"
        Me.txt_ENDPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ENDPAC.Size = New System.Drawing.Size(301, 21)
        Me.txt_ENDPAC.TabIndex = 30
        Me.txt_ENDPAC.Text = "END"
        '
        'txt_BAIPAC
        '
        Me.txt_BAIPAC.AcceptsReturn = True
        Me.txt_BAIPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_BAIPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_BAIPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_BAIPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_BAIPAC.Location = New System.Drawing.Point(441, 153)
        Me.txt_BAIPAC.MaxLength = 20
        Me.txt_BAIPAC.Name = "txt_BAIPAC"
        Me.txt_BAIPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_BAIPAC.Size = New System.Drawing.Size(165, 21)
        Me.txt_BAIPAC.TabIndex = 33
        Me.txt_BAIPAC.Text = "BAI"
        '
        'txt_NACPAC
        '
        Me.txt_NACPAC.AcceptsReturn = True
        Me.txt_NACPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NACPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NACPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NACPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NACPAC.Location = New System.Drawing.Point(381, 80)
        Me.txt_NACPAC.MaxLength = 20
        Me.txt_NACPAC.Name = "txt_NACPAC"
        Me.txt_NACPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NACPAC.Size = New System.Drawing.Size(165, 21)
        Me.txt_NACPAC.TabIndex = 18
        Me.txt_NACPAC.Text = "NAC"
        '
        'txt_PROPAC
        '
        Me.txt_PROPAC.AcceptsReturn = True
        Me.txt_PROPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_PROPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_PROPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PROPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_PROPAC.Location = New System.Drawing.Point(63, 105)
        Me.txt_PROPAC.MaxLength = 20
        Me.txt_PROPAC.Name = "txt_PROPAC"
        Me.txt_PROPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_PROPAC.Size = New System.Drawing.Size(165, 21)
        Me.txt_PROPAC.TabIndex = 20
        Me.txt_PROPAC.Text = "PRO"
        '
        'txt_PAIPAC
        '
        Me.txt_PAIPAC.AcceptsReturn = True
        Me.txt_PAIPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_PAIPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_PAIPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PAIPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_PAIPAC.Location = New System.Drawing.Point(97, 129)
        Me.txt_PAIPAC.MaxLength = 30
        Me.txt_PAIPAC.Name = "txt_PAIPAC"
        Me.txt_PAIPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_PAIPAC.Size = New System.Drawing.Size(245, 21)
        Me.txt_PAIPAC.TabIndex = 26
        Me.txt_PAIPAC.Text = "PAIXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'txt_NUMPAC
        '
        Me.txt_NUMPAC.AcceptsReturn = True
        Me.txt_NUMPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NUMPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NUMPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NUMPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NUMPAC.Location = New System.Drawing.Point(51, 6)
        Me.txt_NUMPAC.MaxLength = 6
        Me.txt_NUMPAC.Name = "txt_NUMPAC"
        Me.txt_NUMPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NUMPAC.Size = New System.Drawing.Size(49, 21)
        Me.txt_NUMPAC.TabIndex = 1
        Me.txt_NUMPAC.Text = "NUM"
        '
        'txt_NOMPAC
        '
        Me.txt_NOMPAC.AcceptsReturn = True
        Me.txt_NOMPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOMPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMPAC.Location = New System.Drawing.Point(51, 30)
        Me.txt_NOMPAC.MaxLength = 40
        Me.txt_NOMPAC.Name = "txt_NOMPAC"
        Me.txt_NOMPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMPAC.Size = New System.Drawing.Size(333, 21)
        Me.txt_NOMPAC.TabIndex = 7
        Me.txt_NOMPAC.Text = "XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'cbo_MEDPAC
        '
        Me.cbo_MEDPAC.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_MEDPAC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_MEDPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_MEDPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_MEDPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_MEDPAC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbo_MEDPAC.Location = New System.Drawing.Point(412, 6)
        Me.cbo_MEDPAC.Name = "cbo_MEDPAC"
        Me.cbo_MEDPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_MEDPAC.Size = New System.Drawing.Size(137, 23)
        Me.cbo_MEDPAC.TabIndex = 5
        '
        'txt_OBSPAC
        '
        Me.txt_OBSPAC.AcceptsReturn = True
        Me.txt_OBSPAC.BackColor = System.Drawing.SystemColors.Window
        Me.txt_OBSPAC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_OBSPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_OBSPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_OBSPAC.Location = New System.Drawing.Point(77, 306)
        Me.txt_OBSPAC.MaxLength = 80
        Me.txt_OBSPAC.Name = "txt_OBSPAC"
        Me.txt_OBSPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_OBSPAC.Size = New System.Drawing.Size(637, 21)
        Me.txt_OBSPAC.TabIndex = 59
        Me.txt_OBSPAC.Text = "OBS"
        '
        'txt_DTRPAC
        '
        Me.txt_DTRPAC.AcceptsReturn = True
        Me.txt_DTRPAC.BackColor = System.Drawing.SystemColors.Control
        Me.txt_DTRPAC.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt_DTRPAC.Enabled = False
        Me.txt_DTRPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DTRPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_DTRPAC.Location = New System.Drawing.Point(645, 330)
        Me.txt_DTRPAC.MaxLength = 10
        Me.txt_DTRPAC.Name = "txt_DTRPAC"
        Me.txt_DTRPAC.ReadOnly = True
        Me.txt_DTRPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_DTRPAC.Size = New System.Drawing.Size(69, 21)
        Me.txt_DTRPAC.TabIndex = 67
        Me.txt_DTRPAC.TabStop = False
        Me.txt_DTRPAC.Text = "DTR"
        '
        'txt_DUCPAC
        '
        Me.txt_DUCPAC.AcceptsReturn = True
        Me.txt_DUCPAC.BackColor = System.Drawing.SystemColors.Control
        Me.txt_DUCPAC.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt_DUCPAC.Enabled = False
        Me.txt_DUCPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DUCPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_DUCPAC.Location = New System.Drawing.Point(93, 330)
        Me.txt_DUCPAC.MaxLength = 10
        Me.txt_DUCPAC.Name = "txt_DUCPAC"
        Me.txt_DUCPAC.ReadOnly = True
        Me.txt_DUCPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_DUCPAC.Size = New System.Drawing.Size(69, 21)
        Me.txt_DUCPAC.TabIndex = 61
        Me.txt_DUCPAC.TabStop = False
        Me.txt_DUCPAC.Text = "DUC"
        '
        'cbo_NUMCON
        '
        Me.cbo_NUMCON.AutoCompleteCustomSource.AddRange(New String() {"DSDSDS;DSAD", "SDSDSDS;SDSD"})
        Me.cbo_NUMCON.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMCON.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_NUMCON.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMCON.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMCON.Location = New System.Drawing.Point(96, 279)
        Me.cbo_NUMCON.Name = "cbo_NUMCON"
        Me.cbo_NUMCON.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMCON.Size = New System.Drawing.Size(177, 23)
        Me.cbo_NUMCON.TabIndex = 53
        '
        'cbo_NUMIND
        '
        Me.cbo_NUMIND.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_NUMIND.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_NUMIND.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMIND.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_NUMIND.Location = New System.Drawing.Point(65, 252)
        Me.cbo_NUMIND.Name = "cbo_NUMIND"
        Me.cbo_NUMIND.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_NUMIND.Size = New System.Drawing.Size(333, 23)
        Me.cbo_NUMIND.TabIndex = 51
        '
        'cbo_CORPAC
        '
        Me.cbo_CORPAC.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_CORPAC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_CORPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_CORPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_CORPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_CORPAC.Items.AddRange(New Object() {"Branca", "Morena", "Preta"})
        Me.cbo_CORPAC.Location = New System.Drawing.Point(450, 54)
        Me.cbo_CORPAC.Name = "cbo_CORPAC"
        Me.cbo_CORPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_CORPAC.Size = New System.Drawing.Size(97, 23)
        Me.cbo_CORPAC.TabIndex = 13
        '
        'cbo_SEXPAC
        '
        Me.cbo_SEXPAC.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_SEXPAC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_SEXPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_SEXPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_SEXPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_SEXPAC.Location = New System.Drawing.Point(270, 54)
        Me.cbo_SEXPAC.Name = "cbo_SEXPAC"
        Me.cbo_SEXPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_SEXPAC.Size = New System.Drawing.Size(89, 23)
        Me.cbo_SEXPAC.TabIndex = 11
        '
        'cbo_ECIPAC
        '
        Me.cbo_ECIPAC.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ECIPAC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_ECIPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ECIPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ECIPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_ECIPAC.Location = New System.Drawing.Point(76, 54)
        Me.cbo_ECIPAC.Name = "cbo_ECIPAC"
        Me.cbo_ECIPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_ECIPAC.Size = New System.Drawing.Size(125, 23)
        Me.cbo_ECIPAC.TabIndex = 9
        '
        'cbo_MUCPAC
        '
        Me.cbo_MUCPAC.BackColor = System.Drawing.SystemColors.Control
        Me.cbo_MUCPAC.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cbo_MUCPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbo_MUCPAC.Enabled = False
        Me.cbo_MUCPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_MUCPAC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_MUCPAC.Location = New System.Drawing.Point(414, 330)
        Me.cbo_MUCPAC.Name = "cbo_MUCPAC"
        Me.cbo_MUCPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_MUCPAC.Size = New System.Drawing.Size(113, 23)
        Me.cbo_MUCPAC.TabIndex = 65
        Me.cbo_MUCPAC.TabStop = False
        Me.cbo_MUCPAC.Text = "MUC"
        '
        'txt_DTNPAC
        '
        Me.txt_DTNPAC.AllowPromptAsInput = False
        Me.txt_DTNPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DTNPAC.Location = New System.Drawing.Point(116, 81)
        Me.txt_DTNPAC.Mask = "99/99/9999"
        Me.txt_DTNPAC.Name = "txt_DTNPAC"
        Me.txt_DTNPAC.Size = New System.Drawing.Size(75, 21)
        Me.txt_DTNPAC.TabIndex = 15
        '
        'txt_DVCPAC
        '
        Me.txt_DVCPAC.AllowPromptAsInput = False
        Me.txt_DVCPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DVCPAC.Location = New System.Drawing.Point(639, 279)
        Me.txt_DVCPAC.Mask = "99/99/9999"
        Me.txt_DVCPAC.Name = "txt_DVCPAC"
        Me.txt_DVCPAC.Size = New System.Drawing.Size(75, 21)
        Me.txt_DVCPAC.TabIndex = 57
        '
        'txt_Status
        '
        Me.txt_Status.BackColor = System.Drawing.SystemColors.Control
        Me.txt_Status.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Status.ForeColor = System.Drawing.Color.Red
        Me.txt_Status.Location = New System.Drawing.Point(562, 67)
        Me.txt_Status.Name = "txt_Status"
        Me.txt_Status.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Status.Size = New System.Drawing.Size(147, 20)
        Me.txt_Status.TabIndex = 94
        Me.txt_Status.Text = "status"
        Me.txt_Status.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_CNSPAC
        '
        Me.lbl_CNSPAC.AutoSize = True
        Me.lbl_CNSPAC.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_CNSPAC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_CNSPAC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_CNSPAC.Location = New System.Drawing.Point(390, 132)
        Me.lbl_CNSPAC.Name = "lbl_CNSPAC"
        Me.lbl_CNSPAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_CNSPAC.Size = New System.Drawing.Size(41, 13)
        Me.lbl_CNSPAC.TabIndex = 27
        Me.lbl_CNSPAC.Text = "C.N.S.:"
        '
        'img_FOTPAC
        '
        Me.img_FOTPAC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_FOTPAC.Location = New System.Drawing.Point(555, 18)
        Me.img_FOTPAC.Name = "img_FOTPAC"
        Me.img_FOTPAC.Size = New System.Drawing.Size(160, 120)
        Me.img_FOTPAC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_FOTPAC.TabIndex = 95
        Me.img_FOTPAC.TabStop = False
        Me.img_FOTPAC.Tag = "5"
        '
        'lbl_FotografiaMsg
        '
        Me.lbl_FotografiaMsg.BackColor = System.Drawing.Color.Transparent
        Me.lbl_FotografiaMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_FotografiaMsg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_FotografiaMsg.Location = New System.Drawing.Point(573, 78)
        Me.lbl_FotografiaMsg.Name = "lbl_FotografiaMsg"
        Me.lbl_FotografiaMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_FotografiaMsg.Size = New System.Drawing.Size(118, 56)
        Me.lbl_FotografiaMsg.TabIndex = 89
        Me.lbl_FotografiaMsg.Text = "Para inserir fotografia do paciente, pressione o botão abaixo "
        Me.lbl_FotografiaMsg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_FotografiaMsg.Visible = False
        '
        'txt_RG
        '
        Me.txt_RG.AutoSize = True
        Me.txt_RG.BackColor = System.Drawing.SystemColors.Control
        Me.txt_RG.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_RG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_RG.Location = New System.Drawing.Point(413, 108)
        Me.txt_RG.Name = "txt_RG"
        Me.txt_RG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_RG.Size = New System.Drawing.Size(26, 13)
        Me.txt_RG.TabIndex = 23
        Me.txt_RG.Text = "RG:"
        '
        'txt_CPF
        '
        Me.txt_CPF.AutoSize = True
        Me.txt_CPF.BackColor = System.Drawing.SystemColors.Control
        Me.txt_CPF.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_CPF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_CPF.Location = New System.Drawing.Point(249, 108)
        Me.txt_CPF.Name = "txt_CPF"
        Me.txt_CPF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CPF.Size = New System.Drawing.Size(30, 13)
        Me.txt_CPF.TabIndex = 21
        Me.txt_CPF.Text = "CPF:"
        '
        'lbl_email
        '
        Me.lbl_email.AutoSize = True
        Me.lbl_email.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_email.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_email.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_email.Location = New System.Drawing.Point(8, 228)
        Me.lbl_email.Name = "lbl_email"
        Me.lbl_email.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_email.Size = New System.Drawing.Size(39, 13)
        Me.lbl_email.TabIndex = 47
        Me.lbl_email.Text = "E-Mail:"
        '
        'lbl_Telefone2
        '
        Me.lbl_Telefone2.AutoSize = True
        Me.lbl_Telefone2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Telefone2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Telefone2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Telefone2.Location = New System.Drawing.Point(230, 203)
        Me.lbl_Telefone2.Name = "lbl_Telefone2"
        Me.lbl_Telefone2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Telefone2.Size = New System.Drawing.Size(19, 13)
        Me.lbl_Telefone2.TabIndex = 43
        Me.lbl_Telefone2.Text = "(2)"
        Me.lbl_Telefone2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Idade
        '
        Me.lbl_Idade.AutoSize = True
        Me.lbl_Idade.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Idade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Idade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Idade.Location = New System.Drawing.Point(197, 85)
        Me.lbl_Idade.Name = "lbl_Idade"
        Me.lbl_Idade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Idade.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Idade.TabIndex = 16
        Me.lbl_Idade.Text = "Idade"
        '
        'lbl_Tipo
        '
        Me.lbl_Tipo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Tipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Tipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Tipo.Location = New System.Drawing.Point(164, 333)
        Me.lbl_Tipo.Name = "lbl_Tipo"
        Me.lbl_Tipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Tipo.Size = New System.Drawing.Size(37, 19)
        Me.lbl_Tipo.TabIndex = 62
        Me.lbl_Tipo.Text = "Tipo:"
        Me.lbl_Tipo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Medico2
        '
        Me.lbl_Medico2.AutoSize = True
        Me.lbl_Medico2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Medico2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Medico2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Medico2.Location = New System.Drawing.Point(294, 334)
        Me.lbl_Medico2.Name = "lbl_Medico2"
        Me.lbl_Medico2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Medico2.Size = New System.Drawing.Size(116, 13)
        Me.lbl_Medico2.TabIndex = 64
        Me.lbl_Medico2.Text = "Médico ou Profissional:"
        Me.lbl_Medico2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_RetornoPrevisto
        '
        Me.lbl_RetornoPrevisto.AutoSize = True
        Me.lbl_RetornoPrevisto.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_RetornoPrevisto.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_RetornoPrevisto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_RetornoPrevisto.Location = New System.Drawing.Point(553, 333)
        Me.lbl_RetornoPrevisto.Name = "lbl_RetornoPrevisto"
        Me.lbl_RetornoPrevisto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_RetornoPrevisto.Size = New System.Drawing.Size(88, 13)
        Me.lbl_RetornoPrevisto.TabIndex = 66
        Me.lbl_RetornoPrevisto.Text = "Retorno previsto:"
        Me.lbl_RetornoPrevisto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_UltimaConsulta
        '
        Me.lbl_UltimaConsulta.AutoSize = True
        Me.lbl_UltimaConsulta.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_UltimaConsulta.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_UltimaConsulta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_UltimaConsulta.Location = New System.Drawing.Point(8, 333)
        Me.lbl_UltimaConsulta.Name = "lbl_UltimaConsulta"
        Me.lbl_UltimaConsulta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_UltimaConsulta.Size = New System.Drawing.Size(82, 13)
        Me.lbl_UltimaConsulta.TabIndex = 60
        Me.lbl_UltimaConsulta.Text = "Última consulta:"
        '
        'lbl_Observacao
        '
        Me.lbl_Observacao.AutoSize = True
        Me.lbl_Observacao.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Observacao.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Observacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Observacao.Location = New System.Drawing.Point(8, 309)
        Me.lbl_Observacao.Name = "lbl_Observacao"
        Me.lbl_Observacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Observacao.Size = New System.Drawing.Size(68, 13)
        Me.lbl_Observacao.TabIndex = 58
        Me.lbl_Observacao.Text = "Observação:"
        '
        'lbl_Validade
        '
        Me.lbl_Validade.AutoSize = True
        Me.lbl_Validade.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Validade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Validade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Validade.Location = New System.Drawing.Point(583, 282)
        Me.lbl_Validade.Name = "lbl_Validade"
        Me.lbl_Validade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Validade.Size = New System.Drawing.Size(51, 13)
        Me.lbl_Validade.TabIndex = 56
        Me.lbl_Validade.Text = "Validade:"
        Me.lbl_Validade.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Registro
        '
        Me.lbl_Registro.AutoSize = True
        Me.lbl_Registro.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Registro.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Registro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Registro.Location = New System.Drawing.Point(281, 282)
        Me.lbl_Registro.Name = "lbl_Registro"
        Me.lbl_Registro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Registro.Size = New System.Drawing.Size(49, 13)
        Me.lbl_Registro.TabIndex = 54
        Me.lbl_Registro.Text = "Registro:"
        Me.lbl_Registro.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Convenio
        '
        Me.lbl_Convenio.AutoSize = True
        Me.lbl_Convenio.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Convenio.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Convenio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Convenio.Location = New System.Drawing.Point(8, 282)
        Me.lbl_Convenio.Name = "lbl_Convenio"
        Me.lbl_Convenio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Convenio.Size = New System.Drawing.Size(87, 13)
        Me.lbl_Convenio.TabIndex = 52
        Me.lbl_Convenio.Text = "Convênio/Plano:"
        '
        'lbl_Indicacao
        '
        Me.lbl_Indicacao.AutoSize = True
        Me.lbl_Indicacao.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Indicacao.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Indicacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Indicacao.Location = New System.Drawing.Point(8, 252)
        Me.lbl_Indicacao.Name = "lbl_Indicacao"
        Me.lbl_Indicacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Indicacao.Size = New System.Drawing.Size(57, 13)
        Me.lbl_Indicacao.TabIndex = 50
        Me.lbl_Indicacao.Text = "Indicação:"
        '
        'lbl_Fax
        '
        Me.lbl_Fax.AutoSize = True
        Me.lbl_Fax.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Fax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Fax.Location = New System.Drawing.Point(471, 204)
        Me.lbl_Fax.Name = "lbl_Fax"
        Me.lbl_Fax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fax.Size = New System.Drawing.Size(27, 13)
        Me.lbl_Fax.TabIndex = 45
        Me.lbl_Fax.Text = "Fax:"
        Me.lbl_Fax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Telefone1
        '
        Me.lbl_Telefone1.AutoSize = True
        Me.lbl_Telefone1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Telefone1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Telefone1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Telefone1.Location = New System.Drawing.Point(8, 203)
        Me.lbl_Telefone1.Name = "lbl_Telefone1"
        Me.lbl_Telefone1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Telefone1.Size = New System.Drawing.Size(72, 13)
        Me.lbl_Telefone1.TabIndex = 41
        Me.lbl_Telefone1.Text = "Telefones: (1)"
        '
        'lbl_Nacionalidade
        '
        Me.lbl_Nacionalidade.AutoSize = True
        Me.lbl_Nacionalidade.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Nacionalidade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Nacionalidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Nacionalidade.Location = New System.Drawing.Point(318, 83)
        Me.lbl_Nacionalidade.Name = "lbl_Nacionalidade"
        Me.lbl_Nacionalidade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Nacionalidade.Size = New System.Drawing.Size(61, 13)
        Me.lbl_Nacionalidade.TabIndex = 17
        Me.lbl_Nacionalidade.Text = "Nat./ Nac.:"
        Me.lbl_Nacionalidade.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Cep
        '
        Me.lbl_Cep.AutoSize = True
        Me.lbl_Cep.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Cep.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Cep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Cep.Location = New System.Drawing.Point(477, 180)
        Me.lbl_Cep.Name = "lbl_Cep"
        Me.lbl_Cep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Cep.Size = New System.Drawing.Size(31, 13)
        Me.lbl_Cep.TabIndex = 38
        Me.lbl_Cep.Text = "CEP:"
        Me.lbl_Cep.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Estado
        '
        Me.lbl_Estado.AutoSize = True
        Me.lbl_Estado.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Estado.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Estado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Estado.Location = New System.Drawing.Point(257, 179)
        Me.lbl_Estado.Name = "lbl_Estado"
        Me.lbl_Estado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Estado.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Estado.TabIndex = 36
        Me.lbl_Estado.Text = "Estado:"
        Me.lbl_Estado.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Cidade
        '
        Me.lbl_Cidade.AutoSize = True
        Me.lbl_Cidade.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Cidade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Cidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Cidade.Location = New System.Drawing.Point(8, 178)
        Me.lbl_Cidade.Name = "lbl_Cidade"
        Me.lbl_Cidade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Cidade.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Cidade.TabIndex = 34
        Me.lbl_Cidade.Text = "Cidade:"
        '
        'lbl_bairro
        '
        Me.lbl_bairro.AutoSize = True
        Me.lbl_bairro.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_bairro.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_bairro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_bairro.Location = New System.Drawing.Point(400, 156)
        Me.lbl_bairro.Name = "lbl_bairro"
        Me.lbl_bairro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_bairro.Size = New System.Drawing.Size(37, 13)
        Me.lbl_bairro.TabIndex = 32
        Me.lbl_bairro.Text = "Bairro:"
        Me.lbl_bairro.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Endereco
        '
        Me.lbl_Endereco.AutoSize = True
        Me.lbl_Endereco.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Endereco.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Endereco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Endereco.Location = New System.Drawing.Point(8, 155)
        Me.lbl_Endereco.Name = "lbl_Endereco"
        Me.lbl_Endereco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Endereco.Size = New System.Drawing.Size(56, 13)
        Me.lbl_Endereco.TabIndex = 29
        Me.lbl_Endereco.Text = "Endereço:"
        '
        'lbl_RespConjuge
        '
        Me.lbl_RespConjuge.AutoSize = True
        Me.lbl_RespConjuge.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_RespConjuge.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_RespConjuge.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_RespConjuge.Location = New System.Drawing.Point(8, 132)
        Me.lbl_RespConjuge.Name = "lbl_RespConjuge"
        Me.lbl_RespConjuge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_RespConjuge.Size = New System.Drawing.Size(82, 13)
        Me.lbl_RespConjuge.TabIndex = 25
        Me.lbl_RespConjuge.Text = "Resp./Cônjuge:"
        '
        'lbl_Profissao
        '
        Me.lbl_Profissao.AutoSize = True
        Me.lbl_Profissao.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Profissao.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Profissao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Profissao.Location = New System.Drawing.Point(7, 107)
        Me.lbl_Profissao.Name = "lbl_Profissao"
        Me.lbl_Profissao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Profissao.Size = New System.Drawing.Size(53, 13)
        Me.lbl_Profissao.TabIndex = 19
        Me.lbl_Profissao.Text = "Profissão:"
        '
        'lbl_DataNascimento
        '
        Me.lbl_DataNascimento.AutoSize = True
        Me.lbl_DataNascimento.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_DataNascimento.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_DataNascimento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_DataNascimento.Location = New System.Drawing.Point(7, 84)
        Me.lbl_DataNascimento.Name = "lbl_DataNascimento"
        Me.lbl_DataNascimento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_DataNascimento.Size = New System.Drawing.Size(107, 13)
        Me.lbl_DataNascimento.TabIndex = 14
        Me.lbl_DataNascimento.Text = "Data de Nascimento:"
        '
        'lbl_Cor
        '
        Me.lbl_Cor.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Cor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Cor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Cor.Location = New System.Drawing.Point(412, 57)
        Me.lbl_Cor.Name = "lbl_Cor"
        Me.lbl_Cor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Cor.Size = New System.Drawing.Size(33, 13)
        Me.lbl_Cor.TabIndex = 12
        Me.lbl_Cor.Text = "Cor:"
        Me.lbl_Cor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Sexo
        '
        Me.lbl_Sexo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Sexo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Sexo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Sexo.Location = New System.Drawing.Point(226, 57)
        Me.lbl_Sexo.Name = "lbl_Sexo"
        Me.lbl_Sexo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Sexo.Size = New System.Drawing.Size(41, 13)
        Me.lbl_Sexo.TabIndex = 10
        Me.lbl_Sexo.Text = "Sexo:"
        Me.lbl_Sexo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_EstadoCivil
        '
        Me.lbl_EstadoCivil.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_EstadoCivil.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_EstadoCivil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_EstadoCivil.Location = New System.Drawing.Point(7, 57)
        Me.lbl_EstadoCivil.Name = "lbl_EstadoCivil"
        Me.lbl_EstadoCivil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_EstadoCivil.Size = New System.Drawing.Size(69, 13)
        Me.lbl_EstadoCivil.TabIndex = 8
        Me.lbl_EstadoCivil.Text = "Estado Civil:"
        '
        'lbl_DataCadastro
        '
        Me.lbl_DataCadastro.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_DataCadastro.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_DataCadastro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_DataCadastro.Location = New System.Drawing.Point(101, 9)
        Me.lbl_DataCadastro.Name = "lbl_DataCadastro"
        Me.lbl_DataCadastro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_DataCadastro.Size = New System.Drawing.Size(94, 13)
        Me.lbl_DataCadastro.TabIndex = 2
        Me.lbl_DataCadastro.Text = "Data de Cadastro:"
        Me.lbl_DataCadastro.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Nome
        '
        Me.lbl_Nome.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Nome.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Nome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Nome.Location = New System.Drawing.Point(7, 33)
        Me.lbl_Nome.Name = "lbl_Nome"
        Me.lbl_Nome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Nome.Size = New System.Drawing.Size(37, 13)
        Me.lbl_Nome.TabIndex = 6
        Me.lbl_Nome.Text = "Nome:"
        '
        'lbl_Medico1
        '
        Me.lbl_Medico1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_Medico1.AutoSize = True
        Me.lbl_Medico1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Medico1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Medico1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Medico1.Location = New System.Drawing.Point(292, 9)
        Me.lbl_Medico1.Name = "lbl_Medico1"
        Me.lbl_Medico1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Medico1.Size = New System.Drawing.Size(116, 13)
        Me.lbl_Medico1.TabIndex = 4
        Me.lbl_Medico1.Text = "Médico ou Profissional:"
        Me.lbl_Medico1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Codigo
        '
        Me.lbl_Codigo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Codigo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Codigo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Codigo.Location = New System.Drawing.Point(7, 9)
        Me.lbl_Codigo.Name = "lbl_Codigo"
        Me.lbl_Codigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Codigo.Size = New System.Drawing.Size(41, 13)
        Me.lbl_Codigo.TabIndex = 0
        Me.lbl_Codigo.Text = "Código:"
        '
        'lbl_Fotografia
        '
        Me.lbl_Fotografia.AutoSize = True
        Me.lbl_Fotografia.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fotografia.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Fotografia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Fotografia.Location = New System.Drawing.Point(600, 1)
        Me.lbl_Fotografia.Name = "lbl_Fotografia"
        Me.lbl_Fotografia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fotografia.Size = New System.Drawing.Size(54, 13)
        Me.lbl_Fotografia.TabIndex = 88
        Me.lbl_Fotografia.Text = "Fotografia"
        Me.lbl_Fotografia.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txt_DTCPAC
        '
        Me.txt_DTCPAC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txt_DTCPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DTCPAC.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_DTCPAC.Location = New System.Drawing.Point(198, 6)
        Me.txt_DTCPAC.Name = "txt_DTCPAC"
        Me.txt_DTCPAC.Size = New System.Drawing.Size(91, 21)
        Me.txt_DTCPAC.TabIndex = 96
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(135, 42)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Cancelar.TabIndex = 84
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'cmd_Localizar
        '
        Me.cmd_Localizar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Localizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Localizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Localizar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Localizar.Location = New System.Drawing.Point(75, 42)
        Me.cmd_Localizar.Name = "cmd_Localizar"
        Me.cmd_Localizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Localizar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Localizar.TabIndex = 83
        Me.cmd_Localizar.Text = "&Localizar"
        Me.cmd_Localizar.UseVisualStyleBackColor = False
        '
        'cmd_Excluir
        '
        Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Excluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Excluir.Location = New System.Drawing.Point(8, 42)
        Me.cmd_Excluir.Name = "cmd_Excluir"
        Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Excluir.Size = New System.Drawing.Size(68, 22)
        Me.cmd_Excluir.TabIndex = 82
        Me.cmd_Excluir.Text = "&Excluir"
        Me.cmd_Excluir.UseVisualStyleBackColor = False
        '
        'cmd_Salvar
        '
        Me.cmd_Salvar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Salvar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Salvar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salvar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Salvar.Location = New System.Drawing.Point(135, 21)
        Me.cmd_Salvar.Name = "cmd_Salvar"
        Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Salvar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Salvar.TabIndex = 81
        Me.cmd_Salvar.Text = "&Salvar"
        Me.cmd_Salvar.UseVisualStyleBackColor = False
        '
        'cmd_Modificar
        '
        Me.cmd_Modificar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Modificar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Modificar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Modificar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Modificar.Location = New System.Drawing.Point(75, 21)
        Me.cmd_Modificar.Name = "cmd_Modificar"
        Me.cmd_Modificar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Modificar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Modificar.TabIndex = 80
        Me.cmd_Modificar.Text = "&Modificar"
        Me.cmd_Modificar.UseVisualStyleBackColor = False
        '
        'cmd_Incluir
        '
        Me.cmd_Incluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Incluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Incluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Incluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Incluir.Location = New System.Drawing.Point(8, 21)
        Me.cmd_Incluir.Name = "cmd_Incluir"
        Me.cmd_Incluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Incluir.Size = New System.Drawing.Size(68, 22)
        Me.cmd_Incluir.TabIndex = 79
        Me.cmd_Incluir.Text = "&Incluir"
        Me.cmd_Incluir.UseVisualStyleBackColor = False
        '
        'fra_Manutencao
        '
        Me.fra_Manutencao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Manutencao.Controls.Add(Me.cmd_Incluir)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Modificar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Salvar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Excluir)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Localizar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Cancelar)
        Me.fra_Manutencao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Manutencao.Location = New System.Drawing.Point(216, 360)
        Me.fra_Manutencao.Name = "fra_Manutencao"
        Me.fra_Manutencao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Manutencao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Manutencao.Size = New System.Drawing.Size(204, 73)
        Me.fra_Manutencao.TabIndex = 72
        Me.fra_Manutencao.TabStop = False
        Me.fra_Manutencao.Text = "Manutenção"
        '
        'chk_TCTD
        '
        Me.chk_TCTD.AutoSize = True
        Me.chk_TCTD.BackColor = System.Drawing.SystemColors.Control
        Me.chk_TCTD.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_TCTD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_TCTD.Location = New System.Drawing.Point(394, 33)
        Me.chk_TCTD.Name = "chk_TCTD"
        Me.chk_TCTD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_TCTD.Size = New System.Drawing.Size(101, 17)
        Me.chk_TCTD.TabIndex = 8
        Me.chk_TCTD.TabStop = False
        Me.chk_TCTD.Text = "TCTD Assinado"
        Me.chk_TCTD.UseVisualStyleBackColor = False
        '
        'Box_TCTD
        '
        Me.Box_TCTD.Location = New System.Drawing.Point(6, 52)
        Me.Box_TCTD.Name = "Box_TCTD"
        Me.Box_TCTD.Size = New System.Drawing.Size(8, 8)
        Me.Box_TCTD.TabIndex = 97
        Me.Box_TCTD.TabStop = False
        '
        'cmd_ArquivaTermoTCTD
        '
        Me.cmd_ArquivaTermoTCTD.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_ArquivaTermoTCTD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_ArquivaTermoTCTD.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_ArquivaTermoTCTD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_ArquivaTermoTCTD.Location = New System.Drawing.Point(491, 31)
        Me.cmd_ArquivaTermoTCTD.Name = "cmd_ArquivaTermoTCTD"
        Me.cmd_ArquivaTermoTCTD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_ArquivaTermoTCTD.Size = New System.Drawing.Size(58, 20)
        Me.cmd_ArquivaTermoTCTD.TabIndex = 98
        Me.cmd_ArquivaTermoTCTD.Text = "TCTD "
        Me.cmd_ArquivaTermoTCTD.UseVisualStyleBackColor = False
        '
        'grd_LGPD
        '
        Me.grd_LGPD.BackColor = System.Drawing.SystemColors.Control
        Me.grd_LGPD.Controls.Add(Me.cmd_ImprimeTermoLGPD)
        Me.grd_LGPD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grd_LGPD.Location = New System.Drawing.Point(576, 360)
        Me.grd_LGPD.Name = "grd_LGPD"
        Me.grd_LGPD.Padding = New System.Windows.Forms.Padding(0)
        Me.grd_LGPD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grd_LGPD.Size = New System.Drawing.Size(66, 73)
        Me.grd_LGPD.TabIndex = 99
        Me.grd_LGPD.TabStop = False
        Me.grd_LGPD.Text = "LGPD"
        '
        'img_TCTD
        '
        Me.img_TCTD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_TCTD.Location = New System.Drawing.Point(704, 172)
        Me.img_TCTD.Name = "img_TCTD"
        Me.img_TCTD.Size = New System.Drawing.Size(10, 10)
        Me.img_TCTD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_TCTD.TabIndex = 100
        Me.img_TCTD.TabStop = False
        Me.img_TCTD.Tag = "5"
        '
        'frm_Pacientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(727, 441)
        Me.Controls.Add(Me.grd_LGPD)
        Me.Controls.Add(Me.cmd_ArquivaTermoTCTD)
        Me.Controls.Add(Me.Box_TCTD)
        Me.Controls.Add(Me.txt_DTCPAC)
        Me.Controls.Add(Me.cmd_Email)
        Me.Controls.Add(Me.fra_email)
        Me.Controls.Add(Me.txt_CPFPAC)
        Me.Controls.Add(Me.txt_CNSPAC)
        Me.Controls.Add(Me.chk_TCTD)
        Me.Controls.Add(Me.chk_Excluido)
        Me.Controls.Add(Me.chk_Cancela)
        Me.Controls.Add(Me.chk_Obito)
        Me.Controls.Add(Me.cmd_Endereco)
        Me.Controls.Add(Me.cmd_CEP)
        Me.Controls.Add(Me.txt_RGGPAC)
        Me.Controls.Add(Me.cbo_TUCPAC)
        Me.Controls.Add(Me.fra_Prontuario)
        Me.Controls.Add(Me.cmd_ImgFotografia)
        Me.Controls.Add(Me.fra_Movimentacao)
        Me.Controls.Add(Me.fra_Ordem)
        Me.Controls.Add(Me.fra_Manutencao)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.Controls.Add(Me.txt_EMAPAC)
        Me.Controls.Add(Me.txt_RGCPAC)
        Me.Controls.Add(Me.txt_FAXPAC)
        Me.Controls.Add(Me.txt_TE2PAC)
        Me.Controls.Add(Me.txt_TE1PAC)
        Me.Controls.Add(Me.txt_CEPPAC)
        Me.Controls.Add(Me.txt_ESTPAC)
        Me.Controls.Add(Me.txt_CIDPAC)
        Me.Controls.Add(Me.txt_ENDPAC)
        Me.Controls.Add(Me.txt_BAIPAC)
        Me.Controls.Add(Me.txt_NACPAC)
        Me.Controls.Add(Me.txt_PROPAC)
        Me.Controls.Add(Me.txt_PAIPAC)
        Me.Controls.Add(Me.txt_NUMPAC)
        Me.Controls.Add(Me.txt_NOMPAC)
        Me.Controls.Add(Me.cbo_MEDPAC)
        Me.Controls.Add(Me.txt_OBSPAC)
        Me.Controls.Add(Me.txt_DTRPAC)
        Me.Controls.Add(Me.txt_DUCPAC)
        Me.Controls.Add(Me.cbo_NUMCON)
        Me.Controls.Add(Me.cbo_NUMIND)
        Me.Controls.Add(Me.cbo_CORPAC)
        Me.Controls.Add(Me.cbo_SEXPAC)
        Me.Controls.Add(Me.cbo_ECIPAC)
        Me.Controls.Add(Me.cbo_MUCPAC)
        Me.Controls.Add(Me.txt_DTNPAC)
        Me.Controls.Add(Me.txt_DVCPAC)
        Me.Controls.Add(Me.txt_Status)
        Me.Controls.Add(Me.lbl_CNSPAC)
        Me.Controls.Add(Me.img_FOTPAC)
        Me.Controls.Add(Me.lbl_FotografiaMsg)
        Me.Controls.Add(Me.txt_RG)
        Me.Controls.Add(Me.txt_CPF)
        Me.Controls.Add(Me.lbl_email)
        Me.Controls.Add(Me.lbl_Telefone2)
        Me.Controls.Add(Me.lbl_Idade)
        Me.Controls.Add(Me.lbl_Tipo)
        Me.Controls.Add(Me.lbl_Medico2)
        Me.Controls.Add(Me.lbl_RetornoPrevisto)
        Me.Controls.Add(Me.lbl_UltimaConsulta)
        Me.Controls.Add(Me.lbl_Observacao)
        Me.Controls.Add(Me.lbl_Validade)
        Me.Controls.Add(Me.lbl_Registro)
        Me.Controls.Add(Me.lbl_Convenio)
        Me.Controls.Add(Me.lbl_Indicacao)
        Me.Controls.Add(Me.lbl_Fax)
        Me.Controls.Add(Me.lbl_Telefone1)
        Me.Controls.Add(Me.lbl_Nacionalidade)
        Me.Controls.Add(Me.lbl_Cep)
        Me.Controls.Add(Me.lbl_Estado)
        Me.Controls.Add(Me.lbl_Cidade)
        Me.Controls.Add(Me.lbl_bairro)
        Me.Controls.Add(Me.lbl_Endereco)
        Me.Controls.Add(Me.lbl_RespConjuge)
        Me.Controls.Add(Me.lbl_Profissao)
        Me.Controls.Add(Me.lbl_DataNascimento)
        Me.Controls.Add(Me.lbl_Cor)
        Me.Controls.Add(Me.lbl_Sexo)
        Me.Controls.Add(Me.lbl_EstadoCivil)
        Me.Controls.Add(Me.lbl_DataCadastro)
        Me.Controls.Add(Me.lbl_Nome)
        Me.Controls.Add(Me.lbl_Medico1)
        Me.Controls.Add(Me.lbl_Codigo)
        Me.Controls.Add(Me.lbl_Fotografia)
        Me.Controls.Add(Me.img_TCTD)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(51, 113)
        Me.MaximizeBox = False
        Me.Name = "frm_Pacientes"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastro de Pacientes"
        Me.fra_email.ResumeLayout(False)
        Me.fra_Prontuario.ResumeLayout(False)
        Me.fra_Movimentacao.ResumeLayout(False)
        Me.fra_Ordem.ResumeLayout(False)
        CType(Me.img_FOTPAC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fra_Manutencao.ResumeLayout(False)
        CType(Me.Box_TCTD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grd_LGPD.ResumeLayout(False)
        CType(Me.img_TCTD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
