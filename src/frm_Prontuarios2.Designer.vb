Partial Class frm_Prontuarios2
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.MdiParent = frmMDI_Sistema
        frmMDI_Sistema.Show()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.lbl_Nome = New System.Windows.Forms.Label()
        Me.txt_NOMPAC = New System.Windows.Forms.TextBox()
        Me.cmd_Paciente = New System.Windows.Forms.Button()
        Me.lbl_Medico1 = New System.Windows.Forms.Label()
        Me.cbo_MEDPAC = New System.Windows.Forms.ComboBox()
        Me._lbl_Fotografia_0 = New System.Windows.Forms.Label()
        Me.img_FOTPAC = New System.Windows.Forms.PictureBox()
        Me.txt_Status = New System.Windows.Forms.Label()
        Me.lbl_EstadoCivil = New System.Windows.Forms.Label()
        Me.cbo_ECIPAC = New System.Windows.Forms.ComboBox()
        Me.lbl_Sexo = New System.Windows.Forms.Label()
        Me.cbo_SEXPAC = New System.Windows.Forms.ComboBox()
        Me.lbl_Cor = New System.Windows.Forms.Label()
        Me.cbo_CORPAC = New System.Windows.Forms.ComboBox()
        Me.lbl_DataNascimento = New System.Windows.Forms.Label()
        Me.txt_DTNPAC = New System.Windows.Forms.TextBox()
        Me.lbl_Idade = New System.Windows.Forms.Label()
        Me.lbl_Nacionalidade = New System.Windows.Forms.Label()
        Me.txt_NACPAC = New System.Windows.Forms.TextBox()
        Me.lbl_Profissao = New System.Windows.Forms.Label()
        Me.txt_PROPAC = New System.Windows.Forms.TextBox()
        Me.txt_CPF = New System.Windows.Forms.Label()
        Me.txt_CPFPAC = New System.Windows.Forms.TextBox()
        Me.txt_RG = New System.Windows.Forms.Label()
        Me.txt_RGGPAC = New System.Windows.Forms.TextBox()
        Me.lbl_RespConjuge = New System.Windows.Forms.Label()
        Me.txt_PAIPAC = New System.Windows.Forms.TextBox()
        Me.lbl_Endereco = New System.Windows.Forms.Label()
        Me.txt_ENDPAC = New System.Windows.Forms.TextBox()
        Me.lbl_bairro = New System.Windows.Forms.Label()
        Me.txt_BAIPAC = New System.Windows.Forms.TextBox()
        Me.lbl_Cidade = New System.Windows.Forms.Label()
        Me.txt_CIDPAC = New System.Windows.Forms.TextBox()
        Me.lbl_Estado = New System.Windows.Forms.Label()
        Me.txt_ESTPAC = New System.Windows.Forms.TextBox()
        Me.lbl_Cep = New System.Windows.Forms.Label()
        Me.txt_CEPPAC = New System.Windows.Forms.TextBox()
        Me.lbl_Telefone1 = New System.Windows.Forms.Label()
        Me.txt_TE1PAC = New System.Windows.Forms.TextBox()
        Me.lbl_Telefone2 = New System.Windows.Forms.Label()
        Me.txt_TE2PAC = New System.Windows.Forms.TextBox()
        Me.lbl_Fax = New System.Windows.Forms.Label()
        Me.txt_FAXPAC = New System.Windows.Forms.TextBox()
        Me.chk_Excluido = New System.Windows.Forms.CheckBox()
        Me.Chk_Obito = New System.Windows.Forms.CheckBox()
        Me.Chk_Cancela = New System.Windows.Forms.CheckBox()
        Me.lbl_email = New System.Windows.Forms.Label()
        Me.txt_EMAPAC = New System.Windows.Forms.TextBox()
        Me.lbl_Indicacao = New System.Windows.Forms.Label()
        Me.txt_NOMIND = New System.Windows.Forms.TextBox()
        Me.lbl_Convenio = New System.Windows.Forms.Label()
        Me.txt_SIGCON = New System.Windows.Forms.TextBox()
        Me.lbl_Observacao = New System.Windows.Forms.Label()
        Me.txt_OBSPAC = New System.Windows.Forms.TextBox()
        Me.lbl_UltimaConsulta = New System.Windows.Forms.Label()
        Me.txt_DUCPAC = New System.Windows.Forms.TextBox()
        Me.lbl_Tipo = New System.Windows.Forms.Label()
        Me.cbo_TUCPAC = New System.Windows.Forms.ComboBox()
        Me.lbl_Medico2 = New System.Windows.Forms.Label()
        Me.txt_MUCPAC = New System.Windows.Forms.TextBox()
        Me.lbl_RetornoPrevisto = New System.Windows.Forms.Label()
        Me.txt_DTRPAC = New System.Windows.Forms.TextBox()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.lbl_DataHistorico = New System.Windows.Forms.Label()
        Me.txt_DATHIS = New System.Windows.Forms.DateTimePicker()
        Me.lbl_TipoConsulta = New System.Windows.Forms.Label()
        Me.cbo_TIPCON = New System.Windows.Forms.ComboBox()
        Me.lbl_Modo = New System.Windows.Forms.Label()
        Me.cbo_Modo = New System.Windows.Forms.ComboBox()
        Me._lbl_MedicoHistorico_0 = New System.Windows.Forms.Label()
        Me.txt_MEDHIS = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbo_CONHIS = New System.Windows.Forms.ComboBox()
        Me.cmd_TISS = New System.Windows.Forms.Button()
        Me.lbl_Guias = New System.Windows.Forms.Label()
        Me.lbl_Procedimentos = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbo_TIPPRO0 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPRO0 = New System.Windows.Forms.ComboBox()
        Me.txt_VALPRO0 = New System.Windows.Forms.TextBox()
        Me.cbo_TIPPRO1 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPRO1 = New System.Windows.Forms.ComboBox()
        Me.txt_VALPRO1 = New System.Windows.Forms.TextBox()
        Me.cbo_TIPPRO2 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMPRO2 = New System.Windows.Forms.ComboBox()
        Me.txt_VALPRO2 = New System.Windows.Forms.TextBox()
        Me.lbl_DataRetorno = New System.Windows.Forms.Label()
        Me.txt_DATRET = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_Recibo = New System.Windows.Forms.Label()
        Me.txt_NUMREC = New System.Windows.Forms.TextBox()
        Me.lbl_ValorTotal = New System.Windows.Forms.Label()
        Me.txt_VALTOT = New System.Windows.Forms.TextBox()
        Me.lbl_Historico = New System.Windows.Forms.Label()
        Me.cmd_Anamneses = New System.Windows.Forms.Button()
        Me.txt_TEXHIS = New System.Windows.Forms.TextBox()
        Me.lbl_Diagnosticos = New System.Windows.Forms.Label()
        Me.cbo_NUMDIA0 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMDIA1 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMDIA2 = New System.Windows.Forms.ComboBox()
        Me.cbo_NUMDIA3 = New System.Windows.Forms.ComboBox()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.lbl_DataConduta = New System.Windows.Forms.Label()
        Me.txt_DATCON = New System.Windows.Forms.DateTimePicker()
        Me.lbl_TipoConduta = New System.Windows.Forms.Label()
        Me.txt_TIPCON = New System.Windows.Forms.TextBox()
        Me.lbl_MedicoConduta = New System.Windows.Forms.Label()
        Me.txt_MEDCON = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmd_Replica = New System.Windows.Forms.Button()
        Me.txt_TEXCON = New System.Windows.Forms.TextBox()
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me.lbl_Imagem1 = New System.Windows.Forms.Label()
        Me.lbl_Imagem = New System.Windows.Forms.Label()
        Me.img_IMAGEM = New System.Windows.Forms.PictureBox()
        Me.cmd_Imagem = New System.Windows.Forms.Button()
        Me.lbl_Comentarios = New System.Windows.Forms.Label()
        Me.txt_TEXIMG = New System.Windows.Forms.TextBox()
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me.txt_ListaHistoricos = New System.Windows.Forms.TextBox()
        Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage()
        Me.txt_ListaCondutas = New System.Windows.Forms.TextBox()
        Me.fra_Movimentacao = New System.Windows.Forms.GroupBox()
        Me.cmd_Anterior = New System.Windows.Forms.Button()
        Me.cmd_Proximo = New System.Windows.Forms.Button()
        Me.cmd_Primeiro = New System.Windows.Forms.Button()
        Me.cmd_Ultimo = New System.Windows.Forms.Button()
        Me.fra_Manutencao = New System.Windows.Forms.GroupBox()
        Me.cmd_Incluir = New System.Windows.Forms.Button()
        Me.cmd_Modificar = New System.Windows.Forms.Button()
        Me.cmd_Salvar = New System.Windows.Forms.Button()
        Me.cmd_Excluir = New System.Windows.Forms.Button()
        Me.cmd_Localizar = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.fra_Impressoes = New System.Windows.Forms.GroupBox()
        Me.cmd_Receita = New System.Windows.Forms.Button()
        Me.cmd_SolExames = New System.Windows.Forms.Button()
        Me.cmd_Orientacao = New System.Windows.Forms.Button()
        Me.cmd_Dieta = New System.Windows.Forms.Button()
        Me.cmd_Laudo = New System.Windows.Forms.Button()
        Me.cmd_Recibo = New System.Windows.Forms.Button()
        Me.cmd_Fechar = New System.Windows.Forms.Button()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me._SSTab1_TabPage3.SuspendLayout()
        Me._SSTab1_TabPage4.SuspendLayout()
        Me._SSTab1_TabPage5.SuspendLayout()
        Me.fra_Movimentacao.SuspendLayout()
        Me.fra_Manutencao.SuspendLayout()
        Me.fra_Impressoes.SuspendLayout()
        CType(Me.img_FOTPAC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_IMAGEM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage5)
        Me.SSTab1.Location = New System.Drawing.Point(4, 4)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.Size = New System.Drawing.Size(732, 400)
        Me.SSTab1.TabIndex = 0
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Nome)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_NOMPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmd_Paciente)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Medico1)
        Me._SSTab1_TabPage0.Controls.Add(Me.cbo_MEDPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me._lbl_Fotografia_0)
        Me._SSTab1_TabPage0.Controls.Add(Me.img_FOTPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_Status)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_EstadoCivil)
        Me._SSTab1_TabPage0.Controls.Add(Me.cbo_ECIPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Sexo)
        Me._SSTab1_TabPage0.Controls.Add(Me.cbo_SEXPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Cor)
        Me._SSTab1_TabPage0.Controls.Add(Me.cbo_CORPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_DataNascimento)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_DTNPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Idade)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Nacionalidade)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_NACPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Profissao)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_PROPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_CPF)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_CPFPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_RG)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_RGGPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_RespConjuge)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_PAIPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Endereco)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_ENDPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_bairro)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_BAIPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Cidade)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_CIDPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Estado)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_ESTPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Cep)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_CEPPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Telefone1)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_TE1PAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Telefone2)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_TE2PAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Fax)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_FAXPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.chk_Excluido)
        Me._SSTab1_TabPage0.Controls.Add(Me.Chk_Obito)
        Me._SSTab1_TabPage0.Controls.Add(Me.Chk_Cancela)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_email)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_EMAPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Indicacao)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_NOMIND)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Convenio)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_SIGCON)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Observacao)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_OBSPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_UltimaConsulta)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_DUCPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Tipo)
        Me._SSTab1_TabPage0.Controls.Add(Me.cbo_TUCPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_Medico2)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_MUCPAC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_RetornoPrevisto)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_DTRPAC)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(724, 374)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Paciente"
        '
        'lbl_Nome
        '
        Me.lbl_Nome.AutoSize = True
        Me.lbl_Nome.Location = New System.Drawing.Point(7, 9)
        Me.lbl_Nome.Name = "lbl_Nome"
        Me.lbl_Nome.TabIndex = 0
        Me.lbl_Nome.Text = "Nome:"
        '
        'txt_NOMPAC
        '
        Me.txt_NOMPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMPAC.Location = New System.Drawing.Point(51, 6)
        Me.txt_NOMPAC.MaxLength = 40
        Me.txt_NOMPAC.Name = "txt_NOMPAC"
        Me.txt_NOMPAC.Size = New System.Drawing.Size(333, 21)
        Me.txt_NOMPAC.TabIndex = 1
        '
        'cmd_Paciente
        '
        Me.cmd_Paciente.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Paciente.Location = New System.Drawing.Point(386, 5)
        Me.cmd_Paciente.Name = "cmd_Paciente"
        Me.cmd_Paciente.Size = New System.Drawing.Size(25, 23)
        Me.cmd_Paciente.TabIndex = 2
        Me.cmd_Paciente.Text = "..."
        '
        'lbl_Medico1
        '
        Me.lbl_Medico1.AutoSize = True
        Me.lbl_Medico1.Location = New System.Drawing.Point(7, 33)
        Me.lbl_Medico1.Name = "lbl_Medico1"
        Me.lbl_Medico1.TabIndex = 3
        Me.lbl_Medico1.Text = "Médico ou Profissional:"
        '
        'cbo_MEDPAC
        '
        Me.cbo_MEDPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_MEDPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_MEDPAC.Location = New System.Drawing.Point(127, 30)
        Me.cbo_MEDPAC.Name = "cbo_MEDPAC"
        Me.cbo_MEDPAC.Size = New System.Drawing.Size(180, 23)
        Me.cbo_MEDPAC.TabIndex = 4
        '
        '_lbl_Fotografia_0
        '
        Me._lbl_Fotografia_0.AutoSize = True
        Me._lbl_Fotografia_0.Location = New System.Drawing.Point(610, 1)
        Me._lbl_Fotografia_0.Name = "_lbl_Fotografia_0"
        Me._lbl_Fotografia_0.TabIndex = 5
        Me._lbl_Fotografia_0.Text = "Fotografia"
        '
        'img_FOTPAC
        '
        Me.img_FOTPAC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_FOTPAC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_FOTPAC.Location = New System.Drawing.Point(555, 18)
        Me.img_FOTPAC.Name = "img_FOTPAC"
        Me.img_FOTPAC.Size = New System.Drawing.Size(160, 120)
        Me.img_FOTPAC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_FOTPAC.TabIndex = 6
        Me.img_FOTPAC.TabStop = False
        '
        'txt_Status
        '
        Me.txt_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Status.ForeColor = System.Drawing.Color.Red
        Me.txt_Status.Location = New System.Drawing.Point(555, 142)
        Me.txt_Status.Name = "txt_Status"
        Me.txt_Status.Size = New System.Drawing.Size(160, 20)
        Me.txt_Status.TabIndex = 7
        Me.txt_Status.Text = "Status"
        Me.txt_Status.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.txt_Status.Visible = False
        '
        'lbl_EstadoCivil
        '
        Me.lbl_EstadoCivil.AutoSize = True
        Me.lbl_EstadoCivil.Location = New System.Drawing.Point(7, 57)
        Me.lbl_EstadoCivil.Name = "lbl_EstadoCivil"
        Me.lbl_EstadoCivil.TabIndex = 8
        Me.lbl_EstadoCivil.Text = "Estado Civil:"
        '
        'cbo_ECIPAC
        '
        Me.cbo_ECIPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ECIPAC.Enabled = False
        Me.cbo_ECIPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ECIPAC.Location = New System.Drawing.Point(76, 54)
        Me.cbo_ECIPAC.Name = "cbo_ECIPAC"
        Me.cbo_ECIPAC.Size = New System.Drawing.Size(125, 23)
        Me.cbo_ECIPAC.TabIndex = 9
        Me.cbo_ECIPAC.TabStop = False
        '
        'lbl_Sexo
        '
        Me.lbl_Sexo.AutoSize = True
        Me.lbl_Sexo.Location = New System.Drawing.Point(233, 57)
        Me.lbl_Sexo.Name = "lbl_Sexo"
        Me.lbl_Sexo.TabIndex = 10
        Me.lbl_Sexo.Text = "Sexo:"
        '
        'cbo_SEXPAC
        '
        Me.cbo_SEXPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_SEXPAC.Enabled = False
        Me.cbo_SEXPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_SEXPAC.Location = New System.Drawing.Point(270, 54)
        Me.cbo_SEXPAC.Name = "cbo_SEXPAC"
        Me.cbo_SEXPAC.Size = New System.Drawing.Size(89, 23)
        Me.cbo_SEXPAC.TabIndex = 11
        Me.cbo_SEXPAC.TabStop = False
        '
        'lbl_Cor
        '
        Me.lbl_Cor.AutoSize = True
        Me.lbl_Cor.Location = New System.Drawing.Point(421, 57)
        Me.lbl_Cor.Name = "lbl_Cor"
        Me.lbl_Cor.TabIndex = 12
        Me.lbl_Cor.Text = "Cor:"
        '
        'cbo_CORPAC
        '
        Me.cbo_CORPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_CORPAC.Enabled = False
        Me.cbo_CORPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_CORPAC.Location = New System.Drawing.Point(450, 54)
        Me.cbo_CORPAC.Name = "cbo_CORPAC"
        Me.cbo_CORPAC.Size = New System.Drawing.Size(97, 23)
        Me.cbo_CORPAC.TabIndex = 13
        Me.cbo_CORPAC.TabStop = False
        '
        'lbl_DataNascimento
        '
        Me.lbl_DataNascimento.AutoSize = True
        Me.lbl_DataNascimento.Location = New System.Drawing.Point(7, 84)
        Me.lbl_DataNascimento.Name = "lbl_DataNascimento"
        Me.lbl_DataNascimento.TabIndex = 14
        Me.lbl_DataNascimento.Text = "Data de Nascimento:"
        '
        'txt_DTNPAC
        '
        Me.txt_DTNPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DTNPAC.Location = New System.Drawing.Point(116, 81)
        Me.txt_DTNPAC.Name = "txt_DTNPAC"
        Me.txt_DTNPAC.ReadOnly = True
        Me.txt_DTNPAC.Size = New System.Drawing.Size(75, 21)
        Me.txt_DTNPAC.TabIndex = 15
        Me.txt_DTNPAC.TabStop = False
        '
        'lbl_Idade
        '
        Me.lbl_Idade.AutoSize = True
        Me.lbl_Idade.Location = New System.Drawing.Point(197, 84)
        Me.lbl_Idade.Name = "lbl_Idade"
        Me.lbl_Idade.TabIndex = 16
        Me.lbl_Idade.Text = ""
        '
        'lbl_Nacionalidade
        '
        Me.lbl_Nacionalidade.AutoSize = True
        Me.lbl_Nacionalidade.Location = New System.Drawing.Point(318, 84)
        Me.lbl_Nacionalidade.Name = "lbl_Nacionalidade"
        Me.lbl_Nacionalidade.TabIndex = 17
        Me.lbl_Nacionalidade.Text = "Nat./ Nac.:"
        '
        'txt_NACPAC
        '
        Me.txt_NACPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NACPAC.Location = New System.Drawing.Point(381, 80)
        Me.txt_NACPAC.Name = "txt_NACPAC"
        Me.txt_NACPAC.ReadOnly = True
        Me.txt_NACPAC.Size = New System.Drawing.Size(165, 21)
        Me.txt_NACPAC.TabIndex = 18
        Me.txt_NACPAC.TabStop = False
        '
        'lbl_Profissao
        '
        Me.lbl_Profissao.AutoSize = True
        Me.lbl_Profissao.Location = New System.Drawing.Point(7, 108)
        Me.lbl_Profissao.Name = "lbl_Profissao"
        Me.lbl_Profissao.TabIndex = 19
        Me.lbl_Profissao.Text = "Profissão:"
        '
        'txt_PROPAC
        '
        Me.txt_PROPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PROPAC.Location = New System.Drawing.Point(63, 105)
        Me.txt_PROPAC.Name = "txt_PROPAC"
        Me.txt_PROPAC.ReadOnly = True
        Me.txt_PROPAC.Size = New System.Drawing.Size(165, 21)
        Me.txt_PROPAC.TabIndex = 20
        Me.txt_PROPAC.TabStop = False
        '
        'txt_CPF
        '
        Me.txt_CPF.AutoSize = True
        Me.txt_CPF.Location = New System.Drawing.Point(249, 108)
        Me.txt_CPF.Name = "txt_CPF"
        Me.txt_CPF.TabIndex = 21
        Me.txt_CPF.Text = "CPF:"
        '
        'txt_CPFPAC
        '
        Me.txt_CPFPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CPFPAC.Location = New System.Drawing.Point(278, 105)
        Me.txt_CPFPAC.Name = "txt_CPFPAC"
        Me.txt_CPFPAC.ReadOnly = True
        Me.txt_CPFPAC.Size = New System.Drawing.Size(104, 21)
        Me.txt_CPFPAC.TabIndex = 22
        Me.txt_CPFPAC.TabStop = False
        '
        'txt_RG
        '
        Me.txt_RG.AutoSize = True
        Me.txt_RG.Location = New System.Drawing.Point(413, 108)
        Me.txt_RG.Name = "txt_RG"
        Me.txt_RG.TabIndex = 23
        Me.txt_RG.Text = "RG:"
        '
        'txt_RGGPAC
        '
        Me.txt_RGGPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_RGGPAC.Location = New System.Drawing.Point(442, 105)
        Me.txt_RGGPAC.Name = "txt_RGGPAC"
        Me.txt_RGGPAC.ReadOnly = True
        Me.txt_RGGPAC.Size = New System.Drawing.Size(104, 21)
        Me.txt_RGGPAC.TabIndex = 24
        Me.txt_RGGPAC.TabStop = False
        '
        'lbl_RespConjuge
        '
        Me.lbl_RespConjuge.AutoSize = True
        Me.lbl_RespConjuge.Location = New System.Drawing.Point(7, 132)
        Me.lbl_RespConjuge.Name = "lbl_RespConjuge"
        Me.lbl_RespConjuge.TabIndex = 25
        Me.lbl_RespConjuge.Text = "Resp./Cônjuge:"
        '
        'txt_PAIPAC
        '
        Me.txt_PAIPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PAIPAC.Location = New System.Drawing.Point(97, 129)
        Me.txt_PAIPAC.Name = "txt_PAIPAC"
        Me.txt_PAIPAC.ReadOnly = True
        Me.txt_PAIPAC.Size = New System.Drawing.Size(245, 21)
        Me.txt_PAIPAC.TabIndex = 26
        Me.txt_PAIPAC.TabStop = False
        '
        'lbl_Endereco
        '
        Me.lbl_Endereco.AutoSize = True
        Me.lbl_Endereco.Location = New System.Drawing.Point(7, 156)
        Me.lbl_Endereco.Name = "lbl_Endereco"
        Me.lbl_Endereco.TabIndex = 27
        Me.lbl_Endereco.Text = "Endereço:"
        '
        'txt_ENDPAC
        '
        Me.txt_ENDPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ENDPAC.Location = New System.Drawing.Point(65, 153)
        Me.txt_ENDPAC.Name = "txt_ENDPAC"
        Me.txt_ENDPAC.ReadOnly = True
        Me.txt_ENDPAC.Size = New System.Drawing.Size(327, 21)
        Me.txt_ENDPAC.TabIndex = 28
        Me.txt_ENDPAC.TabStop = False
        '
        'lbl_bairro
        '
        Me.lbl_bairro.AutoSize = True
        Me.lbl_bairro.Location = New System.Drawing.Point(400, 156)
        Me.lbl_bairro.Name = "lbl_bairro"
        Me.lbl_bairro.TabIndex = 29
        Me.lbl_bairro.Text = "Bairro:"
        '
        'txt_BAIPAC
        '
        Me.txt_BAIPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_BAIPAC.Location = New System.Drawing.Point(441, 153)
        Me.txt_BAIPAC.Name = "txt_BAIPAC"
        Me.txt_BAIPAC.ReadOnly = True
        Me.txt_BAIPAC.Size = New System.Drawing.Size(165, 21)
        Me.txt_BAIPAC.TabIndex = 30
        Me.txt_BAIPAC.TabStop = False
        '
        'lbl_Cidade
        '
        Me.lbl_Cidade.AutoSize = True
        Me.lbl_Cidade.Location = New System.Drawing.Point(7, 180)
        Me.lbl_Cidade.Name = "lbl_Cidade"
        Me.lbl_Cidade.TabIndex = 31
        Me.lbl_Cidade.Text = "Cidade:"
        '
        'txt_CIDPAC
        '
        Me.txt_CIDPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CIDPAC.Location = New System.Drawing.Point(65, 177)
        Me.txt_CIDPAC.Name = "txt_CIDPAC"
        Me.txt_CIDPAC.ReadOnly = True
        Me.txt_CIDPAC.Size = New System.Drawing.Size(165, 21)
        Me.txt_CIDPAC.TabIndex = 32
        Me.txt_CIDPAC.TabStop = False
        '
        'lbl_Estado
        '
        Me.lbl_Estado.AutoSize = True
        Me.lbl_Estado.Location = New System.Drawing.Point(257, 180)
        Me.lbl_Estado.Name = "lbl_Estado"
        Me.lbl_Estado.TabIndex = 33
        Me.lbl_Estado.Text = "Estado:"
        '
        'txt_ESTPAC
        '
        Me.txt_ESTPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ESTPAC.Location = New System.Drawing.Point(305, 177)
        Me.txt_ESTPAC.Name = "txt_ESTPAC"
        Me.txt_ESTPAC.ReadOnly = True
        Me.txt_ESTPAC.Size = New System.Drawing.Size(25, 21)
        Me.txt_ESTPAC.TabIndex = 34
        Me.txt_ESTPAC.TabStop = False
        '
        'lbl_Cep
        '
        Me.lbl_Cep.AutoSize = True
        Me.lbl_Cep.Location = New System.Drawing.Point(477, 180)
        Me.lbl_Cep.Name = "lbl_Cep"
        Me.lbl_Cep.TabIndex = 35
        Me.lbl_Cep.Text = "CEP:"
        '
        'txt_CEPPAC
        '
        Me.txt_CEPPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CEPPAC.Location = New System.Drawing.Point(510, 177)
        Me.txt_CEPPAC.Name = "txt_CEPPAC"
        Me.txt_CEPPAC.ReadOnly = True
        Me.txt_CEPPAC.Size = New System.Drawing.Size(69, 21)
        Me.txt_CEPPAC.TabIndex = 36
        Me.txt_CEPPAC.TabStop = False
        '
        'lbl_Telefone1
        '
        Me.lbl_Telefone1.AutoSize = True
        Me.lbl_Telefone1.Location = New System.Drawing.Point(7, 204)
        Me.lbl_Telefone1.Name = "lbl_Telefone1"
        Me.lbl_Telefone1.TabIndex = 37
        Me.lbl_Telefone1.Text = "Telefones: (1)"
        '
        'txt_TE1PAC
        '
        Me.txt_TE1PAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TE1PAC.Location = New System.Drawing.Point(85, 201)
        Me.txt_TE1PAC.Name = "txt_TE1PAC"
        Me.txt_TE1PAC.ReadOnly = True
        Me.txt_TE1PAC.Size = New System.Drawing.Size(145, 21)
        Me.txt_TE1PAC.TabIndex = 38
        Me.txt_TE1PAC.TabStop = False
        '
        'lbl_Telefone2
        '
        Me.lbl_Telefone2.AutoSize = True
        Me.lbl_Telefone2.Location = New System.Drawing.Point(232, 204)
        Me.lbl_Telefone2.Name = "lbl_Telefone2"
        Me.lbl_Telefone2.TabIndex = 39
        Me.lbl_Telefone2.Text = "(2)"
        '
        'txt_TE2PAC
        '
        Me.txt_TE2PAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TE2PAC.Location = New System.Drawing.Point(253, 201)
        Me.txt_TE2PAC.Name = "txt_TE2PAC"
        Me.txt_TE2PAC.ReadOnly = True
        Me.txt_TE2PAC.Size = New System.Drawing.Size(145, 21)
        Me.txt_TE2PAC.TabIndex = 40
        Me.txt_TE2PAC.TabStop = False
        '
        'lbl_Fax
        '
        Me.lbl_Fax.AutoSize = True
        Me.lbl_Fax.Location = New System.Drawing.Point(471, 204)
        Me.lbl_Fax.Name = "lbl_Fax"
        Me.lbl_Fax.TabIndex = 41
        Me.lbl_Fax.Text = "Fax:"
        '
        'txt_FAXPAC
        '
        Me.txt_FAXPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_FAXPAC.Location = New System.Drawing.Point(501, 201)
        Me.txt_FAXPAC.Name = "txt_FAXPAC"
        Me.txt_FAXPAC.ReadOnly = True
        Me.txt_FAXPAC.Size = New System.Drawing.Size(105, 21)
        Me.txt_FAXPAC.TabIndex = 42
        Me.txt_FAXPAC.TabStop = False
        '
        'chk_Excluido
        '
        Me.chk_Excluido.Enabled = False
        Me.chk_Excluido.Location = New System.Drawing.Point(639, 204)
        Me.chk_Excluido.Name = "chk_Excluido"
        Me.chk_Excluido.Size = New System.Drawing.Size(70, 17)
        Me.chk_Excluido.TabIndex = 43
        Me.chk_Excluido.TabStop = False
        Me.chk_Excluido.Text = "Excluído"
        '
        'Chk_Obito
        '
        Me.Chk_Obito.Enabled = False
        Me.Chk_Obito.Location = New System.Drawing.Point(639, 228)
        Me.Chk_Obito.Name = "Chk_Obito"
        Me.Chk_Obito.Size = New System.Drawing.Size(70, 17)
        Me.Chk_Obito.TabIndex = 44
        Me.Chk_Obito.TabStop = False
        Me.Chk_Obito.Text = "Óbito"
        '
        'Chk_Cancela
        '
        Me.Chk_Cancela.Enabled = False
        Me.Chk_Cancela.Location = New System.Drawing.Point(639, 252)
        Me.Chk_Cancela.Name = "Chk_Cancela"
        Me.Chk_Cancela.Size = New System.Drawing.Size(77, 17)
        Me.Chk_Cancela.TabIndex = 45
        Me.Chk_Cancela.TabStop = False
        Me.Chk_Cancela.Text = "Cancelado"
        '
        'lbl_email
        '
        Me.lbl_email.AutoSize = True
        Me.lbl_email.Location = New System.Drawing.Point(7, 231)
        Me.lbl_email.Name = "lbl_email"
        Me.lbl_email.TabIndex = 46
        Me.lbl_email.Text = "E-Mail:"
        '
        'txt_EMAPAC
        '
        Me.txt_EMAPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_EMAPAC.Location = New System.Drawing.Point(65, 228)
        Me.txt_EMAPAC.Name = "txt_EMAPAC"
        Me.txt_EMAPAC.ReadOnly = True
        Me.txt_EMAPAC.Size = New System.Drawing.Size(333, 21)
        Me.txt_EMAPAC.TabIndex = 47
        Me.txt_EMAPAC.TabStop = False
        '
        'lbl_Indicacao
        '
        Me.lbl_Indicacao.AutoSize = True
        Me.lbl_Indicacao.Location = New System.Drawing.Point(7, 255)
        Me.lbl_Indicacao.Name = "lbl_Indicacao"
        Me.lbl_Indicacao.TabIndex = 48
        Me.lbl_Indicacao.Text = "Indicação:"
        '
        'txt_NOMIND
        '
        Me.txt_NOMIND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMIND.Location = New System.Drawing.Point(65, 252)
        Me.txt_NOMIND.Name = "txt_NOMIND"
        Me.txt_NOMIND.ReadOnly = True
        Me.txt_NOMIND.Size = New System.Drawing.Size(333, 21)
        Me.txt_NOMIND.TabIndex = 49
        Me.txt_NOMIND.TabStop = False
        '
        'lbl_Convenio
        '
        Me.lbl_Convenio.AutoSize = True
        Me.lbl_Convenio.Location = New System.Drawing.Point(7, 282)
        Me.lbl_Convenio.Name = "lbl_Convenio"
        Me.lbl_Convenio.TabIndex = 50
        Me.lbl_Convenio.Text = "Convênio/Plano:"
        '
        'txt_SIGCON
        '
        Me.txt_SIGCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_SIGCON.Location = New System.Drawing.Point(96, 279)
        Me.txt_SIGCON.Name = "txt_SIGCON"
        Me.txt_SIGCON.ReadOnly = True
        Me.txt_SIGCON.Size = New System.Drawing.Size(177, 21)
        Me.txt_SIGCON.TabIndex = 51
        Me.txt_SIGCON.TabStop = False
        '
        'lbl_Observacao
        '
        Me.lbl_Observacao.AutoSize = True
        Me.lbl_Observacao.Location = New System.Drawing.Point(7, 309)
        Me.lbl_Observacao.Name = "lbl_Observacao"
        Me.lbl_Observacao.TabIndex = 52
        Me.lbl_Observacao.Text = "Observação:"
        '
        'txt_OBSPAC
        '
        Me.txt_OBSPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_OBSPAC.Location = New System.Drawing.Point(77, 306)
        Me.txt_OBSPAC.Name = "txt_OBSPAC"
        Me.txt_OBSPAC.ReadOnly = True
        Me.txt_OBSPAC.Size = New System.Drawing.Size(637, 21)
        Me.txt_OBSPAC.TabIndex = 53
        Me.txt_OBSPAC.TabStop = False
        '
        'lbl_UltimaConsulta
        '
        Me.lbl_UltimaConsulta.AutoSize = True
        Me.lbl_UltimaConsulta.Location = New System.Drawing.Point(7, 333)
        Me.lbl_UltimaConsulta.Name = "lbl_UltimaConsulta"
        Me.lbl_UltimaConsulta.TabIndex = 54
        Me.lbl_UltimaConsulta.Text = "Última consulta:"
        '
        'txt_DUCPAC
        '
        Me.txt_DUCPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DUCPAC.Location = New System.Drawing.Point(93, 330)
        Me.txt_DUCPAC.Name = "txt_DUCPAC"
        Me.txt_DUCPAC.ReadOnly = True
        Me.txt_DUCPAC.Size = New System.Drawing.Size(69, 21)
        Me.txt_DUCPAC.TabIndex = 55
        Me.txt_DUCPAC.TabStop = False
        '
        'lbl_Tipo
        '
        Me.lbl_Tipo.AutoSize = True
        Me.lbl_Tipo.Location = New System.Drawing.Point(168, 333)
        Me.lbl_Tipo.Name = "lbl_Tipo"
        Me.lbl_Tipo.TabIndex = 56
        Me.lbl_Tipo.Text = "Tipo:"
        '
        'cbo_TUCPAC
        '
        Me.cbo_TUCPAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TUCPAC.Enabled = False
        Me.cbo_TUCPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TUCPAC.Location = New System.Drawing.Point(204, 330)
        Me.cbo_TUCPAC.Name = "cbo_TUCPAC"
        Me.cbo_TUCPAC.Size = New System.Drawing.Size(81, 23)
        Me.cbo_TUCPAC.TabIndex = 57
        Me.cbo_TUCPAC.TabStop = False
        '
        'lbl_Medico2
        '
        Me.lbl_Medico2.AutoSize = True
        Me.lbl_Medico2.Location = New System.Drawing.Point(294, 333)
        Me.lbl_Medico2.Name = "lbl_Medico2"
        Me.lbl_Medico2.TabIndex = 58
        Me.lbl_Medico2.Text = "Médico ou Profissional:"
        '
        'txt_MUCPAC
        '
        Me.txt_MUCPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_MUCPAC.Location = New System.Drawing.Point(414, 330)
        Me.txt_MUCPAC.Name = "txt_MUCPAC"
        Me.txt_MUCPAC.ReadOnly = True
        Me.txt_MUCPAC.Size = New System.Drawing.Size(113, 21)
        Me.txt_MUCPAC.TabIndex = 59
        Me.txt_MUCPAC.TabStop = False
        '
        'lbl_RetornoPrevisto
        '
        Me.lbl_RetornoPrevisto.AutoSize = True
        Me.lbl_RetornoPrevisto.Location = New System.Drawing.Point(553, 333)
        Me.lbl_RetornoPrevisto.Name = "lbl_RetornoPrevisto"
        Me.lbl_RetornoPrevisto.TabIndex = 60
        Me.lbl_RetornoPrevisto.Text = "Retorno previsto:"
        '
        'txt_DTRPAC
        '
        Me.txt_DTRPAC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DTRPAC.Location = New System.Drawing.Point(645, 330)
        Me.txt_DTRPAC.Name = "txt_DTRPAC"
        Me.txt_DTRPAC.ReadOnly = True
        Me.txt_DTRPAC.Size = New System.Drawing.Size(69, 21)
        Me.txt_DTRPAC.TabIndex = 61
        Me.txt_DTRPAC.TabStop = False
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.lbl_DataHistorico)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt_DATHIS)
        Me._SSTab1_TabPage1.Controls.Add(Me.lbl_TipoConsulta)
        Me._SSTab1_TabPage1.Controls.Add(Me.cbo_TIPCON)
        Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Modo)
        Me._SSTab1_TabPage1.Controls.Add(Me.cbo_Modo)
        Me._SSTab1_TabPage1.Controls.Add(Me._lbl_MedicoHistorico_0)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt_MEDHIS)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label5)
        Me._SSTab1_TabPage1.Controls.Add(Me.cbo_CONHIS)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmd_TISS)
        Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Guias)
        Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Procedimentos)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label1)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label2)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label3)
        Me._SSTab1_TabPage1.Controls.Add(Me.cbo_TIPPRO0)
        Me._SSTab1_TabPage1.Controls.Add(Me.cbo_NUMPRO0)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt_VALPRO0)
        Me._SSTab1_TabPage1.Controls.Add(Me.cbo_TIPPRO1)
        Me._SSTab1_TabPage1.Controls.Add(Me.cbo_NUMPRO1)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt_VALPRO1)
        Me._SSTab1_TabPage1.Controls.Add(Me.cbo_TIPPRO2)
        Me._SSTab1_TabPage1.Controls.Add(Me.cbo_NUMPRO2)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt_VALPRO2)
        Me._SSTab1_TabPage1.Controls.Add(Me.lbl_DataRetorno)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt_DATRET)
        Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Recibo)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt_NUMREC)
        Me._SSTab1_TabPage1.Controls.Add(Me.lbl_ValorTotal)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt_VALTOT)
        Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Historico)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmd_Anamneses)
        Me._SSTab1_TabPage1.Controls.Add(Me.txt_TEXHIS)
        Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Diagnosticos)
        Me._SSTab1_TabPage1.Controls.Add(Me.cbo_NUMDIA0)
        Me._SSTab1_TabPage1.Controls.Add(Me.cbo_NUMDIA1)
        Me._SSTab1_TabPage1.Controls.Add(Me.cbo_NUMDIA2)
        Me._SSTab1_TabPage1.Controls.Add(Me.cbo_NUMDIA3)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(724, 374)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Históricos (0)"
        '
        'lbl_DataHistorico
        '
        Me.lbl_DataHistorico.AutoSize = True
        Me.lbl_DataHistorico.Location = New System.Drawing.Point(8, 11)
        Me.lbl_DataHistorico.Name = "lbl_DataHistorico"
        Me.lbl_DataHistorico.TabIndex = 0
        Me.lbl_DataHistorico.Text = "Data:"
        '
        'txt_DATHIS
        '
        Me.txt_DATHIS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DATHIS.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_DATHIS.Location = New System.Drawing.Point(44, 8)
        Me.txt_DATHIS.Name = "txt_DATHIS"
        Me.txt_DATHIS.Size = New System.Drawing.Size(95, 21)
        Me.txt_DATHIS.TabIndex = 1
        '
        'lbl_TipoConsulta
        '
        Me.lbl_TipoConsulta.AutoSize = True
        Me.lbl_TipoConsulta.Location = New System.Drawing.Point(150, 11)
        Me.lbl_TipoConsulta.Name = "lbl_TipoConsulta"
        Me.lbl_TipoConsulta.TabIndex = 2
        Me.lbl_TipoConsulta.Text = "Tipo:"
        '
        'cbo_TIPCON
        '
        Me.cbo_TIPCON.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPCON.Location = New System.Drawing.Point(184, 8)
        Me.cbo_TIPCON.Name = "cbo_TIPCON"
        Me.cbo_TIPCON.Size = New System.Drawing.Size(110, 23)
        Me.cbo_TIPCON.TabIndex = 3
        '
        'lbl_Modo
        '
        Me.lbl_Modo.AutoSize = True
        Me.lbl_Modo.Location = New System.Drawing.Point(304, 11)
        Me.lbl_Modo.Name = "lbl_Modo"
        Me.lbl_Modo.TabIndex = 4
        Me.lbl_Modo.Text = "Modo:"
        '
        'cbo_Modo
        '
        Me.cbo_Modo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Modo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Modo.Location = New System.Drawing.Point(340, 8)
        Me.cbo_Modo.Name = "cbo_Modo"
        Me.cbo_Modo.Size = New System.Drawing.Size(100, 23)
        Me.cbo_Modo.TabIndex = 5
        '
        '_lbl_MedicoHistorico_0
        '
        Me._lbl_MedicoHistorico_0.AutoSize = True
        Me._lbl_MedicoHistorico_0.Location = New System.Drawing.Point(452, 11)
        Me._lbl_MedicoHistorico_0.Name = "_lbl_MedicoHistorico_0"
        Me._lbl_MedicoHistorico_0.TabIndex = 6
        Me._lbl_MedicoHistorico_0.Text = "Médico ou Profissional:"
        '
        'txt_MEDHIS
        '
        Me.txt_MEDHIS.Enabled = False
        Me.txt_MEDHIS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_MEDHIS.Location = New System.Drawing.Point(572, 8)
        Me.txt_MEDHIS.Name = "txt_MEDHIS"
        Me.txt_MEDHIS.ReadOnly = True
        Me.txt_MEDHIS.Size = New System.Drawing.Size(140, 21)
        Me.txt_MEDHIS.TabIndex = 7
        Me.txt_MEDHIS.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Convênio/Plano:"
        '
        'cbo_CONHIS
        '
        Me.cbo_CONHIS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_CONHIS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_CONHIS.Location = New System.Drawing.Point(98, 34)
        Me.cbo_CONHIS.Name = "cbo_CONHIS"
        Me.cbo_CONHIS.Size = New System.Drawing.Size(196, 23)
        Me.cbo_CONHIS.TabIndex = 9
        '
        'cmd_TISS
        '
        Me.cmd_TISS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_TISS.Location = New System.Drawing.Point(304, 33)
        Me.cmd_TISS.Name = "cmd_TISS"
        Me.cmd_TISS.Size = New System.Drawing.Size(70, 23)
        Me.cmd_TISS.TabIndex = 10
        Me.cmd_TISS.Text = "TISS"
        '
        'lbl_Guias
        '
        Me.lbl_Guias.Location = New System.Drawing.Point(380, 37)
        Me.lbl_Guias.Name = "lbl_Guias"
        Me.lbl_Guias.Size = New System.Drawing.Size(332, 17)
        Me.lbl_Guias.TabIndex = 11
        Me.lbl_Guias.Text = ""
        '
        'lbl_Procedimentos
        '
        Me.lbl_Procedimentos.AutoSize = True
        Me.lbl_Procedimentos.Location = New System.Drawing.Point(8, 63)
        Me.lbl_Procedimentos.Name = "lbl_Procedimentos"
        Me.lbl_Procedimentos.TabIndex = 12
        Me.lbl_Procedimentos.Text = "Procedimentos:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(98, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Tipo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(228, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Procedimento"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(612, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Valor"
        '
        'cbo_TIPPRO0
        '
        Me.cbo_TIPPRO0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPRO0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPRO0.Location = New System.Drawing.Point(98, 80)
        Me.cbo_TIPPRO0.Name = "cbo_TIPPRO0"
        Me.cbo_TIPPRO0.Size = New System.Drawing.Size(126, 23)
        Me.cbo_TIPPRO0.TabIndex = 16
        '
        'cbo_NUMPRO0
        '
        Me.cbo_NUMPRO0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMPRO0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMPRO0.Location = New System.Drawing.Point(228, 80)
        Me.cbo_NUMPRO0.Name = "cbo_NUMPRO0"
        Me.cbo_NUMPRO0.Size = New System.Drawing.Size(380, 23)
        Me.cbo_NUMPRO0.TabIndex = 17
        '
        'txt_VALPRO0
        '
        Me.txt_VALPRO0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALPRO0.Location = New System.Drawing.Point(612, 80)
        Me.txt_VALPRO0.MaxLength = 14
        Me.txt_VALPRO0.Name = "txt_VALPRO0"
        Me.txt_VALPRO0.Size = New System.Drawing.Size(100, 21)
        Me.txt_VALPRO0.TabIndex = 18
        Me.txt_VALPRO0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbo_TIPPRO1
        '
        Me.cbo_TIPPRO1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPRO1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPRO1.Location = New System.Drawing.Point(98, 104)
        Me.cbo_TIPPRO1.Name = "cbo_TIPPRO1"
        Me.cbo_TIPPRO1.Size = New System.Drawing.Size(126, 23)
        Me.cbo_TIPPRO1.TabIndex = 19
        '
        'cbo_NUMPRO1
        '
        Me.cbo_NUMPRO1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMPRO1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMPRO1.Location = New System.Drawing.Point(228, 104)
        Me.cbo_NUMPRO1.Name = "cbo_NUMPRO1"
        Me.cbo_NUMPRO1.Size = New System.Drawing.Size(380, 23)
        Me.cbo_NUMPRO1.TabIndex = 20
        '
        'txt_VALPRO1
        '
        Me.txt_VALPRO1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALPRO1.Location = New System.Drawing.Point(612, 104)
        Me.txt_VALPRO1.MaxLength = 14
        Me.txt_VALPRO1.Name = "txt_VALPRO1"
        Me.txt_VALPRO1.Size = New System.Drawing.Size(100, 21)
        Me.txt_VALPRO1.TabIndex = 21
        Me.txt_VALPRO1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbo_TIPPRO2
        '
        Me.cbo_TIPPRO2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TIPPRO2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TIPPRO2.Location = New System.Drawing.Point(98, 128)
        Me.cbo_TIPPRO2.Name = "cbo_TIPPRO2"
        Me.cbo_TIPPRO2.Size = New System.Drawing.Size(126, 23)
        Me.cbo_TIPPRO2.TabIndex = 22
        '
        'cbo_NUMPRO2
        '
        Me.cbo_NUMPRO2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMPRO2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMPRO2.Location = New System.Drawing.Point(228, 128)
        Me.cbo_NUMPRO2.Name = "cbo_NUMPRO2"
        Me.cbo_NUMPRO2.Size = New System.Drawing.Size(380, 23)
        Me.cbo_NUMPRO2.TabIndex = 23
        '
        'txt_VALPRO2
        '
        Me.txt_VALPRO2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALPRO2.Location = New System.Drawing.Point(612, 128)
        Me.txt_VALPRO2.MaxLength = 14
        Me.txt_VALPRO2.Name = "txt_VALPRO2"
        Me.txt_VALPRO2.Size = New System.Drawing.Size(100, 21)
        Me.txt_VALPRO2.TabIndex = 24
        Me.txt_VALPRO2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_DataRetorno
        '
        Me.lbl_DataRetorno.AutoSize = True
        Me.lbl_DataRetorno.Location = New System.Drawing.Point(8, 157)
        Me.lbl_DataRetorno.Name = "lbl_DataRetorno"
        Me.lbl_DataRetorno.TabIndex = 25
        Me.lbl_DataRetorno.Text = "Retorno previsto:"
        '
        'txt_DATRET
        '
        Me.txt_DATRET.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DATRET.Location = New System.Drawing.Point(98, 154)
        Me.txt_DATRET.Mask = "99/99/9999"
        Me.txt_DATRET.Name = "txt_DATRET"
        Me.txt_DATRET.Size = New System.Drawing.Size(75, 21)
        Me.txt_DATRET.TabIndex = 26
        '
        'lbl_Recibo
        '
        Me.lbl_Recibo.AutoSize = True
        Me.lbl_Recibo.Location = New System.Drawing.Point(228, 157)
        Me.lbl_Recibo.Name = "lbl_Recibo"
        Me.lbl_Recibo.TabIndex = 27
        Me.lbl_Recibo.Text = "Recibo nº:"
        '
        'txt_NUMREC
        '
        Me.txt_NUMREC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NUMREC.Location = New System.Drawing.Point(288, 154)
        Me.txt_NUMREC.Name = "txt_NUMREC"
        Me.txt_NUMREC.ReadOnly = True
        Me.txt_NUMREC.Size = New System.Drawing.Size(80, 21)
        Me.txt_NUMREC.TabIndex = 28
        Me.txt_NUMREC.TabStop = False
        Me.txt_NUMREC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_ValorTotal
        '
        Me.lbl_ValorTotal.AutoSize = True
        Me.lbl_ValorTotal.Location = New System.Drawing.Point(545, 157)
        Me.lbl_ValorTotal.Name = "lbl_ValorTotal"
        Me.lbl_ValorTotal.TabIndex = 29
        Me.lbl_ValorTotal.Text = "Valor total:"
        '
        'txt_VALTOT
        '
        Me.txt_VALTOT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VALTOT.Location = New System.Drawing.Point(612, 154)
        Me.txt_VALTOT.Name = "txt_VALTOT"
        Me.txt_VALTOT.ReadOnly = True
        Me.txt_VALTOT.Size = New System.Drawing.Size(100, 21)
        Me.txt_VALTOT.TabIndex = 30
        Me.txt_VALTOT.TabStop = False
        Me.txt_VALTOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Historico
        '
        Me.lbl_Historico.AutoSize = True
        Me.lbl_Historico.Location = New System.Drawing.Point(8, 185)
        Me.lbl_Historico.Name = "lbl_Historico"
        Me.lbl_Historico.TabIndex = 31
        Me.lbl_Historico.Text = "Histórico:"
        '
        'cmd_Anamneses
        '
        Me.cmd_Anamneses.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Anamneses.Location = New System.Drawing.Point(592, 179)
        Me.cmd_Anamneses.Name = "cmd_Anamneses"
        Me.cmd_Anamneses.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Anamneses.TabIndex = 32
        Me.cmd_Anamneses.Text = "A&namneses (F10)"
        '
        'txt_TEXHIS
        '
        Me.txt_TEXHIS.AcceptsReturn = True
        Me.txt_TEXHIS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TEXHIS.Location = New System.Drawing.Point(8, 204)
        Me.txt_TEXHIS.MaxLength = 0
        Me.txt_TEXHIS.Multiline = True
        Me.txt_TEXHIS.Name = "txt_TEXHIS"
        Me.txt_TEXHIS.ReadOnly = True
        Me.txt_TEXHIS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_TEXHIS.Size = New System.Drawing.Size(704, 90)
        Me.txt_TEXHIS.TabIndex = 33
        '
        'lbl_Diagnosticos
        '
        Me.lbl_Diagnosticos.AutoSize = True
        Me.lbl_Diagnosticos.Location = New System.Drawing.Point(8, 300)
        Me.lbl_Diagnosticos.Name = "lbl_Diagnosticos"
        Me.lbl_Diagnosticos.TabIndex = 34
        Me.lbl_Diagnosticos.Text = "Diagnósticos (CID):"
        '
        'cbo_NUMDIA0
        '
        Me.cbo_NUMDIA0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMDIA0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMDIA0.Location = New System.Drawing.Point(8, 316)
        Me.cbo_NUMDIA0.Name = "cbo_NUMDIA0"
        Me.cbo_NUMDIA0.Size = New System.Drawing.Size(350, 23)
        Me.cbo_NUMDIA0.TabIndex = 35
        '
        'cbo_NUMDIA1
        '
        Me.cbo_NUMDIA1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMDIA1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMDIA1.Location = New System.Drawing.Point(362, 316)
        Me.cbo_NUMDIA1.Name = "cbo_NUMDIA1"
        Me.cbo_NUMDIA1.Size = New System.Drawing.Size(350, 23)
        Me.cbo_NUMDIA1.TabIndex = 36
        '
        'cbo_NUMDIA2
        '
        Me.cbo_NUMDIA2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMDIA2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMDIA2.Location = New System.Drawing.Point(8, 342)
        Me.cbo_NUMDIA2.Name = "cbo_NUMDIA2"
        Me.cbo_NUMDIA2.Size = New System.Drawing.Size(350, 23)
        Me.cbo_NUMDIA2.TabIndex = 37
        '
        'cbo_NUMDIA3
        '
        Me.cbo_NUMDIA3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_NUMDIA3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_NUMDIA3.Location = New System.Drawing.Point(362, 342)
        Me.cbo_NUMDIA3.Name = "cbo_NUMDIA3"
        Me.cbo_NUMDIA3.Size = New System.Drawing.Size(350, 23)
        Me.cbo_NUMDIA3.TabIndex = 38
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.Controls.Add(Me.lbl_DataConduta)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt_DATCON)
        Me._SSTab1_TabPage2.Controls.Add(Me.lbl_TipoConduta)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt_TIPCON)
        Me._SSTab1_TabPage2.Controls.Add(Me.lbl_MedicoConduta)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt_MEDCON)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label7)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmd_Replica)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt_TEXCON)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(724, 374)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Condutas (0)"
        '
        'lbl_DataConduta
        '
        Me.lbl_DataConduta.AutoSize = True
        Me.lbl_DataConduta.Location = New System.Drawing.Point(8, 11)
        Me.lbl_DataConduta.Name = "lbl_DataConduta"
        Me.lbl_DataConduta.TabIndex = 0
        Me.lbl_DataConduta.Text = "Data:"
        '
        'txt_DATCON
        '
        Me.txt_DATCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DATCON.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_DATCON.Location = New System.Drawing.Point(44, 8)
        Me.txt_DATCON.Name = "txt_DATCON"
        Me.txt_DATCON.Size = New System.Drawing.Size(95, 21)
        Me.txt_DATCON.TabIndex = 1
        '
        'lbl_TipoConduta
        '
        Me.lbl_TipoConduta.AutoSize = True
        Me.lbl_TipoConduta.Location = New System.Drawing.Point(150, 11)
        Me.lbl_TipoConduta.Name = "lbl_TipoConduta"
        Me.lbl_TipoConduta.TabIndex = 2
        Me.lbl_TipoConduta.Text = "Tipo:"
        '
        'txt_TIPCON
        '
        Me.txt_TIPCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TIPCON.Location = New System.Drawing.Point(184, 8)
        Me.txt_TIPCON.Name = "txt_TIPCON"
        Me.txt_TIPCON.ReadOnly = True
        Me.txt_TIPCON.Size = New System.Drawing.Size(180, 21)
        Me.txt_TIPCON.TabIndex = 3
        '
        'lbl_MedicoConduta
        '
        Me.lbl_MedicoConduta.AutoSize = True
        Me.lbl_MedicoConduta.Location = New System.Drawing.Point(376, 11)
        Me.lbl_MedicoConduta.Name = "lbl_MedicoConduta"
        Me.lbl_MedicoConduta.TabIndex = 4
        Me.lbl_MedicoConduta.Text = "Médico ou Profissional:"
        '
        'txt_MEDCON
        '
        Me.txt_MEDCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_MEDCON.Location = New System.Drawing.Point(496, 8)
        Me.txt_MEDCON.Name = "txt_MEDCON"
        Me.txt_MEDCON.ReadOnly = True
        Me.txt_MEDCON.Size = New System.Drawing.Size(216, 21)
        Me.txt_MEDCON.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Conduta:"
        '
        'cmd_Replica
        '
        Me.cmd_Replica.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Replica.Location = New System.Drawing.Point(612, 34)
        Me.cmd_Replica.Name = "cmd_Replica"
        Me.cmd_Replica.Size = New System.Drawing.Size(100, 23)
        Me.cmd_Replica.TabIndex = 7
        Me.cmd_Replica.Text = "Réplica"
        '
        'txt_TEXCON
        '
        Me.txt_TEXCON.AcceptsReturn = True
        Me.txt_TEXCON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TEXCON.Location = New System.Drawing.Point(8, 60)
        Me.txt_TEXCON.MaxLength = 0
        Me.txt_TEXCON.Multiline = True
        Me.txt_TEXCON.Name = "txt_TEXCON"
        Me.txt_TEXCON.ReadOnly = True
        Me.txt_TEXCON.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_TEXCON.Size = New System.Drawing.Size(704, 304)
        Me.txt_TEXCON.TabIndex = 8
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.Controls.Add(Me.lbl_Imagem1)
        Me._SSTab1_TabPage3.Controls.Add(Me.lbl_Imagem)
        Me._SSTab1_TabPage3.Controls.Add(Me.img_IMAGEM)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmd_Imagem)
        Me._SSTab1_TabPage3.Controls.Add(Me.lbl_Comentarios)
        Me._SSTab1_TabPage3.Controls.Add(Me.txt_TEXIMG)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(724, 374)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "Imagens (0)"
        '
        'lbl_Imagem1
        '
        Me.lbl_Imagem1.AutoSize = True
        Me.lbl_Imagem1.Location = New System.Drawing.Point(8, 9)
        Me.lbl_Imagem1.Name = "lbl_Imagem1"
        Me.lbl_Imagem1.TabIndex = 0
        Me.lbl_Imagem1.Text = "Imagem:"
        '
        'lbl_Imagem
        '
        Me.lbl_Imagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Imagem.Location = New System.Drawing.Point(99, 91)
        Me.lbl_Imagem.Name = "lbl_Imagem"
        Me.lbl_Imagem.Size = New System.Drawing.Size(135, 108)
        Me.lbl_Imagem.TabIndex = 1
        Me.lbl_Imagem.Text = "Para inserir imagem, clique no botão ""Imagem"" abaixo"
        Me.lbl_Imagem.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_Imagem.Visible = False
        '
        'img_IMAGEM
        '
        Me.img_IMAGEM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_IMAGEM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_IMAGEM.Location = New System.Drawing.Point(8, 26)
        Me.img_IMAGEM.Name = "img_IMAGEM"
        Me.img_IMAGEM.Size = New System.Drawing.Size(320, 240)
        Me.img_IMAGEM.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_IMAGEM.TabIndex = 2
        Me.img_IMAGEM.TabStop = False
        '
        'cmd_Imagem
        '
        Me.cmd_Imagem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Imagem.Location = New System.Drawing.Point(8, 274)
        Me.cmd_Imagem.Name = "cmd_Imagem"
        Me.cmd_Imagem.Size = New System.Drawing.Size(81, 23)
        Me.cmd_Imagem.TabIndex = 3
        Me.cmd_Imagem.Text = "&Imagem"
        '
        'lbl_Comentarios
        '
        Me.lbl_Comentarios.AutoSize = True
        Me.lbl_Comentarios.Location = New System.Drawing.Point(340, 9)
        Me.lbl_Comentarios.Name = "lbl_Comentarios"
        Me.lbl_Comentarios.TabIndex = 4
        Me.lbl_Comentarios.Text = "Comentários:"
        '
        'txt_TEXIMG
        '
        Me.txt_TEXIMG.AcceptsReturn = True
        Me.txt_TEXIMG.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TEXIMG.Location = New System.Drawing.Point(340, 26)
        Me.txt_TEXIMG.MaxLength = 0
        Me.txt_TEXIMG.Multiline = True
        Me.txt_TEXIMG.Name = "txt_TEXIMG"
        Me.txt_TEXIMG.ReadOnly = True
        Me.txt_TEXIMG.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_TEXIMG.Size = New System.Drawing.Size(372, 338)
        Me.txt_TEXIMG.TabIndex = 5
        '
        '_SSTab1_TabPage4
        '
        Me._SSTab1_TabPage4.Controls.Add(Me.txt_ListaHistoricos)
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(724, 374)
        Me._SSTab1_TabPage4.TabIndex = 4
        Me._SSTab1_TabPage4.Text = "Lista de Históricos"
        '
        'txt_ListaHistoricos
        '
        Me.txt_ListaHistoricos.AcceptsReturn = True
        Me.txt_ListaHistoricos.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ListaHistoricos.Location = New System.Drawing.Point(6, 6)
        Me.txt_ListaHistoricos.MaxLength = 0
        Me.txt_ListaHistoricos.Multiline = True
        Me.txt_ListaHistoricos.Name = "txt_ListaHistoricos"
        Me.txt_ListaHistoricos.ReadOnly = True
        Me.txt_ListaHistoricos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_ListaHistoricos.Size = New System.Drawing.Size(712, 362)
        Me.txt_ListaHistoricos.TabIndex = 0
        '
        '_SSTab1_TabPage5
        '
        Me._SSTab1_TabPage5.Controls.Add(Me.txt_ListaCondutas)
        Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
        Me._SSTab1_TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage5.Size = New System.Drawing.Size(724, 374)
        Me._SSTab1_TabPage5.TabIndex = 5
        Me._SSTab1_TabPage5.Text = "Lista de Condutas"
        '
        'txt_ListaCondutas
        '
        Me.txt_ListaCondutas.AcceptsReturn = True
        Me.txt_ListaCondutas.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ListaCondutas.Location = New System.Drawing.Point(6, 6)
        Me.txt_ListaCondutas.MaxLength = 0
        Me.txt_ListaCondutas.Multiline = True
        Me.txt_ListaCondutas.Name = "txt_ListaCondutas"
        Me.txt_ListaCondutas.ReadOnly = True
        Me.txt_ListaCondutas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_ListaCondutas.Size = New System.Drawing.Size(712, 362)
        Me.txt_ListaCondutas.TabIndex = 0
        '
        'fra_Movimentacao
        '
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Anterior)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Proximo)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Primeiro)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Ultimo)
        Me.fra_Movimentacao.Location = New System.Drawing.Point(8, 408)
        Me.fra_Movimentacao.Name = "fra_Movimentacao"
        Me.fra_Movimentacao.Size = New System.Drawing.Size(129, 73)
        Me.fra_Movimentacao.TabIndex = 1
        Me.fra_Movimentacao.TabStop = False
        Me.fra_Movimentacao.Text = "Movimentação"
        '
        'cmd_Anterior
        '
        Me.cmd_Anterior.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Anterior.Location = New System.Drawing.Point(8, 21)
        Me.cmd_Anterior.Name = "cmd_Anterior"
        Me.cmd_Anterior.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Anterior.TabIndex = 0
        Me.cmd_Anterior.Text = "&Anterior"
        '
        'cmd_Proximo
        '
        Me.cmd_Proximo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Proximo.Location = New System.Drawing.Point(64, 21)
        Me.cmd_Proximo.Name = "cmd_Proximo"
        Me.cmd_Proximo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Proximo.TabIndex = 1
        Me.cmd_Proximo.Text = "&Próximo"
        '
        'cmd_Primeiro
        '
        Me.cmd_Primeiro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Primeiro.Location = New System.Drawing.Point(8, 42)
        Me.cmd_Primeiro.Name = "cmd_Primeiro"
        Me.cmd_Primeiro.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Primeiro.TabIndex = 2
        Me.cmd_Primeiro.Text = "Primeiro"
        '
        'cmd_Ultimo
        '
        Me.cmd_Ultimo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ultimo.Location = New System.Drawing.Point(64, 42)
        Me.cmd_Ultimo.Name = "cmd_Ultimo"
        Me.cmd_Ultimo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Ultimo.TabIndex = 3
        Me.cmd_Ultimo.Text = "Último"
        '
        'fra_Manutencao
        '
        Me.fra_Manutencao.Controls.Add(Me.cmd_Incluir)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Modificar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Salvar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Excluir)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Localizar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Cancelar)
        Me.fra_Manutencao.Location = New System.Drawing.Point(141, 408)
        Me.fra_Manutencao.Name = "fra_Manutencao"
        Me.fra_Manutencao.Size = New System.Drawing.Size(204, 73)
        Me.fra_Manutencao.TabIndex = 2
        Me.fra_Manutencao.TabStop = False
        Me.fra_Manutencao.Text = "Manutenção"
        '
        'cmd_Incluir
        '
        Me.cmd_Incluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Incluir.Location = New System.Drawing.Point(8, 21)
        Me.cmd_Incluir.Name = "cmd_Incluir"
        Me.cmd_Incluir.Size = New System.Drawing.Size(68, 22)
        Me.cmd_Incluir.TabIndex = 0
        Me.cmd_Incluir.Text = "&Incluir"
        '
        'cmd_Modificar
        '
        Me.cmd_Modificar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Modificar.Location = New System.Drawing.Point(75, 21)
        Me.cmd_Modificar.Name = "cmd_Modificar"
        Me.cmd_Modificar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Modificar.TabIndex = 1
        Me.cmd_Modificar.Text = "&Modificar"
        '
        'cmd_Salvar
        '
        Me.cmd_Salvar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salvar.Location = New System.Drawing.Point(135, 21)
        Me.cmd_Salvar.Name = "cmd_Salvar"
        Me.cmd_Salvar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Salvar.TabIndex = 2
        Me.cmd_Salvar.Text = "&Salvar"
        '
        'cmd_Excluir
        '
        Me.cmd_Excluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Excluir.Location = New System.Drawing.Point(8, 42)
        Me.cmd_Excluir.Name = "cmd_Excluir"
        Me.cmd_Excluir.Size = New System.Drawing.Size(68, 22)
        Me.cmd_Excluir.TabIndex = 3
        Me.cmd_Excluir.Text = "&Excluir"
        '
        'cmd_Localizar
        '
        Me.cmd_Localizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Localizar.Location = New System.Drawing.Point(75, 42)
        Me.cmd_Localizar.Name = "cmd_Localizar"
        Me.cmd_Localizar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Localizar.TabIndex = 4
        Me.cmd_Localizar.Text = "&Localizar"
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.Location = New System.Drawing.Point(135, 42)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Cancelar.TabIndex = 5
        Me.cmd_Cancelar.Text = "&Cancelar"
        '
        'fra_Impressoes
        '
        Me.fra_Impressoes.Controls.Add(Me.cmd_Receita)
        Me.fra_Impressoes.Controls.Add(Me.cmd_SolExames)
        Me.fra_Impressoes.Controls.Add(Me.cmd_Orientacao)
        Me.fra_Impressoes.Controls.Add(Me.cmd_Dieta)
        Me.fra_Impressoes.Controls.Add(Me.cmd_Laudo)
        Me.fra_Impressoes.Controls.Add(Me.cmd_Recibo)
        Me.fra_Impressoes.Location = New System.Drawing.Point(349, 408)
        Me.fra_Impressoes.Name = "fra_Impressoes"
        Me.fra_Impressoes.Size = New System.Drawing.Size(208, 73)
        Me.fra_Impressoes.TabIndex = 3
        Me.fra_Impressoes.TabStop = False
        Me.fra_Impressoes.Text = "Impressões"
        '
        'cmd_Receita
        '
        Me.cmd_Receita.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Receita.Location = New System.Drawing.Point(8, 21)
        Me.cmd_Receita.Name = "cmd_Receita"
        Me.cmd_Receita.Size = New System.Drawing.Size(64, 22)
        Me.cmd_Receita.TabIndex = 0
        Me.cmd_Receita.Text = "&Receita"
        '
        'cmd_SolExames
        '
        Me.cmd_SolExames.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_SolExames.Location = New System.Drawing.Point(71, 21)
        Me.cmd_SolExames.Name = "cmd_SolExames"
        Me.cmd_SolExames.Size = New System.Drawing.Size(64, 22)
        Me.cmd_SolExames.TabIndex = 1
        Me.cmd_SolExames.Text = "Sol. E&xames"
        '
        'cmd_Orientacao
        '
        Me.cmd_Orientacao.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Orientacao.Location = New System.Drawing.Point(134, 21)
        Me.cmd_Orientacao.Name = "cmd_Orientacao"
        Me.cmd_Orientacao.Size = New System.Drawing.Size(66, 22)
        Me.cmd_Orientacao.TabIndex = 2
        Me.cmd_Orientacao.Text = "&Orientação"
        '
        'cmd_Dieta
        '
        Me.cmd_Dieta.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Dieta.Location = New System.Drawing.Point(8, 42)
        Me.cmd_Dieta.Name = "cmd_Dieta"
        Me.cmd_Dieta.Size = New System.Drawing.Size(64, 22)
        Me.cmd_Dieta.TabIndex = 3
        Me.cmd_Dieta.Text = "&Dieta"
        '
        'cmd_Laudo
        '
        Me.cmd_Laudo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Laudo.Location = New System.Drawing.Point(71, 42)
        Me.cmd_Laudo.Name = "cmd_Laudo"
        Me.cmd_Laudo.Size = New System.Drawing.Size(64, 22)
        Me.cmd_Laudo.TabIndex = 4
        Me.cmd_Laudo.Text = "La&udo"
        '
        'cmd_Recibo
        '
        Me.cmd_Recibo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Recibo.Location = New System.Drawing.Point(134, 42)
        Me.cmd_Recibo.Name = "cmd_Recibo"
        Me.cmd_Recibo.Size = New System.Drawing.Size(66, 22)
        Me.cmd_Recibo.TabIndex = 5
        Me.cmd_Recibo.Text = "Reci&bo"
        '
        'cmd_Fechar
        '
        Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Fechar.Location = New System.Drawing.Point(659, 425)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.Size = New System.Drawing.Size(73, 31)
        Me.cmd_Fechar.TabIndex = 4
        Me.cmd_Fechar.Text = "&Fechar"
        '
        'frm_Prontuarios2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(740, 489)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.fra_Movimentacao)
        Me.Controls.Add(Me.fra_Manutencao)
        Me.Controls.Add(Me.fra_Impressoes)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(51, 113)
        Me.MaximizeBox = False
        Me.Name = "frm_Prontuarios2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastro de Prontuário"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage2.PerformLayout()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._SSTab1_TabPage3.PerformLayout()
        Me._SSTab1_TabPage4.ResumeLayout(False)
        Me._SSTab1_TabPage4.PerformLayout()
        Me._SSTab1_TabPage5.ResumeLayout(False)
        Me._SSTab1_TabPage5.PerformLayout()
        Me.fra_Movimentacao.ResumeLayout(False)
        Me.fra_Manutencao.ResumeLayout(False)
        Me.fra_Impressoes.ResumeLayout(False)
        CType(Me.img_FOTPAC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_IMAGEM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents chk_Excluido As System.Windows.Forms.CheckBox
    Public WithEvents Chk_Obito As System.Windows.Forms.CheckBox
    Public WithEvents Chk_Cancela As System.Windows.Forms.CheckBox
    Public WithEvents txt_CPFPAC As System.Windows.Forms.TextBox
    Public WithEvents txt_RGGPAC As System.Windows.Forms.TextBox
    Public WithEvents cbo_TUCPAC As System.Windows.Forms.ComboBox
    Public WithEvents txt_NOMPAC As System.Windows.Forms.TextBox
    Public WithEvents cbo_MEDPAC As System.Windows.Forms.ComboBox
    Public WithEvents cmd_Paciente As System.Windows.Forms.Button
    Public WithEvents txt_EMAPAC As System.Windows.Forms.TextBox
    Public WithEvents txt_FAXPAC As System.Windows.Forms.TextBox
    Public WithEvents txt_TE2PAC As System.Windows.Forms.TextBox
    Public WithEvents txt_TE1PAC As System.Windows.Forms.TextBox
    Public WithEvents txt_CEPPAC As System.Windows.Forms.TextBox
    Public WithEvents txt_ESTPAC As System.Windows.Forms.TextBox
    Public WithEvents txt_CIDPAC As System.Windows.Forms.TextBox
    Public WithEvents txt_ENDPAC As System.Windows.Forms.TextBox
    Public WithEvents txt_BAIPAC As System.Windows.Forms.TextBox
    Public WithEvents txt_OBSPAC As System.Windows.Forms.TextBox
    Public WithEvents txt_DTRPAC As System.Windows.Forms.TextBox
    Public WithEvents txt_DUCPAC As System.Windows.Forms.TextBox
    Public WithEvents txt_NACPAC As System.Windows.Forms.TextBox
    Public WithEvents txt_PROPAC As System.Windows.Forms.TextBox
    Public WithEvents txt_PAIPAC As System.Windows.Forms.TextBox
    Public WithEvents txt_DTNPAC As System.Windows.Forms.TextBox
    Public WithEvents cbo_CORPAC As System.Windows.Forms.ComboBox
    Public WithEvents cbo_SEXPAC As System.Windows.Forms.ComboBox
    Public WithEvents cbo_ECIPAC As System.Windows.Forms.ComboBox
    Public WithEvents txt_NOMIND As System.Windows.Forms.TextBox
    Public WithEvents txt_SIGCON As System.Windows.Forms.TextBox
    Public WithEvents txt_MUCPAC As System.Windows.Forms.TextBox
    Public WithEvents txt_Status As System.Windows.Forms.Label
    Public WithEvents txt_CPF As System.Windows.Forms.Label
    Public WithEvents txt_RG As System.Windows.Forms.Label
    Public WithEvents img_FOTPAC As System.Windows.Forms.PictureBox
    Public WithEvents lbl_Convenio As System.Windows.Forms.Label
    Public WithEvents lbl_Indicacao As System.Windows.Forms.Label
    Public WithEvents lbl_Nome As System.Windows.Forms.Label
    Public WithEvents lbl_Medico1 As System.Windows.Forms.Label
    Public WithEvents _lbl_Fotografia_0 As System.Windows.Forms.Label
    Public WithEvents lbl_email As System.Windows.Forms.Label
    Public WithEvents lbl_Telefone2 As System.Windows.Forms.Label
    Public WithEvents lbl_Tipo As System.Windows.Forms.Label
    Public WithEvents lbl_Medico2 As System.Windows.Forms.Label
    Public WithEvents lbl_RetornoPrevisto As System.Windows.Forms.Label
    Public WithEvents lbl_UltimaConsulta As System.Windows.Forms.Label
    Public WithEvents lbl_Observacao As System.Windows.Forms.Label
    Public WithEvents lbl_Fax As System.Windows.Forms.Label
    Public WithEvents lbl_Telefone1 As System.Windows.Forms.Label
    Public WithEvents lbl_Cep As System.Windows.Forms.Label
    Public WithEvents lbl_Estado As System.Windows.Forms.Label
    Public WithEvents lbl_Cidade As System.Windows.Forms.Label
    Public WithEvents lbl_bairro As System.Windows.Forms.Label
    Public WithEvents lbl_Endereco As System.Windows.Forms.Label
    Public WithEvents lbl_Nacionalidade As System.Windows.Forms.Label
    Public WithEvents lbl_RespConjuge As System.Windows.Forms.Label
    Public WithEvents lbl_Profissao As System.Windows.Forms.Label
    Public WithEvents lbl_DataNascimento As System.Windows.Forms.Label
    Public WithEvents lbl_Cor As System.Windows.Forms.Label
    Public WithEvents lbl_Sexo As System.Windows.Forms.Label
    Public WithEvents lbl_EstadoCivil As System.Windows.Forms.Label
    Public WithEvents lbl_Idade As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents cbo_NUMDIA3 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_NUMDIA1 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_NUMDIA0 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_NUMDIA2 As System.Windows.Forms.ComboBox
    Public WithEvents txt_VALPRO2 As System.Windows.Forms.TextBox
#End Region
End Class
