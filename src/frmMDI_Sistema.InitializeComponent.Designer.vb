Partial Class frmMDI_Sistema
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDI_Sistema))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnu_Arq = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqPac = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_arq0 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqPro = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_arq1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqAge = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqAgeCon = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqAgeCom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqAgeRec = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqAgeEsp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_age0 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqAgeSec = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_age1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqAgeTel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_arq2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqImg = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_arq3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqTab = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqTabCon = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqTabInd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_tab0 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqTabEsp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_tab2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqTabDia = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_tab1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqTabCli = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqTabCir = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqTabExa = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_tab3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqTabRem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_tab4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqTabDie = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqTabOri = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqTabLau = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqTabAna = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_tab5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqTabAno = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_arq4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqLic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqMed = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqUsu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqUsuMan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqUsuSen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqUsuUsu = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_arq5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqImp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqImpCID = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqImpCli = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqImpCir = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqImpExa = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ArqImpRem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_arq6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqExp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_arq7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ArqSai = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Edi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_EdiRec = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_EdiCop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_EdiCol = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_EdiLim = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_edi1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_EdiAnt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_EdiPro = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_edi2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_EdiInc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_EdiMod = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_EdiExc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_EdiLoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_edi3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_EdiImp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_edi4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_EdiSal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_EdiCan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Imp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpAge = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpPro = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpExa = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpRta = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpDie = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpOri = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpLau = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpAte = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpAteCom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpAteDis = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpRbo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpRboImp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpRboLis = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpMov = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpLis = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ImpEti = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Con = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ConBarFer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ConBarSta = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_con1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_ConImp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ConOpc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Uti = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_UtiCopBD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_UtiRecBD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_UtiComBD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_UtiTem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_UtiAtuBD = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_uti1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_UtiMen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_UtiRec = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_UtiCal = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_uti2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_UtiTIS = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_uti3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_UtiLev = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_uti4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_UtiInt = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_uti5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_UtiSup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Jan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_JanArr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_JanArrCas = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_JanArrHor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_JanArrVer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_JanOrg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Soc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_SocCon = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_SocLoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_soc1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_SolPac = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_soc1a = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_SocReg = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_soc2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_SocAtu = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_soc3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_SocErr = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_soc4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_SocSup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tra_soc5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_SocInf = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolbarPrincipal = New System.Windows.Forms.ToolStrip()
        Me.ImageListPrincipal = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonNovo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonModifica = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonSalva = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonExclui = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonImprime = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonCancela = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonPrimeiro = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonAnterior = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonLocaliza = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonProximo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonUltimo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonRecorta = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonCopia = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonCola = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonPaciente = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonProntuario = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonAgendaConsulta = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonAgendaCompromisso = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonAgendaRecado = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonAgendaRecadoMedico = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonAgendaSecretaria = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonAgendaTelefonica = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonEnvioMsg = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonCalculadora = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonInternet = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonSuporteRemoto = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonAjuda = New System.Windows.Forms.ToolStripButton()
        Me.stb_Sistema = New System.Windows.Forms.StatusStrip()
        Me._stb_Sistema_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._stb_Sistema_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._stb_Sistema_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._stb_Sistema_Panel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._stb_Sistema_Panel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._stb_Sistema_Panel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._stb_Sistema_Panel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._stb_Sistema_Panel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._stb_Sistema_Panel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.tim_TimerMensagem = New System.Windows.Forms.Timer(Me.components)
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.PageSetupDialog = New System.Windows.Forms.PageSetupDialog()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.MainMenu1.SuspendLayout()
        Me.ToolbarPrincipal.SuspendLayout()
        Me.stb_Sistema.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_Arq, Me.mnu_Edi, Me.mnu_Imp, Me.mnu_Con, Me.mnu_Uti, Me.mnu_Jan, Me.mnu_Soc})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(893, 24)
        Me.MainMenu1.TabIndex = 5
        '
        'mnu_Arq
        '
        Me.mnu_Arq.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_ArqPac, Me.tra_arq0, Me.mnu_ArqPro, Me.tra_arq1, Me.mnu_ArqAge, Me.tra_arq2, Me.mnu_ArqImg, Me.tra_arq3, Me.mnu_ArqTab, Me.tra_arq4, Me.mnu_ArqLic, Me.mnu_ArqMed, Me.mnu_ArqUsu, Me.tra_arq5, Me.mnu_ArqImp, Me.tra_arq6, Me.mnu_ArqExp, Me.tra_arq7, Me.mnu_ArqSai})
        Me.mnu_Arq.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnu_Arq.Name = "mnu_Arq"
        Me.mnu_Arq.Size = New System.Drawing.Size(66, 20)
        Me.mnu_Arq.Text = "&Arquivos"
        '
        'mnu_ArqPac
        '
        Me.mnu_ArqPac.Name = "mnu_ArqPac"
        Me.mnu_ArqPac.Size = New System.Drawing.Size(190, 22)
        Me.mnu_ArqPac.Text = "&Pacientes"
        '
        'tra_arq0
        '
        Me.tra_arq0.Name = "tra_arq0"
        Me.tra_arq0.Size = New System.Drawing.Size(187, 6)
        '
        'mnu_ArqPro
        '
        Me.mnu_ArqPro.Name = "mnu_ArqPro"
        Me.mnu_ArqPro.Size = New System.Drawing.Size(190, 22)
        Me.mnu_ArqPro.Text = "P&rontuário"
        '
        'tra_arq1
        '
        Me.tra_arq1.Name = "tra_arq1"
        Me.tra_arq1.Size = New System.Drawing.Size(187, 6)
        '
        'mnu_ArqAge
        '
        Me.mnu_ArqAge.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_ArqAgeCon, Me.mnu_ArqAgeCom, Me.mnu_ArqAgeRec, Me.mnu_ArqAgeEsp, Me.tra_age0, Me.mnu_ArqAgeSec, Me.tra_age1, Me.mnu_ArqAgeTel})
        Me.mnu_ArqAge.Name = "mnu_ArqAge"
        Me.mnu_ArqAge.Size = New System.Drawing.Size(190, 22)
        Me.mnu_ArqAge.Text = "&Agendas"
        '
        'mnu_ArqAgeCon
        '
        Me.mnu_ArqAgeCon.Name = "mnu_ArqAgeCon"
        Me.mnu_ArqAgeCon.Size = New System.Drawing.Size(154, 22)
        Me.mnu_ArqAgeCon.Text = "&Consultas"
        '
        'mnu_ArqAgeCom
        '
        Me.mnu_ArqAgeCom.Name = "mnu_ArqAgeCom"
        Me.mnu_ArqAgeCom.Size = New System.Drawing.Size(154, 22)
        Me.mnu_ArqAgeCom.Text = "Com&promissos"
        '
        'mnu_ArqAgeRec
        '
        Me.mnu_ArqAgeRec.Name = "mnu_ArqAgeRec"
        Me.mnu_ArqAgeRec.Size = New System.Drawing.Size(154, 22)
        Me.mnu_ArqAgeRec.Text = "&Recados"
        '
        'mnu_ArqAgeEsp
        '
        Me.mnu_ArqAgeEsp.Name = "mnu_ArqAgeEsp"
        Me.mnu_ArqAgeEsp.Size = New System.Drawing.Size(154, 22)
        Me.mnu_ArqAgeEsp.Text = "&Espera"
        '
        'tra_age0
        '
        Me.tra_age0.Name = "tra_age0"
        Me.tra_age0.Size = New System.Drawing.Size(151, 6)
        '
        'mnu_ArqAgeSec
        '
        Me.mnu_ArqAgeSec.Name = "mnu_ArqAgeSec"
        Me.mnu_ArqAgeSec.Size = New System.Drawing.Size(154, 22)
        Me.mnu_ArqAgeSec.Text = "&Secretárias"
        '
        'tra_age1
        '
        Me.tra_age1.Name = "tra_age1"
        Me.tra_age1.Size = New System.Drawing.Size(151, 6)
        '
        'mnu_ArqAgeTel
        '
        Me.mnu_ArqAgeTel.Name = "mnu_ArqAgeTel"
        Me.mnu_ArqAgeTel.Size = New System.Drawing.Size(154, 22)
        Me.mnu_ArqAgeTel.Text = "&Telefônica"
        '
        'tra_arq2
        '
        Me.tra_arq2.Name = "tra_arq2"
        Me.tra_arq2.Size = New System.Drawing.Size(187, 6)
        '
        'mnu_ArqImg
        '
        Me.mnu_ArqImg.Name = "mnu_ArqImg"
        Me.mnu_ArqImg.Size = New System.Drawing.Size(190, 22)
        Me.mnu_ArqImg.Text = "&Imagens"
        '
        'tra_arq3
        '
        Me.tra_arq3.Name = "tra_arq3"
        Me.tra_arq3.Size = New System.Drawing.Size(187, 6)
        '
        'mnu_ArqTab
        '
        Me.mnu_ArqTab.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_ArqTabCon, Me.mnu_ArqTabInd, Me.tra_tab0, Me.mnu_ArqTabEsp, Me.tra_tab2, Me.mnu_ArqTabDia, Me.tra_tab1, Me.mnu_ArqTabCli, Me.mnu_ArqTabCir, Me.mnu_ArqTabExa, Me.tra_tab3, Me.mnu_ArqTabRem, Me.tra_tab4, Me.mnu_ArqTabDie, Me.mnu_ArqTabOri, Me.mnu_ArqTabLau, Me.mnu_ArqTabAna, Me.tra_tab5, Me.mnu_ArqTabAno})
        Me.mnu_ArqTab.Name = "mnu_ArqTab"
        Me.mnu_ArqTab.Size = New System.Drawing.Size(190, 22)
        Me.mnu_ArqTab.Text = "&Tabelas"
        '
        'mnu_ArqTabCon
        '
        Me.mnu_ArqTabCon.Name = "mnu_ArqTabCon"
        Me.mnu_ArqTabCon.Size = New System.Drawing.Size(231, 22)
        Me.mnu_ArqTabCon.Text = "&Convênios"
        '
        'mnu_ArqTabInd
        '
        Me.mnu_ArqTabInd.Name = "mnu_ArqTabInd"
        Me.mnu_ArqTabInd.Size = New System.Drawing.Size(231, 22)
        Me.mnu_ArqTabInd.Text = "&Indicações"
        '
        'tra_tab0
        '
        Me.tra_tab0.Name = "tra_tab0"
        Me.tra_tab0.Size = New System.Drawing.Size(228, 6)
        '
        'mnu_ArqTabEsp
        '
        Me.mnu_ArqTabEsp.Name = "mnu_ArqTabEsp"
        Me.mnu_ArqTabEsp.Size = New System.Drawing.Size(231, 22)
        Me.mnu_ArqTabEsp.Text = "Es&pecialidades"
        '
        'tra_tab2
        '
        Me.tra_tab2.Name = "tra_tab2"
        Me.tra_tab2.Size = New System.Drawing.Size(228, 6)
        '
        'mnu_ArqTabDia
        '
        Me.mnu_ArqTabDia.Name = "mnu_ArqTabDia"
        Me.mnu_ArqTabDia.Size = New System.Drawing.Size(231, 22)
        Me.mnu_ArqTabDia.Text = "&Diagnósticos (CID)"
        '
        'tra_tab1
        '
        Me.tra_tab1.Name = "tra_tab1"
        Me.tra_tab1.Size = New System.Drawing.Size(228, 6)
        '
        'mnu_ArqTabCli
        '
        Me.mnu_ArqTabCli.Name = "mnu_ArqTabCli"
        Me.mnu_ArqTabCli.Size = New System.Drawing.Size(231, 22)
        Me.mnu_ArqTabCli.Text = "&Trat.Clínicos"
        '
        'mnu_ArqTabCir
        '
        Me.mnu_ArqTabCir.Name = "mnu_ArqTabCir"
        Me.mnu_ArqTabCir.Size = New System.Drawing.Size(231, 22)
        Me.mnu_ArqTabCir.Text = "T&rat.Cirúrgicos"
        '
        'mnu_ArqTabExa
        '
        Me.mnu_ArqTabExa.Name = "mnu_ArqTabExa"
        Me.mnu_ArqTabExa.Size = New System.Drawing.Size(231, 22)
        Me.mnu_ArqTabExa.Text = "&Exames"
        '
        'tra_tab3
        '
        Me.tra_tab3.Name = "tra_tab3"
        Me.tra_tab3.Size = New System.Drawing.Size(228, 6)
        '
        'mnu_ArqTabRem
        '
        Me.mnu_ArqTabRem.Name = "mnu_ArqTabRem"
        Me.mnu_ArqTabRem.Size = New System.Drawing.Size(231, 22)
        Me.mnu_ArqTabRem.Text = "&Remédios"
        '
        'tra_tab4
        '
        Me.tra_tab4.Name = "tra_tab4"
        Me.tra_tab4.Size = New System.Drawing.Size(228, 6)
        '
        'mnu_ArqTabDie
        '
        Me.mnu_ArqTabDie.Name = "mnu_ArqTabDie"
        Me.mnu_ArqTabDie.Size = New System.Drawing.Size(231, 22)
        Me.mnu_ArqTabDie.Text = "Di&etas (Modelo)"
        '
        'mnu_ArqTabOri
        '
        Me.mnu_ArqTabOri.Name = "mnu_ArqTabOri"
        Me.mnu_ArqTabOri.Size = New System.Drawing.Size(231, 22)
        Me.mnu_ArqTabOri.Text = "&Orientações  (Modelo)"
        '
        'mnu_ArqTabLau
        '
        Me.mnu_ArqTabLau.Name = "mnu_ArqTabLau"
        Me.mnu_ArqTabLau.Size = New System.Drawing.Size(231, 22)
        Me.mnu_ArqTabLau.Text = "&Laudos/Rel.Médico  (Modelo)"
        '
        'mnu_ArqTabAna
        '
        Me.mnu_ArqTabAna.Name = "mnu_ArqTabAna"
        Me.mnu_ArqTabAna.Size = New System.Drawing.Size(231, 22)
        Me.mnu_ArqTabAna.Text = "&Anamneses  (Modelo)"
        '
        'tra_tab5
        '
        Me.tra_tab5.Name = "tra_tab5"
        Me.tra_tab5.Size = New System.Drawing.Size(228, 6)
        '
        'mnu_ArqTabAno
        '
        Me.mnu_ArqTabAno.Name = "mnu_ArqTabAno"
        Me.mnu_ArqTabAno.Size = New System.Drawing.Size(231, 22)
        Me.mnu_ArqTabAno.Text = "An&otações"
        '
        'tra_arq4
        '
        Me.tra_arq4.Name = "tra_arq4"
        Me.tra_arq4.Size = New System.Drawing.Size(187, 6)
        '
        'mnu_ArqLic
        '
        Me.mnu_ArqLic.Name = "mnu_ArqLic"
        Me.mnu_ArqLic.Size = New System.Drawing.Size(190, 22)
        Me.mnu_ArqLic.Text = "&Licença"
        '
        'mnu_ArqMed
        '
        Me.mnu_ArqMed.Name = "mnu_ArqMed"
        Me.mnu_ArqMed.Size = New System.Drawing.Size(190, 22)
        Me.mnu_ArqMed.Text = "&Médicos/Profissionais"
        '
        'mnu_ArqUsu
        '
        Me.mnu_ArqUsu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_ArqUsuMan, Me.mnu_ArqUsuSen, Me.mnu_ArqUsuUsu})
        Me.mnu_ArqUsu.Name = "mnu_ArqUsu"
        Me.mnu_ArqUsu.Size = New System.Drawing.Size(190, 22)
        Me.mnu_ArqUsu.Text = "&Usuários"
        '
        'mnu_ArqUsuMan
        '
        Me.mnu_ArqUsuMan.Name = "mnu_ArqUsuMan"
        Me.mnu_ArqUsuMan.Size = New System.Drawing.Size(149, 22)
        Me.mnu_ArqUsuMan.Text = "&Manutenção"
        '
        'mnu_ArqUsuSen
        '
        Me.mnu_ArqUsuSen.Name = "mnu_ArqUsuSen"
        Me.mnu_ArqUsuSen.Size = New System.Drawing.Size(149, 22)
        Me.mnu_ArqUsuSen.Text = "Alterar &Senha"
        '
        'mnu_ArqUsuUsu
        '
        Me.mnu_ArqUsuUsu.Name = "mnu_ArqUsuUsu"
        Me.mnu_ArqUsuUsu.Size = New System.Drawing.Size(149, 22)
        Me.mnu_ArqUsuUsu.Text = "Trocar &Usuário"
        '
        'tra_arq5
        '
        Me.tra_arq5.Name = "tra_arq5"
        Me.tra_arq5.Size = New System.Drawing.Size(187, 6)
        '
        'mnu_ArqImp
        '
        Me.mnu_ArqImp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_ArqImpCID, Me.mnu_ArqImpCli, Me.mnu_ArqImpCir, Me.mnu_ArqImpExa, Me.mnu_ArqImpRem})
        Me.mnu_ArqImp.Name = "mnu_ArqImp"
        Me.mnu_ArqImp.Size = New System.Drawing.Size(190, 22)
        Me.mnu_ArqImp.Text = "Im&portar"
        '
        'mnu_ArqImpCID
        '
        Me.mnu_ArqImpCID.Name = "mnu_ArqImpCID"
        Me.mnu_ArqImpCID.Size = New System.Drawing.Size(150, 22)
        Me.mnu_ArqImpCID.Text = "C.I.D. 10"
        '
        'mnu_ArqImpCli
        '
        Me.mnu_ArqImpCli.Name = "mnu_ArqImpCli"
        Me.mnu_ArqImpCli.Size = New System.Drawing.Size(150, 22)
        Me.mnu_ArqImpCli.Text = "Trat Clínico "
        '
        'mnu_ArqImpCir
        '
        Me.mnu_ArqImpCir.Name = "mnu_ArqImpCir"
        Me.mnu_ArqImpCir.Size = New System.Drawing.Size(150, 22)
        Me.mnu_ArqImpCir.Text = "Trat Cirúrgicos"
        '
        'mnu_ArqImpExa
        '
        Me.mnu_ArqImpExa.Name = "mnu_ArqImpExa"
        Me.mnu_ArqImpExa.Size = New System.Drawing.Size(150, 22)
        Me.mnu_ArqImpExa.Text = "Exames"
        '
        'mnu_ArqImpRem
        '
        Me.mnu_ArqImpRem.Name = "mnu_ArqImpRem"
        Me.mnu_ArqImpRem.Size = New System.Drawing.Size(150, 22)
        Me.mnu_ArqImpRem.Text = "Remédios"
        '
        'tra_arq6
        '
        Me.tra_arq6.Name = "tra_arq6"
        Me.tra_arq6.Size = New System.Drawing.Size(187, 6)
        '
        'mnu_ArqExp
        '
        Me.mnu_ArqExp.Name = "mnu_ArqExp"
        Me.mnu_ArqExp.Size = New System.Drawing.Size(190, 22)
        Me.mnu_ArqExp.Text = "Exportar"
        '
        'tra_arq7
        '
        Me.tra_arq7.Name = "tra_arq7"
        Me.tra_arq7.Size = New System.Drawing.Size(187, 6)
        '
        'mnu_ArqSai
        '
        Me.mnu_ArqSai.Name = "mnu_ArqSai"
        Me.mnu_ArqSai.Size = New System.Drawing.Size(190, 22)
        Me.mnu_ArqSai.Text = "&Sair"
        '
        'mnu_Edi
        '
        Me.mnu_Edi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_EdiRec, Me.mnu_EdiCop, Me.mnu_EdiCol, Me.mnu_EdiLim, Me.tra_edi1, Me.mnu_EdiAnt, Me.mnu_EdiPro, Me.tra_edi2, Me.mnu_EdiInc, Me.mnu_EdiMod, Me.mnu_EdiExc, Me.mnu_EdiLoc, Me.tra_edi3, Me.mnu_EdiImp, Me.tra_edi4, Me.mnu_EdiSal, Me.mnu_EdiCan})
        Me.mnu_Edi.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnu_Edi.Name = "mnu_Edi"
        Me.mnu_Edi.Size = New System.Drawing.Size(49, 20)
        Me.mnu_Edi.Text = "&Editar"
        '
        'mnu_EdiRec
        '
        Me.mnu_EdiRec.Name = "mnu_EdiRec"
        Me.mnu_EdiRec.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnu_EdiRec.Size = New System.Drawing.Size(160, 22)
        Me.mnu_EdiRec.Text = "Recor&tar"
        '
        'mnu_EdiCop
        '
        Me.mnu_EdiCop.Name = "mnu_EdiCop"
        Me.mnu_EdiCop.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnu_EdiCop.Size = New System.Drawing.Size(160, 22)
        Me.mnu_EdiCop.Text = "&Copiar"
        '
        'mnu_EdiCol
        '
        Me.mnu_EdiCol.Name = "mnu_EdiCol"
        Me.mnu_EdiCol.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnu_EdiCol.Size = New System.Drawing.Size(160, 22)
        Me.mnu_EdiCol.Text = "C&olar"
        '
        'mnu_EdiLim
        '
        Me.mnu_EdiLim.Name = "mnu_EdiLim"
        Me.mnu_EdiLim.Size = New System.Drawing.Size(160, 22)
        Me.mnu_EdiLim.Text = "Lim&par"
        '
        'tra_edi1
        '
        Me.tra_edi1.Name = "tra_edi1"
        Me.tra_edi1.Size = New System.Drawing.Size(157, 6)
        '
        'mnu_EdiAnt
        '
        Me.mnu_EdiAnt.Name = "mnu_EdiAnt"
        Me.mnu_EdiAnt.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnu_EdiAnt.Size = New System.Drawing.Size(160, 22)
        Me.mnu_EdiAnt.Text = "&Anterior"
        '
        'mnu_EdiPro
        '
        Me.mnu_EdiPro.Name = "mnu_EdiPro"
        Me.mnu_EdiPro.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnu_EdiPro.Size = New System.Drawing.Size(160, 22)
        Me.mnu_EdiPro.Text = "&Próximo"
        '
        'tra_edi2
        '
        Me.tra_edi2.Name = "tra_edi2"
        Me.tra_edi2.Size = New System.Drawing.Size(157, 6)
        '
        'mnu_EdiInc
        '
        Me.mnu_EdiInc.Name = "mnu_EdiInc"
        Me.mnu_EdiInc.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnu_EdiInc.Size = New System.Drawing.Size(160, 22)
        Me.mnu_EdiInc.Text = "&Incluir"
        '
        'mnu_EdiMod
        '
        Me.mnu_EdiMod.Name = "mnu_EdiMod"
        Me.mnu_EdiMod.Size = New System.Drawing.Size(160, 22)
        Me.mnu_EdiMod.Text = "&Modificar"
        '
        'mnu_EdiExc
        '
        Me.mnu_EdiExc.Name = "mnu_EdiExc"
        Me.mnu_EdiExc.Size = New System.Drawing.Size(160, 22)
        Me.mnu_EdiExc.Text = "&Excluir"
        '
        'mnu_EdiLoc
        '
        Me.mnu_EdiLoc.Name = "mnu_EdiLoc"
        Me.mnu_EdiLoc.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnu_EdiLoc.Size = New System.Drawing.Size(160, 22)
        Me.mnu_EdiLoc.Text = "&Localizar"
        '
        'tra_edi3
        '
        Me.tra_edi3.Name = "tra_edi3"
        Me.tra_edi3.Size = New System.Drawing.Size(157, 6)
        '
        'mnu_EdiImp
        '
        Me.mnu_EdiImp.Name = "mnu_EdiImp"
        Me.mnu_EdiImp.Size = New System.Drawing.Size(160, 22)
        Me.mnu_EdiImp.Text = "&Imprimir"
        '
        'tra_edi4
        '
        Me.tra_edi4.Name = "tra_edi4"
        Me.tra_edi4.Size = New System.Drawing.Size(157, 6)
        '
        'mnu_EdiSal
        '
        Me.mnu_EdiSal.Name = "mnu_EdiSal"
        Me.mnu_EdiSal.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnu_EdiSal.Size = New System.Drawing.Size(160, 22)
        Me.mnu_EdiSal.Text = "&Salvar"
        '
        'mnu_EdiCan
        '
        Me.mnu_EdiCan.Name = "mnu_EdiCan"
        Me.mnu_EdiCan.Size = New System.Drawing.Size(160, 22)
        Me.mnu_EdiCan.Text = "Ca&ncelar"
        '
        'mnu_Imp
        '
        Me.mnu_Imp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_ImpAge, Me.mnu_ImpPro, Me.mnu_ImpExa, Me.mnu_ImpRta, Me.mnu_ImpDie, Me.mnu_ImpOri, Me.mnu_ImpLau, Me.mnu_ImpAte, Me.mnu_ImpRbo, Me.mnu_ImpMov, Me.mnu_ImpLis, Me.mnu_ImpEti})
        Me.mnu_Imp.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnu_Imp.Name = "mnu_Imp"
        Me.mnu_Imp.Size = New System.Drawing.Size(78, 20)
        Me.mnu_Imp.Text = "&Impressões"
        '
        'mnu_ImpAge
        '
        Me.mnu_ImpAge.Name = "mnu_ImpAge"
        Me.mnu_ImpAge.Size = New System.Drawing.Size(180, 22)
        Me.mnu_ImpAge.Text = "&Agendas"
        '
        'mnu_ImpPro
        '
        Me.mnu_ImpPro.Name = "mnu_ImpPro"
        Me.mnu_ImpPro.Size = New System.Drawing.Size(180, 22)
        Me.mnu_ImpPro.Text = "&Prontuário"
        '
        'mnu_ImpExa
        '
        Me.mnu_ImpExa.Name = "mnu_ImpExa"
        Me.mnu_ImpExa.Size = New System.Drawing.Size(180, 22)
        Me.mnu_ImpExa.Text = "Sol. &Exames"
        '
        'mnu_ImpRta
        '
        Me.mnu_ImpRta.Name = "mnu_ImpRta"
        Me.mnu_ImpRta.Size = New System.Drawing.Size(180, 22)
        Me.mnu_ImpRta.Text = "&Receita"
        '
        'mnu_ImpDie
        '
        Me.mnu_ImpDie.Name = "mnu_ImpDie"
        Me.mnu_ImpDie.Size = New System.Drawing.Size(180, 22)
        Me.mnu_ImpDie.Text = "&Dieta"
        '
        'mnu_ImpOri
        '
        Me.mnu_ImpOri.Name = "mnu_ImpOri"
        Me.mnu_ImpOri.Size = New System.Drawing.Size(180, 22)
        Me.mnu_ImpOri.Text = "&Orientação"
        '
        'mnu_ImpLau
        '
        Me.mnu_ImpLau.Name = "mnu_ImpLau"
        Me.mnu_ImpLau.Size = New System.Drawing.Size(180, 22)
        Me.mnu_ImpLau.Text = "&Laudo / Rel. Médico"
        '
        'mnu_ImpAte
        '
        Me.mnu_ImpAte.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_ImpAteCom, Me.mnu_ImpAteDis})
        Me.mnu_ImpAte.Name = "mnu_ImpAte"
        Me.mnu_ImpAte.Size = New System.Drawing.Size(180, 22)
        Me.mnu_ImpAte.Text = "A&testados"
        '
        'mnu_ImpAteCom
        '
        Me.mnu_ImpAteCom.Name = "mnu_ImpAteCom"
        Me.mnu_ImpAteCom.Size = New System.Drawing.Size(310, 22)
        Me.mnu_ImpAteCom.Text = "&Comparecimento (Paciente/Acompanhante)"
        '
        'mnu_ImpAteDis
        '
        Me.mnu_ImpAteDis.Name = "mnu_ImpAteDis"
        Me.mnu_ImpAteDis.Size = New System.Drawing.Size(310, 22)
        Me.mnu_ImpAteDis.Text = "&Dispensa (Paciente/Acompanhante)"
        '
        'mnu_ImpRbo
        '
        Me.mnu_ImpRbo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_ImpRboImp, Me.mnu_ImpRboLis})
        Me.mnu_ImpRbo.Name = "mnu_ImpRbo"
        Me.mnu_ImpRbo.Size = New System.Drawing.Size(180, 22)
        Me.mnu_ImpRbo.Text = "Reci&bos"
        '
        'mnu_ImpRboImp
        '
        Me.mnu_ImpRboImp.Name = "mnu_ImpRboImp"
        Me.mnu_ImpRboImp.Size = New System.Drawing.Size(128, 22)
        Me.mnu_ImpRboImp.Text = "&Impressão"
        '
        'mnu_ImpRboLis
        '
        Me.mnu_ImpRboLis.Name = "mnu_ImpRboLis"
        Me.mnu_ImpRboLis.Size = New System.Drawing.Size(128, 22)
        Me.mnu_ImpRboLis.Text = "&Listagem"
        '
        'mnu_ImpMov
        '
        Me.mnu_ImpMov.Name = "mnu_ImpMov"
        Me.mnu_ImpMov.Size = New System.Drawing.Size(180, 22)
        Me.mnu_ImpMov.Text = "Mov.&Financeiro"
        '
        'mnu_ImpLis
        '
        Me.mnu_ImpLis.Name = "mnu_ImpLis"
        Me.mnu_ImpLis.Size = New System.Drawing.Size(180, 22)
        Me.mnu_ImpLis.Text = "&Listagens"
        '
        'mnu_ImpEti
        '
        Me.mnu_ImpEti.Name = "mnu_ImpEti"
        Me.mnu_ImpEti.Size = New System.Drawing.Size(180, 22)
        Me.mnu_ImpEti.Text = "&Etiquetas"
        '
        'mnu_Con
        '
        Me.mnu_Con.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_ConBarFer, Me.mnu_ConBarSta, Me.tra_con1, Me.mnu_ConImp, Me.mnu_ConOpc})
        Me.mnu_Con.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnu_Con.Name = "mnu_Con"
        Me.mnu_Con.Size = New System.Drawing.Size(76, 20)
        Me.mnu_Con.Text = "&Configurar"
        '
        'mnu_ConBarFer
        '
        Me.mnu_ConBarFer.Checked = True
        Me.mnu_ConBarFer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnu_ConBarFer.Name = "mnu_ConBarFer"
        Me.mnu_ConBarFer.Size = New System.Drawing.Size(183, 22)
        Me.mnu_ConBarFer.Text = "&Barra de ferramentas"
        '
        'mnu_ConBarSta
        '
        Me.mnu_ConBarSta.Checked = True
        Me.mnu_ConBarSta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnu_ConBarSta.Name = "mnu_ConBarSta"
        Me.mnu_ConBarSta.Size = New System.Drawing.Size(183, 22)
        Me.mnu_ConBarSta.Text = "Barra de &Status"
        '
        'tra_con1
        '
        Me.tra_con1.Name = "tra_con1"
        Me.tra_con1.Size = New System.Drawing.Size(180, 6)
        '
        'mnu_ConImp
        '
        Me.mnu_ConImp.Name = "mnu_ConImp"
        Me.mnu_ConImp.Size = New System.Drawing.Size(183, 22)
        Me.mnu_ConImp.Text = "&Impressora(s)"
        '
        'mnu_ConOpc
        '
        Me.mnu_ConOpc.Name = "mnu_ConOpc"
        Me.mnu_ConOpc.Size = New System.Drawing.Size(183, 22)
        Me.mnu_ConOpc.Text = "&Opções"
        '
        'mnu_Uti
        '
        Me.mnu_Uti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_UtiCopBD, Me.mnu_UtiRecBD, Me.mnu_UtiComBD, Me.mnu_UtiTem, Me.mnu_UtiAtuBD, Me.tra_uti1, Me.mnu_UtiMen, Me.mnu_UtiRec, Me.ToolStripSeparator2, Me.mnu_UtiCal, Me.tra_uti2, Me.mnu_UtiTIS, Me.tra_uti3, Me.mnu_UtiLev, Me.tra_uti4, Me.mnu_UtiInt, Me.tra_uti5, Me.mnu_UtiSup})
        Me.mnu_Uti.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnu_Uti.Name = "mnu_Uti"
        Me.mnu_Uti.Size = New System.Drawing.Size(69, 20)
        Me.mnu_Uti.Text = "&Utilitários"
        '
        'mnu_UtiCopBD
        '
        Me.mnu_UtiCopBD.Name = "mnu_UtiCopBD"
        Me.mnu_UtiCopBD.Size = New System.Drawing.Size(228, 22)
        Me.mnu_UtiCopBD.Text = "&Copia BD"
        '
        'mnu_UtiRecBD
        '
        Me.mnu_UtiRecBD.Name = "mnu_UtiRecBD"
        Me.mnu_UtiRecBD.Size = New System.Drawing.Size(228, 22)
        Me.mnu_UtiRecBD.Text = "&Recupera BD"
        '
        'mnu_UtiComBD
        '
        Me.mnu_UtiComBD.Name = "mnu_UtiComBD"
        Me.mnu_UtiComBD.Size = New System.Drawing.Size(228, 22)
        Me.mnu_UtiComBD.Text = "Co&mpacta / Repara BD"
        '
        'mnu_UtiTem
        '
        Me.mnu_UtiTem.Name = "mnu_UtiTem"
        Me.mnu_UtiTem.Size = New System.Drawing.Size(228, 22)
        Me.mnu_UtiTem.Text = "&Temporário BD"
        '
        'mnu_UtiAtuBD
        '
        Me.mnu_UtiAtuBD.Name = "mnu_UtiAtuBD"
        Me.mnu_UtiAtuBD.Size = New System.Drawing.Size(228, 22)
        Me.mnu_UtiAtuBD.Text = "&Atualiza BD Licença"
        '
        'tra_uti1
        '
        Me.tra_uti1.Name = "tra_uti1"
        Me.tra_uti1.Size = New System.Drawing.Size(225, 6)
        '
        'mnu_UtiMen
        '
        Me.mnu_UtiMen.Name = "mnu_UtiMen"
        Me.mnu_UtiMen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnu_UtiMen.Size = New System.Drawing.Size(228, 22)
        Me.mnu_UtiMen.Text = "&Mensagem"
        '
        'mnu_UtiRec
        '
        Me.mnu_UtiRec.Name = "mnu_UtiRec"
        Me.mnu_UtiRec.Size = New System.Drawing.Size(228, 22)
        Me.mnu_UtiRec.Text = "&Cadastra recado p/Médico(a)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(225, 6)
        '
        'mnu_UtiCal
        '
        Me.mnu_UtiCal.Name = "mnu_UtiCal"
        Me.mnu_UtiCal.Size = New System.Drawing.Size(228, 22)
        Me.mnu_UtiCal.Text = "Ca&lculadora"
        '
        'tra_uti2
        '
        Me.tra_uti2.Name = "tra_uti2"
        Me.tra_uti2.Size = New System.Drawing.Size(225, 6)
        '
        'mnu_UtiTIS
        '
        Me.mnu_UtiTIS.Name = "mnu_UtiTIS"
        Me.mnu_UtiTIS.Size = New System.Drawing.Size(228, 22)
        Me.mnu_UtiTIS.Text = "&Guia TISS (XML)"
        '
        'tra_uti3
        '
        Me.tra_uti3.Name = "tra_uti3"
        Me.tra_uti3.Size = New System.Drawing.Size(225, 6)
        '
        'mnu_UtiLev
        '
        Me.mnu_UtiLev.Name = "mnu_UtiLev"
        Me.mnu_UtiLev.Size = New System.Drawing.Size(228, 22)
        Me.mnu_UtiLev.Text = "&Levantamentos"
        '
        'tra_uti4
        '
        Me.tra_uti4.Name = "tra_uti4"
        Me.tra_uti4.Size = New System.Drawing.Size(225, 6)
        '
        'mnu_UtiInt
        '
        Me.mnu_UtiInt.Name = "mnu_UtiInt"
        Me.mnu_UtiInt.Size = New System.Drawing.Size(228, 22)
        Me.mnu_UtiInt.Text = "&Internet"
        '
        'tra_uti5
        '
        Me.tra_uti5.Name = "tra_uti5"
        Me.tra_uti5.Size = New System.Drawing.Size(225, 6)
        '
        'mnu_UtiSup
        '
        Me.mnu_UtiSup.Name = "mnu_UtiSup"
        Me.mnu_UtiSup.Size = New System.Drawing.Size(228, 22)
        Me.mnu_UtiSup.Text = "&Suporte Remoto "
        '
        'mnu_Jan
        '
        Me.mnu_Jan.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_JanArr, Me.mnu_JanOrg})
        Me.mnu_Jan.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnu_Jan.Name = "mnu_Jan"
        Me.mnu_Jan.Size = New System.Drawing.Size(56, 20)
        Me.mnu_Jan.Text = "&Janelas"
        '
        'mnu_JanArr
        '
        Me.mnu_JanArr.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_JanArrCas, Me.mnu_JanArrHor, Me.mnu_JanArrVer})
        Me.mnu_JanArr.Name = "mnu_JanArr"
        Me.mnu_JanArr.Size = New System.Drawing.Size(162, 22)
        Me.mnu_JanArr.Text = "&Arranjar"
        '
        'mnu_JanArrCas
        '
        Me.mnu_JanArrCas.Name = "mnu_JanArrCas"
        Me.mnu_JanArrCas.Size = New System.Drawing.Size(133, 22)
        Me.mnu_JanArrCas.Text = "&Em cascata"
        '
        'mnu_JanArrHor
        '
        Me.mnu_JanArrHor.Name = "mnu_JanArrHor"
        Me.mnu_JanArrHor.Size = New System.Drawing.Size(133, 22)
        Me.mnu_JanArrHor.Text = "&Horizontal"
        '
        'mnu_JanArrVer
        '
        Me.mnu_JanArrVer.Name = "mnu_JanArrVer"
        Me.mnu_JanArrVer.Size = New System.Drawing.Size(133, 22)
        Me.mnu_JanArrVer.Text = "&Vertical"
        '
        'mnu_JanOrg
        '
        Me.mnu_JanOrg.Name = "mnu_JanOrg"
        Me.mnu_JanOrg.Size = New System.Drawing.Size(162, 22)
        Me.mnu_JanOrg.Text = "&Organizar Ícones"
        '
        'mnu_Soc
        '
        Me.mnu_Soc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_SocCon, Me.mnu_SocLoc, Me.tra_soc1, Me.mnu_SolPac, Me.tra_soc1a, Me.mnu_SocReg, Me.tra_soc2, Me.mnu_SocAtu, Me.tra_soc3, Me.mnu_SocErr, Me.tra_soc4, Me.mnu_SocSup, Me.tra_soc5, Me.mnu_SocInf})
        Me.mnu_Soc.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnu_Soc.Name = "mnu_Soc"
        Me.mnu_Soc.Size = New System.Drawing.Size(58, 20)
        Me.mnu_Soc.Text = "Aju&da ?"
        '
        'mnu_SocCon
        '
        Me.mnu_SocCon.Name = "mnu_SocCon"
        Me.mnu_SocCon.Size = New System.Drawing.Size(381, 22)
        Me.mnu_SocCon.Text = "&Conteúdo"
        '
        'mnu_SocLoc
        '
        Me.mnu_SocLoc.Name = "mnu_SocLoc"
        Me.mnu_SocLoc.Size = New System.Drawing.Size(381, 22)
        Me.mnu_SocLoc.Text = "Con&texto"
        '
        'tra_soc1
        '
        Me.tra_soc1.Name = "tra_soc1"
        Me.tra_soc1.Size = New System.Drawing.Size(378, 6)
        '
        'mnu_SolPac
        '
        Me.mnu_SolPac.Name = "mnu_SolPac"
        Me.mnu_SolPac.Size = New System.Drawing.Size(381, 22)
        Me.mnu_SolPac.Text = "Solicitando renovação da licença"
        '
        'tra_soc1a
        '
        Me.tra_soc1a.Name = "tra_soc1a"
        Me.tra_soc1a.Size = New System.Drawing.Size(378, 6)
        '
        'mnu_SocReg
        '
        Me.mnu_SocReg.Name = "mnu_SocReg"
        Me.mnu_SocReg.Size = New System.Drawing.Size(381, 22)
        Me.mnu_SocReg.Text = "&Registrando o RaltaZa"
        '
        'tra_soc2
        '
        Me.tra_soc2.Name = "tra_soc2"
        Me.tra_soc2.Size = New System.Drawing.Size(378, 6)
        '
        'mnu_SocAtu
        '
        Me.mnu_SocAtu.Name = "mnu_SocAtu"
        Me.mnu_SocAtu.Size = New System.Drawing.Size(381, 22)
        Me.mnu_SocAtu.Text = "Verificando atualizações e/ou Avisos"
        '
        'tra_soc3
        '
        Me.tra_soc3.Name = "tra_soc3"
        Me.tra_soc3.Size = New System.Drawing.Size(378, 6)
        '
        'mnu_SocErr
        '
        Me.mnu_SocErr.Name = "mnu_SocErr"
        Me.mnu_SocErr.Size = New System.Drawing.Size(381, 22)
        Me.mnu_SocErr.Text = "&Enviando relatório de erros para suporte do RaltaZa"
        '
        'tra_soc4
        '
        Me.tra_soc4.Name = "tra_soc4"
        Me.tra_soc4.Size = New System.Drawing.Size(378, 6)
        '
        'mnu_SocSup
        '
        Me.mnu_SocSup.Name = "mnu_SocSup"
        Me.mnu_SocSup.Size = New System.Drawing.Size(381, 22)
        Me.mnu_SocSup.Text = "Suporte Remoto (TeamViewer)"
        '
        'tra_soc5
        '
        Me.tra_soc5.Name = "tra_soc5"
        Me.tra_soc5.Size = New System.Drawing.Size(378, 6)
        '
        'mnu_SocInf
        '
        Me.mnu_SocInf.Name = "mnu_SocInf"
        Me.mnu_SocInf.Size = New System.Drawing.Size(381, 22)
        Me.mnu_SocInf.Text = "&Informações do RaltaZa"
        '
        'ToolbarPrincipal
        '
        Me.ToolbarPrincipal.BackColor = System.Drawing.Color.LightGray
        Me.ToolbarPrincipal.ImageList = Me.ImageListPrincipal
        Me.ToolbarPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripButtonNovo, Me.ToolStripButtonModifica, Me.ToolStripButtonSalva, Me.ToolStripButtonExclui, Me.ToolStripSeparator6, Me.ToolStripButtonImprime, Me.ToolStripSeparator8, Me.ToolStripButtonCancela, Me.ToolStripSeparator10, Me.ToolStripButtonPrimeiro, Me.ToolStripButtonAnterior, Me.ToolStripButtonLocaliza, Me.ToolStripButtonProximo, Me.ToolStripButtonUltimo, Me.ToolStripSeparator16, Me.ToolStripButtonRecorta, Me.ToolStripButtonCopia, Me.ToolStripButtonCola, Me.ToolStripSeparator20, Me.ToolStripButtonPaciente, Me.ToolStripButtonProntuario, Me.ToolStripSeparator23, Me.ToolStripButtonAgendaConsulta, Me.ToolStripButtonAgendaCompromisso, Me.ToolStripButtonAgendaRecado, Me.ToolStripButtonAgendaRecadoMedico, Me.ToolStripButtonAgendaSecretaria, Me.ToolStripButtonAgendaTelefonica, Me.ToolStripSeparator30, Me.ToolStripButtonEnvioMsg, Me.ToolStripSeparator32, Me.ToolStripButtonCalculadora, Me.ToolStripSeparator34, Me.ToolStripButtonInternet, Me.ToolStripSeparator36, Me.ToolStripButtonSuporteRemoto, Me.ToolStripSeparator38, Me.ToolStripButtonAjuda})
        Me.ToolbarPrincipal.Location = New System.Drawing.Point(0, 24)
        Me.ToolbarPrincipal.Name = "ToolbarPrincipal"
        Me.ToolbarPrincipal.Size = New System.Drawing.Size(893, 25)
        Me.ToolbarPrincipal.TabIndex = 0
        '
        'ImageListPrincipal
        '
        Me.ImageListPrincipal.ImageStream = CType(resources.GetObject("ImageListPrincipal.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListPrincipal.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImageListPrincipal.Images.SetKeyName(0, "Incluir")
        Me.ImageListPrincipal.Images.SetKeyName(1, "")
        Me.ImageListPrincipal.Images.SetKeyName(2, "")
        Me.ImageListPrincipal.Images.SetKeyName(3, "")
        Me.ImageListPrincipal.Images.SetKeyName(4, "")
        Me.ImageListPrincipal.Images.SetKeyName(5, "")
        Me.ImageListPrincipal.Images.SetKeyName(6, "")
        Me.ImageListPrincipal.Images.SetKeyName(7, "")
        Me.ImageListPrincipal.Images.SetKeyName(8, "")
        Me.ImageListPrincipal.Images.SetKeyName(9, "")
        Me.ImageListPrincipal.Images.SetKeyName(10, "")
        Me.ImageListPrincipal.Images.SetKeyName(11, "")
        Me.ImageListPrincipal.Images.SetKeyName(12, "")
        Me.ImageListPrincipal.Images.SetKeyName(13, "")
        Me.ImageListPrincipal.Images.SetKeyName(14, "")
        Me.ImageListPrincipal.Images.SetKeyName(15, "")
        Me.ImageListPrincipal.Images.SetKeyName(16, "")
        Me.ImageListPrincipal.Images.SetKeyName(17, "")
        Me.ImageListPrincipal.Images.SetKeyName(18, "")
        Me.ImageListPrincipal.Images.SetKeyName(19, "")
        Me.ImageListPrincipal.Images.SetKeyName(20, "")
        Me.ImageListPrincipal.Images.SetKeyName(21, "")
        Me.ImageListPrincipal.Images.SetKeyName(22, "")
        Me.ImageListPrincipal.Images.SetKeyName(23, "")
        Me.ImageListPrincipal.Images.SetKeyName(24, "")
        Me.ImageListPrincipal.Images.SetKeyName(25, "")
        Me.ImageListPrincipal.Images.SetKeyName(26, "")
        Me.ImageListPrincipal.Images.SetKeyName(27, "")
        Me.ImageListPrincipal.Images.SetKeyName(28, "")
        Me.ImageListPrincipal.Images.SetKeyName(29, "")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator1.Tag = "1"
        '
        'ToolStripButtonNovo
        '
        Me.ToolStripButtonNovo.AccessibleName = ""
        Me.ToolStripButtonNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonNovo.Image = CType(resources.GetObject("ToolStripButtonNovo.Image"), System.Drawing.Image)
        Me.ToolStripButtonNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonNovo.Name = "ToolStripButtonNovo"
        Me.ToolStripButtonNovo.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonNovo.Tag = "2"
        Me.ToolStripButtonNovo.Text = "ToolStripButtonNovo"
        Me.ToolStripButtonNovo.ToolTipText = "Inclui novo cadastro"
        '
        'ToolStripButtonModifica
        '
        Me.ToolStripButtonModifica.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonModifica.Image = CType(resources.GetObject("ToolStripButtonModifica.Image"), System.Drawing.Image)
        Me.ToolStripButtonModifica.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonModifica.Name = "ToolStripButtonModifica"
        Me.ToolStripButtonModifica.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonModifica.Tag = "3"
        Me.ToolStripButtonModifica.Text = "ToolStripButtonModifica"
        Me.ToolStripButtonModifica.ToolTipText = "Modifica cadastro"
        '
        'ToolStripButtonSalva
        '
        Me.ToolStripButtonSalva.AccessibleName = "Salvar"
        Me.ToolStripButtonSalva.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSalva.Image = CType(resources.GetObject("ToolStripButtonSalva.Image"), System.Drawing.Image)
        Me.ToolStripButtonSalva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSalva.Name = "ToolStripButtonSalva"
        Me.ToolStripButtonSalva.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonSalva.Tag = "4"
        Me.ToolStripButtonSalva.Text = "ToolStripButtonSalva"
        Me.ToolStripButtonSalva.ToolTipText = "Salva cadastro"
        '
        'ToolStripButtonExclui
        '
        Me.ToolStripButtonExclui.AccessibleName = "Excluir"
        Me.ToolStripButtonExclui.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonExclui.Image = CType(resources.GetObject("ToolStripButtonExclui.Image"), System.Drawing.Image)
        Me.ToolStripButtonExclui.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonExclui.Name = "ToolStripButtonExclui"
        Me.ToolStripButtonExclui.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonExclui.Tag = "5"
        Me.ToolStripButtonExclui.Text = "ToolStripButtonExclui"
        Me.ToolStripButtonExclui.ToolTipText = "Exclui cadastro"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator6.Tag = "6"
        '
        'ToolStripButtonImprime
        '
        Me.ToolStripButtonImprime.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonImprime.Image = CType(resources.GetObject("ToolStripButtonImprime.Image"), System.Drawing.Image)
        Me.ToolStripButtonImprime.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonImprime.Name = "ToolStripButtonImprime"
        Me.ToolStripButtonImprime.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonImprime.Tag = "7"
        Me.ToolStripButtonImprime.Text = "ToolStripButtonImprime"
        Me.ToolStripButtonImprime.ToolTipText = "Imprime"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator8.Tag = "8"
        '
        'ToolStripButtonCancela
        '
        Me.ToolStripButtonCancela.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonCancela.Image = CType(resources.GetObject("ToolStripButtonCancela.Image"), System.Drawing.Image)
        Me.ToolStripButtonCancela.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonCancela.Name = "ToolStripButtonCancela"
        Me.ToolStripButtonCancela.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonCancela.Tag = "9"
        Me.ToolStripButtonCancela.Text = "ToolStripButtonCancela"
        Me.ToolStripButtonCancela.ToolTipText = "Cancela Inclusão/Modificação/Impressão"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator10.Tag = "10"
        '
        'ToolStripButtonPrimeiro
        '
        Me.ToolStripButtonPrimeiro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonPrimeiro.Image = CType(resources.GetObject("ToolStripButtonPrimeiro.Image"), System.Drawing.Image)
        Me.ToolStripButtonPrimeiro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonPrimeiro.Name = "ToolStripButtonPrimeiro"
        Me.ToolStripButtonPrimeiro.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonPrimeiro.Tag = "11"
        Me.ToolStripButtonPrimeiro.Text = "ToolStripButtonPrimeiro"
        Me.ToolStripButtonPrimeiro.ToolTipText = "Move para primeiro cadastro"
        '
        'ToolStripButtonAnterior
        '
        Me.ToolStripButtonAnterior.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAnterior.Image = CType(resources.GetObject("ToolStripButtonAnterior.Image"), System.Drawing.Image)
        Me.ToolStripButtonAnterior.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAnterior.Name = "ToolStripButtonAnterior"
        Me.ToolStripButtonAnterior.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonAnterior.Tag = "12"
        Me.ToolStripButtonAnterior.Text = "ToolStripButtonAnterior"
        Me.ToolStripButtonAnterior.ToolTipText = "Move para o cadastro anterior"
        '
        'ToolStripButtonLocaliza
        '
        Me.ToolStripButtonLocaliza.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonLocaliza.Image = CType(resources.GetObject("ToolStripButtonLocaliza.Image"), System.Drawing.Image)
        Me.ToolStripButtonLocaliza.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonLocaliza.Name = "ToolStripButtonLocaliza"
        Me.ToolStripButtonLocaliza.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonLocaliza.Tag = "13"
        Me.ToolStripButtonLocaliza.Text = "ToolStripButtonLocaliza"
        Me.ToolStripButtonLocaliza.ToolTipText = "Localiza cadastro"
        '
        'ToolStripButtonProximo
        '
        Me.ToolStripButtonProximo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonProximo.Image = CType(resources.GetObject("ToolStripButtonProximo.Image"), System.Drawing.Image)
        Me.ToolStripButtonProximo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonProximo.Name = "ToolStripButtonProximo"
        Me.ToolStripButtonProximo.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonProximo.Tag = "14"
        Me.ToolStripButtonProximo.Text = "ToolStripButtonProximo"
        Me.ToolStripButtonProximo.ToolTipText = "Move para o próximo cadastro"
        '
        'ToolStripButtonUltimo
        '
        Me.ToolStripButtonUltimo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonUltimo.Image = CType(resources.GetObject("ToolStripButtonUltimo.Image"), System.Drawing.Image)
        Me.ToolStripButtonUltimo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonUltimo.Name = "ToolStripButtonUltimo"
        Me.ToolStripButtonUltimo.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonUltimo.Tag = "15"
        Me.ToolStripButtonUltimo.Text = "ToolStripButtonUltimo"
        Me.ToolStripButtonUltimo.ToolTipText = "Move para o último cadastro"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator16.Tag = "16"
        '
        'ToolStripButtonRecorta
        '
        Me.ToolStripButtonRecorta.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonRecorta.Image = CType(resources.GetObject("ToolStripButtonRecorta.Image"), System.Drawing.Image)
        Me.ToolStripButtonRecorta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRecorta.Name = "ToolStripButtonRecorta"
        Me.ToolStripButtonRecorta.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRecorta.Tag = "17"
        Me.ToolStripButtonRecorta.Text = "ToolStripButtonRecorta"
        Me.ToolStripButtonRecorta.ToolTipText = "Recorta texto selecionado"
        '
        'ToolStripButtonCopia
        '
        Me.ToolStripButtonCopia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonCopia.Image = CType(resources.GetObject("ToolStripButtonCopia.Image"), System.Drawing.Image)
        Me.ToolStripButtonCopia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonCopia.Name = "ToolStripButtonCopia"
        Me.ToolStripButtonCopia.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonCopia.Tag = "18"
        Me.ToolStripButtonCopia.Text = "ToolStripButtonCopia"
        Me.ToolStripButtonCopia.ToolTipText = "Copia texto selecionado"
        '
        'ToolStripButtonCola
        '
        Me.ToolStripButtonCola.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonCola.Image = CType(resources.GetObject("ToolStripButtonCola.Image"), System.Drawing.Image)
        Me.ToolStripButtonCola.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonCola.Name = "ToolStripButtonCola"
        Me.ToolStripButtonCola.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonCola.Tag = "19"
        Me.ToolStripButtonCola.Text = "ToolStripButtonCola"
        Me.ToolStripButtonCola.ToolTipText = "Cola texto recortado ou copiado"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator20.Tag = "20"
        '
        'ToolStripButtonPaciente
        '
        Me.ToolStripButtonPaciente.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonPaciente.Image = CType(resources.GetObject("ToolStripButtonPaciente.Image"), System.Drawing.Image)
        Me.ToolStripButtonPaciente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonPaciente.Name = "ToolStripButtonPaciente"
        Me.ToolStripButtonPaciente.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonPaciente.Tag = "21"
        Me.ToolStripButtonPaciente.Text = "ToolStripButtonPaciente"
        Me.ToolStripButtonPaciente.ToolTipText = "Cadastro de Paciente"
        '
        'ToolStripButtonProntuario
        '
        Me.ToolStripButtonProntuario.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonProntuario.Image = CType(resources.GetObject("ToolStripButtonProntuario.Image"), System.Drawing.Image)
        Me.ToolStripButtonProntuario.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonProntuario.Name = "ToolStripButtonProntuario"
        Me.ToolStripButtonProntuario.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonProntuario.Tag = "22"
        Me.ToolStripButtonProntuario.Text = "ToolStripButtonProntuario"
        Me.ToolStripButtonProntuario.ToolTipText = "Prontuário de Paciente"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator23.Tag = "23"
        '
        'ToolStripButtonAgendaConsulta
        '
        Me.ToolStripButtonAgendaConsulta.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAgendaConsulta.Image = CType(resources.GetObject("ToolStripButtonAgendaConsulta.Image"), System.Drawing.Image)
        Me.ToolStripButtonAgendaConsulta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAgendaConsulta.Name = "ToolStripButtonAgendaConsulta"
        Me.ToolStripButtonAgendaConsulta.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonAgendaConsulta.Tag = "24"
        Me.ToolStripButtonAgendaConsulta.Text = "ToolStripButtonAgendaConsulta"
        Me.ToolStripButtonAgendaConsulta.ToolTipText = "Agenda de Consultas"
        '
        'ToolStripButtonAgendaCompromisso
        '
        Me.ToolStripButtonAgendaCompromisso.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAgendaCompromisso.Image = CType(resources.GetObject("ToolStripButtonAgendaCompromisso.Image"), System.Drawing.Image)
        Me.ToolStripButtonAgendaCompromisso.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAgendaCompromisso.Name = "ToolStripButtonAgendaCompromisso"
        Me.ToolStripButtonAgendaCompromisso.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonAgendaCompromisso.Tag = "25"
        Me.ToolStripButtonAgendaCompromisso.Text = "ToolStripButtonAgendaCompromisso"
        Me.ToolStripButtonAgendaCompromisso.ToolTipText = "Agenda de Compromissos"
        '
        'ToolStripButtonAgendaRecado
        '
        Me.ToolStripButtonAgendaRecado.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAgendaRecado.Image = CType(resources.GetObject("ToolStripButtonAgendaRecado.Image"), System.Drawing.Image)
        Me.ToolStripButtonAgendaRecado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAgendaRecado.Name = "ToolStripButtonAgendaRecado"
        Me.ToolStripButtonAgendaRecado.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonAgendaRecado.Tag = "26"
        Me.ToolStripButtonAgendaRecado.Text = "ToolStripButtonAgendaRecado"
        Me.ToolStripButtonAgendaRecado.ToolTipText = "Agenda de Recados"
        '
        'ToolStripButtonAgendaRecadoMedico
        '
        Me.ToolStripButtonAgendaRecadoMedico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAgendaRecadoMedico.Image = CType(resources.GetObject("ToolStripButtonAgendaRecadoMedico.Image"), System.Drawing.Image)
        Me.ToolStripButtonAgendaRecadoMedico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAgendaRecadoMedico.Name = "ToolStripButtonAgendaRecadoMedico"
        Me.ToolStripButtonAgendaRecadoMedico.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonAgendaRecadoMedico.Tag = "27"
        Me.ToolStripButtonAgendaRecadoMedico.Text = "ToolStripButtonAgendaRecadoMedico"
        Me.ToolStripButtonAgendaRecadoMedico.ToolTipText = "Cadastra recado p/Médico"
        '
        'ToolStripButtonAgendaSecretaria
        '
        Me.ToolStripButtonAgendaSecretaria.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAgendaSecretaria.Image = CType(resources.GetObject("ToolStripButtonAgendaSecretaria.Image"), System.Drawing.Image)
        Me.ToolStripButtonAgendaSecretaria.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAgendaSecretaria.Name = "ToolStripButtonAgendaSecretaria"
        Me.ToolStripButtonAgendaSecretaria.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonAgendaSecretaria.Tag = "28"
        Me.ToolStripButtonAgendaSecretaria.Text = "ToolStripButtonAgendaSecretaria"
        Me.ToolStripButtonAgendaSecretaria.ToolTipText = "Agenda da Secretária"
        '
        'ToolStripButtonAgendaTelefonica
        '
        Me.ToolStripButtonAgendaTelefonica.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAgendaTelefonica.Image = CType(resources.GetObject("ToolStripButtonAgendaTelefonica.Image"), System.Drawing.Image)
        Me.ToolStripButtonAgendaTelefonica.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAgendaTelefonica.Name = "ToolStripButtonAgendaTelefonica"
        Me.ToolStripButtonAgendaTelefonica.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonAgendaTelefonica.Tag = "29"
        Me.ToolStripButtonAgendaTelefonica.Text = "ToolStripButtonAgendaTelefonica"
        Me.ToolStripButtonAgendaTelefonica.ToolTipText = "Agenda Telefônica"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator30.Tag = "30"
        '
        'ToolStripButtonEnvioMsg
        '
        Me.ToolStripButtonEnvioMsg.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonEnvioMsg.Image = CType(resources.GetObject("ToolStripButtonEnvioMsg.Image"), System.Drawing.Image)
        Me.ToolStripButtonEnvioMsg.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonEnvioMsg.Name = "ToolStripButtonEnvioMsg"
        Me.ToolStripButtonEnvioMsg.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonEnvioMsg.Tag = "31"
        Me.ToolStripButtonEnvioMsg.Text = "ToolStripButtonEnvioMsg"
        Me.ToolStripButtonEnvioMsg.ToolTipText = "Envia Mensagem"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator32.Tag = "32"
        '
        'ToolStripButtonCalculadora
        '
        Me.ToolStripButtonCalculadora.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonCalculadora.Image = CType(resources.GetObject("ToolStripButtonCalculadora.Image"), System.Drawing.Image)
        Me.ToolStripButtonCalculadora.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonCalculadora.Name = "ToolStripButtonCalculadora"
        Me.ToolStripButtonCalculadora.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonCalculadora.Tag = "33"
        Me.ToolStripButtonCalculadora.Text = "ToolStripButtonCalculadora"
        Me.ToolStripButtonCalculadora.ToolTipText = "Calculadora"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator34.Tag = "34"
        '
        'ToolStripButtonInternet
        '
        Me.ToolStripButtonInternet.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonInternet.Image = CType(resources.GetObject("ToolStripButtonInternet.Image"), System.Drawing.Image)
        Me.ToolStripButtonInternet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonInternet.Name = "ToolStripButtonInternet"
        Me.ToolStripButtonInternet.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonInternet.Tag = "35"
        Me.ToolStripButtonInternet.Text = "ToolStripButtonInternet"
        Me.ToolStripButtonInternet.ToolTipText = "Internet"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator36.Tag = "36"
        '
        'ToolStripButtonSuporteRemoto
        '
        Me.ToolStripButtonSuporteRemoto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSuporteRemoto.Image = CType(resources.GetObject("ToolStripButtonSuporteRemoto.Image"), System.Drawing.Image)
        Me.ToolStripButtonSuporteRemoto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSuporteRemoto.Name = "ToolStripButtonSuporteRemoto"
        Me.ToolStripButtonSuporteRemoto.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonSuporteRemoto.Tag = "37"
        Me.ToolStripButtonSuporteRemoto.Text = "ToolStripButtonSuporteRemoto"
        Me.ToolStripButtonSuporteRemoto.ToolTipText = "Suporte Remoto"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator38.Tag = "38"
        '
        'ToolStripButtonAjuda
        '
        Me.ToolStripButtonAjuda.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAjuda.Image = CType(resources.GetObject("ToolStripButtonAjuda.Image"), System.Drawing.Image)
        Me.ToolStripButtonAjuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAjuda.Name = "ToolStripButtonAjuda"
        Me.ToolStripButtonAjuda.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonAjuda.Tag = "39"
        Me.ToolStripButtonAjuda.Text = "ToolStripButtonAjuda"
        Me.ToolStripButtonAjuda.ToolTipText = "Ajuda de Contexto"
        '
        'stb_Sistema
        '
        Me.stb_Sistema.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._stb_Sistema_Panel1, Me._stb_Sistema_Panel2, Me._stb_Sistema_Panel3, Me._stb_Sistema_Panel4, Me._stb_Sistema_Panel5, Me._stb_Sistema_Panel6, Me._stb_Sistema_Panel7, Me._stb_Sistema_Panel8, Me._stb_Sistema_Panel9})
        Me.stb_Sistema.Location = New System.Drawing.Point(0, 406)
        Me.stb_Sistema.Name = "stb_Sistema"
        Me.stb_Sistema.Size = New System.Drawing.Size(893, 22)
        Me.stb_Sistema.TabIndex = 1
        '
        '_stb_Sistema_Panel1
        '
        Me._stb_Sistema_Panel1.AutoSize = False
        Me._stb_Sistema_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stb_Sistema_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me._stb_Sistema_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._stb_Sistema_Panel1.Name = "_stb_Sistema_Panel1"
        Me._stb_Sistema_Panel1.Size = New System.Drawing.Size(11, 22)
        Me._stb_Sistema_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_stb_Sistema_Panel2
        '
        Me._stb_Sistema_Panel2.AutoSize = False
        Me._stb_Sistema_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stb_Sistema_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stb_Sistema_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._stb_Sistema_Panel2.Name = "_stb_Sistema_Panel2"
        Me._stb_Sistema_Panel2.Size = New System.Drawing.Size(468, 22)
        Me._stb_Sistema_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._stb_Sistema_Panel2.ToolTipText = "Mostra processamento em execução"
        '
        '_stb_Sistema_Panel3
        '
        Me._stb_Sistema_Panel3.AutoSize = False
        Me._stb_Sistema_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stb_Sistema_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stb_Sistema_Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me._stb_Sistema_Panel3.Name = "_stb_Sistema_Panel3"
        Me._stb_Sistema_Panel3.Size = New System.Drawing.Size(96, 22)
        Me._stb_Sistema_Panel3.ToolTipText = "Usuário logado"
        '
        '_stb_Sistema_Panel4
        '
        Me._stb_Sistema_Panel4.AutoSize = False
        Me._stb_Sistema_Panel4.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stb_Sistema_Panel4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stb_Sistema_Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me._stb_Sistema_Panel4.Name = "_stb_Sistema_Panel4"
        Me._stb_Sistema_Panel4.Size = New System.Drawing.Size(96, 22)
        Me._stb_Sistema_Panel4.ToolTipText = "Médico de acesso"
        '
        '_stb_Sistema_Panel5
        '
        Me._stb_Sistema_Panel5.AutoSize = False
        Me._stb_Sistema_Panel5.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stb_Sistema_Panel5.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stb_Sistema_Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me._stb_Sistema_Panel5.Name = "_stb_Sistema_Panel5"
        Me._stb_Sistema_Panel5.Size = New System.Drawing.Size(37, 22)
        Me._stb_Sistema_Panel5.Text = "MSG"
        Me._stb_Sistema_Panel5.ToolTipText = "Mensagem ativada/destivada"
        '
        '_stb_Sistema_Panel6
        '
        Me._stb_Sistema_Panel6.AutoSize = False
        Me._stb_Sistema_Panel6.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stb_Sistema_Panel6.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stb_Sistema_Panel6.Enabled = False
        Me._stb_Sistema_Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me._stb_Sistema_Panel6.Name = "_stb_Sistema_Panel6"
        Me._stb_Sistema_Panel6.Size = New System.Drawing.Size(37, 22)
        Me._stb_Sistema_Panel6.ToolTipText = "Caps Lock/UnLock"
        '
        '_stb_Sistema_Panel7
        '
        Me._stb_Sistema_Panel7.AutoSize = False
        Me._stb_Sistema_Panel7.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stb_Sistema_Panel7.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stb_Sistema_Panel7.Margin = New System.Windows.Forms.Padding(0)
        Me._stb_Sistema_Panel7.Name = "_stb_Sistema_Panel7"
        Me._stb_Sistema_Panel7.Size = New System.Drawing.Size(37, 22)
        Me._stb_Sistema_Panel7.ToolTipText = "Numérico Lock/UnLock"
        '
        '_stb_Sistema_Panel8
        '
        Me._stb_Sistema_Panel8.AutoSize = False
        Me._stb_Sistema_Panel8.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stb_Sistema_Panel8.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stb_Sistema_Panel8.Enabled = False
        Me._stb_Sistema_Panel8.Margin = New System.Windows.Forms.Padding(0)
        Me._stb_Sistema_Panel8.Name = "_stb_Sistema_Panel8"
        Me._stb_Sistema_Panel8.Size = New System.Drawing.Size(37, 22)
        Me._stb_Sistema_Panel8.ToolTipText = "Insert ativado/desativado"
        '
        '_stb_Sistema_Panel9
        '
        Me._stb_Sistema_Panel9.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stb_Sistema_Panel9.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stb_Sistema_Panel9.Margin = New System.Windows.Forms.Padding(0)
        Me._stb_Sistema_Panel9.Name = "_stb_Sistema_Panel9"
        Me._stb_Sistema_Panel9.Size = New System.Drawing.Size(4, 22)
        Me._stb_Sistema_Panel9.ToolTipText = "Data atual"
        '
        'PrintDialog
        '
        Me.PrintDialog.Document = Me.PrintDocument
        Me.PrintDialog.UseEXDialog = True
        '
        'tim_TimerMensagem
        '
        Me.tim_TimerMensagem.Interval = 1000
        '
        'PrintPreviewDialog
        '
        Me.PrintPreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog.Document = Me.PrintDocument
        Me.PrintPreviewDialog.Enabled = True
        Me.PrintPreviewDialog.Icon = CType(resources.GetObject("PrintPreviewDialog.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog.Name = "PrintPreviewDialog"
        Me.PrintPreviewDialog.Visible = False
        '
        'PageSetupDialog
        '
        Me.PageSetupDialog.Document = Me.PrintDocument
        '
        'frmMDI_Sistema
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(893, 428)
        Me.Controls.Add(Me.ToolbarPrincipal)
        Me.Controls.Add(Me.stb_Sistema)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton = True
        Me.HelpProvider1.SetHelpKeyword(Me, "")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(89, 187)
        Me.Name = "frmMDI_Sistema"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Sistema para Consultório Médico"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ToolbarPrincipal.ResumeLayout(False)
        Me.ToolbarPrincipal.PerformLayout()
        Me.stb_Sistema.ResumeLayout(False)
        Me.stb_Sistema.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
#End Region 
End Class
