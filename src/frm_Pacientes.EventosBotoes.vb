#Region "Option Explicit e Imports separado para eliminar erros IntelliSense. Este arquivo sera incluido via Add in"
Option Explicit On
Option Strict Off
Imports System
Imports Microsoft.Win32
Imports System.Math
Imports VB = Microsoft.VisualBasic

Imports Microsoft.Office.Interop.Access.Dao
Imports System.Drawing

Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb

Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Wordprocessing

Imports AForge
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports AForge.Video.FFMPEG
Imports System.ComponentModel

Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
#End Region
Partial Friend Class frm_Pacientes
  Inherits System.Windows.Forms.Form
  'Programa......: Formulário que compoe o Programa RaltaZa
  'Objetivo......: Tela de Cadastro de Pacientes
  '£ No RaltaZa são instanciados 4 objetos (tabelas)
  '£ temos uma relação n x n, pois
  ' Paciente tem um convenio e pode ter um médico assistente
  ' Convenio tem n pacientes
  ' Médico pode ter n pacientes

#Region "Código gerado pelo Windows Form Designer "
  Public WithEvents txt_DTCPAC As System.Windows.Forms.DateTimePicker
  Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
  Public WithEvents cmd_Localizar As System.Windows.Forms.Button
  Public WithEvents cmd_Excluir As System.Windows.Forms.Button
  Public WithEvents cmd_Salvar As System.Windows.Forms.Button
  Public WithEvents cmd_Modificar As System.Windows.Forms.Button
  Public WithEvents cmd_Incluir As System.Windows.Forms.Button
  Public WithEvents fra_Manutencao As System.Windows.Forms.GroupBox
  Public WithEvents chk_TCTD As System.Windows.Forms.CheckBox
  Public WithEvents cmd_ArquivaTermoTCTD As System.Windows.Forms.Button
  Public WithEvents grd_LGPD As System.Windows.Forms.GroupBox
  Public WithEvents cmd_ImprimeTermoLGPD As System.Windows.Forms.Button
  Public WithEvents img_TCTD As System.Windows.Forms.PictureBox
