Partial Class frm_Configuracoes
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    'DirListBoxBD and DirListBoxFI are not made here: the Load event creates them and adds their
    'trees to _SSTab1_TabPage0 and _SSTab1_TabPage1, over the frames fra_BDados and fra_FotosImagens.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.fra_Versao = New System.Windows.Forms.GroupBox()
        Me.opt_VersaoTipoServidor = New System.Windows.Forms.RadioButton()
        Me.opt_VersaoTipoCliente = New System.Windows.Forms.RadioButton()
        Me.fra_PeriodoCopiaBD = New System.Windows.Forms.GroupBox()
        Me.cbo_CopiaIntervalo = New System.Windows.Forms.ComboBox()
        Me.fra_BDados = New System.Windows.Forms.GroupBox()
        Me.lbl_Drive = New System.Windows.Forms.Label()
        Me.ComboDriveBD = New System.Windows.Forms.ComboBox()
        Me.cmd_SobeDiretorioBD = New System.Windows.Forms.Button()
        Me.cmd_DiretorioBD = New System.Windows.Forms.Button()
        Me.lbl_Diretorio = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.fra_MsgHabilitar = New System.Windows.Forms.GroupBox()
        Me.opt_MsgHabilitaSim = New System.Windows.Forms.RadioButton()
        Me.opt_MsgHabilitaNao = New System.Windows.Forms.RadioButton()
        Me.fra_MsgIntervalo = New System.Windows.Forms.GroupBox()
        Me.tba_MsgIntervalo = New System.Windows.Forms.TrackBar()
        Me.lbl_MsgIntervalo_0 = New System.Windows.Forms.Label()
        Me.lbl_MsgIntervalo_15 = New System.Windows.Forms.Label()
        Me.lbl_MsgIntervalo_30 = New System.Windows.Forms.Label()
        Me.lbl_MsgIntervalo_45 = New System.Windows.Forms.Label()
        Me.lbl_MsgIntervalo_60 = New System.Windows.Forms.Label()
        Me.fra_FotosImagens = New System.Windows.Forms.GroupBox()
        Me.lbl_DriveFI = New System.Windows.Forms.Label()
        Me.ComboDriveFI = New System.Windows.Forms.ComboBox()
        Me.cmd_SobeDiretorioFI = New System.Windows.Forms.Button()
        Me.cmd_DiretorioFI = New System.Windows.Forms.Button()
        Me.lbl_DiretorioFI = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.fra_Orientacao = New System.Windows.Forms.GroupBox()
        Me.Picture2 = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Line2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Line3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.opt_Retrato = New System.Windows.Forms.RadioButton()
        Me.Picture3 = New System.Windows.Forms.Panel()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Line4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Line5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Line6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.opt_Paisagem = New System.Windows.Forms.RadioButton()
        Me.fra_Tipo = New System.Windows.Forms.GroupBox()
        Me.cbo_TipoPapel = New System.Windows.Forms.ComboBox()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.txt_TamanhoAltura = New System.Windows.Forms.TextBox()
        Me.txt_TamanhoLargura = New System.Windows.Forms.TextBox()
        Me.fra_Margens = New System.Windows.Forms.GroupBox()
        Me.nud_MargemSuperior0 = New System.Windows.Forms.NumericUpDown()
        Me.nud_MargemEsquerda2 = New System.Windows.Forms.NumericUpDown()
        Me.Picture4 = New System.Windows.Forms.PictureBox()
        Me.nud_MargemDireita3 = New System.Windows.Forms.NumericUpDown()
        Me.nud_MargemInferior1 = New System.Windows.Forms.NumericUpDown()
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me.fra_CabHabilita = New System.Windows.Forms.GroupBox()
        Me.opt_CabHabilitaSim = New System.Windows.Forms.RadioButton()
        Me.opt_CabHabilitaNao = New System.Windows.Forms.RadioButton()
        Me.fra_CabAlinhamento = New System.Windows.Forms.GroupBox()
        Me.opt_CabAlinhamentoEsquerdo = New System.Windows.Forms.RadioButton()
        Me.opt_CabAlinhamentoCentro = New System.Windows.Forms.RadioButton()
        Me.opt_CabAlinhamentoDireita = New System.Windows.Forms.RadioButton()
        Me.fra_CabLinhas = New System.Windows.Forms.GroupBox()
        Me.lbl_LinhaCabecalho_0 = New System.Windows.Forms.Label()
        Me.cbo_Cabecalho_0 = New System.Windows.Forms.ComboBox()
        Me.txt_Cabecalho_0 = New System.Windows.Forms.TextBox()
        Me.lbl_LinhaCabecalho_1 = New System.Windows.Forms.Label()
        Me.cbo_Cabecalho_1 = New System.Windows.Forms.ComboBox()
        Me.txt_Cabecalho_1 = New System.Windows.Forms.TextBox()
        Me.lbl_LinhaCabecalho_2 = New System.Windows.Forms.Label()
        Me.cbo_Cabecalho_2 = New System.Windows.Forms.ComboBox()
        Me.txt_Cabecalho_2 = New System.Windows.Forms.TextBox()
        Me.fra_CabBarra = New System.Windows.Forms.GroupBox()
        Me.lbl_CabBarraTipo = New System.Windows.Forms.Label()
        Me.cbo_CabBarra = New System.Windows.Forms.ComboBox()
        Me.lbl_CabBarraEspessura = New System.Windows.Forms.Label()
        Me.nud_CabBarraEspessura = New System.Windows.Forms.NumericUpDown()
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me.fra_RodHabilita = New System.Windows.Forms.GroupBox()
        Me.opt_RodHabilitaSim = New System.Windows.Forms.RadioButton()
        Me.opt_RodHabilitaNao = New System.Windows.Forms.RadioButton()
        Me.fra_RodAlinhamento = New System.Windows.Forms.GroupBox()
        Me.opt_RodAlinhamentoEsquerdo = New System.Windows.Forms.RadioButton()
        Me.opt_RodAlinhamentoCentro = New System.Windows.Forms.RadioButton()
        Me.opt_RodAlinhamentoDireita = New System.Windows.Forms.RadioButton()
        Me.fra_RodLinhas = New System.Windows.Forms.GroupBox()
        Me.lbl_LinhaRodape_0 = New System.Windows.Forms.Label()
        Me.cbo_Rodape_0 = New System.Windows.Forms.ComboBox()
        Me.txt_Rodape_0 = New System.Windows.Forms.TextBox()
        Me.lbl_LinhaRodape_1 = New System.Windows.Forms.Label()
        Me.cbo_Rodape_1 = New System.Windows.Forms.ComboBox()
        Me.txt_Rodape_1 = New System.Windows.Forms.TextBox()
        Me.lbl_LinhaRodape_2 = New System.Windows.Forms.Label()
        Me.cbo_Rodape_2 = New System.Windows.Forms.ComboBox()
        Me.txt_Rodape_2 = New System.Windows.Forms.TextBox()
        Me.fra_RodBarra = New System.Windows.Forms.GroupBox()
        Me.lbl_RodBarraTipo = New System.Windows.Forms.Label()
        Me.cbo_RodBarra = New System.Windows.Forms.ComboBox()
        Me.lbl_RodBarraEspessura = New System.Windows.Forms.Label()
        Me.nud_RodBarraEspessura = New System.Windows.Forms.NumericUpDown()
        Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage()
        Me.fra_FonteC1 = New System.Windows.Forms.GroupBox()
        Me.Fonte1 = New System.Windows.Forms.Label()
        Me.Tamanho1 = New System.Windows.Forms.Label()
        Me.Estilo1 = New System.Windows.Forms.Label()
        Me.Efeito1 = New System.Windows.Forms.Label()
        Me.Cor1 = New System.Windows.Forms.Label()
        Me.txt_FNomC1 = New System.Windows.Forms.Label()
        Me.txt_FTamC1 = New System.Windows.Forms.Label()
        Me.chk_FBolC1 = New System.Windows.Forms.CheckBox()
        Me.chk_FItaC1 = New System.Windows.Forms.CheckBox()
        Me.chk_FUndC1 = New System.Windows.Forms.CheckBox()
        Me.chk_FStrC1 = New System.Windows.Forms.CheckBox()
        Me.txt_FColC1 = New System.Windows.Forms.Label()
        Me.txt_ExemploC1 = New System.Windows.Forms.TextBox()
        Me.cmd_AlteraFonteC1 = New System.Windows.Forms.Button()
        Me.fra_FonteC2 = New System.Windows.Forms.GroupBox()
        Me.FonteX = New System.Windows.Forms.Label()
        Me.TamanhoX = New System.Windows.Forms.Label()
        Me.EstiloX = New System.Windows.Forms.Label()
        Me.EfeitoX = New System.Windows.Forms.Label()
        Me.CorX = New System.Windows.Forms.Label()
        Me.txt_FNomC2 = New System.Windows.Forms.Label()
        Me.txt_FTamC2 = New System.Windows.Forms.Label()
        Me.chk_FBolC2 = New System.Windows.Forms.CheckBox()
        Me.chk_FItaC2 = New System.Windows.Forms.CheckBox()
        Me.chk_FUndC2 = New System.Windows.Forms.CheckBox()
        Me.chk_FStrC2 = New System.Windows.Forms.CheckBox()
        Me.txt_FColC2 = New System.Windows.Forms.Label()
        Me.txt_ExemploC2 = New System.Windows.Forms.TextBox()
        Me.cmd_AlteraFonteC2 = New System.Windows.Forms.Button()
        Me._SSTab1_TabPage6 = New System.Windows.Forms.TabPage()
        Me.fra_LogHabilita = New System.Windows.Forms.GroupBox()
        Me.opt_LogHabilitaSim = New System.Windows.Forms.RadioButton()
        Me.opt_LogHabilitaNao = New System.Windows.Forms.RadioButton()
        Me.fra_LogAlinhamento = New System.Windows.Forms.GroupBox()
        Me.opt_LogPosicaoEsquerdo = New System.Windows.Forms.RadioButton()
        Me.opt_LogPosicaoCentro = New System.Windows.Forms.RadioButton()
        Me.opt_LogPosicaoDireita = New System.Windows.Forms.RadioButton()
        Me.fra_LogVisualizaAltera = New System.Windows.Forms.GroupBox()
        Me.img_Logoti = New System.Windows.Forms.PictureBox()
        Me.cmd_AlterarLogo = New System.Windows.Forms.Button()
        Me._SSTab1_TabPage7 = New System.Windows.Forms.TabPage()
        Me.fra_FonteTi = New System.Windows.Forms.GroupBox()
        Me._lbl_Fonte_2 = New System.Windows.Forms.Label()
        Me._lbl_Tamanho_2 = New System.Windows.Forms.Label()
        Me._lbl_Estilo_2 = New System.Windows.Forms.Label()
        Me._lbl_Efeitos_2 = New System.Windows.Forms.Label()
        Me._lbl_Cor_2 = New System.Windows.Forms.Label()
        Me.txt_FNomTi = New System.Windows.Forms.Label()
        Me.txt_FTamTi = New System.Windows.Forms.Label()
        Me.chk_FBolTi = New System.Windows.Forms.CheckBox()
        Me.chk_FItaTi = New System.Windows.Forms.CheckBox()
        Me.chk_FUndTi = New System.Windows.Forms.CheckBox()
        Me.chk_FStrTi = New System.Windows.Forms.CheckBox()
        Me.txt_FColTi = New System.Windows.Forms.Label()
        Me.txt_ExemploTi = New System.Windows.Forms.TextBox()
        Me.cmd_AlteraFonteTitulo = New System.Windows.Forms.Button()
        Me.fra_FonteGe = New System.Windows.Forms.GroupBox()
        Me._lbl_Fonte_3 = New System.Windows.Forms.Label()
        Me._lbl_Tamanho_3 = New System.Windows.Forms.Label()
        Me._lbl_Estilo_3 = New System.Windows.Forms.Label()
        Me._lbl_Efeitos_3 = New System.Windows.Forms.Label()
        Me._lbl_Cor_3 = New System.Windows.Forms.Label()
        Me.txt_FNomGe = New System.Windows.Forms.Label()
        Me.txt_FTamGe = New System.Windows.Forms.Label()
        Me.chk_FBolGe = New System.Windows.Forms.CheckBox()
        Me.chk_FItaGe = New System.Windows.Forms.CheckBox()
        Me.chk_FUndGe = New System.Windows.Forms.CheckBox()
        Me.chk_FStrGe = New System.Windows.Forms.CheckBox()
        Me.txt_FColGe = New System.Windows.Forms.Label()
        Me.txt_ExemploGe = New System.Windows.Forms.TextBox()
        Me.cmd_AlteraFonteGeral = New System.Windows.Forms.Button()
        Me.fra_AlinhamentoVerticalTxt = New System.Windows.Forms.GroupBox()
        Me.opt_AlinhamentoVerticalSuperior = New System.Windows.Forms.RadioButton()
        Me.opt_AlinhamentoVerticalCentral = New System.Windows.Forms.RadioButton()
        Me.fra_EspaçamentoLinha = New System.Windows.Forms.GroupBox()
        Me.opt_EspacamentoLinhaSimples1 = New System.Windows.Forms.RadioButton()
        Me.opt_EspacamentoLinha15 = New System.Windows.Forms.RadioButton()
        Me.opt_EspacamentoLinhaDuplo2 = New System.Windows.Forms.RadioButton()
        Me._SSTab1_TabPage8 = New System.Windows.Forms.TabPage()
        Me.fra_Iniciar = New System.Windows.Forms.GroupBox()
        Me.txt_Programa_1 = New System.Windows.Forms.TextBox()
        Me.cmd_LocalizarPRG_1 = New System.Windows.Forms.Button()
        Me._SSTab1_TabPage9 = New System.Windows.Forms.TabPage()
        Me.fra_DDI_DDD_Phone = New System.Windows.Forms.GroupBox()
        Me.lbl_SeuTefone = New System.Windows.Forms.Label()
        Me.txt_YourPhoneDDI = New System.Windows.Forms.TextBox()
        Me.lbl_DDDTelefone = New System.Windows.Forms.Label()
        Me.txt_YourPhone = New System.Windows.Forms.TextBox()
        Me.lbl_Tipo = New System.Windows.Forms.Label()
        Me.cbo_TipoWhatsAppSMS = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.fra_WhatsAPP_Nice = New System.Windows.Forms.GroupBox()
        Me.lbl_IDNice = New System.Windows.Forms.Label()
        Me.txt_YourIDNice = New System.Windows.Forms.TextBox()
        Me.lnk_niceapi = New System.Windows.Forms.LinkLabel()
        Me.fra_WhatsAPP_ChatAPI = New System.Windows.Forms.GroupBox()
        Me.lbl_UrlChatAPI = New System.Windows.Forms.Label()
        Me.txt_YourUrlChatAPI = New System.Windows.Forms.TextBox()
        Me.lbl_TokenChatAPI = New System.Windows.Forms.Label()
        Me.txt_YourTokenChatAPI = New System.Windows.Forms.TextBox()
        Me.lnk_whatschatapi = New System.Windows.Forms.LinkLabel()
        Me.fra_WhatsAPP_Mate = New System.Windows.Forms.GroupBox()
        Me.lbl_InstanceMate = New System.Windows.Forms.Label()
        Me.txt_YourInstanceMate = New System.Windows.Forms.TextBox()
        Me.lbl_IDMate = New System.Windows.Forms.Label()
        Me.txt_YourIDMate = New System.Windows.Forms.TextBox()
        Me.lbl_SecretMate = New System.Windows.Forms.Label()
        Me.txt_YourSecretMate = New System.Windows.Forms.TextBox()
        Me.lnk_whatsmate = New System.Windows.Forms.LinkLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmd_Salvar = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.fra_Versao.SuspendLayout()
        Me.fra_PeriodoCopiaBD.SuspendLayout()
        Me.fra_BDados.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me.fra_MsgHabilitar.SuspendLayout()
        Me.fra_MsgIntervalo.SuspendLayout()
        Me.fra_FotosImagens.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me.fra_Orientacao.SuspendLayout()
        Me.Picture2.SuspendLayout()
        Me.Picture3.SuspendLayout()
        Me.fra_Tipo.SuspendLayout()
        Me.fra_Margens.SuspendLayout()
        Me._SSTab1_TabPage3.SuspendLayout()
        Me.fra_CabHabilita.SuspendLayout()
        Me.fra_CabAlinhamento.SuspendLayout()
        Me.fra_CabLinhas.SuspendLayout()
        Me.fra_CabBarra.SuspendLayout()
        Me._SSTab1_TabPage4.SuspendLayout()
        Me.fra_RodHabilita.SuspendLayout()
        Me.fra_RodAlinhamento.SuspendLayout()
        Me.fra_RodLinhas.SuspendLayout()
        Me.fra_RodBarra.SuspendLayout()
        Me._SSTab1_TabPage5.SuspendLayout()
        Me.fra_FonteC1.SuspendLayout()
        Me.fra_FonteC2.SuspendLayout()
        Me._SSTab1_TabPage6.SuspendLayout()
        Me.fra_LogHabilita.SuspendLayout()
        Me.fra_LogAlinhamento.SuspendLayout()
        Me.fra_LogVisualizaAltera.SuspendLayout()
        Me._SSTab1_TabPage7.SuspendLayout()
        Me.fra_FonteTi.SuspendLayout()
        Me.fra_FonteGe.SuspendLayout()
        Me.fra_AlinhamentoVerticalTxt.SuspendLayout()
        Me.fra_EspaçamentoLinha.SuspendLayout()
        Me._SSTab1_TabPage8.SuspendLayout()
        Me.fra_Iniciar.SuspendLayout()
        Me._SSTab1_TabPage9.SuspendLayout()
        Me.fra_DDI_DDD_Phone.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.fra_WhatsAPP_Nice.SuspendLayout()
        Me.fra_WhatsAPP_ChatAPI.SuspendLayout()
        Me.fra_WhatsAPP_Mate.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.tba_MsgIntervalo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_MargemSuperior0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_MargemEsquerda2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_MargemDireita3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_MargemInferior1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_CabBarraEspessura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_RodBarraEspessura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_Logoti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'SSTab1
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage5)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage6)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage7)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage8)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage9)
        Me.SSTab1.Location = New System.Drawing.Point(8, 8)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(620, 330)
        Me.SSTab1.TabIndex = 0
        '_SSTab1_TabPage0
        Me._SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage0.Controls.Add(Me.fra_Versao)
        Me._SSTab1_TabPage0.Controls.Add(Me.fra_PeriodoCopiaBD)
        Me._SSTab1_TabPage0.Controls.Add(Me.fra_BDados)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 40)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(612, 286)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Banco de Dados"
        'fra_Versao
        Me.fra_Versao.Controls.Add(Me.opt_VersaoTipoServidor)
        Me.fra_Versao.Controls.Add(Me.opt_VersaoTipoCliente)
        Me.fra_Versao.Location = New System.Drawing.Point(8, 8)
        Me.fra_Versao.Name = "fra_Versao"
        Me.fra_Versao.Size = New System.Drawing.Size(236, 56)
        Me.fra_Versao.TabIndex = 0
        Me.fra_Versao.TabStop = False
        Me.fra_Versao.Text = " Tipo da Versão "
        Me.opt_VersaoTipoServidor.AutoSize = True
        Me.opt_VersaoTipoServidor.Location = New System.Drawing.Point(16, 24)
        Me.opt_VersaoTipoServidor.Name = "opt_VersaoTipoServidor"
        Me.opt_VersaoTipoServidor.Size = New System.Drawing.Size(70, 17)
        Me.opt_VersaoTipoServidor.TabIndex = 0
        Me.opt_VersaoTipoServidor.Text = "Servidor"
        Me.opt_VersaoTipoCliente.AutoSize = True
        Me.opt_VersaoTipoCliente.Location = New System.Drawing.Point(120, 24)
        Me.opt_VersaoTipoCliente.Name = "opt_VersaoTipoCliente"
        Me.opt_VersaoTipoCliente.Size = New System.Drawing.Size(57, 17)
        Me.opt_VersaoTipoCliente.TabIndex = 1
        Me.opt_VersaoTipoCliente.Text = "Cliente"
        'fra_PeriodoCopiaBD
        Me.fra_PeriodoCopiaBD.Controls.Add(Me.cbo_CopiaIntervalo)
        Me.fra_PeriodoCopiaBD.Location = New System.Drawing.Point(8, 72)
        Me.fra_PeriodoCopiaBD.Name = "fra_PeriodoCopiaBD"
        Me.fra_PeriodoCopiaBD.Size = New System.Drawing.Size(236, 56)
        Me.fra_PeriodoCopiaBD.TabIndex = 1
        Me.fra_PeriodoCopiaBD.TabStop = False
        Me.fra_PeriodoCopiaBD.Text = " Intervalo de Cópia do Banco de Dados "
        Me.cbo_CopiaIntervalo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_CopiaIntervalo.FormattingEnabled = True
        Me.cbo_CopiaIntervalo.Location = New System.Drawing.Point(12, 22)
        Me.cbo_CopiaIntervalo.Name = "cbo_CopiaIntervalo"
        Me.cbo_CopiaIntervalo.Size = New System.Drawing.Size(210, 21)
        Me.cbo_CopiaIntervalo.TabIndex = 0
        'fra_BDados
        Me.fra_BDados.Controls.Add(Me.lbl_Drive)
        Me.fra_BDados.Controls.Add(Me.ComboDriveBD)
        Me.fra_BDados.Controls.Add(Me.cmd_SobeDiretorioBD)
        Me.fra_BDados.Controls.Add(Me.cmd_DiretorioBD)
        Me.fra_BDados.Controls.Add(Me.lbl_Diretorio)
        Me.fra_BDados.Location = New System.Drawing.Point(250, 8)
        Me.fra_BDados.Name = "fra_BDados"
        Me.fra_BDados.Size = New System.Drawing.Size(268, 238)
        Me.fra_BDados.TabIndex = 2
        Me.fra_BDados.TabStop = False
        Me.fra_BDados.Text = " Localização do Banco de Dados "
        Me.lbl_Drive.AutoSize = True
        Me.lbl_Drive.Location = New System.Drawing.Point(9, 20)
        Me.lbl_Drive.Name = "lbl_Drive"
        Me.lbl_Drive.Size = New System.Drawing.Size(40, 13)
        Me.lbl_Drive.TabIndex = 0
        Me.lbl_Drive.Text = "Drive:"
        Me.ComboDriveBD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDriveBD.FormattingEnabled = True
        Me.ComboDriveBD.Location = New System.Drawing.Point(9, 36)
        Me.ComboDriveBD.Name = "ComboDriveBD"
        Me.ComboDriveBD.Size = New System.Drawing.Size(180, 21)
        Me.ComboDriveBD.TabIndex = 1
        Me.cmd_SobeDiretorioBD.Location = New System.Drawing.Point(195, 35)
        Me.cmd_SobeDiretorioBD.Name = "cmd_SobeDiretorioBD"
        Me.cmd_SobeDiretorioBD.Size = New System.Drawing.Size(30, 23)
        Me.cmd_SobeDiretorioBD.TabIndex = 2
        Me.cmd_SobeDiretorioBD.Text = ".."
        Me.cmd_DiretorioBD.Location = New System.Drawing.Point(229, 35)
        Me.cmd_DiretorioBD.Name = "cmd_DiretorioBD"
        Me.cmd_DiretorioBD.Size = New System.Drawing.Size(30, 23)
        Me.cmd_DiretorioBD.TabIndex = 3
        Me.cmd_DiretorioBD.Text = "..."
        Me.lbl_Diretorio.AutoSize = True
        Me.lbl_Diretorio.Location = New System.Drawing.Point(9, 60)
        Me.lbl_Diretorio.Name = "lbl_Diretorio"
        Me.lbl_Diretorio.Size = New System.Drawing.Size(112, 13)
        Me.lbl_Diretorio.TabIndex = 4
        Me.lbl_Diretorio.Text = "Diretório (pasta):"
        '_SSTab1_TabPage1
        Me._SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage1.Controls.Add(Me.fra_MsgHabilitar)
        Me._SSTab1_TabPage1.Controls.Add(Me.fra_MsgIntervalo)
        Me._SSTab1_TabPage1.Controls.Add(Me.fra_FotosImagens)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 40)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(612, 286)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Fotos/Mensagens"
        'fra_MsgHabilitar
        Me.fra_MsgHabilitar.Controls.Add(Me.opt_MsgHabilitaSim)
        Me.fra_MsgHabilitar.Controls.Add(Me.opt_MsgHabilitaNao)
        Me.fra_MsgHabilitar.Location = New System.Drawing.Point(8, 8)
        Me.fra_MsgHabilitar.Name = "fra_MsgHabilitar"
        Me.fra_MsgHabilitar.Size = New System.Drawing.Size(286, 56)
        Me.fra_MsgHabilitar.TabIndex = 0
        Me.fra_MsgHabilitar.TabStop = False
        Me.fra_MsgHabilitar.Text = " Recebimento de Mensagens "
        Me.opt_MsgHabilitaSim.AutoSize = True
        Me.opt_MsgHabilitaSim.Location = New System.Drawing.Point(16, 24)
        Me.opt_MsgHabilitaSim.Name = "opt_MsgHabilitaSim"
        Me.opt_MsgHabilitaSim.Size = New System.Drawing.Size(70, 17)
        Me.opt_MsgHabilitaSim.TabIndex = 0
        Me.opt_MsgHabilitaSim.Text = "Habilitar"
        Me.opt_MsgHabilitaNao.AutoSize = True
        Me.opt_MsgHabilitaNao.Location = New System.Drawing.Point(120, 24)
        Me.opt_MsgHabilitaNao.Name = "opt_MsgHabilitaNao"
        Me.opt_MsgHabilitaNao.Size = New System.Drawing.Size(84, 17)
        Me.opt_MsgHabilitaNao.TabIndex = 1
        Me.opt_MsgHabilitaNao.Text = "Desabilitar"
        'fra_MsgIntervalo
        Me.fra_MsgIntervalo.Controls.Add(Me.tba_MsgIntervalo)
        Me.fra_MsgIntervalo.Controls.Add(Me.lbl_MsgIntervalo_0)
        Me.fra_MsgIntervalo.Controls.Add(Me.lbl_MsgIntervalo_15)
        Me.fra_MsgIntervalo.Controls.Add(Me.lbl_MsgIntervalo_30)
        Me.fra_MsgIntervalo.Controls.Add(Me.lbl_MsgIntervalo_45)
        Me.fra_MsgIntervalo.Controls.Add(Me.lbl_MsgIntervalo_60)
        Me.fra_MsgIntervalo.Location = New System.Drawing.Point(8, 72)
        Me.fra_MsgIntervalo.Name = "fra_MsgIntervalo"
        Me.fra_MsgIntervalo.Size = New System.Drawing.Size(286, 96)
        Me.fra_MsgIntervalo.TabIndex = 1
        Me.fra_MsgIntervalo.TabStop = False
        Me.fra_MsgIntervalo.Text = " Intervalo de Verificação (segundos) "
        Me.tba_MsgIntervalo.LargeChange = 1
        Me.tba_MsgIntervalo.Location = New System.Drawing.Point(10, 20)
        Me.tba_MsgIntervalo.Maximum = 6
        Me.tba_MsgIntervalo.Name = "tba_MsgIntervalo"
        Me.tba_MsgIntervalo.Size = New System.Drawing.Size(266, 45)
        Me.tba_MsgIntervalo.TabIndex = 0
        Me.tba_MsgIntervalo.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.tba_MsgIntervalo.Value = 3
        Me.lbl_MsgIntervalo_0.Location = New System.Drawing.Point(12, 66)
        Me.lbl_MsgIntervalo_0.Name = "lbl_MsgIntervalo_0"
        Me.lbl_MsgIntervalo_0.Size = New System.Drawing.Size(28, 16)
        Me.lbl_MsgIntervalo_0.TabIndex = 1
        Me.lbl_MsgIntervalo_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_MsgIntervalo_0.Text = "0"
        Me.lbl_MsgIntervalo_15.Location = New System.Drawing.Point(73, 66)
        Me.lbl_MsgIntervalo_15.Name = "lbl_MsgIntervalo_15"
        Me.lbl_MsgIntervalo_15.Size = New System.Drawing.Size(28, 16)
        Me.lbl_MsgIntervalo_15.TabIndex = 2
        Me.lbl_MsgIntervalo_15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_MsgIntervalo_15.Text = "15"
        Me.lbl_MsgIntervalo_30.Location = New System.Drawing.Point(134, 66)
        Me.lbl_MsgIntervalo_30.Name = "lbl_MsgIntervalo_30"
        Me.lbl_MsgIntervalo_30.Size = New System.Drawing.Size(28, 16)
        Me.lbl_MsgIntervalo_30.TabIndex = 3
        Me.lbl_MsgIntervalo_30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_MsgIntervalo_30.Text = "30"
        Me.lbl_MsgIntervalo_45.Location = New System.Drawing.Point(195, 66)
        Me.lbl_MsgIntervalo_45.Name = "lbl_MsgIntervalo_45"
        Me.lbl_MsgIntervalo_45.Size = New System.Drawing.Size(28, 16)
        Me.lbl_MsgIntervalo_45.TabIndex = 4
        Me.lbl_MsgIntervalo_45.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_MsgIntervalo_45.Text = "45"
        Me.lbl_MsgIntervalo_60.Location = New System.Drawing.Point(256, 66)
        Me.lbl_MsgIntervalo_60.Name = "lbl_MsgIntervalo_60"
        Me.lbl_MsgIntervalo_60.Size = New System.Drawing.Size(28, 16)
        Me.lbl_MsgIntervalo_60.TabIndex = 5
        Me.lbl_MsgIntervalo_60.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_MsgIntervalo_60.Text = "60"
        'fra_FotosImagens
        Me.fra_FotosImagens.Controls.Add(Me.lbl_DriveFI)
        Me.fra_FotosImagens.Controls.Add(Me.ComboDriveFI)
        Me.fra_FotosImagens.Controls.Add(Me.cmd_SobeDiretorioFI)
        Me.fra_FotosImagens.Controls.Add(Me.cmd_DiretorioFI)
        Me.fra_FotosImagens.Controls.Add(Me.lbl_DiretorioFI)
        Me.fra_FotosImagens.Location = New System.Drawing.Point(302, 8)
        Me.fra_FotosImagens.Name = "fra_FotosImagens"
        Me.fra_FotosImagens.Size = New System.Drawing.Size(268, 238)
        Me.fra_FotosImagens.TabIndex = 2
        Me.fra_FotosImagens.TabStop = False
        Me.fra_FotosImagens.Text = " Localização das Fotos e Imagens "
        Me.lbl_DriveFI.AutoSize = True
        Me.lbl_DriveFI.Location = New System.Drawing.Point(9, 20)
        Me.lbl_DriveFI.Name = "lbl_DriveFI"
        Me.lbl_DriveFI.Size = New System.Drawing.Size(40, 13)
        Me.lbl_DriveFI.TabIndex = 0
        Me.lbl_DriveFI.Text = "Drive:"
        Me.ComboDriveFI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDriveFI.FormattingEnabled = True
        Me.ComboDriveFI.Location = New System.Drawing.Point(9, 36)
        Me.ComboDriveFI.Name = "ComboDriveFI"
        Me.ComboDriveFI.Size = New System.Drawing.Size(180, 21)
        Me.ComboDriveFI.TabIndex = 1
        Me.cmd_SobeDiretorioFI.Location = New System.Drawing.Point(195, 35)
        Me.cmd_SobeDiretorioFI.Name = "cmd_SobeDiretorioFI"
        Me.cmd_SobeDiretorioFI.Size = New System.Drawing.Size(30, 23)
        Me.cmd_SobeDiretorioFI.TabIndex = 2
        Me.cmd_SobeDiretorioFI.Text = ".."
        Me.cmd_DiretorioFI.Location = New System.Drawing.Point(229, 35)
        Me.cmd_DiretorioFI.Name = "cmd_DiretorioFI"
        Me.cmd_DiretorioFI.Size = New System.Drawing.Size(30, 23)
        Me.cmd_DiretorioFI.TabIndex = 3
        Me.cmd_DiretorioFI.Text = "..."
        Me.lbl_DiretorioFI.AutoSize = True
        Me.lbl_DiretorioFI.Location = New System.Drawing.Point(9, 60)
        Me.lbl_DiretorioFI.Name = "lbl_DiretorioFI"
        Me.lbl_DiretorioFI.Size = New System.Drawing.Size(112, 13)
        Me.lbl_DiretorioFI.TabIndex = 4
        Me.lbl_DiretorioFI.Text = "Diretório (pasta):"
        '_SSTab1_TabPage2
        Me._SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage2.Controls.Add(Me.fra_Orientacao)
        Me._SSTab1_TabPage2.Controls.Add(Me.fra_Tipo)
        Me._SSTab1_TabPage2.Controls.Add(Me.fra_Margens)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 40)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(612, 286)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Página"
        'fra_Orientacao
        Me.fra_Orientacao.Controls.Add(Me.Picture2)
        Me.fra_Orientacao.Controls.Add(Me.opt_Retrato)
        Me.fra_Orientacao.Controls.Add(Me.Picture3)
        Me.fra_Orientacao.Controls.Add(Me.opt_Paisagem)
        Me.fra_Orientacao.Location = New System.Drawing.Point(8, 8)
        Me.fra_Orientacao.Name = "fra_Orientacao"
        Me.fra_Orientacao.Size = New System.Drawing.Size(270, 90)
        Me.fra_Orientacao.TabIndex = 0
        Me.fra_Orientacao.TabStop = False
        Me.fra_Orientacao.Text = " Orientação "
        'Picture2
        Me.Picture2.BackColor = System.Drawing.SystemColors.Window
        Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture2.Controls.Add(Me.ShapeContainer1)
        Me.Picture2.Location = New System.Drawing.Point(16, 24)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(40, 52)
        Me.Picture2.TabIndex = 0
        Me.Picture2.TabStop = False
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.LineShape() {Me.Line1, Me.Line2, Me.Line3})
        Me.ShapeContainer1.Size = New System.Drawing.Size(38, 50)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        Me.Line1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line1.BorderWidth = 1
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 6
        Me.Line1.X2 = 31
        Me.Line1.Y1 = 12
        Me.Line1.Y2 = 12
        Me.Line2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line2.BorderWidth = 1
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 6
        Me.Line2.X2 = 31
        Me.Line2.Y1 = 22
        Me.Line2.Y2 = 22
        Me.Line3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line3.BorderWidth = 1
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 6
        Me.Line3.X2 = 24
        Me.Line3.Y1 = 32
        Me.Line3.Y2 = 32
        Me.opt_Retrato.AutoSize = True
        Me.opt_Retrato.Location = New System.Drawing.Point(64, 42)
        Me.opt_Retrato.Name = "opt_Retrato"
        Me.opt_Retrato.Size = New System.Drawing.Size(62, 17)
        Me.opt_Retrato.TabIndex = 1
        Me.opt_Retrato.Text = "Retrato"
        'Picture3
        Me.Picture3.BackColor = System.Drawing.SystemColors.Window
        Me.Picture3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture3.Controls.Add(Me.ShapeContainer2)
        Me.Picture3.Location = New System.Drawing.Point(134, 30)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.Size = New System.Drawing.Size(52, 40)
        Me.Picture3.TabIndex = 2
        Me.Picture3.TabStop = False
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.LineShape() {Me.Line4, Me.Line5, Me.Line6})
        Me.ShapeContainer2.Size = New System.Drawing.Size(50, 38)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        Me.Line4.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line4.BorderWidth = 1
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 6
        Me.Line4.X2 = 43
        Me.Line4.Y1 = 10
        Me.Line4.Y2 = 10
        Me.Line5.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line5.BorderWidth = 1
        Me.Line5.Name = "Line5"
        Me.Line5.X1 = 6
        Me.Line5.X2 = 43
        Me.Line5.Y1 = 19
        Me.Line5.Y2 = 19
        Me.Line6.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line6.BorderWidth = 1
        Me.Line6.Name = "Line6"
        Me.Line6.X1 = 6
        Me.Line6.X2 = 32
        Me.Line6.Y1 = 28
        Me.Line6.Y2 = 28
        Me.opt_Paisagem.AutoSize = True
        Me.opt_Paisagem.Location = New System.Drawing.Point(192, 42)
        Me.opt_Paisagem.Name = "opt_Paisagem"
        Me.opt_Paisagem.Size = New System.Drawing.Size(68, 17)
        Me.opt_Paisagem.TabIndex = 3
        Me.opt_Paisagem.Text = "Paisagem"
        'fra_Tipo
        Me.fra_Tipo.Controls.Add(Me.cbo_TipoPapel)
        Me.fra_Tipo.Controls.Add(Me.Picture1)
        Me.fra_Tipo.Controls.Add(Me.txt_TamanhoAltura)
        Me.fra_Tipo.Controls.Add(Me.txt_TamanhoLargura)
        Me.fra_Tipo.Location = New System.Drawing.Point(8, 104)
        Me.fra_Tipo.Name = "fra_Tipo"
        Me.fra_Tipo.Size = New System.Drawing.Size(270, 158)
        Me.fra_Tipo.TabIndex = 1
        Me.fra_Tipo.TabStop = False
        Me.fra_Tipo.Text = " Tipo de Papel "
        Me.cbo_TipoPapel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TipoPapel.FormattingEnabled = True
        Me.cbo_TipoPapel.Location = New System.Drawing.Point(12, 22)
        Me.cbo_TipoPapel.Name = "cbo_TipoPapel"
        Me.cbo_TipoPapel.Size = New System.Drawing.Size(246, 21)
        Me.cbo_TipoPapel.TabIndex = 0
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Location = New System.Drawing.Point(60, 54)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(48, 62)
        Me.Picture1.TabIndex = 1
        Me.Picture1.TabStop = False
        Me.txt_TamanhoAltura.Location = New System.Drawing.Point(116, 74)
        Me.txt_TamanhoAltura.Name = "txt_TamanhoAltura"
        Me.txt_TamanhoAltura.Size = New System.Drawing.Size(50, 20)
        Me.txt_TamanhoAltura.TabIndex = 2
        Me.txt_TamanhoLargura.Location = New System.Drawing.Point(59, 124)
        Me.txt_TamanhoLargura.Name = "txt_TamanhoLargura"
        Me.txt_TamanhoLargura.Size = New System.Drawing.Size(50, 20)
        Me.txt_TamanhoLargura.TabIndex = 3
        'fra_Margens
        Me.fra_Margens.Controls.Add(Me.nud_MargemSuperior0)
        Me.fra_Margens.Controls.Add(Me.nud_MargemEsquerda2)
        Me.fra_Margens.Controls.Add(Me.Picture4)
        Me.fra_Margens.Controls.Add(Me.nud_MargemDireita3)
        Me.fra_Margens.Controls.Add(Me.nud_MargemInferior1)
        Me.fra_Margens.Location = New System.Drawing.Point(286, 8)
        Me.fra_Margens.Name = "fra_Margens"
        Me.fra_Margens.Size = New System.Drawing.Size(286, 254)
        Me.fra_Margens.TabIndex = 2
        Me.fra_Margens.TabStop = False
        Me.fra_Margens.Text = " Margens (mm) "
        Me.nud_MargemSuperior0.Location = New System.Drawing.Point(118, 30)
        Me.nud_MargemSuperior0.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nud_MargemSuperior0.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nud_MargemSuperior0.Name = "nud_MargemSuperior0"
        Me.nud_MargemSuperior0.Size = New System.Drawing.Size(50, 20)
        Me.nud_MargemSuperior0.TabIndex = 0
        Me.nud_MargemSuperior0.Value = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nud_MargemEsquerda2.Location = New System.Drawing.Point(30, 116)
        Me.nud_MargemEsquerda2.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nud_MargemEsquerda2.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nud_MargemEsquerda2.Name = "nud_MargemEsquerda2"
        Me.nud_MargemEsquerda2.Size = New System.Drawing.Size(50, 20)
        Me.nud_MargemEsquerda2.TabIndex = 1
        Me.nud_MargemEsquerda2.Value = New Decimal(New Integer() {15, 0, 0, 0})
        Me.Picture4.BackColor = System.Drawing.SystemColors.Window
        Me.Picture4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture4.Location = New System.Drawing.Point(93, 62)
        Me.Picture4.Name = "Picture4"
        Me.Picture4.Size = New System.Drawing.Size(100, 126)
        Me.Picture4.TabIndex = 2
        Me.Picture4.TabStop = False
        Me.nud_MargemDireita3.Location = New System.Drawing.Point(206, 116)
        Me.nud_MargemDireita3.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nud_MargemDireita3.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nud_MargemDireita3.Name = "nud_MargemDireita3"
        Me.nud_MargemDireita3.Size = New System.Drawing.Size(50, 20)
        Me.nud_MargemDireita3.TabIndex = 3
        Me.nud_MargemDireita3.Value = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nud_MargemInferior1.Location = New System.Drawing.Point(118, 200)
        Me.nud_MargemInferior1.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nud_MargemInferior1.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nud_MargemInferior1.Name = "nud_MargemInferior1"
        Me.nud_MargemInferior1.Size = New System.Drawing.Size(50, 20)
        Me.nud_MargemInferior1.TabIndex = 4
        Me.nud_MargemInferior1.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '_SSTab1_TabPage3
        Me._SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage3.Controls.Add(Me.fra_CabHabilita)
        Me._SSTab1_TabPage3.Controls.Add(Me.fra_CabAlinhamento)
        Me._SSTab1_TabPage3.Controls.Add(Me.fra_CabLinhas)
        Me._SSTab1_TabPage3.Controls.Add(Me.fra_CabBarra)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 40)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(612, 286)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "Cabeçalho"
        'fra_CabHabilita
        Me.fra_CabHabilita.Controls.Add(Me.opt_CabHabilitaSim)
        Me.fra_CabHabilita.Controls.Add(Me.opt_CabHabilitaNao)
        Me.fra_CabHabilita.Location = New System.Drawing.Point(8, 8)
        Me.fra_CabHabilita.Name = "fra_CabHabilita"
        Me.fra_CabHabilita.Size = New System.Drawing.Size(180, 56)
        Me.fra_CabHabilita.TabIndex = 0
        Me.fra_CabHabilita.TabStop = False
        Me.fra_CabHabilita.Text = " Cabeçalho "
        Me.opt_CabHabilitaSim.AutoSize = True
        Me.opt_CabHabilitaSim.Location = New System.Drawing.Point(16, 24)
        Me.opt_CabHabilitaSim.Name = "opt_CabHabilitaSim"
        Me.opt_CabHabilitaSim.Size = New System.Drawing.Size(42, 17)
        Me.opt_CabHabilitaSim.TabIndex = 0
        Me.opt_CabHabilitaSim.Text = "Sim"
        Me.opt_CabHabilitaNao.AutoSize = True
        Me.opt_CabHabilitaNao.Location = New System.Drawing.Point(90, 24)
        Me.opt_CabHabilitaNao.Name = "opt_CabHabilitaNao"
        Me.opt_CabHabilitaNao.Size = New System.Drawing.Size(45, 17)
        Me.opt_CabHabilitaNao.TabIndex = 1
        Me.opt_CabHabilitaNao.Text = "Não"
        'fra_CabAlinhamento
        Me.fra_CabAlinhamento.Controls.Add(Me.opt_CabAlinhamentoEsquerdo)
        Me.fra_CabAlinhamento.Controls.Add(Me.opt_CabAlinhamentoCentro)
        Me.fra_CabAlinhamento.Controls.Add(Me.opt_CabAlinhamentoDireita)
        Me.fra_CabAlinhamento.Location = New System.Drawing.Point(196, 8)
        Me.fra_CabAlinhamento.Name = "fra_CabAlinhamento"
        Me.fra_CabAlinhamento.Size = New System.Drawing.Size(376, 56)
        Me.fra_CabAlinhamento.TabIndex = 1
        Me.fra_CabAlinhamento.TabStop = False
        Me.fra_CabAlinhamento.Text = " Alinhamento "
        Me.opt_CabAlinhamentoEsquerdo.AutoSize = True
        Me.opt_CabAlinhamentoEsquerdo.Location = New System.Drawing.Point(16, 24)
        Me.opt_CabAlinhamentoEsquerdo.Name = "opt_CabAlinhamentoEsquerdo"
        Me.opt_CabAlinhamentoEsquerdo.Size = New System.Drawing.Size(70, 17)
        Me.opt_CabAlinhamentoEsquerdo.TabIndex = 0
        Me.opt_CabAlinhamentoEsquerdo.Text = "Esquerda"
        Me.opt_CabAlinhamentoCentro.AutoSize = True
        Me.opt_CabAlinhamentoCentro.Location = New System.Drawing.Point(136, 24)
        Me.opt_CabAlinhamentoCentro.Name = "opt_CabAlinhamentoCentro"
        Me.opt_CabAlinhamentoCentro.Size = New System.Drawing.Size(56, 17)
        Me.opt_CabAlinhamentoCentro.TabIndex = 1
        Me.opt_CabAlinhamentoCentro.Text = "Centro"
        Me.opt_CabAlinhamentoDireita.AutoSize = True
        Me.opt_CabAlinhamentoDireita.Location = New System.Drawing.Point(256, 24)
        Me.opt_CabAlinhamentoDireita.Name = "opt_CabAlinhamentoDireita"
        Me.opt_CabAlinhamentoDireita.Size = New System.Drawing.Size(58, 17)
        Me.opt_CabAlinhamentoDireita.TabIndex = 2
        Me.opt_CabAlinhamentoDireita.Text = "Direita"
        'fra_CabLinhas
        Me.fra_CabLinhas.Controls.Add(Me.lbl_LinhaCabecalho_0)
        Me.fra_CabLinhas.Controls.Add(Me.cbo_Cabecalho_0)
        Me.fra_CabLinhas.Controls.Add(Me.txt_Cabecalho_0)
        Me.fra_CabLinhas.Controls.Add(Me.lbl_LinhaCabecalho_1)
        Me.fra_CabLinhas.Controls.Add(Me.cbo_Cabecalho_1)
        Me.fra_CabLinhas.Controls.Add(Me.txt_Cabecalho_1)
        Me.fra_CabLinhas.Controls.Add(Me.lbl_LinhaCabecalho_2)
        Me.fra_CabLinhas.Controls.Add(Me.cbo_Cabecalho_2)
        Me.fra_CabLinhas.Controls.Add(Me.txt_Cabecalho_2)
        Me.fra_CabLinhas.Location = New System.Drawing.Point(8, 72)
        Me.fra_CabLinhas.Name = "fra_CabLinhas"
        Me.fra_CabLinhas.Size = New System.Drawing.Size(564, 112)
        Me.fra_CabLinhas.TabIndex = 2
        Me.fra_CabLinhas.TabStop = False
        Me.fra_CabLinhas.Text = " Linhas do Cabeçalho "
        Me.lbl_LinhaCabecalho_0.AutoSize = True
        Me.lbl_LinhaCabecalho_0.Location = New System.Drawing.Point(12, 26)
        Me.lbl_LinhaCabecalho_0.Name = "lbl_LinhaCabecalho_0"
        Me.lbl_LinhaCabecalho_0.Size = New System.Drawing.Size(64, 13)
        Me.lbl_LinhaCabecalho_0.TabIndex = 0
        Me.lbl_LinhaCabecalho_0.Text = "1a. Linha:"
        Me.cbo_Cabecalho_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Cabecalho_0.FormattingEnabled = True
        Me.cbo_Cabecalho_0.Location = New System.Drawing.Point(80, 22)
        Me.cbo_Cabecalho_0.Name = "cbo_Cabecalho_0"
        Me.cbo_Cabecalho_0.Size = New System.Drawing.Size(150, 21)
        Me.cbo_Cabecalho_0.TabIndex = 1
        Me.txt_Cabecalho_0.Location = New System.Drawing.Point(238, 22)
        Me.txt_Cabecalho_0.Name = "txt_Cabecalho_0"
        Me.txt_Cabecalho_0.Size = New System.Drawing.Size(314, 20)
        Me.txt_Cabecalho_0.TabIndex = 2
        Me.lbl_LinhaCabecalho_1.AutoSize = True
        Me.lbl_LinhaCabecalho_1.Location = New System.Drawing.Point(12, 54)
        Me.lbl_LinhaCabecalho_1.Name = "lbl_LinhaCabecalho_1"
        Me.lbl_LinhaCabecalho_1.Size = New System.Drawing.Size(64, 13)
        Me.lbl_LinhaCabecalho_1.TabIndex = 3
        Me.lbl_LinhaCabecalho_1.Text = "2a. Linha:"
        Me.cbo_Cabecalho_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Cabecalho_1.FormattingEnabled = True
        Me.cbo_Cabecalho_1.Location = New System.Drawing.Point(80, 50)
        Me.cbo_Cabecalho_1.Name = "cbo_Cabecalho_1"
        Me.cbo_Cabecalho_1.Size = New System.Drawing.Size(150, 21)
        Me.cbo_Cabecalho_1.TabIndex = 4
        Me.txt_Cabecalho_1.Location = New System.Drawing.Point(238, 50)
        Me.txt_Cabecalho_1.Name = "txt_Cabecalho_1"
        Me.txt_Cabecalho_1.Size = New System.Drawing.Size(314, 20)
        Me.txt_Cabecalho_1.TabIndex = 5
        Me.lbl_LinhaCabecalho_2.AutoSize = True
        Me.lbl_LinhaCabecalho_2.Location = New System.Drawing.Point(12, 82)
        Me.lbl_LinhaCabecalho_2.Name = "lbl_LinhaCabecalho_2"
        Me.lbl_LinhaCabecalho_2.Size = New System.Drawing.Size(64, 13)
        Me.lbl_LinhaCabecalho_2.TabIndex = 6
        Me.lbl_LinhaCabecalho_2.Text = "3a. Linha:"
        Me.cbo_Cabecalho_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Cabecalho_2.FormattingEnabled = True
        Me.cbo_Cabecalho_2.Location = New System.Drawing.Point(80, 78)
        Me.cbo_Cabecalho_2.Name = "cbo_Cabecalho_2"
        Me.cbo_Cabecalho_2.Size = New System.Drawing.Size(150, 21)
        Me.cbo_Cabecalho_2.TabIndex = 7
        Me.txt_Cabecalho_2.Location = New System.Drawing.Point(238, 78)
        Me.txt_Cabecalho_2.Name = "txt_Cabecalho_2"
        Me.txt_Cabecalho_2.Size = New System.Drawing.Size(314, 20)
        Me.txt_Cabecalho_2.TabIndex = 8
        'fra_CabBarra
        Me.fra_CabBarra.Controls.Add(Me.lbl_CabBarraTipo)
        Me.fra_CabBarra.Controls.Add(Me.cbo_CabBarra)
        Me.fra_CabBarra.Controls.Add(Me.lbl_CabBarraEspessura)
        Me.fra_CabBarra.Controls.Add(Me.nud_CabBarraEspessura)
        Me.fra_CabBarra.Location = New System.Drawing.Point(8, 192)
        Me.fra_CabBarra.Name = "fra_CabBarra"
        Me.fra_CabBarra.Size = New System.Drawing.Size(564, 56)
        Me.fra_CabBarra.TabIndex = 3
        Me.fra_CabBarra.TabStop = False
        Me.fra_CabBarra.Text = " Barra (borda inferior) "
        Me.lbl_CabBarraTipo.AutoSize = True
        Me.lbl_CabBarraTipo.Location = New System.Drawing.Point(12, 26)
        Me.lbl_CabBarraTipo.Name = "lbl_CabBarraTipo"
        Me.lbl_CabBarraTipo.Size = New System.Drawing.Size(34, 13)
        Me.lbl_CabBarraTipo.TabIndex = 0
        Me.lbl_CabBarraTipo.Text = "Tipo:"
        Me.cbo_CabBarra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_CabBarra.FormattingEnabled = True
        Me.cbo_CabBarra.Location = New System.Drawing.Point(80, 22)
        Me.cbo_CabBarra.Name = "cbo_CabBarra"
        Me.cbo_CabBarra.Size = New System.Drawing.Size(150, 21)
        Me.cbo_CabBarra.TabIndex = 1
        Me.lbl_CabBarraEspessura.AutoSize = True
        Me.lbl_CabBarraEspessura.Location = New System.Drawing.Point(250, 26)
        Me.lbl_CabBarraEspessura.Name = "lbl_CabBarraEspessura"
        Me.lbl_CabBarraEspessura.Size = New System.Drawing.Size(64, 13)
        Me.lbl_CabBarraEspessura.TabIndex = 2
        Me.lbl_CabBarraEspessura.Text = "Espessura:"
        Me.nud_CabBarraEspessura.Location = New System.Drawing.Point(318, 22)
        Me.nud_CabBarraEspessura.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nud_CabBarraEspessura.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nud_CabBarraEspessura.Name = "nud_CabBarraEspessura"
        Me.nud_CabBarraEspessura.Size = New System.Drawing.Size(50, 20)
        Me.nud_CabBarraEspessura.TabIndex = 3
        Me.nud_CabBarraEspessura.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '_SSTab1_TabPage4
        Me._SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage4.Controls.Add(Me.fra_RodHabilita)
        Me._SSTab1_TabPage4.Controls.Add(Me.fra_RodAlinhamento)
        Me._SSTab1_TabPage4.Controls.Add(Me.fra_RodLinhas)
        Me._SSTab1_TabPage4.Controls.Add(Me.fra_RodBarra)
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 40)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(612, 286)
        Me._SSTab1_TabPage4.TabIndex = 4
        Me._SSTab1_TabPage4.Text = "Rodapé"
        'fra_RodHabilita
        Me.fra_RodHabilita.Controls.Add(Me.opt_RodHabilitaSim)
        Me.fra_RodHabilita.Controls.Add(Me.opt_RodHabilitaNao)
        Me.fra_RodHabilita.Location = New System.Drawing.Point(8, 8)
        Me.fra_RodHabilita.Name = "fra_RodHabilita"
        Me.fra_RodHabilita.Size = New System.Drawing.Size(180, 56)
        Me.fra_RodHabilita.TabIndex = 0
        Me.fra_RodHabilita.TabStop = False
        Me.fra_RodHabilita.Text = " Rodapé "
        Me.opt_RodHabilitaSim.AutoSize = True
        Me.opt_RodHabilitaSim.Location = New System.Drawing.Point(16, 24)
        Me.opt_RodHabilitaSim.Name = "opt_RodHabilitaSim"
        Me.opt_RodHabilitaSim.Size = New System.Drawing.Size(42, 17)
        Me.opt_RodHabilitaSim.TabIndex = 0
        Me.opt_RodHabilitaSim.Text = "Sim"
        Me.opt_RodHabilitaNao.AutoSize = True
        Me.opt_RodHabilitaNao.Location = New System.Drawing.Point(90, 24)
        Me.opt_RodHabilitaNao.Name = "opt_RodHabilitaNao"
        Me.opt_RodHabilitaNao.Size = New System.Drawing.Size(45, 17)
        Me.opt_RodHabilitaNao.TabIndex = 1
        Me.opt_RodHabilitaNao.Text = "Não"
        'fra_RodAlinhamento
        Me.fra_RodAlinhamento.Controls.Add(Me.opt_RodAlinhamentoEsquerdo)
        Me.fra_RodAlinhamento.Controls.Add(Me.opt_RodAlinhamentoCentro)
        Me.fra_RodAlinhamento.Controls.Add(Me.opt_RodAlinhamentoDireita)
        Me.fra_RodAlinhamento.Location = New System.Drawing.Point(196, 8)
        Me.fra_RodAlinhamento.Name = "fra_RodAlinhamento"
        Me.fra_RodAlinhamento.Size = New System.Drawing.Size(376, 56)
        Me.fra_RodAlinhamento.TabIndex = 1
        Me.fra_RodAlinhamento.TabStop = False
        Me.fra_RodAlinhamento.Text = " Alinhamento "
        Me.opt_RodAlinhamentoEsquerdo.AutoSize = True
        Me.opt_RodAlinhamentoEsquerdo.Location = New System.Drawing.Point(16, 24)
        Me.opt_RodAlinhamentoEsquerdo.Name = "opt_RodAlinhamentoEsquerdo"
        Me.opt_RodAlinhamentoEsquerdo.Size = New System.Drawing.Size(70, 17)
        Me.opt_RodAlinhamentoEsquerdo.TabIndex = 0
        Me.opt_RodAlinhamentoEsquerdo.Text = "Esquerda"
        Me.opt_RodAlinhamentoCentro.AutoSize = True
        Me.opt_RodAlinhamentoCentro.Location = New System.Drawing.Point(136, 24)
        Me.opt_RodAlinhamentoCentro.Name = "opt_RodAlinhamentoCentro"
        Me.opt_RodAlinhamentoCentro.Size = New System.Drawing.Size(56, 17)
        Me.opt_RodAlinhamentoCentro.TabIndex = 1
        Me.opt_RodAlinhamentoCentro.Text = "Centro"
        Me.opt_RodAlinhamentoDireita.AutoSize = True
        Me.opt_RodAlinhamentoDireita.Location = New System.Drawing.Point(256, 24)
        Me.opt_RodAlinhamentoDireita.Name = "opt_RodAlinhamentoDireita"
        Me.opt_RodAlinhamentoDireita.Size = New System.Drawing.Size(58, 17)
        Me.opt_RodAlinhamentoDireita.TabIndex = 2
        Me.opt_RodAlinhamentoDireita.Text = "Direita"
        'fra_RodLinhas
        Me.fra_RodLinhas.Controls.Add(Me.lbl_LinhaRodape_0)
        Me.fra_RodLinhas.Controls.Add(Me.cbo_Rodape_0)
        Me.fra_RodLinhas.Controls.Add(Me.txt_Rodape_0)
        Me.fra_RodLinhas.Controls.Add(Me.lbl_LinhaRodape_1)
        Me.fra_RodLinhas.Controls.Add(Me.cbo_Rodape_1)
        Me.fra_RodLinhas.Controls.Add(Me.txt_Rodape_1)
        Me.fra_RodLinhas.Controls.Add(Me.lbl_LinhaRodape_2)
        Me.fra_RodLinhas.Controls.Add(Me.cbo_Rodape_2)
        Me.fra_RodLinhas.Controls.Add(Me.txt_Rodape_2)
        Me.fra_RodLinhas.Location = New System.Drawing.Point(8, 72)
        Me.fra_RodLinhas.Name = "fra_RodLinhas"
        Me.fra_RodLinhas.Size = New System.Drawing.Size(564, 112)
        Me.fra_RodLinhas.TabIndex = 2
        Me.fra_RodLinhas.TabStop = False
        Me.fra_RodLinhas.Text = " Linhas do Rodapé "
        Me.lbl_LinhaRodape_0.AutoSize = True
        Me.lbl_LinhaRodape_0.Location = New System.Drawing.Point(12, 26)
        Me.lbl_LinhaRodape_0.Name = "lbl_LinhaRodape_0"
        Me.lbl_LinhaRodape_0.Size = New System.Drawing.Size(64, 13)
        Me.lbl_LinhaRodape_0.TabIndex = 0
        Me.lbl_LinhaRodape_0.Text = "1a. Linha:"
        Me.cbo_Rodape_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Rodape_0.FormattingEnabled = True
        Me.cbo_Rodape_0.Location = New System.Drawing.Point(80, 22)
        Me.cbo_Rodape_0.Name = "cbo_Rodape_0"
        Me.cbo_Rodape_0.Size = New System.Drawing.Size(150, 21)
        Me.cbo_Rodape_0.TabIndex = 1
        Me.txt_Rodape_0.Location = New System.Drawing.Point(238, 22)
        Me.txt_Rodape_0.Name = "txt_Rodape_0"
        Me.txt_Rodape_0.Size = New System.Drawing.Size(314, 20)
        Me.txt_Rodape_0.TabIndex = 2
        Me.lbl_LinhaRodape_1.AutoSize = True
        Me.lbl_LinhaRodape_1.Location = New System.Drawing.Point(12, 54)
        Me.lbl_LinhaRodape_1.Name = "lbl_LinhaRodape_1"
        Me.lbl_LinhaRodape_1.Size = New System.Drawing.Size(64, 13)
        Me.lbl_LinhaRodape_1.TabIndex = 3
        Me.lbl_LinhaRodape_1.Text = "2a. Linha:"
        Me.cbo_Rodape_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Rodape_1.FormattingEnabled = True
        Me.cbo_Rodape_1.Location = New System.Drawing.Point(80, 50)
        Me.cbo_Rodape_1.Name = "cbo_Rodape_1"
        Me.cbo_Rodape_1.Size = New System.Drawing.Size(150, 21)
        Me.cbo_Rodape_1.TabIndex = 4
        Me.txt_Rodape_1.Location = New System.Drawing.Point(238, 50)
        Me.txt_Rodape_1.Name = "txt_Rodape_1"
        Me.txt_Rodape_1.Size = New System.Drawing.Size(314, 20)
        Me.txt_Rodape_1.TabIndex = 5
        Me.lbl_LinhaRodape_2.AutoSize = True
        Me.lbl_LinhaRodape_2.Location = New System.Drawing.Point(12, 82)
        Me.lbl_LinhaRodape_2.Name = "lbl_LinhaRodape_2"
        Me.lbl_LinhaRodape_2.Size = New System.Drawing.Size(64, 13)
        Me.lbl_LinhaRodape_2.TabIndex = 6
        Me.lbl_LinhaRodape_2.Text = "3a. Linha:"
        Me.cbo_Rodape_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Rodape_2.FormattingEnabled = True
        Me.cbo_Rodape_2.Location = New System.Drawing.Point(80, 78)
        Me.cbo_Rodape_2.Name = "cbo_Rodape_2"
        Me.cbo_Rodape_2.Size = New System.Drawing.Size(150, 21)
        Me.cbo_Rodape_2.TabIndex = 7
        Me.txt_Rodape_2.Location = New System.Drawing.Point(238, 78)
        Me.txt_Rodape_2.Name = "txt_Rodape_2"
        Me.txt_Rodape_2.Size = New System.Drawing.Size(314, 20)
        Me.txt_Rodape_2.TabIndex = 8
        'fra_RodBarra
        Me.fra_RodBarra.Controls.Add(Me.lbl_RodBarraTipo)
        Me.fra_RodBarra.Controls.Add(Me.cbo_RodBarra)
        Me.fra_RodBarra.Controls.Add(Me.lbl_RodBarraEspessura)
        Me.fra_RodBarra.Controls.Add(Me.nud_RodBarraEspessura)
        Me.fra_RodBarra.Location = New System.Drawing.Point(8, 192)
        Me.fra_RodBarra.Name = "fra_RodBarra"
        Me.fra_RodBarra.Size = New System.Drawing.Size(564, 56)
        Me.fra_RodBarra.TabIndex = 3
        Me.fra_RodBarra.TabStop = False
        Me.fra_RodBarra.Text = " Barra (borda superior) "
        Me.lbl_RodBarraTipo.AutoSize = True
        Me.lbl_RodBarraTipo.Location = New System.Drawing.Point(12, 26)
        Me.lbl_RodBarraTipo.Name = "lbl_RodBarraTipo"
        Me.lbl_RodBarraTipo.Size = New System.Drawing.Size(34, 13)
        Me.lbl_RodBarraTipo.TabIndex = 0
        Me.lbl_RodBarraTipo.Text = "Tipo:"
        Me.cbo_RodBarra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_RodBarra.FormattingEnabled = True
        Me.cbo_RodBarra.Location = New System.Drawing.Point(80, 22)
        Me.cbo_RodBarra.Name = "cbo_RodBarra"
        Me.cbo_RodBarra.Size = New System.Drawing.Size(150, 21)
        Me.cbo_RodBarra.TabIndex = 1
        Me.lbl_RodBarraEspessura.AutoSize = True
        Me.lbl_RodBarraEspessura.Location = New System.Drawing.Point(250, 26)
        Me.lbl_RodBarraEspessura.Name = "lbl_RodBarraEspessura"
        Me.lbl_RodBarraEspessura.Size = New System.Drawing.Size(64, 13)
        Me.lbl_RodBarraEspessura.TabIndex = 2
        Me.lbl_RodBarraEspessura.Text = "Espessura:"
        Me.nud_RodBarraEspessura.Location = New System.Drawing.Point(318, 22)
        Me.nud_RodBarraEspessura.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nud_RodBarraEspessura.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nud_RodBarraEspessura.Name = "nud_RodBarraEspessura"
        Me.nud_RodBarraEspessura.Size = New System.Drawing.Size(50, 20)
        Me.nud_RodBarraEspessura.TabIndex = 3
        Me.nud_RodBarraEspessura.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '_SSTab1_TabPage5
        Me._SSTab1_TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage5.Controls.Add(Me.fra_FonteC1)
        Me._SSTab1_TabPage5.Controls.Add(Me.fra_FonteC2)
        Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 40)
        Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
        Me._SSTab1_TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage5.Size = New System.Drawing.Size(612, 286)
        Me._SSTab1_TabPage5.TabIndex = 5
        Me._SSTab1_TabPage5.Text = "Fontes Cab./Rod."
        'fra_FonteC1
        Me.fra_FonteC1.Controls.Add(Me.Fonte1)
        Me.fra_FonteC1.Controls.Add(Me.Tamanho1)
        Me.fra_FonteC1.Controls.Add(Me.Estilo1)
        Me.fra_FonteC1.Controls.Add(Me.Efeito1)
        Me.fra_FonteC1.Controls.Add(Me.Cor1)
        Me.fra_FonteC1.Controls.Add(Me.txt_FNomC1)
        Me.fra_FonteC1.Controls.Add(Me.txt_FTamC1)
        Me.fra_FonteC1.Controls.Add(Me.chk_FBolC1)
        Me.fra_FonteC1.Controls.Add(Me.chk_FItaC1)
        Me.fra_FonteC1.Controls.Add(Me.chk_FUndC1)
        Me.fra_FonteC1.Controls.Add(Me.chk_FStrC1)
        Me.fra_FonteC1.Controls.Add(Me.txt_FColC1)
        Me.fra_FonteC1.Controls.Add(Me.txt_ExemploC1)
        Me.fra_FonteC1.Controls.Add(Me.cmd_AlteraFonteC1)
        Me.fra_FonteC1.Location = New System.Drawing.Point(8, 8)
        Me.fra_FonteC1.Name = "fra_FonteC1"
        Me.fra_FonteC1.Size = New System.Drawing.Size(280, 214)
        Me.fra_FonteC1.TabIndex = 0
        Me.fra_FonteC1.TabStop = False
        Me.fra_FonteC1.Text = " Fonte da 1a. Linha do Cabeçalho "
        Me.Fonte1.AutoSize = True
        Me.Fonte1.Location = New System.Drawing.Point(10, 23)
        Me.Fonte1.Name = "Fonte1"
        Me.Fonte1.Size = New System.Drawing.Size(40, 13)
        Me.Fonte1.TabIndex = 0
        Me.Fonte1.Text = "Fonte:"
        Me.Tamanho1.AutoSize = True
        Me.Tamanho1.Location = New System.Drawing.Point(10, 47)
        Me.Tamanho1.Name = "Tamanho1"
        Me.Tamanho1.Size = New System.Drawing.Size(52, 13)
        Me.Tamanho1.TabIndex = 1
        Me.Tamanho1.Text = "Tamanho:"
        Me.Estilo1.AutoSize = True
        Me.Estilo1.Location = New System.Drawing.Point(10, 71)
        Me.Estilo1.Name = "Estilo1"
        Me.Estilo1.Size = New System.Drawing.Size(46, 13)
        Me.Estilo1.TabIndex = 2
        Me.Estilo1.Text = "Estilo:"
        Me.Efeito1.AutoSize = True
        Me.Efeito1.Location = New System.Drawing.Point(10, 95)
        Me.Efeito1.Name = "Efeito1"
        Me.Efeito1.Size = New System.Drawing.Size(52, 13)
        Me.Efeito1.TabIndex = 3
        Me.Efeito1.Text = "Efeitos:"
        Me.Cor1.AutoSize = True
        Me.Cor1.Location = New System.Drawing.Point(10, 119)
        Me.Cor1.Name = "Cor1"
        Me.Cor1.Size = New System.Drawing.Size(28, 13)
        Me.Cor1.TabIndex = 4
        Me.Cor1.Text = "Cor:"
        Me.txt_FNomC1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_FNomC1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txt_FNomC1.Location = New System.Drawing.Point(70, 20)
        Me.txt_FNomC1.Name = "txt_FNomC1"
        Me.txt_FNomC1.Size = New System.Drawing.Size(200, 20)
        Me.txt_FNomC1.TabIndex = 5
        Me.txt_FTamC1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_FTamC1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txt_FTamC1.Location = New System.Drawing.Point(70, 44)
        Me.txt_FTamC1.Name = "txt_FTamC1"
        Me.txt_FTamC1.Size = New System.Drawing.Size(50, 20)
        Me.txt_FTamC1.TabIndex = 6
        Me.chk_FBolC1.AutoCheck = False
        Me.chk_FBolC1.AutoSize = True
        Me.chk_FBolC1.Location = New System.Drawing.Point(70, 68)
        Me.chk_FBolC1.Name = "chk_FBolC1"
        Me.chk_FBolC1.Size = New System.Drawing.Size(64, 20)
        Me.chk_FBolC1.TabIndex = 7
        Me.chk_FBolC1.Text = "Negrito"
        Me.chk_FItaC1.AutoCheck = False
        Me.chk_FItaC1.AutoSize = True
        Me.chk_FItaC1.Location = New System.Drawing.Point(164, 68)
        Me.chk_FItaC1.Name = "chk_FItaC1"
        Me.chk_FItaC1.Size = New System.Drawing.Size(58, 20)
        Me.chk_FItaC1.TabIndex = 8
        Me.chk_FItaC1.Text = "Itálico"
        Me.chk_FUndC1.AutoCheck = False
        Me.chk_FUndC1.AutoSize = True
        Me.chk_FUndC1.Location = New System.Drawing.Point(70, 92)
        Me.chk_FUndC1.Name = "chk_FUndC1"
        Me.chk_FUndC1.Size = New System.Drawing.Size(80, 20)
        Me.chk_FUndC1.TabIndex = 9
        Me.chk_FUndC1.Text = "Sublinhado"
        Me.chk_FStrC1.AutoCheck = False
        Me.chk_FStrC1.AutoSize = True
        Me.chk_FStrC1.Location = New System.Drawing.Point(164, 92)
        Me.chk_FStrC1.Name = "chk_FStrC1"
        Me.chk_FStrC1.Size = New System.Drawing.Size(64, 20)
        Me.chk_FStrC1.TabIndex = 10
        Me.chk_FStrC1.Text = "Riscado"
        Me.txt_FColC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_FColC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_FColC1.Location = New System.Drawing.Point(70, 116)
        Me.txt_FColC1.Name = "txt_FColC1"
        Me.txt_FColC1.Size = New System.Drawing.Size(50, 20)
        Me.txt_FColC1.TabIndex = 11
        Me.txt_ExemploC1.Location = New System.Drawing.Point(10, 142)
        Me.txt_ExemploC1.Multiline = True
        Me.txt_ExemploC1.Name = "txt_ExemploC1"
        Me.txt_ExemploC1.ReadOnly = True
        Me.txt_ExemploC1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ExemploC1.Size = New System.Drawing.Size(260, 36)
        Me.txt_ExemploC1.TabIndex = 12
        Me.txt_ExemploC1.TabStop = False
        Me.txt_ExemploC1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_ExemploC1.Text = "Exemplo de impressão"
        Me.cmd_AlteraFonteC1.Location = New System.Drawing.Point(10, 182)
        Me.cmd_AlteraFonteC1.Name = "cmd_AlteraFonteC1"
        Me.cmd_AlteraFonteC1.Size = New System.Drawing.Size(260, 24)
        Me.cmd_AlteraFonteC1.TabIndex = 13
        Me.cmd_AlteraFonteC1.Text = "&Alterar fonte"
        'fra_FonteC2
        Me.fra_FonteC2.Controls.Add(Me.FonteX)
        Me.fra_FonteC2.Controls.Add(Me.TamanhoX)
        Me.fra_FonteC2.Controls.Add(Me.EstiloX)
        Me.fra_FonteC2.Controls.Add(Me.EfeitoX)
        Me.fra_FonteC2.Controls.Add(Me.CorX)
        Me.fra_FonteC2.Controls.Add(Me.txt_FNomC2)
        Me.fra_FonteC2.Controls.Add(Me.txt_FTamC2)
        Me.fra_FonteC2.Controls.Add(Me.chk_FBolC2)
        Me.fra_FonteC2.Controls.Add(Me.chk_FItaC2)
        Me.fra_FonteC2.Controls.Add(Me.chk_FUndC2)
        Me.fra_FonteC2.Controls.Add(Me.chk_FStrC2)
        Me.fra_FonteC2.Controls.Add(Me.txt_FColC2)
        Me.fra_FonteC2.Controls.Add(Me.txt_ExemploC2)
        Me.fra_FonteC2.Controls.Add(Me.cmd_AlteraFonteC2)
        Me.fra_FonteC2.Location = New System.Drawing.Point(292, 8)
        Me.fra_FonteC2.Name = "fra_FonteC2"
        Me.fra_FonteC2.Size = New System.Drawing.Size(280, 214)
        Me.fra_FonteC2.TabIndex = 1
        Me.fra_FonteC2.TabStop = False
        Me.fra_FonteC2.Text = " Fonte das Demais Linhas e do Rodapé "
        Me.FonteX.AutoSize = True
        Me.FonteX.Location = New System.Drawing.Point(10, 23)
        Me.FonteX.Name = "FonteX"
        Me.FonteX.Size = New System.Drawing.Size(40, 13)
        Me.FonteX.TabIndex = 0
        Me.FonteX.Text = "Fonte:"
        Me.TamanhoX.AutoSize = True
        Me.TamanhoX.Location = New System.Drawing.Point(10, 47)
        Me.TamanhoX.Name = "TamanhoX"
        Me.TamanhoX.Size = New System.Drawing.Size(52, 13)
        Me.TamanhoX.TabIndex = 1
        Me.TamanhoX.Text = "Tamanho:"
        Me.EstiloX.AutoSize = True
        Me.EstiloX.Location = New System.Drawing.Point(10, 71)
        Me.EstiloX.Name = "EstiloX"
        Me.EstiloX.Size = New System.Drawing.Size(46, 13)
        Me.EstiloX.TabIndex = 2
        Me.EstiloX.Text = "Estilo:"
        Me.EfeitoX.AutoSize = True
        Me.EfeitoX.Location = New System.Drawing.Point(10, 95)
        Me.EfeitoX.Name = "EfeitoX"
        Me.EfeitoX.Size = New System.Drawing.Size(52, 13)
        Me.EfeitoX.TabIndex = 3
        Me.EfeitoX.Text = "Efeitos:"
        Me.CorX.AutoSize = True
        Me.CorX.Location = New System.Drawing.Point(10, 119)
        Me.CorX.Name = "CorX"
        Me.CorX.Size = New System.Drawing.Size(28, 13)
        Me.CorX.TabIndex = 4
        Me.CorX.Text = "Cor:"
        Me.txt_FNomC2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_FNomC2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txt_FNomC2.Location = New System.Drawing.Point(70, 20)
        Me.txt_FNomC2.Name = "txt_FNomC2"
        Me.txt_FNomC2.Size = New System.Drawing.Size(200, 20)
        Me.txt_FNomC2.TabIndex = 5
        Me.txt_FTamC2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_FTamC2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txt_FTamC2.Location = New System.Drawing.Point(70, 44)
        Me.txt_FTamC2.Name = "txt_FTamC2"
        Me.txt_FTamC2.Size = New System.Drawing.Size(50, 20)
        Me.txt_FTamC2.TabIndex = 6
        Me.chk_FBolC2.AutoCheck = False
        Me.chk_FBolC2.AutoSize = True
        Me.chk_FBolC2.Location = New System.Drawing.Point(70, 68)
        Me.chk_FBolC2.Name = "chk_FBolC2"
        Me.chk_FBolC2.Size = New System.Drawing.Size(64, 20)
        Me.chk_FBolC2.TabIndex = 7
        Me.chk_FBolC2.Text = "Negrito"
        Me.chk_FItaC2.AutoCheck = False
        Me.chk_FItaC2.AutoSize = True
        Me.chk_FItaC2.Location = New System.Drawing.Point(164, 68)
        Me.chk_FItaC2.Name = "chk_FItaC2"
        Me.chk_FItaC2.Size = New System.Drawing.Size(58, 20)
        Me.chk_FItaC2.TabIndex = 8
        Me.chk_FItaC2.Text = "Itálico"
        Me.chk_FUndC2.AutoCheck = False
        Me.chk_FUndC2.AutoSize = True
        Me.chk_FUndC2.Location = New System.Drawing.Point(70, 92)
        Me.chk_FUndC2.Name = "chk_FUndC2"
        Me.chk_FUndC2.Size = New System.Drawing.Size(80, 20)
        Me.chk_FUndC2.TabIndex = 9
        Me.chk_FUndC2.Text = "Sublinhado"
        Me.chk_FStrC2.AutoCheck = False
        Me.chk_FStrC2.AutoSize = True
        Me.chk_FStrC2.Location = New System.Drawing.Point(164, 92)
        Me.chk_FStrC2.Name = "chk_FStrC2"
        Me.chk_FStrC2.Size = New System.Drawing.Size(64, 20)
        Me.chk_FStrC2.TabIndex = 10
        Me.chk_FStrC2.Text = "Riscado"
        Me.txt_FColC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_FColC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_FColC2.Location = New System.Drawing.Point(70, 116)
        Me.txt_FColC2.Name = "txt_FColC2"
        Me.txt_FColC2.Size = New System.Drawing.Size(50, 20)
        Me.txt_FColC2.TabIndex = 11
        Me.txt_ExemploC2.Location = New System.Drawing.Point(10, 142)
        Me.txt_ExemploC2.Multiline = True
        Me.txt_ExemploC2.Name = "txt_ExemploC2"
        Me.txt_ExemploC2.ReadOnly = True
        Me.txt_ExemploC2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ExemploC2.Size = New System.Drawing.Size(260, 36)
        Me.txt_ExemploC2.TabIndex = 12
        Me.txt_ExemploC2.TabStop = False
        Me.txt_ExemploC2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_ExemploC2.Text = "Exemplo de impressão"
        Me.cmd_AlteraFonteC2.Location = New System.Drawing.Point(10, 182)
        Me.cmd_AlteraFonteC2.Name = "cmd_AlteraFonteC2"
        Me.cmd_AlteraFonteC2.Size = New System.Drawing.Size(260, 24)
        Me.cmd_AlteraFonteC2.TabIndex = 13
        Me.cmd_AlteraFonteC2.Text = "&Alterar fonte"
        '_SSTab1_TabPage6
        Me._SSTab1_TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage6.Controls.Add(Me.fra_LogHabilita)
        Me._SSTab1_TabPage6.Controls.Add(Me.fra_LogAlinhamento)
        Me._SSTab1_TabPage6.Controls.Add(Me.fra_LogVisualizaAltera)
        Me._SSTab1_TabPage6.Location = New System.Drawing.Point(4, 40)
        Me._SSTab1_TabPage6.Name = "_SSTab1_TabPage6"
        Me._SSTab1_TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage6.Size = New System.Drawing.Size(612, 286)
        Me._SSTab1_TabPage6.TabIndex = 6
        Me._SSTab1_TabPage6.Text = "Logotipo"
        'fra_LogHabilita
        Me.fra_LogHabilita.Controls.Add(Me.opt_LogHabilitaSim)
        Me.fra_LogHabilita.Controls.Add(Me.opt_LogHabilitaNao)
        Me.fra_LogHabilita.Location = New System.Drawing.Point(8, 8)
        Me.fra_LogHabilita.Name = "fra_LogHabilita"
        Me.fra_LogHabilita.Size = New System.Drawing.Size(180, 56)
        Me.fra_LogHabilita.TabIndex = 0
        Me.fra_LogHabilita.TabStop = False
        Me.fra_LogHabilita.Text = " Logotipo "
        Me.opt_LogHabilitaSim.AutoSize = True
        Me.opt_LogHabilitaSim.Location = New System.Drawing.Point(16, 24)
        Me.opt_LogHabilitaSim.Name = "opt_LogHabilitaSim"
        Me.opt_LogHabilitaSim.Size = New System.Drawing.Size(42, 17)
        Me.opt_LogHabilitaSim.TabIndex = 0
        Me.opt_LogHabilitaSim.Text = "Sim"
        Me.opt_LogHabilitaNao.AutoSize = True
        Me.opt_LogHabilitaNao.Location = New System.Drawing.Point(90, 24)
        Me.opt_LogHabilitaNao.Name = "opt_LogHabilitaNao"
        Me.opt_LogHabilitaNao.Size = New System.Drawing.Size(45, 17)
        Me.opt_LogHabilitaNao.TabIndex = 1
        Me.opt_LogHabilitaNao.Text = "Não"
        'fra_LogAlinhamento
        Me.fra_LogAlinhamento.Controls.Add(Me.opt_LogPosicaoEsquerdo)
        Me.fra_LogAlinhamento.Controls.Add(Me.opt_LogPosicaoCentro)
        Me.fra_LogAlinhamento.Controls.Add(Me.opt_LogPosicaoDireita)
        Me.fra_LogAlinhamento.Location = New System.Drawing.Point(196, 8)
        Me.fra_LogAlinhamento.Name = "fra_LogAlinhamento"
        Me.fra_LogAlinhamento.Size = New System.Drawing.Size(376, 56)
        Me.fra_LogAlinhamento.TabIndex = 1
        Me.fra_LogAlinhamento.TabStop = False
        Me.fra_LogAlinhamento.Text = " Posição "
        Me.opt_LogPosicaoEsquerdo.AutoSize = True
        Me.opt_LogPosicaoEsquerdo.Location = New System.Drawing.Point(16, 24)
        Me.opt_LogPosicaoEsquerdo.Name = "opt_LogPosicaoEsquerdo"
        Me.opt_LogPosicaoEsquerdo.Size = New System.Drawing.Size(70, 17)
        Me.opt_LogPosicaoEsquerdo.TabIndex = 0
        Me.opt_LogPosicaoEsquerdo.Text = "Esquerda"
        Me.opt_LogPosicaoCentro.AutoSize = True
        Me.opt_LogPosicaoCentro.Location = New System.Drawing.Point(136, 24)
        Me.opt_LogPosicaoCentro.Name = "opt_LogPosicaoCentro"
        Me.opt_LogPosicaoCentro.Size = New System.Drawing.Size(56, 17)
        Me.opt_LogPosicaoCentro.TabIndex = 1
        Me.opt_LogPosicaoCentro.Text = "Centro"
        Me.opt_LogPosicaoDireita.AutoSize = True
        Me.opt_LogPosicaoDireita.Location = New System.Drawing.Point(256, 24)
        Me.opt_LogPosicaoDireita.Name = "opt_LogPosicaoDireita"
        Me.opt_LogPosicaoDireita.Size = New System.Drawing.Size(58, 17)
        Me.opt_LogPosicaoDireita.TabIndex = 2
        Me.opt_LogPosicaoDireita.Text = "Direita"
        'fra_LogVisualizaAltera
        Me.fra_LogVisualizaAltera.Controls.Add(Me.img_Logoti)
        Me.fra_LogVisualizaAltera.Controls.Add(Me.cmd_AlterarLogo)
        Me.fra_LogVisualizaAltera.Location = New System.Drawing.Point(8, 72)
        Me.fra_LogVisualizaAltera.Name = "fra_LogVisualizaAltera"
        Me.fra_LogVisualizaAltera.Size = New System.Drawing.Size(564, 150)
        Me.fra_LogVisualizaAltera.TabIndex = 2
        Me.fra_LogVisualizaAltera.TabStop = False
        Me.fra_LogVisualizaAltera.Text = "Logotipo (Visualização)"
        Me.img_Logoti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_Logoti.Location = New System.Drawing.Point(12, 22)
        Me.img_Logoti.Name = "img_Logoti"
        Me.img_Logoti.Size = New System.Drawing.Size(433, 100)
        Me.img_Logoti.TabIndex = 0
        Me.img_Logoti.TabStop = False
        Me.cmd_AlterarLogo.Location = New System.Drawing.Point(456, 110)
        Me.cmd_AlterarLogo.Name = "cmd_AlterarLogo"
        Me.cmd_AlterarLogo.Size = New System.Drawing.Size(96, 28)
        Me.cmd_AlterarLogo.TabIndex = 1
        Me.cmd_AlterarLogo.Text = "A&lterar..."
        '_SSTab1_TabPage7
        Me._SSTab1_TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage7.Controls.Add(Me.fra_FonteTi)
        Me._SSTab1_TabPage7.Controls.Add(Me.fra_FonteGe)
        Me._SSTab1_TabPage7.Controls.Add(Me.fra_AlinhamentoVerticalTxt)
        Me._SSTab1_TabPage7.Controls.Add(Me.fra_EspaçamentoLinha)
        Me._SSTab1_TabPage7.Location = New System.Drawing.Point(4, 40)
        Me._SSTab1_TabPage7.Name = "_SSTab1_TabPage7"
        Me._SSTab1_TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage7.Size = New System.Drawing.Size(612, 286)
        Me._SSTab1_TabPage7.TabIndex = 7
        Me._SSTab1_TabPage7.Text = "Fontes Textos"
        'fra_FonteTi
        Me.fra_FonteTi.Controls.Add(Me._lbl_Fonte_2)
        Me.fra_FonteTi.Controls.Add(Me._lbl_Tamanho_2)
        Me.fra_FonteTi.Controls.Add(Me._lbl_Estilo_2)
        Me.fra_FonteTi.Controls.Add(Me._lbl_Efeitos_2)
        Me.fra_FonteTi.Controls.Add(Me._lbl_Cor_2)
        Me.fra_FonteTi.Controls.Add(Me.txt_FNomTi)
        Me.fra_FonteTi.Controls.Add(Me.txt_FTamTi)
        Me.fra_FonteTi.Controls.Add(Me.chk_FBolTi)
        Me.fra_FonteTi.Controls.Add(Me.chk_FItaTi)
        Me.fra_FonteTi.Controls.Add(Me.chk_FUndTi)
        Me.fra_FonteTi.Controls.Add(Me.chk_FStrTi)
        Me.fra_FonteTi.Controls.Add(Me.txt_FColTi)
        Me.fra_FonteTi.Controls.Add(Me.txt_ExemploTi)
        Me.fra_FonteTi.Controls.Add(Me.cmd_AlteraFonteTitulo)
        Me.fra_FonteTi.Location = New System.Drawing.Point(8, 8)
        Me.fra_FonteTi.Name = "fra_FonteTi"
        Me.fra_FonteTi.Size = New System.Drawing.Size(280, 214)
        Me.fra_FonteTi.TabIndex = 0
        Me.fra_FonteTi.TabStop = False
        Me.fra_FonteTi.Text = " Fonte dos Títulos "
        Me._lbl_Fonte_2.AutoSize = True
        Me._lbl_Fonte_2.Location = New System.Drawing.Point(10, 23)
        Me._lbl_Fonte_2.Name = "_lbl_Fonte_2"
        Me._lbl_Fonte_2.Size = New System.Drawing.Size(40, 13)
        Me._lbl_Fonte_2.TabIndex = 0
        Me._lbl_Fonte_2.Text = "Fonte:"
        Me._lbl_Tamanho_2.AutoSize = True
        Me._lbl_Tamanho_2.Location = New System.Drawing.Point(10, 47)
        Me._lbl_Tamanho_2.Name = "_lbl_Tamanho_2"
        Me._lbl_Tamanho_2.Size = New System.Drawing.Size(52, 13)
        Me._lbl_Tamanho_2.TabIndex = 1
        Me._lbl_Tamanho_2.Text = "Tamanho:"
        Me._lbl_Estilo_2.AutoSize = True
        Me._lbl_Estilo_2.Location = New System.Drawing.Point(10, 71)
        Me._lbl_Estilo_2.Name = "_lbl_Estilo_2"
        Me._lbl_Estilo_2.Size = New System.Drawing.Size(46, 13)
        Me._lbl_Estilo_2.TabIndex = 2
        Me._lbl_Estilo_2.Text = "Estilo:"
        Me._lbl_Efeitos_2.AutoSize = True
        Me._lbl_Efeitos_2.Location = New System.Drawing.Point(10, 95)
        Me._lbl_Efeitos_2.Name = "_lbl_Efeitos_2"
        Me._lbl_Efeitos_2.Size = New System.Drawing.Size(52, 13)
        Me._lbl_Efeitos_2.TabIndex = 3
        Me._lbl_Efeitos_2.Text = "Efeitos:"
        Me._lbl_Cor_2.AutoSize = True
        Me._lbl_Cor_2.Location = New System.Drawing.Point(10, 119)
        Me._lbl_Cor_2.Name = "_lbl_Cor_2"
        Me._lbl_Cor_2.Size = New System.Drawing.Size(28, 13)
        Me._lbl_Cor_2.TabIndex = 4
        Me._lbl_Cor_2.Text = "Cor:"
        Me.txt_FNomTi.BackColor = System.Drawing.SystemColors.Window
        Me.txt_FNomTi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txt_FNomTi.Location = New System.Drawing.Point(70, 20)
        Me.txt_FNomTi.Name = "txt_FNomTi"
        Me.txt_FNomTi.Size = New System.Drawing.Size(200, 20)
        Me.txt_FNomTi.TabIndex = 5
        Me.txt_FTamTi.BackColor = System.Drawing.SystemColors.Window
        Me.txt_FTamTi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txt_FTamTi.Location = New System.Drawing.Point(70, 44)
        Me.txt_FTamTi.Name = "txt_FTamTi"
        Me.txt_FTamTi.Size = New System.Drawing.Size(50, 20)
        Me.txt_FTamTi.TabIndex = 6
        Me.chk_FBolTi.AutoCheck = False
        Me.chk_FBolTi.AutoSize = True
        Me.chk_FBolTi.Location = New System.Drawing.Point(70, 68)
        Me.chk_FBolTi.Name = "chk_FBolTi"
        Me.chk_FBolTi.Size = New System.Drawing.Size(64, 20)
        Me.chk_FBolTi.TabIndex = 7
        Me.chk_FBolTi.Text = "Negrito"
        Me.chk_FItaTi.AutoCheck = False
        Me.chk_FItaTi.AutoSize = True
        Me.chk_FItaTi.Location = New System.Drawing.Point(164, 68)
        Me.chk_FItaTi.Name = "chk_FItaTi"
        Me.chk_FItaTi.Size = New System.Drawing.Size(58, 20)
        Me.chk_FItaTi.TabIndex = 8
        Me.chk_FItaTi.Text = "Itálico"
        Me.chk_FUndTi.AutoCheck = False
        Me.chk_FUndTi.AutoSize = True
        Me.chk_FUndTi.Location = New System.Drawing.Point(70, 92)
        Me.chk_FUndTi.Name = "chk_FUndTi"
        Me.chk_FUndTi.Size = New System.Drawing.Size(80, 20)
        Me.chk_FUndTi.TabIndex = 9
        Me.chk_FUndTi.Text = "Sublinhado"
        Me.chk_FStrTi.AutoCheck = False
        Me.chk_FStrTi.AutoSize = True
        Me.chk_FStrTi.Location = New System.Drawing.Point(164, 92)
        Me.chk_FStrTi.Name = "chk_FStrTi"
        Me.chk_FStrTi.Size = New System.Drawing.Size(64, 20)
        Me.chk_FStrTi.TabIndex = 10
        Me.chk_FStrTi.Text = "Riscado"
        Me.txt_FColTi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_FColTi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_FColTi.Location = New System.Drawing.Point(70, 116)
        Me.txt_FColTi.Name = "txt_FColTi"
        Me.txt_FColTi.Size = New System.Drawing.Size(50, 20)
        Me.txt_FColTi.TabIndex = 11
        Me.txt_ExemploTi.Location = New System.Drawing.Point(10, 142)
        Me.txt_ExemploTi.Multiline = True
        Me.txt_ExemploTi.Name = "txt_ExemploTi"
        Me.txt_ExemploTi.ReadOnly = True
        Me.txt_ExemploTi.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ExemploTi.Size = New System.Drawing.Size(260, 36)
        Me.txt_ExemploTi.TabIndex = 12
        Me.txt_ExemploTi.TabStop = False
        Me.txt_ExemploTi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_ExemploTi.Text = "Exemplo de impressão"
        Me.cmd_AlteraFonteTitulo.Location = New System.Drawing.Point(10, 182)
        Me.cmd_AlteraFonteTitulo.Name = "cmd_AlteraFonteTitulo"
        Me.cmd_AlteraFonteTitulo.Size = New System.Drawing.Size(260, 24)
        Me.cmd_AlteraFonteTitulo.TabIndex = 13
        Me.cmd_AlteraFonteTitulo.Text = "&Alterar fonte"
        'fra_FonteGe
        Me.fra_FonteGe.Controls.Add(Me._lbl_Fonte_3)
        Me.fra_FonteGe.Controls.Add(Me._lbl_Tamanho_3)
        Me.fra_FonteGe.Controls.Add(Me._lbl_Estilo_3)
        Me.fra_FonteGe.Controls.Add(Me._lbl_Efeitos_3)
        Me.fra_FonteGe.Controls.Add(Me._lbl_Cor_3)
        Me.fra_FonteGe.Controls.Add(Me.txt_FNomGe)
        Me.fra_FonteGe.Controls.Add(Me.txt_FTamGe)
        Me.fra_FonteGe.Controls.Add(Me.chk_FBolGe)
        Me.fra_FonteGe.Controls.Add(Me.chk_FItaGe)
        Me.fra_FonteGe.Controls.Add(Me.chk_FUndGe)
        Me.fra_FonteGe.Controls.Add(Me.chk_FStrGe)
        Me.fra_FonteGe.Controls.Add(Me.txt_FColGe)
        Me.fra_FonteGe.Controls.Add(Me.txt_ExemploGe)
        Me.fra_FonteGe.Controls.Add(Me.cmd_AlteraFonteGeral)
        Me.fra_FonteGe.Location = New System.Drawing.Point(292, 8)
        Me.fra_FonteGe.Name = "fra_FonteGe"
        Me.fra_FonteGe.Size = New System.Drawing.Size(280, 214)
        Me.fra_FonteGe.TabIndex = 1
        Me.fra_FonteGe.TabStop = False
        Me.fra_FonteGe.Text = " Fonte dos Textos "
        Me._lbl_Fonte_3.AutoSize = True
        Me._lbl_Fonte_3.Location = New System.Drawing.Point(10, 23)
        Me._lbl_Fonte_3.Name = "_lbl_Fonte_3"
        Me._lbl_Fonte_3.Size = New System.Drawing.Size(40, 13)
        Me._lbl_Fonte_3.TabIndex = 0
        Me._lbl_Fonte_3.Text = "Fonte:"
        Me._lbl_Tamanho_3.AutoSize = True
        Me._lbl_Tamanho_3.Location = New System.Drawing.Point(10, 47)
        Me._lbl_Tamanho_3.Name = "_lbl_Tamanho_3"
        Me._lbl_Tamanho_3.Size = New System.Drawing.Size(52, 13)
        Me._lbl_Tamanho_3.TabIndex = 1
        Me._lbl_Tamanho_3.Text = "Tamanho:"
        Me._lbl_Estilo_3.AutoSize = True
        Me._lbl_Estilo_3.Location = New System.Drawing.Point(10, 71)
        Me._lbl_Estilo_3.Name = "_lbl_Estilo_3"
        Me._lbl_Estilo_3.Size = New System.Drawing.Size(46, 13)
        Me._lbl_Estilo_3.TabIndex = 2
        Me._lbl_Estilo_3.Text = "Estilo:"
        Me._lbl_Efeitos_3.AutoSize = True
        Me._lbl_Efeitos_3.Location = New System.Drawing.Point(10, 95)
        Me._lbl_Efeitos_3.Name = "_lbl_Efeitos_3"
        Me._lbl_Efeitos_3.Size = New System.Drawing.Size(52, 13)
        Me._lbl_Efeitos_3.TabIndex = 3
        Me._lbl_Efeitos_3.Text = "Efeitos:"
        Me._lbl_Cor_3.AutoSize = True
        Me._lbl_Cor_3.Location = New System.Drawing.Point(10, 119)
        Me._lbl_Cor_3.Name = "_lbl_Cor_3"
        Me._lbl_Cor_3.Size = New System.Drawing.Size(28, 13)
        Me._lbl_Cor_3.TabIndex = 4
        Me._lbl_Cor_3.Text = "Cor:"
        Me.txt_FNomGe.BackColor = System.Drawing.SystemColors.Window
        Me.txt_FNomGe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txt_FNomGe.Location = New System.Drawing.Point(70, 20)
        Me.txt_FNomGe.Name = "txt_FNomGe"
        Me.txt_FNomGe.Size = New System.Drawing.Size(200, 20)
        Me.txt_FNomGe.TabIndex = 5
        Me.txt_FTamGe.BackColor = System.Drawing.SystemColors.Window
        Me.txt_FTamGe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txt_FTamGe.Location = New System.Drawing.Point(70, 44)
        Me.txt_FTamGe.Name = "txt_FTamGe"
        Me.txt_FTamGe.Size = New System.Drawing.Size(50, 20)
        Me.txt_FTamGe.TabIndex = 6
        Me.chk_FBolGe.AutoCheck = False
        Me.chk_FBolGe.AutoSize = True
        Me.chk_FBolGe.Location = New System.Drawing.Point(70, 68)
        Me.chk_FBolGe.Name = "chk_FBolGe"
        Me.chk_FBolGe.Size = New System.Drawing.Size(64, 20)
        Me.chk_FBolGe.TabIndex = 7
        Me.chk_FBolGe.Text = "Negrito"
        Me.chk_FItaGe.AutoCheck = False
        Me.chk_FItaGe.AutoSize = True
        Me.chk_FItaGe.Location = New System.Drawing.Point(164, 68)
        Me.chk_FItaGe.Name = "chk_FItaGe"
        Me.chk_FItaGe.Size = New System.Drawing.Size(58, 20)
        Me.chk_FItaGe.TabIndex = 8
        Me.chk_FItaGe.Text = "Itálico"
        Me.chk_FUndGe.AutoCheck = False
        Me.chk_FUndGe.AutoSize = True
        Me.chk_FUndGe.Location = New System.Drawing.Point(70, 92)
        Me.chk_FUndGe.Name = "chk_FUndGe"
        Me.chk_FUndGe.Size = New System.Drawing.Size(80, 20)
        Me.chk_FUndGe.TabIndex = 9
        Me.chk_FUndGe.Text = "Sublinhado"
        Me.chk_FStrGe.AutoCheck = False
        Me.chk_FStrGe.AutoSize = True
        Me.chk_FStrGe.Location = New System.Drawing.Point(164, 92)
        Me.chk_FStrGe.Name = "chk_FStrGe"
        Me.chk_FStrGe.Size = New System.Drawing.Size(64, 20)
        Me.chk_FStrGe.TabIndex = 10
        Me.chk_FStrGe.Text = "Riscado"
        Me.txt_FColGe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_FColGe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_FColGe.Location = New System.Drawing.Point(70, 116)
        Me.txt_FColGe.Name = "txt_FColGe"
        Me.txt_FColGe.Size = New System.Drawing.Size(50, 20)
        Me.txt_FColGe.TabIndex = 11
        Me.txt_ExemploGe.Location = New System.Drawing.Point(10, 142)
        Me.txt_ExemploGe.Multiline = True
        Me.txt_ExemploGe.Name = "txt_ExemploGe"
        Me.txt_ExemploGe.ReadOnly = True
        Me.txt_ExemploGe.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ExemploGe.Size = New System.Drawing.Size(260, 36)
        Me.txt_ExemploGe.TabIndex = 12
        Me.txt_ExemploGe.TabStop = False
        Me.txt_ExemploGe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_ExemploGe.Text = "Exemplo de impressão"
        Me.cmd_AlteraFonteGeral.Location = New System.Drawing.Point(10, 182)
        Me.cmd_AlteraFonteGeral.Name = "cmd_AlteraFonteGeral"
        Me.cmd_AlteraFonteGeral.Size = New System.Drawing.Size(260, 24)
        Me.cmd_AlteraFonteGeral.TabIndex = 13
        Me.cmd_AlteraFonteGeral.Text = "&Alterar fonte"
        'fra_AlinhamentoVerticalTxt
        Me.fra_AlinhamentoVerticalTxt.Controls.Add(Me.opt_AlinhamentoVerticalSuperior)
        Me.fra_AlinhamentoVerticalTxt.Controls.Add(Me.opt_AlinhamentoVerticalCentral)
        Me.fra_AlinhamentoVerticalTxt.Location = New System.Drawing.Point(8, 228)
        Me.fra_AlinhamentoVerticalTxt.Name = "fra_AlinhamentoVerticalTxt"
        Me.fra_AlinhamentoVerticalTxt.Size = New System.Drawing.Size(280, 50)
        Me.fra_AlinhamentoVerticalTxt.TabIndex = 2
        Me.fra_AlinhamentoVerticalTxt.TabStop = False
        Me.fra_AlinhamentoVerticalTxt.Text = " Alinhamento Vertical dos Textos "
        Me.opt_AlinhamentoVerticalSuperior.AutoSize = True
        Me.opt_AlinhamentoVerticalSuperior.Location = New System.Drawing.Point(16, 22)
        Me.opt_AlinhamentoVerticalSuperior.Name = "opt_AlinhamentoVerticalSuperior"
        Me.opt_AlinhamentoVerticalSuperior.Size = New System.Drawing.Size(68, 17)
        Me.opt_AlinhamentoVerticalSuperior.TabIndex = 0
        Me.opt_AlinhamentoVerticalSuperior.Text = "Superior"
        Me.opt_AlinhamentoVerticalCentral.AutoSize = True
        Me.opt_AlinhamentoVerticalCentral.Location = New System.Drawing.Point(140, 22)
        Me.opt_AlinhamentoVerticalCentral.Name = "opt_AlinhamentoVerticalCentral"
        Me.opt_AlinhamentoVerticalCentral.Size = New System.Drawing.Size(62, 17)
        Me.opt_AlinhamentoVerticalCentral.TabIndex = 1
        Me.opt_AlinhamentoVerticalCentral.Text = "Central"
        'fra_EspaçamentoLinha
        Me.fra_EspaçamentoLinha.Controls.Add(Me.opt_EspacamentoLinhaSimples1)
        Me.fra_EspaçamentoLinha.Controls.Add(Me.opt_EspacamentoLinha15)
        Me.fra_EspaçamentoLinha.Controls.Add(Me.opt_EspacamentoLinhaDuplo2)
        Me.fra_EspaçamentoLinha.Location = New System.Drawing.Point(292, 228)
        Me.fra_EspaçamentoLinha.Name = "fra_EspaçamentoLinha"
        Me.fra_EspaçamentoLinha.Size = New System.Drawing.Size(280, 50)
        Me.fra_EspaçamentoLinha.TabIndex = 3
        Me.fra_EspaçamentoLinha.TabStop = False
        Me.fra_EspaçamentoLinha.Text = " Espaçamento entre Linhas "
        Me.opt_EspacamentoLinhaSimples1.AutoSize = True
        Me.opt_EspacamentoLinhaSimples1.Location = New System.Drawing.Point(12, 22)
        Me.opt_EspacamentoLinhaSimples1.Name = "opt_EspacamentoLinhaSimples1"
        Me.opt_EspacamentoLinhaSimples1.Size = New System.Drawing.Size(66, 17)
        Me.opt_EspacamentoLinhaSimples1.TabIndex = 0
        Me.opt_EspacamentoLinhaSimples1.Text = "Simples"
        Me.opt_EspacamentoLinha15.AutoSize = True
        Me.opt_EspacamentoLinha15.Location = New System.Drawing.Point(100, 22)
        Me.opt_EspacamentoLinha15.Name = "opt_EspacamentoLinha15"
        Me.opt_EspacamentoLinha15.Size = New System.Drawing.Size(74, 17)
        Me.opt_EspacamentoLinha15.TabIndex = 1
        Me.opt_EspacamentoLinha15.Text = "1,5 linhas"
        Me.opt_EspacamentoLinhaDuplo2.AutoSize = True
        Me.opt_EspacamentoLinhaDuplo2.Location = New System.Drawing.Point(196, 22)
        Me.opt_EspacamentoLinhaDuplo2.Name = "opt_EspacamentoLinhaDuplo2"
        Me.opt_EspacamentoLinhaDuplo2.Size = New System.Drawing.Size(54, 17)
        Me.opt_EspacamentoLinhaDuplo2.TabIndex = 2
        Me.opt_EspacamentoLinhaDuplo2.Text = "Duplo"
        '_SSTab1_TabPage8
        Me._SSTab1_TabPage8.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage8.Controls.Add(Me.fra_Iniciar)
        Me._SSTab1_TabPage8.Location = New System.Drawing.Point(4, 40)
        Me._SSTab1_TabPage8.Name = "_SSTab1_TabPage8"
        Me._SSTab1_TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage8.Size = New System.Drawing.Size(612, 286)
        Me._SSTab1_TabPage8.TabIndex = 8
        Me._SSTab1_TabPage8.Text = "Diversos"
        'fra_Iniciar
        Me.fra_Iniciar.Controls.Add(Me.txt_Programa_1)
        Me.fra_Iniciar.Controls.Add(Me.cmd_LocalizarPRG_1)
        Me.fra_Iniciar.Location = New System.Drawing.Point(8, 8)
        Me.fra_Iniciar.Name = "fra_Iniciar"
        Me.fra_Iniciar.Size = New System.Drawing.Size(564, 60)
        Me.fra_Iniciar.TabIndex = 0
        Me.fra_Iniciar.TabStop = False
        Me.fra_Iniciar.Text = " Programa ou Comandos a Executar ao Iniciar o Sistema "
        Me.txt_Programa_1.Location = New System.Drawing.Point(12, 25)
        Me.txt_Programa_1.Name = "txt_Programa_1"
        Me.txt_Programa_1.Size = New System.Drawing.Size(500, 20)
        Me.txt_Programa_1.TabIndex = 0
        Me.cmd_LocalizarPRG_1.Location = New System.Drawing.Point(520, 23)
        Me.cmd_LocalizarPRG_1.Name = "cmd_LocalizarPRG_1"
        Me.cmd_LocalizarPRG_1.Size = New System.Drawing.Size(32, 24)
        Me.cmd_LocalizarPRG_1.TabIndex = 1
        Me.cmd_LocalizarPRG_1.Text = "..."
        '_SSTab1_TabPage9
        Me._SSTab1_TabPage9.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage9.Controls.Add(Me.fra_DDI_DDD_Phone)
        Me._SSTab1_TabPage9.Controls.Add(Me.GroupBox1)
        Me._SSTab1_TabPage9.Location = New System.Drawing.Point(4, 40)
        Me._SSTab1_TabPage9.Name = "_SSTab1_TabPage9"
        Me._SSTab1_TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage9.Size = New System.Drawing.Size(612, 286)
        Me._SSTab1_TabPage9.TabIndex = 9
        Me._SSTab1_TabPage9.Text = "WhatsApp/SMS"
        'fra_DDI_DDD_Phone
        Me.fra_DDI_DDD_Phone.Controls.Add(Me.lbl_SeuTefone)
        Me.fra_DDI_DDD_Phone.Controls.Add(Me.txt_YourPhoneDDI)
        Me.fra_DDI_DDD_Phone.Controls.Add(Me.lbl_DDDTelefone)
        Me.fra_DDI_DDD_Phone.Controls.Add(Me.txt_YourPhone)
        Me.fra_DDI_DDD_Phone.Controls.Add(Me.lbl_Tipo)
        Me.fra_DDI_DDD_Phone.Controls.Add(Me.cbo_TipoWhatsAppSMS)
        Me.fra_DDI_DDD_Phone.Location = New System.Drawing.Point(8, 8)
        Me.fra_DDI_DDD_Phone.Name = "fra_DDI_DDD_Phone"
        Me.fra_DDI_DDD_Phone.Size = New System.Drawing.Size(566, 52)
        Me.fra_DDI_DDD_Phone.TabIndex = 0
        Me.fra_DDI_DDD_Phone.TabStop = False
        Me.fra_DDI_DDD_Phone.Text = " Telefone de Origem e Tipo/Provedor das Mensagens "
        Me.lbl_SeuTefone.AutoSize = True
        Me.lbl_SeuTefone.Location = New System.Drawing.Point(10, 24)
        Me.lbl_SeuTefone.Name = "lbl_SeuTefone"
        Me.lbl_SeuTefone.Size = New System.Drawing.Size(118, 13)
        Me.lbl_SeuTefone.TabIndex = 0
        Me.lbl_SeuTefone.Text = "Seu telefone - DDI:"
        Me.txt_YourPhoneDDI.Location = New System.Drawing.Point(118, 21)
        Me.txt_YourPhoneDDI.Name = "txt_YourPhoneDDI"
        Me.txt_YourPhoneDDI.Size = New System.Drawing.Size(40, 20)
        Me.txt_YourPhoneDDI.TabIndex = 1
        Me.lbl_DDDTelefone.AutoSize = True
        Me.lbl_DDDTelefone.Location = New System.Drawing.Point(168, 24)
        Me.lbl_DDDTelefone.Name = "lbl_DDDTelefone"
        Me.lbl_DDDTelefone.Size = New System.Drawing.Size(94, 13)
        Me.lbl_DDDTelefone.TabIndex = 2
        Me.lbl_DDDTelefone.Text = "DDD e telefone:"
        Me.txt_YourPhone.Location = New System.Drawing.Point(260, 21)
        Me.txt_YourPhone.Name = "txt_YourPhone"
        Me.txt_YourPhone.Size = New System.Drawing.Size(118, 20)
        Me.txt_YourPhone.TabIndex = 3
        Me.lbl_Tipo.AutoSize = True
        Me.lbl_Tipo.Location = New System.Drawing.Point(390, 24)
        Me.lbl_Tipo.Name = "lbl_Tipo"
        Me.lbl_Tipo.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Tipo.TabIndex = 4
        Me.lbl_Tipo.Text = "Tipo:"
        Me.cbo_TipoWhatsAppSMS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TipoWhatsAppSMS.FormattingEnabled = True
        Me.cbo_TipoWhatsAppSMS.Location = New System.Drawing.Point(424, 21)
        Me.cbo_TipoWhatsAppSMS.Name = "cbo_TipoWhatsAppSMS"
        Me.cbo_TipoWhatsAppSMS.Size = New System.Drawing.Size(132, 21)
        Me.cbo_TipoWhatsAppSMS.TabIndex = 5
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.fra_WhatsAPP_Nice)
        Me.GroupBox1.Controls.Add(Me.fra_WhatsAPP_ChatAPI)
        Me.GroupBox1.Controls.Add(Me.fra_WhatsAPP_Mate)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(566, 192)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Provedores "
        'fra_WhatsAPP_Nice
        Me.fra_WhatsAPP_Nice.Controls.Add(Me.lbl_IDNice)
        Me.fra_WhatsAPP_Nice.Controls.Add(Me.txt_YourIDNice)
        Me.fra_WhatsAPP_Nice.Controls.Add(Me.lnk_niceapi)
        Me.fra_WhatsAPP_Nice.Location = New System.Drawing.Point(8, 16)
        Me.fra_WhatsAPP_Nice.Name = "fra_WhatsAPP_Nice"
        Me.fra_WhatsAPP_Nice.Size = New System.Drawing.Size(270, 70)
        Me.fra_WhatsAPP_Nice.TabIndex = 0
        Me.fra_WhatsAPP_Nice.TabStop = False
        Me.fra_WhatsAPP_Nice.Text = " WhatsAppNice "
        Me.lbl_IDNice.AutoSize = True
        Me.lbl_IDNice.Location = New System.Drawing.Point(8, 23)
        Me.lbl_IDNice.Name = "lbl_IDNice"
        Me.lbl_IDNice.Size = New System.Drawing.Size(64, 13)
        Me.lbl_IDNice.TabIndex = 0
        Me.lbl_IDNice.Text = "ID/Código:"
        Me.txt_YourIDNice.Location = New System.Drawing.Point(76, 20)
        Me.txt_YourIDNice.Name = "txt_YourIDNice"
        Me.txt_YourIDNice.Size = New System.Drawing.Size(184, 20)
        Me.txt_YourIDNice.TabIndex = 1
        Me.lnk_niceapi.AutoSize = True
        Me.lnk_niceapi.Location = New System.Drawing.Point(8, 48)
        Me.lnk_niceapi.Name = "lnk_niceapi"
        Me.lnk_niceapi.Size = New System.Drawing.Size(60, 13)
        Me.lnk_niceapi.TabIndex = 2
        Me.lnk_niceapi.Text = "niceapi.net"
        'fra_WhatsAPP_ChatAPI
        Me.fra_WhatsAPP_ChatAPI.Controls.Add(Me.lbl_UrlChatAPI)
        Me.fra_WhatsAPP_ChatAPI.Controls.Add(Me.txt_YourUrlChatAPI)
        Me.fra_WhatsAPP_ChatAPI.Controls.Add(Me.lbl_TokenChatAPI)
        Me.fra_WhatsAPP_ChatAPI.Controls.Add(Me.txt_YourTokenChatAPI)
        Me.fra_WhatsAPP_ChatAPI.Controls.Add(Me.lnk_whatschatapi)
        Me.fra_WhatsAPP_ChatAPI.Location = New System.Drawing.Point(8, 90)
        Me.fra_WhatsAPP_ChatAPI.Name = "fra_WhatsAPP_ChatAPI"
        Me.fra_WhatsAPP_ChatAPI.Size = New System.Drawing.Size(270, 96)
        Me.fra_WhatsAPP_ChatAPI.TabIndex = 1
        Me.fra_WhatsAPP_ChatAPI.TabStop = False
        Me.fra_WhatsAPP_ChatAPI.Text = " WhatsChatAPI "
        Me.lbl_UrlChatAPI.AutoSize = True
        Me.lbl_UrlChatAPI.Location = New System.Drawing.Point(8, 23)
        Me.lbl_UrlChatAPI.Name = "lbl_UrlChatAPI"
        Me.lbl_UrlChatAPI.Size = New System.Drawing.Size(28, 13)
        Me.lbl_UrlChatAPI.TabIndex = 0
        Me.lbl_UrlChatAPI.Text = "URL:"
        Me.txt_YourUrlChatAPI.Location = New System.Drawing.Point(76, 20)
        Me.txt_YourUrlChatAPI.Name = "txt_YourUrlChatAPI"
        Me.txt_YourUrlChatAPI.Size = New System.Drawing.Size(184, 20)
        Me.txt_YourUrlChatAPI.TabIndex = 1
        Me.lbl_TokenChatAPI.AutoSize = True
        Me.lbl_TokenChatAPI.Location = New System.Drawing.Point(8, 49)
        Me.lbl_TokenChatAPI.Name = "lbl_TokenChatAPI"
        Me.lbl_TokenChatAPI.Size = New System.Drawing.Size(40, 13)
        Me.lbl_TokenChatAPI.TabIndex = 2
        Me.lbl_TokenChatAPI.Text = "Token:"
        Me.txt_YourTokenChatAPI.Location = New System.Drawing.Point(76, 46)
        Me.txt_YourTokenChatAPI.Name = "txt_YourTokenChatAPI"
        Me.txt_YourTokenChatAPI.Size = New System.Drawing.Size(184, 20)
        Me.txt_YourTokenChatAPI.TabIndex = 3
        Me.lnk_whatschatapi.AutoSize = True
        Me.lnk_whatschatapi.Location = New System.Drawing.Point(8, 74)
        Me.lnk_whatschatapi.Name = "lnk_whatschatapi"
        Me.lnk_whatschatapi.Size = New System.Drawing.Size(90, 13)
        Me.lnk_whatschatapi.TabIndex = 4
        Me.lnk_whatschatapi.Text = "app.chat-api.com"
        'fra_WhatsAPP_Mate
        Me.fra_WhatsAPP_Mate.Controls.Add(Me.lbl_InstanceMate)
        Me.fra_WhatsAPP_Mate.Controls.Add(Me.txt_YourInstanceMate)
        Me.fra_WhatsAPP_Mate.Controls.Add(Me.lbl_IDMate)
        Me.fra_WhatsAPP_Mate.Controls.Add(Me.txt_YourIDMate)
        Me.fra_WhatsAPP_Mate.Controls.Add(Me.lbl_SecretMate)
        Me.fra_WhatsAPP_Mate.Controls.Add(Me.txt_YourSecretMate)
        Me.fra_WhatsAPP_Mate.Controls.Add(Me.lnk_whatsmate)
        Me.fra_WhatsAPP_Mate.Location = New System.Drawing.Point(288, 16)
        Me.fra_WhatsAPP_Mate.Name = "fra_WhatsAPP_Mate"
        Me.fra_WhatsAPP_Mate.Size = New System.Drawing.Size(270, 124)
        Me.fra_WhatsAPP_Mate.TabIndex = 2
        Me.fra_WhatsAPP_Mate.TabStop = False
        Me.fra_WhatsAPP_Mate.Text = " WhatsAppMate "
        Me.lbl_InstanceMate.AutoSize = True
        Me.lbl_InstanceMate.Location = New System.Drawing.Point(8, 23)
        Me.lbl_InstanceMate.Name = "lbl_InstanceMate"
        Me.lbl_InstanceMate.Size = New System.Drawing.Size(58, 13)
        Me.lbl_InstanceMate.TabIndex = 0
        Me.lbl_InstanceMate.Text = "Instance:"
        Me.txt_YourInstanceMate.Location = New System.Drawing.Point(76, 20)
        Me.txt_YourInstanceMate.Name = "txt_YourInstanceMate"
        Me.txt_YourInstanceMate.Size = New System.Drawing.Size(184, 20)
        Me.txt_YourInstanceMate.TabIndex = 1
        Me.lbl_IDMate.AutoSize = True
        Me.lbl_IDMate.Location = New System.Drawing.Point(8, 49)
        Me.lbl_IDMate.Name = "lbl_IDMate"
        Me.lbl_IDMate.Size = New System.Drawing.Size(22, 13)
        Me.lbl_IDMate.TabIndex = 2
        Me.lbl_IDMate.Text = "ID:"
        Me.txt_YourIDMate.Location = New System.Drawing.Point(76, 46)
        Me.txt_YourIDMate.Name = "txt_YourIDMate"
        Me.txt_YourIDMate.Size = New System.Drawing.Size(184, 20)
        Me.txt_YourIDMate.TabIndex = 3
        Me.lbl_SecretMate.AutoSize = True
        Me.lbl_SecretMate.Location = New System.Drawing.Point(8, 75)
        Me.lbl_SecretMate.Name = "lbl_SecretMate"
        Me.lbl_SecretMate.Size = New System.Drawing.Size(46, 13)
        Me.lbl_SecretMate.TabIndex = 4
        Me.lbl_SecretMate.Text = "Secret:"
        Me.txt_YourSecretMate.Location = New System.Drawing.Point(76, 72)
        Me.txt_YourSecretMate.Name = "txt_YourSecretMate"
        Me.txt_YourSecretMate.Size = New System.Drawing.Size(184, 20)
        Me.txt_YourSecretMate.TabIndex = 5
        Me.lnk_whatsmate.AutoSize = True
        Me.lnk_whatsmate.Location = New System.Drawing.Point(8, 100)
        Me.lnk_whatsmate.Name = "lnk_whatsmate"
        Me.lnk_whatsmate.Size = New System.Drawing.Size(76, 13)
        Me.lnk_whatsmate.TabIndex = 6
        Me.lnk_whatsmate.Text = "whatsmate.net"
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.cmd_Salvar)
        Me.GroupBox2.Controls.Add(Me.cmd_Cancelar)
        Me.GroupBox2.Location = New System.Drawing.Point(428, 340)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 48)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = ""
        Me.cmd_Salvar.Location = New System.Drawing.Point(10, 14)
        Me.cmd_Salvar.Name = "cmd_Salvar"
        Me.cmd_Salvar.Size = New System.Drawing.Size(86, 26)
        Me.cmd_Salvar.TabIndex = 0
        Me.cmd_Salvar.Text = "&Salvar"
        Me.cmd_Cancelar.Location = New System.Drawing.Point(104, 14)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.Size = New System.Drawing.Size(86, 26)
        Me.cmd_Cancelar.TabIndex = 1
        Me.cmd_Cancelar.Text = "&Cancelar"
        'ImageList1
        'Left empty: no resources are read. DirListBoxBD/DirListBoxFI use it for their node images.
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        'FontDialog
        Me.FontDialog.ShowColor = True
        'ToolTip1
        Me.ToolTip1.SetToolTip(Me.txt_TamanhoAltura, "Altura do papel (mm)")
        Me.ToolTip1.SetToolTip(Me.txt_TamanhoLargura, "Largura do papel (mm)")
        'frm_Configuracoes
        'No scaling: the Load event places the folder trees at fixed pixel positions on the pages.
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancelar
        Me.ClientSize = New System.Drawing.Size(636, 396)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_Configuracoes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Configurações"
        CType(Me.img_Logoti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_RodBarraEspessura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_CabBarraEspessura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_MargemInferior1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_MargemDireita3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_MargemEsquerda2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_MargemSuperior0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tba_MsgIntervalo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        Me.fra_Versao.ResumeLayout(False)
        Me.fra_Versao.PerformLayout()
        Me.fra_PeriodoCopiaBD.ResumeLayout(False)
        Me.fra_PeriodoCopiaBD.PerformLayout()
        Me.fra_BDados.ResumeLayout(False)
        Me.fra_BDados.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        Me.fra_MsgHabilitar.ResumeLayout(False)
        Me.fra_MsgHabilitar.PerformLayout()
        Me.fra_MsgIntervalo.ResumeLayout(False)
        Me.fra_MsgIntervalo.PerformLayout()
        Me.fra_FotosImagens.ResumeLayout(False)
        Me.fra_FotosImagens.PerformLayout()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage2.PerformLayout()
        Me.fra_Orientacao.ResumeLayout(False)
        Me.fra_Orientacao.PerformLayout()
        Me.Picture2.ResumeLayout(False)
        Me.Picture3.ResumeLayout(False)
        Me.fra_Tipo.ResumeLayout(False)
        Me.fra_Tipo.PerformLayout()
        Me.fra_Margens.ResumeLayout(False)
        Me.fra_Margens.PerformLayout()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._SSTab1_TabPage3.PerformLayout()
        Me.fra_CabHabilita.ResumeLayout(False)
        Me.fra_CabHabilita.PerformLayout()
        Me.fra_CabAlinhamento.ResumeLayout(False)
        Me.fra_CabAlinhamento.PerformLayout()
        Me.fra_CabLinhas.ResumeLayout(False)
        Me.fra_CabLinhas.PerformLayout()
        Me.fra_CabBarra.ResumeLayout(False)
        Me.fra_CabBarra.PerformLayout()
        Me._SSTab1_TabPage4.ResumeLayout(False)
        Me._SSTab1_TabPage4.PerformLayout()
        Me.fra_RodHabilita.ResumeLayout(False)
        Me.fra_RodHabilita.PerformLayout()
        Me.fra_RodAlinhamento.ResumeLayout(False)
        Me.fra_RodAlinhamento.PerformLayout()
        Me.fra_RodLinhas.ResumeLayout(False)
        Me.fra_RodLinhas.PerformLayout()
        Me.fra_RodBarra.ResumeLayout(False)
        Me.fra_RodBarra.PerformLayout()
        Me._SSTab1_TabPage5.ResumeLayout(False)
        Me._SSTab1_TabPage5.PerformLayout()
        Me.fra_FonteC1.ResumeLayout(False)
        Me.fra_FonteC1.PerformLayout()
        Me.fra_FonteC2.ResumeLayout(False)
        Me.fra_FonteC2.PerformLayout()
        Me._SSTab1_TabPage6.ResumeLayout(False)
        Me._SSTab1_TabPage6.PerformLayout()
        Me.fra_LogHabilita.ResumeLayout(False)
        Me.fra_LogHabilita.PerformLayout()
        Me.fra_LogAlinhamento.ResumeLayout(False)
        Me.fra_LogAlinhamento.PerformLayout()
        Me.fra_LogVisualizaAltera.ResumeLayout(False)
        Me.fra_LogVisualizaAltera.PerformLayout()
        Me._SSTab1_TabPage7.ResumeLayout(False)
        Me._SSTab1_TabPage7.PerformLayout()
        Me.fra_FonteTi.ResumeLayout(False)
        Me.fra_FonteTi.PerformLayout()
        Me.fra_FonteGe.ResumeLayout(False)
        Me.fra_FonteGe.PerformLayout()
        Me.fra_AlinhamentoVerticalTxt.ResumeLayout(False)
        Me.fra_AlinhamentoVerticalTxt.PerformLayout()
        Me.fra_EspaçamentoLinha.ResumeLayout(False)
        Me.fra_EspaçamentoLinha.PerformLayout()
        Me._SSTab1_TabPage8.ResumeLayout(False)
        Me._SSTab1_TabPage8.PerformLayout()
        Me.fra_Iniciar.ResumeLayout(False)
        Me.fra_Iniciar.PerformLayout()
        Me._SSTab1_TabPage9.ResumeLayout(False)
        Me._SSTab1_TabPage9.PerformLayout()
        Me.fra_DDI_DDD_Phone.ResumeLayout(False)
        Me.fra_DDI_DDD_Phone.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.fra_WhatsAPP_Nice.ResumeLayout(False)
        Me.fra_WhatsAPP_Nice.PerformLayout()
        Me.fra_WhatsAPP_ChatAPI.ResumeLayout(False)
        Me.fra_WhatsAPP_ChatAPI.PerformLayout()
        Me.fra_WhatsAPP_Mate.ResumeLayout(False)
        Me.fra_WhatsAPP_Mate.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
