' Handles the settings form in two directions: the Configura* routines copy the shared vag_
' globals into the controls, and cmd_Salvar_Click copies the controls back, saves them with
' mdg_ConfiguracoesSalvar and, when vag_BDRegistro and vag_BDSistema are both set, applies them
' with mdg_ConfiguracoesAtivar. Several globals hold combo positions, so the Opcoes* routines that
' fill those combos must run before a Configura* routine sets SelectedIndex, because an index on
' an empty list throws. The two directory trees DirListBoxBD and DirListBoxFI are built at run
' time by ConfiguraObjetosBancoDados and ConfiguraObjetosFotosImagens, and the save handler reads
' their current folders. A change of database folder, once confirmed, closes the database and
' calls mdg_Iniciar before the form closes.
Partial Friend Class frm_Configuracoes
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' The database location and the client/server choice are read back only when vag_SISNOR is set;
  ''' every other group is saved unconditionally, and the globals are all assigned before anything
  ''' is written.
  ''' </summary>
  Private Sub cmd_Salvar_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_Salvar.Click
    '
    Dim vBanco_NovoLocal As Boolean
    If vag_SISNOR Then
      '
      If opt_VersaoTipoServidor.Checked Then 'Versão SERVIDOR
         vag_SISSER = True
      Else                                   'Versão CLIENTE
         vag_SISSER = False
      End If
      '
      vBanco_NovoLocal = False
      ' Mid from position 4 drops the "X:\" prefix, so the folder is stored without its drive. For
      ' example, "C:\Clinica\Dados" becomes "CLINICA\DADOS". Where paths have no drive letter ("/"
      ' separator) the folder is kept as it is and split as mdg_LerConfiguracaoInicialDefault does.
      Dim vNovoLocal As String = If(IO.Path.DirectorySeparatorChar = "\", UCase(Mid(ComboDriveBD.Items(ComboDriveBD.SelectedIndex), 1, 2)) & "\" & UCase(Mid(DirListBoxBD.GetAbsoluteDirectory, 4)), DirListBoxBD.GetAbsoluteDirectory)
      ' The old drive and folder joined together are compared with the new full path. For example,
      ' "C:\" & "CLINICA\DADOS" equals "C:\CLINICA\DADOS", so no change is flagged and no restart
      ' is offered.
      If vag_SISDRV & vag_SISDIR <> vNovoLocal Then vBanco_NovoLocal = True
      ' The first three characters become the drive and the rest the folder, so joining vag_SISDRV
      ' and vag_SISDIR gives back the full path whichever separator is in use.
      vag_SISDRV = Mid(vNovoLocal, 1, 3)
      vag_SISDIR = Mid(vNovoLocal, 4)
      ' These two are built from vag_SISDIR alone, so they carry no drive part.
      vag_SISFOT = vag_SISDIR & "\" & "FOTOS"
      vag_SISIMG = vag_SISDIR & "\" & "IMAGENS"

      '
    End If
    '
    'Variáveis Globais de Configuração do Banco de Dados
    vag_COPINT = GetItemDataCbox(cbo_CopiaIntervalo, cbo_CopiaIntervalo.SelectedIndex)
    If opt_MsgHabilitaSim.Checked Then
      vag_MSGHAB = True
      ' The slider value is doubled when stored and halved on load, e.g. slider 3 is saved as 6.
      ' Disabled messages store 0, which ConfiguraObjetosBancoDados shows as slider position 2.
      vag_MSGINT = tba_MsgIntervalo.Value * 2
    Else
      vag_MSGHAB = False
      vag_MSGINT = 0
    End If
    '
    'Variáveis Globais de Configuração de Fotos e Imagens
    vag_PATHFI = IIf(IO.Path.DirectorySeparatorChar = "\", UCase(DirListBoxFI.GetAbsoluteDirectory), DirListBoxFI.GetAbsoluteDirectory)
    '
    'Variáveis Globais de Configuração de Impresão
    vag_IORETR = opt_Retrato.Checked
    ' Position in the list from OpcoesTipoPapel: 0 Carta, 1 A4, 2 Padrão Impressora. Height and
    ' width are stored as typed, but ConfiguraObjetosImpressaoPagina puts them back only for
    ' position 2.
    vag_IPTIPO = cbo_TipoPapel.SelectedIndex
    vag_IPALTU = txt_TamanhoAltura.Text
    vag_IPLARG = txt_TamanhoLargura.Text
    vag_IMSUPE = nud_MargemSuperior0.Value
    vag_IMINFE = nud_MargemInferior1.Value
    vag_IMESQU = nud_MargemEsquerda2.Value
    vag_IMDIRE = nud_MargemDireita3.Value
    vag_ICABEC = opt_CabHabilitaSim.Checked
    ' Alignment code: 0 left, 1 centre, and 2 for any other choice; the footer and logo blocks
    ' below use the same coding.
    If opt_CabAlinhamentoEsquerdo.Checked Then
      vag_ICABAL = 0
    ElseIf opt_CabAlinhamentoCentro.Checked Then
      vag_ICABAL = 1
    Else
      vag_ICABAL = 2
    End If
    ' Each header line stores its kind as a position in the eight-entry list from
    ' OpcoesCabecalhoRodape (0 "Nenhum" to 7 "Texto Livre") next to the text box with the same
    ' index.
    vag_ICABLI(0) = cbo_Cabecalho_0.SelectedIndex
    vag_ICABTX(0) = txt_Cabecalho_0.Text
    vag_ICABLI(1) = cbo_Cabecalho_1.SelectedIndex
    vag_ICABTX(1) = txt_Cabecalho_1.Text
    vag_ICABLI(2) = cbo_Cabecalho_2.SelectedIndex
    vag_ICABTX(2) = txt_Cabecalho_2.Text
    ' Bar style is the position in the three-entry list: 0 none, 1 single line, 2 double line.
    vag_ICABBA = cbo_CabBarra.SelectedIndex
    vag_ICABBE = nud_CabBarraEspessura.Value
    vag_IRODAP = opt_RodHabilitaSim.Checked
    If opt_RodAlinhamentoEsquerdo.Checked Then
      vag_IRODAL = 0
    ElseIf opt_RodAlinhamentoCentro.Checked Then
      vag_IRODAL = 1
    Else
      vag_IRODAL = 2
    End If
    vag_IRODLI(0) = cbo_Rodape_0.SelectedIndex
    vag_IRODTX(0) = txt_Rodape_0.Text
    vag_IRODLI(1) = cbo_Rodape_1.SelectedIndex
    vag_IRODTX(1) = txt_Rodape_1.Text
    vag_IRODLI(2) = cbo_Rodape_2.SelectedIndex
    vag_IRODTX(2) = txt_Rodape_2.Text
    vag_IRODBA = cbo_RodBarra.SelectedIndex
    vag_IRODBE = nud_RodBarraEspessura.Value
    vag_ILOGOT = opt_LogHabilitaSim.Checked
    If opt_LogPosicaoEsquerdo.Checked Then
      vag_ILGPOS = 0
    ElseIf opt_LogPosicaoCentro.Checked Then
      vag_ILGPOS = 1
    Else
       vag_ILGPOS = 2
    End If
    '
    vag_FNOMC1 = txt_FNomC1.Text
    vag_FTAMC1 = txt_FTamC1.Text
    ' Any state other than Unchecked, including Indeterminate, is saved as True.
    vag_FNEGC1 = IIf(chk_FBolC1.CheckState = CheckState.Unchecked, False, True)
    vag_FITAC1 = IIf(chk_FItaC1.CheckState = CheckState.Unchecked, False, True)
    vag_FSUBC1 = IIf(chk_FUndC1.CheckState = CheckState.Unchecked, False, True)
    vag_FRISC1 = IIf(chk_FStrC1.CheckState = CheckState.Unchecked, False, True)
    ' The colour is taken from the text box's ForeColor, not from its text.
    vag_FCORC1 = txt_FColC1.ForeColor
    '
    vag_FNOMC2 = txt_FNomC2.Text
    vag_FTAMC2 = txt_FTamC2.Text
    vag_FNEGC2 = IIf(chk_FBolC2.CheckState = CheckState.Unchecked, False, True)
    vag_FITAC2 = IIf(chk_FItaC2.CheckState = CheckState.Unchecked, False, True)
    vag_FSUBC2 = IIf(chk_FUndC2.CheckState = CheckState.Unchecked, False, True)
    vag_FRISC2 = IIf(chk_FStrC2.CheckState = CheckState.Unchecked, False, True)
    vag_FCORC2 = txt_FColC2.ForeColor
    '
    vag_FNOMTI = txt_FNomTi.Text
    vag_FTAMTI = txt_FTamTi.Text
    vag_FNEGTI = IIf(chk_FBolTi.CheckState = CheckState.Unchecked, False, True)
    vag_FITATI = IIf(chk_FItaTi.CheckState = CheckState.Unchecked, False, True)
    vag_FSUBTI = IIf(chk_FUndTi.CheckState = CheckState.Unchecked, False, True)
    vag_FRISTI = IIf(chk_FStrTi.CheckState = CheckState.Unchecked, False, True)
    vag_FCORTI = txt_FColTi.ForeColor
    '
    vag_FNOMGE = txt_FNomGe.Text
    vag_FTAMGE = txt_FTamGe.Text
    vag_FNEGGE = IIf(chk_FBolGe.CheckState = CheckState.Unchecked, False, True)
    vag_FITAGE = IIf(chk_FItaGe.CheckState = CheckState.Unchecked, False, True)
    vag_FSUBGE = IIf(chk_FUndGe.CheckState = CheckState.Unchecked, False, True)
    vag_FRISGE = IIf(chk_FStrGe.CheckState = CheckState.Unchecked, False, True)
    vag_FCORGE = txt_FColGe.ForeColor
    '
    vag_ALIVER = IIf(opt_AlinhamentoVerticalSuperior.Checked, 0, 1)
    '
    'Variável de Configuração de Espaçamento entre Linhas
    '
    If opt_EspacamentoLinhaSimples1.Checked Then
      vag_ESPLIN = 0  'vbLineSpaceSingle  = 0
    ElseIf opt_EspacamentoLinha15.Checked Then
      vag_ESPLIN = 1  'vbLineSpace1pt5    = 1
    Else
      vag_ESPLIN = 2  'vbLineSpaceDouble  = 2
    End If
    '
    'Variável da Execução de Programas
    vag_EXEINI = txt_Programa_1.Text
    '
    ' Variáveis de configuração de mensagens
    vag_yourDDIPhone = txt_YourPhoneDDI.Text
    vag_yourDDDandPhone = txt_YourPhone.Text
    ' Position in the list from OpcoesTipoWhatsAppSMS, 0 "Nenhum" to 4 "WhatsChatAPI";
    ' ConfiguraObjetosMensagens_WhatsApp_SMS sets this same position back.
    vag_yourTipMessage = cbo_TipoWhatsAppSMS.SelectedIndex
    vag_yourIDNice = txt_YourIDNice.Text
    vag_yourInstanceMate = txt_YourInstanceMate.Text
    vag_yourIdMate = txt_YourIDMate.Text
    vag_yourSecretMate = txt_YourSecretMate.Text
    vag_yourUrlChatAPI = txt_YourUrlChatAPI.Text
    vag_yourTokenChatAPI = txt_YourTokenChatAPI.Text
    '
    mdg_ConfiguracoesSalvar() 'Gravar informações
    '
    If vag_BDRegistro And vag_BDSistema Then mdg_ConfiguracoesAtivar() 'Atualizar após gravar
    '
    'Se mudou o localizão do Banco de Dados informa e fecha todas as janelas
    If vBanco_NovoLocal Then
       ' No is the default button. Declining leaves the new location already saved, and the form
       ' simply closes.
       If MsgBox("Para que alteração da localização do Banco de Dados tenha" & Chr(13) & _
                 "tenha efeito você precisa reiniciar o sistema." & Chr(13) & Chr(13) & _
                 "Portanto esta operação fechará todas as janelas ativas no" & Chr(13) & _
                 "momento." & Chr(13) & Chr(13) & _
                 "Deseja continuar ?", vbYesNo + vbQuestion + vbDefaultButton2, "ATENÇÃO") = vbYes Then
           '
           vag_JanelasFechadas = 1
           ' The message timer is stopped before the database is closed so that it does not run
           ' during the restart.
           frmMDI_Sistema.tim_TimerMensagem.Enabled = False
           'Fechar pois vai provocar um Restart do Sistema
           If mdg_FecharBD() Then
               '
               mdg_Iniciar() 'Função no Módulo Inicializa para Realizar Restart do Sistema
               '
               If Not vag_USULOG Then Exit Sub
               '
           End If
           '
       End If
    End If
    ' Reached after a declined restart, after mdg_FecharBD returns False, and after a restart that
    ' leaves vag_USULOG set; only a restart that ends without it returns early.
    Close() 'Sair
    '
  End Sub
  '
  '=========================================================================
  'OPCOES A SEREM SELECIONADAS PARA INTERVALO DE COPIA DO BANCO DE DADOS
  '=========================================================================
  Public Sub OpcoesCopiaIntervalo()
    '
    Dim aux As Int16
    Dim vMat(,) As String
    ' ReDim gives rows 0 to 6 and columns 0 to 2, but only rows 0 to 5 and columns 1 (label) and 2
    ' (day count) are filled; being a String array, the day counts are held as text.
    ReDim vMat(6, 2)
    '
    vMat(0, 1) = "<nenhuma>"
    vMat(0, 2) = 0
    vMat(1, 1) = "Diário"
    vMat(1, 2) = 1
    vMat(2, 1) = "Dois dias"
    vMat(2, 2) = 2
    vMat(3, 1) = "Semanal"
    vMat(3, 2) = 7
    vMat(4, 1) = "Quinzenal"
    vMat(4, 2) = 15
    vMat(5, 1) = "Mensal"
    vMat(5, 2) = 30
    '
    cbo_CopiaIntervalo.Items.Clear()
    '
    For aux = 0 To UBound(vMat) - 1
       ' The loop runs to UBound - 1 = 5, so the unfilled row 6 is never added. Each item pairs a
       ' day count with its label, in the position order that ConfiguraObjetosBancoDados assumes.
       cbo_CopiaIntervalo.Items.Add(New MeuItemData(vMat(aux, 2), vMat(aux, 1)))
    Next
    '
  End Sub
  '
  '=========================================================================
  'OPCOES A SEREM SELECIONADAS PARA TIPOS DE PAPEL
  '=========================================================================
  Public Sub OpcoesTipoPapel()
    '
    Dim aux As Int16
    Dim vMat(2) As String
    '
    vMat(0) = "Carta-216x279mm"
    vMat(1) = "A4-210x297mm"
    vMat(2) = "Padrão Impressora"
    '
    cbo_TipoPapel.Items.Clear()
    '
    For aux = 0 To UBound(vMat)
       ' Inserting at aux into the emptied list keeps array order, so the position matches the
       ' code saved in vag_IPTIPO.
       cbo_TipoPapel.Items.Insert(aux, vMat(aux))
    Next
    '
  End Sub
  '
  '=========================================================================
  'OPCOES A SEREM SELECIONADAS PARA CABECALHO E RODAPE
  '=========================================================================
  Public Sub OpcoesCabecalhoRodape()
    '
    Dim aux As Int16
    ' Eight entries, 0 to 7; each combo item is given its own position as data, so position and
    ' data always agree.
    Dim vMat01(7) As String
    Dim vMat02(2) As String
    '
    vMat01(0) = "Nenhum"
    vMat01(1) = "Médico/Licença"
    vMat01(2) = "Endereço"
    vMat01(3) = "Telefones/Fax"
    vMat01(4) = "e-mail/home-page"
    vMat01(5) = "CPF/CGC"
    vMat01(6) = "Titularidades"
    vMat01(7) = "Texto Livre"
    '
    cbo_Cabecalho_0.Items.Clear()
    cbo_Cabecalho_1.Items.Clear()
    cbo_Cabecalho_2.Items.Clear()
    cbo_Rodape_0.Items.Clear()
    cbo_Rodape_1.Items.Clear()
    cbo_Rodape_2.Items.Clear()
    '
    aux = 0
    ' All six header and footer combos receive the same eight items in the same order, so one
    ' position coding serves every line.
    Do While aux <= UBound(vMat01)
       cbo_Cabecalho_0.Items.Add(New MeuItemData(aux, vMat01(aux)))
       cbo_Cabecalho_1.Items.Add(New MeuItemData(aux, vMat01(aux)))
       cbo_Cabecalho_2.Items.Add(New MeuItemData(aux, vMat01(aux)))
       cbo_Rodape_0.Items.Add(New MeuItemData(aux, vMat01(aux)))
       cbo_Rodape_1.Items.Add(New MeuItemData(aux, vMat01(aux)))
       cbo_Rodape_2.Items.Add(New MeuItemData(aux, vMat01(aux)))
       aux = aux + 1
    Loop
    '
    vMat02(0) = "Nenhuma"
    vMat02(1) = "Linha simples"
    vMat02(2) = "Linha dupla"
    '
    cbo_CabBarra.Items.Clear()
    cbo_RodBarra.Items.Clear()
    '
    aux = 0
    ' Both bar combos get the same three entries, so vag_ICABBA and vag_IRODBA share one coding.
    Do While aux <= UBound(vMat02)
      cbo_CabBarra.Items.Insert(aux, vMat02(aux))
      cbo_RodBarra.Items.Insert(aux, vMat02(aux))
      aux = aux + 1
    Loop
    '
  End Sub
  '
  '=========================================================================
  'OPCOES A SEREM SELECIONADAS PARA MENSAGENS
  '=========================================================================
  Public Sub OpcoesTipoWhatsAppSMS()
    '
    Dim aux As Int16
    Dim vMat01(4) As String
    '
    vMat01(0) = "Nenhum"
    vMat01(1) = "WhatsApp WEB"
    vMat01(2) = "WhatsAppNice"
    vMat01(3) = "WhatsAppMate"
    vMat01(4) = "WhatsChatAPI"
    '
    cbo_TipoWhatsAppSMS.Items.Clear()
    aux = 0
    ' Five entries, 0 to 4; vag_yourTipMessage must stay in this range or setting it back throws.
    Do While aux <= UBound(vMat01)
      cbo_TipoWhatsAppSMS.Items.Insert(aux, vMat01(aux))
      aux = aux + 1
    Loop
    '
  End Sub
  '
  '===============================================================
  'CONFIGURA OBJETOS DO FRAME BANCO DE DADOS
  '===============================================================
  Public Sub ConfiguraObjetosBancoDados()
    '
    Dim i As Integer
    Dim vTmp_DRV As String 'Drive
    Dim vTmp_DIR As String 'Pasta
    '
    'Verifica se caminho existe 
    If System.IO.Directory.Exists(vag_SISDRV & vag_SISDIR) Then
      vTmp_DRV = Mid(vag_SISDRV, 1, 3)
      vTmp_DIR = vag_SISDRV & vag_SISDIR
    Else
       'Verifica se Arquivo no PATH
      vag_SISDRV = Mid(My.Application.Info.DirectoryPath, 1, 3)
      vag_SISDIR = Mid(My.Application.Info.DirectoryPath, 4)
      vTmp_DRV = Mid(My.Application.Info.DirectoryPath, 1, 3)
      vTmp_DIR = My.Application.Info.DirectoryPath
    End If
    '
    'Cria novo objeto
    Dim tDrvBD As New System.IO.DriveInfo(vTmp_DRV)
    Dim tDrvIBD As System.IO.DriveInfo() = System.IO.DriveInfo.GetDrives()
    '
    'Limpa Combo de Drives
    ComboDriveBD.Items.Clear()
    'Preenche Combo de Drives
    For i = 0 To tDrvIBD.Length - 1
      'Testa disponibilidade do drive
      If System.IO.Directory.Exists(tDrvIBD(i).Name) Then
        ComboDriveBD.Items.Add(tDrvIBD(i).Name)
      End If
    Next i
    '
    'Cria objeto, adiciona e inicializa TreeView
    DirListBoxBD = New DirListBox.clsDirListBox(DirListBox.imIndex)
    ' A new tree is created and added to the first tab page on each call; DirListBoxBD then refers
    ' to it when saving.
    _SSTab1_TabPage0.Controls.Add(DirListBoxBD.TreeViewControl)
    '
    With DirListBoxBD.TreeViewControl
      .Top = 82
      .Left = 259
      .Height = 154
      .Width = 250
      .Visible = True
      .Visible = True
      .BringToFront()
      .ImageList = Me.ImageList1
    End With
    '
    'Localiza Combo de Drives
    LocalizaDriveBD(Mid(vTmp_DRV, 1, 2))
    ' LocalizaDriveBD receives only the first two characters (e.g. "C:"), while Open receives the
    ' full folder. Expanding node 0 afterwards needs Open to have produced at least one node.
    DirListBoxBD.Open("", vTmp_DIR)
    'Expande posição inicial
    DirListBoxBD.Nodes.Item(0).Expand()
    '
    'Verifica se Bancos de Dados Existe (3)
    Call VerificaArquivos()
    '
    'Configura Opções Versão Cliente/Servidor
    If vag_SISSER Then
      ' Both options are set explicitly so the pair always shows exactly one choice.
      opt_VersaoTipoServidor.Checked = True
      opt_VersaoTipoCliente.Checked = False
    Else
      opt_VersaoTipoCliente.Checked = True
      opt_VersaoTipoServidor.Checked = False
    End If
    '
    'Configura Opções Copia Intervalo
    Select Case vag_COPINT
        ' Maps the stored day count back to its list position; any other value leaves the current
        ' selection unchanged.
        Case 0
             cbo_CopiaIntervalo.SelectedIndex = 0
        Case 1
             cbo_CopiaIntervalo.SelectedIndex = 1
        Case 2
             cbo_CopiaIntervalo.SelectedIndex = 2
        Case 7
             cbo_CopiaIntervalo.SelectedIndex = 3
        Case 15
             cbo_CopiaIntervalo.SelectedIndex = 4
        Case 30
             cbo_CopiaIntervalo.SelectedIndex = 5
    End Select
    '
    'CONFIGURA OBJETOS DA TELA MENSAGENS
    If vag_MSGHAB Then
      opt_MsgHabilitaSim.Checked = True
      opt_MsgHabilitaNao.Checked = False
    Else
      opt_MsgHabilitaNao.Checked = True
      opt_MsgHabilitaSim.Checked = False
    End If
    If vag_MSGINT <> 0 Then
      ' Halves the stored value, e.g. 6 gives slider position 3; an unset value of 0 shows
      ' position 2, matching the save, which stores 0 when messages are off.
      tba_MsgIntervalo.Value = vag_MSGINT / 2
    Else
      tba_MsgIntervalo.Value = 2
    End If
    '
  End Sub
  '
  '===============================================================
  'CONFIGURA OBJETOS DO FRAME MENSAGENS
  '===============================================================
  Public Sub ConfiguraObjetosMensagem()
    '
    tba_MsgIntervalo.Enabled = opt_MsgHabilitaSim.Checked
    lbl_MsgIntervalo_0.Enabled = opt_MsgHabilitaSim.Checked
    lbl_MsgIntervalo_15.Enabled = opt_MsgHabilitaSim.Checked
    lbl_MsgIntervalo_30.Enabled = opt_MsgHabilitaSim.Checked
    lbl_MsgIntervalo_45.Enabled = opt_MsgHabilitaSim.Checked
    lbl_MsgIntervalo_60.Enabled = opt_MsgHabilitaSim.Checked
    '
  End Sub
  '
  '===============================================================
  'CONFIGURA OBJETOS DO MENSAGENS
  '===============================================================
  Public Sub ConfiguraObjetosMensagens_WhatsApp_SMS()
    '
    txt_YourPhoneDDI.Text = vag_yourDDIPhone
    txt_YourPhone.Text = vag_yourDDDandPhone
    cbo_TipoWhatsAppSMS.SelectedIndex = vag_yourTipMessage
    txt_YourIDNice.Text = vag_yourIDNice
    txt_YourInstanceMate.Text = vag_yourInstanceMate
    txt_YourIDMate.Text = vag_yourIdMate
    txt_YourSecretMate.Text = vag_yourSecretMate
    txt_YourIDMate.Text = vag_yourIdMate
    txt_YourSecretMate.Text = vag_yourSecretMate
    txt_YourUrlChatAPI.Text = vag_yourUrlChatAPI
    txt_YourTokenChatAPI.Text = vag_yourTokenChatAPI
    '
  End Sub
  '
  '===============================================================
  'CONFIGURA OBJETOS DO FRAME FOTOS E IMAGENS
  '===============================================================
  Public Sub ConfiguraObjetosFotosImagens()
    '
    Dim i As Integer
    Dim vTmp_DRV As String 'Drive
    Dim vTmp_DIR As String 'Pasta
    '
    'Verifica se caminho existe 
    If vag_PATHFI <> "" And System.IO.Directory.Exists(vag_PATHFI) Then
      vTmp_DRV = Mid(vag_PATHFI, 1, 3)
      vTmp_DIR = vag_PATHFI
    Else
      'Valor Default
      vTmp_DRV = Mid(vag_PATHDB, 1, 3)
      vTmp_DIR = vag_PATHDB
    End If
    '
    'Cria novo objeto
    Dim tDrvFI As New System.IO.DriveInfo(vTmp_DRV)
    Dim tDrvIFI As System.IO.DriveInfo() = System.IO.DriveInfo.GetDrives()
    '
    'Limpa Combo de Drives
    ComboDriveFI.Items.Clear()
    'Preenche Combo de Drives
    For i = 0 To tDrvIFI.Length - 1
      'Testa disponibilidade do drive
      If System.IO.Directory.Exists(tDrvIFI(i).Name) Then
        ComboDriveFI.Items.Add(tDrvIFI(i).Name)
      End If
    Next i
    '
    'Cria objeto, adiciona e inicializa TreeView
    DirListBoxFI = New DirListBox.clsDirListBox(DirListBox.imIndex)
    ' Mono leaves a tree made before its hidden tab page outside the page, so the page is made first.
    Dim hPagina As IntPtr = _SSTab1_TabPage1.Handle
    ' The tree is added to the second tab page; DirListBoxFI refers to it when cmd_Salvar_Click
    ' stores vag_PATHFI.
    _SSTab1_TabPage1.Controls.Add(DirListBoxFI.TreeViewControl)
    '
    With DirListBoxFI.TreeViewControl
      .Top = 82
      .Left = 311
      .Height = 154
      .Width = 250
      .Visible = True
      .BringToFront()
      .ImageList = Me.ImageList1
    End With
    '
    'Localiza Combo de Drives
    LocalizaDriveFI(Mid(vTmp_DRV, 1, 2))
    ' Same order as for the database tree: select the drive by its first two characters, open the
    ' folder, then expand the first node, which must exist.
    DirListBoxFI.Open("", vTmp_DIR)
    'Expande posição inicial
    DirListBoxFI.Nodes.Item(0).Expand()
    '
  End Sub
  '
  '===============================================================
  'CONFIGURA OBJETOS DO FRAME IMPRESSÃO DE PÁGINA
  '===============================================================
  Public Sub ConfiguraObjetosImpressaoPagina()
    '
    'Página | Orientação da Página
    If vag_IORETR Then
      ' Only one option is set; the other is cleared by radio-button grouping when both share a
      ' container.
      opt_Retrato.Checked = True
    Else
      opt_Paisagem.Checked = True
    End If
    'Página | Tipo de Papel
    cbo_TipoPapel.SelectedIndex = vag_IPTIPO
    'Página | Tamanhos de Página
    If vag_IPTIPO = 2 Then
      txt_TamanhoAltura.Text = vag_IPALTU
      txt_TamanhoLargura.Text = vag_IPLARG
    End If
    'Margens
    nud_MargemSuperior0.Value = vag_IMSUPE
    nud_MargemInferior1.Value = vag_IMINFE
    nud_MargemEsquerda2.Value = vag_IMESQU
    nud_MargemDireita3.Value = vag_IMDIRE
    '
  End Sub
  '
End Class