#End Region

  Private Sub frm_Pacientes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    '-------------------------------------------------------------------------------------
    mdg_CentralizaFormulario(Me, 0)
    '___________________________________________________________________________________________________
    'inicializa as ordens de apresentação do arquivo e filtro do formulário
    OrderBy = "NUMPAC"
    '___________________________________________________________________________________________________
    'inicializa as estruturas temporárias de médicos do sistema
    TabelaMedicos()
    '___________________________________________________________________________________________________
    'abertura das tabelas que compoe o Formulário
    If (AbrirTabelas()) Then
      '___________________________________________________________________________________________________
      'constantes
      OpcoesEstadoCivil()
      OpcoesSexo()
      OpcoesCor()
      OpcoesTipoConsulta()
      '___________________________________________________________________________________________________
      'Atribui as dicas ou mensagens (ToolTipText) aos objetos de manipulação de dados
      ConfiguraToolTipText()
      '___________________________________________________________________________________________________
      'Informações do Formulário
      '___________________________________________________________________________________________________
      'Manutenção
      'Dados do Formulário
      HabilitaObjetosdeDados(CStr(False))
      'Imagens do Formulário
      HabilitaObjetosImagens(CStr(False))
      'Prontuário e Plano de Tratamento
      HabilitaObjetosProntuario(CStr(True))
      'ComandosSQL Ordem

      HabilitaObjetosOrdem(CStr(True))
      ' An empty operacao means no add or edit is in progress; Activated and FormClosing depend on
      ' this.
      operacao = ""
      vag_SITFRM = True
    Else
      ' vag_SITFRM records whether the tables opened; the option lists and object states are set
      ' up only when they did.
      vag_SITFRM = False
    End If 'If (Me.AbrirTabelas)
  End Sub
  Private Sub frm_Pacientes_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
    '-------------------------------------------------------------------------------------
    'descreve o nome do formulário para o Help: se pressionado F1 este é o nome a utilizar sempre
    frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Pacientes")
    '___________________________________________________________________________________________________
    'verifica se o NUMPAC é diferente de zero, que é o default no início do sistema
    If (vag_NUMPAC) Then
      'sim, verifica se alguma operação foi acionada com o form ativado?
      If (operacao <> "") Then
        'alguma operação foi disparada, verifica se o código é o mesmo, caso negativo, alerta o usuário
        If (vag_NUMPAC <> CDbl(txt_NUMPAC.Text)) Then
          MsgBox("Cadastro do(a) paciente " & Trim(vag_NOMPAC) & " não recuperado, " & "pois no momento o cadastro do(a) paciente " & Trim(txt_NOMPAC.Text) & " esta sendo editado. " & "Salve o cadastro do(a) paciente  que esta sendo editado no momento e tente novamente.", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If 'If (vag_NUMPAC <> CDbl(Me.txt_NUMPAC.Text))
        ' While an edit is in progress the record is not reloaded, so typed changes survive; only
        ' the doctor, referral and insurer lists are refreshed.
        AtualizaMedicos()
        AtualizaIndicacoes()
        AtualizaConvenios()
      Else
        'não - variáveis globais estão de acordo com a tela ?
        LocalizaRegistro(vag_NUMPAC) 'sim, basta atualizar
      End If 'If (operacao <> "")
    Else
      'não, se não há alguma operação em andamento, basta atualizar os combos do form
      If (operacao = "") Then
        'não há nenhuma operação em curso
        tbm_Pacientes.Requery()
        ' RecordCount is read after Requery so that records added or deleted on other forms decide
        ' whether the screen is filled or cleared.
        If (tbm_Pacientes.RecordCount > 0) Then
          VariaveisRecupera()
        Else
          'variáveis globais nao estão de acordo com a tela e não há registros
          VariaveisLimpa()
        End If
      Else
        'já exite uma operacao disparada ( cadastro de exemplo), atualiza médicos
        AtualizaMedicos()
        AtualizaIndicacoes()
        AtualizaConvenios()
      End If 'If (operacao = "")

    End If 'If (vag_NUMPAC)
    ' Runs on every activation, whichever branch was taken above.
    PacienteCorrente()
    mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPAC, operacao)
    '___________________________________________________________________________________________________
    'Manutenção: marcação de EXCLUIDO ou CANCELADO/OBITO
    'Seguradora Excluido
    HabilitaExcluido()
    'Seguradora Cancelado
    HabilitaCanceladoObito()
    '___________________________________________________________________________________________________
    'Manutenção
    'Comandos
    HabilitaObjetosComandos()

  End Sub
  ''' <summary>
  ''' On leaving the form the edit controls are disabled and the toolbar's Pacientes button and
  ''' the menu entry are enabled again.
  ''' </summary>
  Private Sub frm_Pacientes_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
    '-------------------------------------------------------------------------------------
    'modos dos objetos: DESABILITADO
    mdg_ObjetosEdicaoDesabilita()
    'Habilita Botão de Agenda do ToolBar Principal
    frmMDI_Sistema.ToolStripButtonPaciente.Enabled = True 'Pacientes
    frmMDI_Sistema.mnu_ArqPro.Enabled = True                  'Programação

  End Sub

  Private Sub frm_Pacientes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    '-------------------------------------------------------------------------------------
    Select Case operacao
      Case ""
        'não há nenhuma operação em curso
      Case Else
        ' The Cancel case keeps the form open and sets vag_JanelasFechadas to False, so a caller
        ' that is closing several windows learns that this one refused.
        Select Case MsgBox("Salva " & operacao & " do cadastro do Paciente ?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore, "ATENÇÃO")
          Case MsgBoxResult.Cancel
            'ignora o fechamento
            vag_JanelasFechadas = False
            e.Cancel = True
          Case MsgBoxResult.Yes
            'salva o registro antes de fechar
            If (EditarSalvarCadastro()) Then
              'passou na validação
              mdg_ObjetosEdicaoDesabilita()
            Else
              'não passou na validação
              vag_JanelasFechadas = False
              ' A save that fails validation also cancels the close, so the record being edited
              ' stays on screen instead of being dropped.
              e.Cancel = True
            End If 'If (EditarSalvarCadastro())
          Case MsgBoxResult.No
            'fecha sem salvar e desabilita os objetos de edição
            mdg_ObjetosEdicaoDesabilita()
        End Select
    End Select
    'verifica uma possível saída com a tecla ESC
    If (e.Cancel <> True) Then
      'não cancelou
      'fecha o formulário
      'vou tentar sair sem END, pois esta matando a variável COUNT abaixo e dando erro em outros forms pq 
      'o COUNT é zerado.
      '
      '================================================================================
      'é necessário atribuir 0 a vag_NUMPAC para que home.frm_Pacientes_load() funcione
      'pois ele que LIMPA ou RECUPERA o registro com as variáveis globais ao iniciar um formulário
      vag_NUMPAC = 0
      'modos dos objetos: DESABILITADO
      mdg_ObjetosEdicaoDesabilita()
      'Habilita Botão de Agenda do ToolBar Principal
      frmMDI_Sistema.ToolStripButtonPaciente.Enabled = True 'Pacientes
      frmMDI_Sistema.mnu_ArqPro.Enabled = True                  'Programação

    End If 'If (e.Cancel <> True)

  End Sub

  Private Sub cmd_Endereco_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Endereco.Click
    '-------------------------------------------------------------------------------------------------
    'inicializa as estruturas e variáveis que controlarão o load de Itens e Buscas do Formulário
    ReDim vag_ORDPES(1, 3) 'dois elementos 0 e 1, para 4 campos no maximo em cada, 0=MostraNO, 1=MostraTipo, 2=nomBD, 3=CAMPO de Filtro
    ReDim vag_CAMPES(3)    '4 elementos de 0 a 3
    vag_BDAPES = "Tabelas"
    vag_TABPES = "CEP"
    vag_TXTPES = Trim(txt_ENDPAC.Text)
    vag_FILPES = ""
    vag_ORDPES(0, 1) = "CEP"            '       campo da Tabela = valor do controle de COMBO
    vag_ORDPES(0, 2) = "CEP"            '       campo da Tabela = valor do controle de COMBO
    vag_ORDPES(0, 3) = "CN"             '       campo da Tabela = valor do controle de COMBO
    vag_ORDPES(1, 1) = "Logradouro"     '       campo da Tabela = valor do controle TEXT
    vag_ORDPES(1, 2) = "Logradouro"     '       campo da Tabela = valor do controle TEXT
    vag_ORDPES(1, 3) = "S"              '       deve ter filtro por SIMILARIDADE ao lado de MP, MS, MI ? FiltroPorSimilaridade = CSTR("S")
    vag_CAMPES(0) = "Logradouro"        ' nome de campo a carregar no campo que serve retorno da pesquisa =bco_Resumo
    vag_CAMPES(1) = "Bairro"            ' nome de campo a carregar no campo que serve retorno da pesquisa =bco_Resumo
    vag_CAMPES(2) = "Cidade"            ' nome de campo a carregar no campo que serve retorno da pesquisa =bco_Resumo
    vag_CAMPES(3) = "CEP"               ' nome de campo a carregar no campo que serve retorno  = =bco_Numero 
    vag_MULPES = False
    ' -1 means nothing was picked; the search form writes the chosen code into vag_RETPES(0).
    vag_RETPES(0) = -1
    '___________________________________________________________________________________________________
    'chama a rotina de formulário genérico para pesquisa
    mdg_LerFormulario(frm_Localizar, 1, 9)
    ' Only a value of zero or more means a postal code was picked in the search form.
    If (vag_RETPES(0) >= 0) Then
      'CEP foi selecionado
      tbc_CEP = mdg_Localiza_CEP_Endereco(2, Str(vag_RETPES(0))) 'Pesquisa CEP pelo CEP
      '
      If (tbc_CEP.BOF) Then
        MsgBox("CEP inexistente ou inválido, verifique!", MsgBoxStyle.Exclamation, "ATENÇÃO")
      Else
        ' Each value is cut to the width of its field (40, 20, 20 and 2 characters) and then
        ' trimmed.
        Me.txt_ENDPAC.Text = Trim(VB.Mid(tbc_CEP.Fields("Logradouro").Value, 1, 40))
        Me.txt_CIDPAC.Text = Trim(VB.Mid(tbc_CEP.Fields("Cidade").Value, 1, 20))
        Me.txt_BAIPAC.Text = Trim(VB.Mid(tbc_CEP.Fields("Bairro").Value, 1, 20))
        Me.txt_ESTPAC.Text = Trim(VB.Mid(tbc_CEP.Fields("Estado").Value, 1, 2))
        ' Format zero-pads the numeric code into the mask, for example 1310100 becomes
        ' "01310-100".
        Me.txt_CEPPAC.Text = Format(tbc_CEP.Fields("CEP").Value, "00000-000")
      End If
    End If 'If (vag_RETPES(0) => 0)
    ' The search settings are shared globals, so the database name goes back to "Sistema" whether
    ' or not a code was picked.
    vag_BDAPES = "Sistema"
  End Sub
  Private Sub cmd_CEP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_CEP.Click
    '------------------------------------------------------------------------------------------------------------
    'rotina que verifica se formato é nnnnnnnn (8 números seguidos)
    Dim POSICAO As Integer
    ' Only the first hyphen is removed, for example "01310-100" gives POSICAO 6 and CEP "01310" &
    ' "100" = "01310100".
    POSICAO = InStr(1, txt_CEPPAC.Text, "-")
    Dim CEP As String
    If (POSICAO > 0) Then
      'retira a máscara
      CEP = VB.Mid(txt_CEPPAC.Text, 1, POSICAO - 1) & VB.Mid(txt_CEPPAC.Text, POSICAO + 1, VB.Len(txt_CEPPAC.Text) - POSICAO)
    Else
      'formato já é só numero
      CEP = txt_CEPPAC.Text
    End If

    ' The text goes to the lookup as typed apart from the hyphen; spaces or other masks are not
    ' stripped.
    tbc_CEP = mdg_Localiza_CEP_Endereco(2, CEP) 'Pesquisa o CEP
    '
    If (tbc_CEP.BOF) Then
      MsgBox("CEP inexistente ou inválido, verifique!", MsgBoxStyle.Exclamation, "ATENÇÃO")
    Else
      txt_ENDPAC.Text = Trim(VB.Mid(tbc_CEP.Fields("Logradouro").Value, 1, 40))
      txt_CIDPAC.Text = Trim(VB.Mid(tbc_CEP.Fields("Cidade").Value, 1, 20))
      txt_BAIPAC.Text = Trim(VB.Mid(tbc_CEP.Fields("Bairro").Value, 1, 20))
      txt_ESTPAC.Text = Trim(VB.Mid(tbc_CEP.Fields("Estado").Value, 1, 2))
      txt_CEPPAC.Text = Format(tbc_CEP.Fields("CEP").Value, "00000-000")
    End If
  End Sub
  Private Sub cmd_Anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Anterior.Click
    '-------------------------------------------------------------------------------------------------
    EditarAnteriorCadastro()
  End Sub
  Private Sub cmd_Primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Primeiro.Click
    '-------------------------------------------------------------------------------------------------
    EditarPrimeiroCadastro()
  End Sub
  Private Sub cmd_Proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Proximo.Click
    '-------------------------------------------------------------------------------------------------
    EditarProximoCadastro()
  End Sub
  Private Sub cmd_Ultimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Ultimo.Click
    '-------------------------------------------------------------------------------------------------
    EditarUltimoCadastro()
  End Sub
  Private Sub cmd_OrdNome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdNome.Click
    '------------------------------------------------------------------------------------------------------------
    'acerta as variáveis de ambiente para refletirem a OrderBy em execução na tela
    OrderBy = "NOMPAC"
    ' Single quotes are doubled so a name such as O'Neil stays inside the SQL string literal.
    FiltroManPac = FiltroMedPac & " and NOMPAC = '" & Replace(txt_NOMPAC.Text, "'", "''") & "'"
    'ordena por nome
    SelectMan = SelectGer & " where " & FiltroManPac & " order by " & OrderBy
    ' The recordset is read-only, so browsing in this order does not write to the table.
    tbm_Pacientes = dbg_Sistema.OpenRecordset(SelectMan, Options:=DAO.RecordsetOptionEnum.dbReadOnly)
    VariaveisRecupera() 'nao há registro ?
    'Carrega a ordenação pelo nome e desabilita o botão
    Me.cmd_OrdCodigo.Enabled = True
    Me.cmd_OrdNome.Enabled = False
  End Sub
  Private Sub cmd_OrdCodigo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdCodigo.Click
    '------------------------------------------------------------------------------------------------------------
    'acerta as variáveis de ambiente para refletirem a OrderBy em execução na tela
    OrderBy = "NUMPAC"
    ' Val returns 0 for empty or non-numeric text, so the filter then looks for patient number 0.
    FiltroManPac = FiltroMedPac & " and NUMPAC = " & Val(txt_NUMPAC.Text)
    'ordena por código
    SelectMan = SelectGer & " where " & FiltroManPac & " order by " & OrderBy
    tbm_Pacientes = dbg_Sistema.OpenRecordset(SelectMan, Options:=DAO.RecordsetOptionEnum.dbReadOnly)
    VariaveisRecupera() 'nao há registro ?
    'Carrega a ordenação pelo código e desabilita o botão
    Me.cmd_OrdCodigo.Enabled = False
    Me.cmd_OrdNome.Enabled = True
  End Sub
  Private Sub cmd_Incluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Incluir.Click
    '-------------------------------------------------------------------------------------------------
    EditarIncluirCadastro()
  End Sub
  Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
    '-------------------------------------------------------------------------------------------------
    Select Case chk_Excluido.CheckState
      ' The same button deletes or restores, depending on whether the record is already marked as
      ' deleted.
      Case CheckState.Unchecked
        EditarExcluirCadastro()
      Case Else
        EditarRecuperarCadastro()
    End Select
  End Sub
  Private Sub cmd_Modificar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Modificar.Click
    '-------------------------------------------------------------------------------------------------
    EditarModificarCadastro()
  End Sub
  Private Sub cmd_Localizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Localizar.Click
    '-------------------------------------------------------------------------------------------------
    EditarLocalizarCadastro()

  End Sub
  Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
    '-------------------------------------------------------------------------------------------------
    EditarSalvarCadastro()
  End Sub
  Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
    '-------------------------------------------------------------------------------------------------
    EditarCancelarCadastro()
  End Sub
  Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
    '-------------------------------------------------------------------------------------------------
    Dim Button As Short = eventArgs.Button \ &H100000
    Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
    Dim X As Single = mdg_PixelsToTwips(eventArgs.X)
    Dim Y As Single = mdg_PixelsToTwips(eventArgs.Y)
    ' The tooltip is rebuilt on each mouse move so it names the operation in progress; it reads
    ' "Cancela  do cadastro atual" when none is running.
    ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
  End Sub
  '============================================================================================================
  Private Sub cmd_Prontuario_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Prontuario.Click
    '-------------------------------------------------------------------------------------------------
    vag_NUMPAC = txt_NUMPAC.Text
    vag_NOMPAC = Trim(Me.txt_NOMPAC.Text)
    vag_MEDNUM = GetItemDataCbox(Me.cbo_MEDPAC, Me.cbo_MEDPAC.SelectedIndex)
    ' The patient number, name and doctor are left in globals before the call, because the chart
    ' form reads them from there.
    mdg_LerFormulario(frm_Prontuarios1, 0, vag_ACEPAC)
  End Sub
  Private Sub cmd_ImgFotografia_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ImgFotografia.Click
    '-------------------------------------------------------------------------------------------------
    'chama o Frm_Fotografia
    vag_FORCOR = "PAC"
    mdg_LerFormulario(frm_Fotografia, 1, 9)

  End Sub
  Private Sub cmd_Email_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Email.Click
    '-------------------------------------------------------------------------------------------------
    On Error GoTo TrataErro
    If (Not IsDBNull(Me.txt_EMAPAC.Text)) Then
      ' An address that fails validation ends the routine with nothing sent.
      If (Not mdg_ValidEMail(Me.txt_EMAPAC.Text)) Then
        Exit Sub
      End If
    End If
    '
    Dim numPac As String
    Dim DESTINO As String
    Dim ASSUNTO As String
    Dim ARQUIVO As String
    Dim BODY As String
    Dim ANEXO As String
    Dim envia_direto As Boolean
    Dim html As Boolean
    '
    Dim SEXO As String = ""
    '
    Select Case Me.cbo_SEXPAC.SelectedIndex
      Case 0
        SEXO = "o(a) "
      Case 1
        SEXO = "o "
      Case 2
        SEXO = "a "
    End Select
    numPac = Trim(Me.txt_NOMPAC.Text)
    DESTINO = Trim(Me.txt_EMAPAC.Text)
    ASSUNTO = "Aviso " & vag_USULIC
    ' For index 2 the greeting reads "Prezada " followed by the patient's name and a comma.
    BODY = "Prezad" + SEXO + Me.txt_NOMPAC.Text & "," & vbCrLf & vbCrLf
    BODY = BODY + " " & vbCrLf & vbCrLf
    BODY = BODY + " " & vbCrLf & vbCrLf
    BODY = BODY + " " & vbCrLf & vbCrLf
    BODY = BODY + "Atenciosamente, " & vbCrLf & vbCrLf
    ' Any index above zero picks the signature from vag_NOMMED; index 0 or no selection signs
    ' with vag_USULIC.
    If (Me.cbo_MEDPAC.SelectedIndex > 0) Then
      BODY = BODY & vag_NOMMED(ProcuraMedicoTodos(MedPac(Me.cbo_MEDPAC.SelectedIndex))) & vbCrLf
    Else
      BODY = BODY & vag_USULIC & vbCrLf
    End If
    BODY = BODY & (Trim(vag_ENDLIC) & " ")
    BODY = BODY & (Trim(vag_ENDNUM))
    ' Optional address parts are added only when present, so no empty " - " separators appear.
    If (Trim(vag_ENDCOM) <> "") Then
      BODY = BODY & " - " & Trim(vag_ENDCOM)
    End If
    If (Trim(vag_BAILIC) <> "") Then
      BODY = BODY & " - " & Trim(vag_BAILIC)
    End If
    BODY = BODY & vbCrLf
    BODY = BODY & (Trim(vag_CEPLIC) & " - " & Trim(vag_CIDLIC) & " - " & Trim(vag_ESTLIC))
    BODY = BODY & vbCrLf
    BODY = BODY & (Trim(vag_TE1LIC))
    If (Trim(vag_TE2LIC) <> "") Then
      BODY = BODY & " / " & Trim(vag_TE2LIC)
    End If
    ANEXO = ""
    ' Zero converts to False.
    envia_direto = 0
    html = True
    If (mdg_EnvioEmail(numPac, DESTINO, ASSUNTO, BODY, ANEXO, envia_direto, html)) Then
    End If
    Exit Sub
TrataErro:
    ' Resume runs the failing statement again, so a retry happens only when mdg_TrataErro returns
    ' True; otherwise the routine ends without sending.
    If (mdg_TrataErro(Err.Number, Err.Description, Tabela)) Then
      Resume
    End If
  End Sub

End Class
