Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Text

Partial Friend Class frm_Remedios
    Inherits System.Windows.Forms.Form
    '=========================================================
    '= DEFINIÇÕES DE DADOS DO MODULO
    '=========================================================
    Dim tbm_Remedios As DAO.Recordset ' TABELA DE REMÉDIOS
    ''' <summary>
    ''' Second handle on the same table, used only for reading and for duplicate-name lookups, so
    ''' seeks here never move the record held in tbm_Remedios.
    ''' </summary>
    Dim tbc_Remedios As DAO.Recordset ' TABELA DE REMÉDIOS
    Dim tbc_Especialidades As DAO.Recordset ' TABELA DE ESPECIALIDADES

    Dim NUMREM As Integer ' NÚMERO DO REMÉDIO
    ''' <summary>
    ''' NOCANT and NOQANT hold the names as they were when the inclusion or alteration began.
    ''' </summary>
    Dim NOCANT As String ' NOME COMERCIAL ANTES DA ALTERAÇÃO
    Dim NOQANT As String ' NOME QUÍMICO ANTES DA ALTERAÇÃO
    ''' <summary>
    ''' Position of the table when the inclusion or alteration began, kept as a UTF-16 string of the
    ''' bookmark bytes.
    ''' </summary>
    Dim BOOKMA As String ' BOOKMARK ANTES DA ALTERAÇÃO
    '=========================================================

    '=========================================================
    '= DEFINIÇÕES GLOBAIS DO MODULO
    '=========================================================
    Public operacao As String ' Indica qual a operação a ser realizada no cadastro

    '=========================================================
    '= DEFINIÇÃO DE CONSTANTES
    '=========================================================
    Const Tabela As String = "Remédios" ' NOME DA TABELA

    ''' <summary>
    ''' Every new instance attaches to frmMDI_Sistema as its MDI parent and shows it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'This form is an MDI child.
        'This code simulates the VB6
        ' functionality of automatically
        '    loading and showing an MDI
        '    child's parent.
        Me.MdiParent = My.Forms.frmMDI_Sistema
        My.Forms.frmMDI_Sistema.Show()
    End Sub

    '=========================================================
    '= OPERAÇÕES INERENTES AO FORMULÁRIO
    '=========================================================
    Private Sub frm_Remedios_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        FuncoesDiversas.mdg_CentralizaFormulario(Me, 0) ' CENTRALIZA FORMULÁRIO
        If AbrirTabelas() Then
            Call TabelaEspecialidades() ' ABRE TABELA DE ESPECIALIDADES

            Call ConfiguraToolTipText() ' CONFIGURA AS DICAS AO USUÁRIO
            '*********************************************************
            '== CONFIGURA MODO DE ACESSO AO CADASTRO (INDEX)
            '*********************************************************
            tbm_Remedios.Index = "NOCREM"
            '*********************************************************

            '*********************************************************
            '= CONFIGURA CADASTRO ATUAL
            '*********************************************************
            '= DEFINE A VARIÁVEL    : NUMREM
            '= MOSTRA NOS OBJETOS   : LÊ VARIÁVEL NUMREM
            '*********************************************************
            If tbm_Remedios.RecordCount > 0 Then
                ' The index is set first, so the last record here is the last one by commercial
                ' name.
                tbm_Remedios.MoveLast() ' SELECIONA O ÚLTIMO CADASTRO
                Call VariaveisRecupera() ' MOVE DADOS DO BANCO PARA AS VARIÁVEIS

            Else
                Call VariaveisLimpa() ' LIMPA VARIÁVEIS
            End If

            ' The form opens in browsing state, with the data fields locked.
            Call HabilitaObjetosdeDados(False) ' DESABILITA OBJETOS DE DADOS
            Call HabilitaObjetosComandos() ' HABILITA/DESAB. COMANDOS DA TOL. DE DADOS
            Call HabilitaObjetosOrdem(True) ' HABILITA/DESAB. COMANDOS DE ORDENAÇÃO

            '*********************************************************

            operacao = "" ' JANELA FOI INICIALIZADA

            ' vag_SITFRM tells the caller whether the form opened.
            vag_SITFRM = True ' JANELA FOI INICIALIZADA COM SUCESSO
        Else
            vag_SITFRM = False ' JANELA NÃO FOI INICIALIZADA COM SUCESSO
        End If
    End Sub
    Private Sub frm_Remedios_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Remédios")
        ' The chosen specialty number is read before TabelaEspecialidades clears and refills the
        ' list. It is then selected again by number, so the refilled list keeps the same specialty
        ' chosen.
        Dim Espec As Short = FuncoesDiversas.GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
        Call TabelaEspecialidades()
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(Espec)

        ' Edit permissions depend on vag_ACEREM and on any operation still pending when the window
        ' regains focus.
        Call FuncoesInicializacao.mdg_ObjetosEdicaoHabilita("Remédios", vag_ACEREM, operacao)
        Call HabilitaObjetosComandos()
    End Sub
    Private Sub frm_Remedios_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        ' Leaving the window turns its editing objects off; Activated turns them back on.
        Call FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita() ' DESABILITA TODOS OS OBJETOS DA JANELA
    End Sub
    Private Sub frm_Remedios_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A non-empty operacao marks a pending inclusion or alteration, and the question names it,
        ' e.g. "Salva alteração do cadastro do Remédio ?".
        If operacao <> "" Then
            Select Case MsgBox("Salva " & operacao & " do cadastro do Remédio ?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "ATENÇÃO")
                Case MsgBoxResult.Cancel
                    ' Cancel keeps this window open and also stops the closing of all child
                    ' windows.
                    vag_JanelasFechadas = False ' NÃO PERMITE O FECHAMENTO DE TODAS AS JANELAS FILHAS
                    e.Cancel = True ' NÃO PERMITE FECHAR A JANELA

                Case MsgBoxResult.Yes
                    ' If saving fails, the window stays open as with Cancel, so the pending
                    ' changes remain.
                    If EditarSalvarCadastro() Then
                        Call FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita() ' DESABILITA TODOS OS OBJETOS DA JANELA
                    Else
                        vag_JanelasFechadas = False ' NÃO PERMITE O FECHAMENTO DE TODAS AS JANELAS FILHAS
                        e.Cancel = True ' NÃO FECHA A JANELA
                    End If

                Case MsgBoxResult.No
                    Call FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita() ' DESABILITA TODOS OS OBJETOS DA JANELA
            End Select
        Else
            Call FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita() ' DESABILITA TODOS OS OBJETOS DA JANELA
        End If

    End Sub
    Private Sub frm_Remedios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Not tbm_Remedios Is Nothing Then tbm_Remedios.Close()
        If Not tbc_Remedios Is Nothing Then tbc_Remedios.Close()
        If Not tbc_Especialidades Is Nothing Then tbc_Especialidades.Close()
    End Sub
    Private Sub cmd_Anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Anterior.Click
        Call EditarAnteriorCadastro()
    End Sub
    Private Sub cmd_Primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Primeiro.Click
        Call EditarPrimeiroCadastro()
    End Sub
    Private Sub cmd_Proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Proximo.Click
        Call EditarProximoCadastro()
    End Sub

    Private Sub cmd_Ultimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Ultimo.Click
        Call EditarUltimoCadastro()
    End Sub
    Private Sub cmd_OrdNomeComercial_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdNomeComercial.Click
        ' Changing the index changes the order followed by the move buttons; the fields on screen
        ' are not reloaded here.
        tbm_Remedios.Index = "NOCREM"
        cmd_OrdNomeComercial.Enabled = False
        cmd_OrdNomeQuimico.Enabled = True
    End Sub
    Private Sub cmd_OrdNomeQuimico_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdNomeQuimico.Click
        tbm_Remedios.Index = "NOQREM"

        cmd_OrdNomeComercial.Enabled = True
        cmd_OrdNomeQuimico.Enabled = False
    End Sub
    Private Sub cmd_Incluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Incluir.Click
        Call EditarIncluirCadastro()
    End Sub
    Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
        Call EditarExcluirCadastro()
    End Sub
    Private Sub cmd_Modificar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Modificar.Click
        Call EditarModificarCadastro()
    End Sub
    Private Sub cmd_Localizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Localizar.Click
        Call EditarLocalizarCadastro()
    End Sub

    Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
        Call EditarSalvarCadastro()
    End Sub
    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        EditarCancelarCadastro()
    End Sub
    Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = FuncoesDiversas.mdg_PixelsToTwips(eventArgs.X)
        Dim Y As Single = FuncoesDiversas.mdg_PixelsToTwips(eventArgs.Y)
        ' The tooltip text follows operacao, e.g. "Cancela inclusão do cadastro atual".
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
    End Sub
    Private Sub cmd_Importar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Importar.Click
        ' Tells the import window which table to fill.
        vag_TABELA = "Remedios"
        Call FuncoesDiversas.mdg_LerFormulario(frm_ImportaTabelas, 1, 9)
        If tbm_Remedios.RecordCount > 0 Then
            tbm_Remedios.MoveLast()
            Call VariaveisRecupera()
        End If
    End Sub
    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        Call EditarFecharCadastro() ' FECHA A JANELA DE EDIÇÃO
    End Sub

    Private Sub txt_NOCREM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOCREM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Code 39 is the apostrophe; it is refused with a message and the keystroke is dropped.
        If KeyAscii = 39 Then
            Call FuncoesDiversas.mdg_MensagemApostrofo()
            KeyAscii = 0

        Else
            ' Every other character is turned to upper case, so commercial names are typed, stored
            ' and compared in upper case.
            KeyAscii = Asc(UCase(VB.Chr(KeyAscii)))
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        ' A refused key leaves KeyChar as Chr(0), and Handled stops it reaching the box.
        If (KeyAscii = 0) Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txt_NOQREM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOQREM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Same apostrophe rule as the commercial name, but chemical names keep the case typed.
        If KeyAscii = 39 Then
            Call FuncoesDiversas.mdg_MensagemApostrofo()
            KeyAscii = 0

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then
            eventArgs.Handled = True
        End If
    End Sub
    '=========================================================
    '= OPERAÇÕES COM VARIÁVEIS
    '=========================================================
    Public Sub VariaveisLimpa()
        '******************************************************
        NUMREM = 0

        txt_NOCREM.Text = ""
        ' Needs at least one specialty in the list; with no items, setting SelectedIndex to 0
        ' raises an error.
        cbo_ESPECI.SelectedIndex = 0
        txt_NOQREM.Text = ""
        txt_APRREM.Text = ""
        txt_USOREM.Text = ""
        txt_POSREM.Text = ""
        txt_FORREM.Text = ""
        txt_ORIREM.Text = ""
        txt_INDREM.Text = ""
        txt_CINREM.Text = ""
        txt_OBSREM.Text = ""
        '******************************************************

    End Sub
    Public Function VariaveisRecupera() As Boolean
        '=========================================================
        '= TRATAMENTO DE ERROS DA ROTINA
        '=========================================================
        On Error GoTo L0

        ' NUMREM keeps the number of the shown record. Exclusion and alteration use it through
        ' LocalizaRegistro to find the record again.
        NUMREM = tbm_Remedios.Fields.Item("NUMREM").Value
        'INICIO Tratamento de NULL
        txt_NOCREM.Text = Trim(tbm_Remedios.Fields.Item("NOCREM").Value)
        ' NOCREM, ESPECI and NOQREM are read without a DBNull check, unlike the fields below; any
        ' failure there goes to L0.
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(tbm_Remedios.Fields.Item("ESPECI").Value)
        txt_NOQREM.Text = Trim(tbm_Remedios.Fields.Item("NOQREM").Value)
        If IsDBNull(tbm_Remedios.Fields.Item("APRREM").Value) Then
            txt_APRREM.Text = ""
        Else
            txt_APRREM.Text = Trim(tbm_Remedios.Fields.Item("APRREM").Value)
        End If
        If IsDBNull(tbm_Remedios.Fields.Item("USOREM").Value) Then
            txt_USOREM.Text = ""
        Else
            txt_USOREM.Text = Trim(tbm_Remedios.Fields.Item("USOREM").Value)
        End If
        If IsDBNull(tbm_Remedios.Fields.Item("POSREM").Value) Then
            txt_POSREM.Text = ""
        Else
            txt_POSREM.Text = Trim(tbm_Remedios.Fields.Item("POSREM").Value)
        End If
        If IsDBNull(tbm_Remedios.Fields.Item("FORREM").Value) Then
            txt_FORREM.Text = ""
        Else
            txt_FORREM.Text = Trim(tbm_Remedios.Fields.Item("FORREM").Value)
        End If
        If IsDBNull(tbm_Remedios.Fields.Item("ORIREM").Value) Then
            txt_ORIREM.Text = ""
        Else
            txt_ORIREM.Text = Trim(tbm_Remedios.Fields.Item("ORIREM").Value)
        End If
        If IsDBNull(tbm_Remedios.Fields.Item("INDREM").Value) Then
            txt_INDREM.Text = ""
        Else
            txt_INDREM.Text = Trim(tbm_Remedios.Fields.Item("INDREM").Value)
        End If
        If IsDBNull(tbm_Remedios.Fields.Item("CINREM").Value) Then
            txt_CINREM.Text = ""
        Else
            txt_CINREM.Text = Trim(tbm_Remedios.Fields.Item("CINREM").Value)
        End If
        If IsDBNull(tbm_Remedios.Fields.Item("OBSREM").Value) Then
            txt_OBSREM.Text = ""
        Else
            txt_OBSREM.Text = Trim(tbm_Remedios.Fields.Item("OBSREM").Value)
        End If
        'TERMINO Tratamento de NULL

        VariaveisRecupera = True
        Exit Function
L0:
        ' When mdg_TrataErro returns True, Resume retries the failing statement; when it returns
        ' False, the function ends with the warning below.
        If mdg_TrataErro(VB.Err.Number, VB.Err.Description, Tabela) Then
            Resume
        End If
        VariaveisRecupera = False
        MsgBox("Remédio não foi recuperado.", 48 + MsgBoxStyle.OkOnly, "ATENÇÃO")

    End Function
    Public Function VariaveisSalva() As Boolean
        '=========================================================
        '= TRATAMENTO DE ERROS DA ROTINA
        '=========================================================
        On Error GoTo L0
        'INICIO Tratamento de NULL

        tbm_Remedios.Fields.Item("NOCREM").Value = Trim(txt_NOCREM.Text)
        ' Writes into the current record of tbm_Remedios, so an AddNew or Edit must be pending.
        ' The specialty is stored by the NUMESP value carried by the item, not by its position in
        ' the list.
        tbm_Remedios.Fields.Item("ESPECI").Value = FuncoesDiversas.GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
        tbm_Remedios.Fields.Item("NOQREM").Value = Trim(txt_NOQREM.Text)
        tbm_Remedios.Fields.Item("APRREM").Value = Trim(txt_APRREM.Text)
        tbm_Remedios.Fields.Item("USOREM").Value = Trim(txt_USOREM.Text)
        ' A blank entry is stored as one space, not an empty string, and VariaveisRecupera trims
        ' it back. So "   " is saved as " " and shows as "". APRREM and USOREM above store the
        ' trimmed text as it is, empty included.
        tbm_Remedios.Fields.Item("POSREM").Value = IIf(Trim(txt_POSREM.Text) <> "", Trim(txt_POSREM.Text), " ")
        tbm_Remedios.Fields.Item("FORREM").Value = IIf(Trim(txt_FORREM.Text) <> "", Trim(txt_FORREM.Text), " ")
        tbm_Remedios.Fields.Item("ORIREM").Value = IIf(Trim(txt_ORIREM.Text) <> "", Trim(txt_ORIREM.Text), " ")
        tbm_Remedios.Fields.Item("INDREM").Value = IIf(Trim(txt_INDREM.Text) <> "", Trim(txt_INDREM.Text), " ")
        tbm_Remedios.Fields.Item("CINREM").Value = IIf(Trim(txt_CINREM.Text) <> "", Trim(txt_CINREM.Text), " ")
        tbm_Remedios.Fields.Item("OBSREM").Value = IIf(Trim(txt_OBSREM.Text) <> "", Trim(txt_OBSREM.Text), " ")
        'TERMINO Tratamento de NULL

        VariaveisSalva = True
        Exit Function
L0:
        If mdg_TrataErro(VB.Err.Number, VB.Err.Description, Tabela) Then
            Resume
        End If
        VariaveisSalva = False
        MsgBox("Remédio não foi salvo.", 48 + MsgBoxStyle.OkOnly, "ATENÇÃO")

    End Function
    '=========================================================
    '= VERIFICAÇÃO VÁLIDAÇÃO DOS VALORES DOS OBJETOS
    '=========================================================
    Public Function VerificaNomeComercial(ByRef NOM As String) As Boolean
        '=========================================================
        '= DEFINIÇÕES DE DADOS DA ROTINA
        '=========================================================
        Dim CODREM As String ' CÓDIGO DO REMÉDIO CADASTRADO PARA UM DETERMINADO NOCREM
        '=========================================================

        If (Trim(NOM) <> "") And (Len(Trim(NOM)) > 2) Then ' SE FOI DIGITADO ALGUM NOME COM MAIS DE 2 CARACTERES
            ' The uniqueness check runs on every inclusion. In an alteration it runs only when the
            ' name differs from NOCANT, because keeping the old name would make the seek find the
            ' record being edited.
            If (operacao = "inclusão") Or (NOM <> NOCANT) Then ' SE ESTÁ SENDO INCLUÍDO UM REMÉDIO OU FOI ALTERADO
                tbc_Remedios.Index = "NOCREM" ' MUDA PARA CONTROLE A TABELA DE ÍNDICE "NOCREM"
                ' The seek runs on the separate read-only recordset, so the AddNew or Edit pending
                ' on tbm_Remedios keeps its position.
                tbc_Remedios.Seek("=", NOM) ' PESQUISA IGUALDADE NO ÍNDICE 'NOCREM' PARA O NOCREM ATUAL

                If tbc_Remedios.NoMatch Then ' SE NÃO FOI ENCONTRADO NENHUM REMÉDIO CADASTRADO
                    VerificaNomeComercial = True
                    Exit Function
                Else ' REMÉDIO JÁ CADASTRADO
                    ' Number of the record already holding this name, shown so the user can find
                    ' it.
                    CODREM = tbc_Remedios.Fields.Item("NUMREM").Value
                    MsgBox("Remédio (No. " & CODREM & ") já cadastrado com este nome !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
                    VerificaNomeComercial = False
                    Exit Function
                End If

            Else ' SE NÃO MUDOU O NOME
                VerificaNomeComercial = True
                Exit Function
            End If
        Else ' SE NÃO DIGITOU NADA
            ' Reached when the trimmed name has 2 characters or fewer: "AB" or "  AB " is
            ' rejected, while "ABC" passes.
            MsgBox("Nome comercial inválido !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaNomeComercial = False
            Exit Function
        End If

    End Function
    Public Function VerificaNomeQuimico(ByRef NOM As String) As Boolean
        ' Same length rule as the commercial name, but chemical names are not checked for
        ' uniqueness.
        If (Trim(NOM) <> "") And (Len(Trim(NOM)) > 2) Then
            VerificaNomeQuimico = True
            Exit Function
        Else
            MsgBox("Nome químico inválido !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaNomeQuimico = False
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Maps a specialty number to its position in cbo_ESPECI. Example: with items holding 5, 9 and
    ''' 12, the number 9 gives 1. A number not in the list, such as 7, gives 0, so the first
    ''' specialty is shown instead.
    ''' </summary>
    Public Function ProcuraEspecialidade(ByVal CON As Short) As Short
        '=========================================================
        '= DEFINIÇÕES DE DADOS DA ROTINA
        '=========================================================
        Dim ACHOU As Boolean
        Dim I As Short
        '=========================================================

        ACHOU = False
        For I = 0 To cbo_ESPECI.Items.Count - 1

            If FuncoesDiversas.GetItemDataCbox(cbo_ESPECI, I) = CON Then
                ACHOU = True
                Exit For
            End If

        Next I

        ProcuraEspecialidade = IIf(ACHOU = True, I, 0)

    End Function


    ' FUNÇÃO: AbrirTabelas
    '   - ABRE AS TABELAS DO SISTEMA
    ' RETORNA:
    '    VERDADEIRO - TODAS AS TABELAS FORAM ABERTAS COM SUCESSO
    '    FALSO      - TODAS AS TABELAS NÃO FORAM ABERTAS COM SUCESSO
    Public Function AbrirTabelas() As Boolean
        '=========================================================
        '= TRATAMENTO DE ERROS DA ROTINA
        '=========================================================
        On Error GoTo L0
        '= ABRE TABELA "REMÉDIOS" PARA ADIÇÃO
        tbm_Remedios = dbg_Sistema.OpenRecordset("Remedios")
        '= ABRE TABELA "REMÉDIOS" PARA CONTROLE
        tbc_Remedios = dbg_Sistema.OpenRecordset("Remedios", , DAO.RecordsetOptionEnum.dbReadOnly)
        '= ABRE TABELA "ESPECIALIDADES" PARA CONTROLE
        tbc_Especialidades = dbg_Sistema.OpenRecordset("Especialidades", , DAO.RecordsetOptionEnum.dbReadOnly)
        ' Reached only when all three recordsets have opened.
        AbrirTabelas = True
        Exit Function
L0:
        ' If no retry is asked for, AbrirTabelas returns False and Load sets vag_SITFRM to False
        ' without touching the data objects.
        If mdg_TrataErro(VB.Err.Number, VB.Err.Description, Tabela) Then
            Resume
        End If
        AbrirTabelas = False
    End Function
    '=========================================================
    '= OPERAÇÕES DE TABELAS
    '=========================================================
    '================================
    ' ROTINAS DE MANIPULAÇÃO DE DADOS
    ' SUB-ROTINAS:       TabelaEspecialidades
    ' FINALIDADE:        CARREGA AS ESPECIALIDADES NO COMBOBOX
    '================================
    Public Sub TabelaEspecialidades()
        '=========================================================
        '= TRATAMENTO DE ERROS DA ROTINA
        '=========================================================
        On Error GoTo L0
        '=========================================================
        '= DEFINIÇÕES DE DADOS DA ROTINA
        '=========================================================
        Dim REGNUM As Short ' NÚMERO DE REGISTROS NA TABELA 'ESPECIALIDADES'
        Dim I As Short ' CONTADOR GENÉRICO
        '=========================================================

        ' DESTROI OS ITENS DO COMBOBOX
        REGNUM = tbc_Especialidades.RecordCount
        ' The NOMESP index puts specialties in name order. REGNUM, taken just before, fixes how
        ' many items are read.
        tbc_Especialidades.Index = "NOMESP"
        cbo_ESPECI.Items.Clear()
        If REGNUM > 0 Then ' SE HÁ ALGUMA ESPECIALIDADE CADASTRADA
            tbc_Especialidades.MoveFirst() ' vai para o primeiro registro
            ' A Short counter limits this loop to 32767 specialties.
            For I = 0 To REGNUM - 1
                ' Each item carries NUMESP alongside the NOMESP text, and ProcuraEspecialidade
                ' matches on that number through GetItemDataCbox.
                cbo_ESPECI.Items.Add(New MeuItemData(tbc_Especialidades.Fields.Item("NUMESP").Value, tbc_Especialidades.Fields.Item("NOMESP").Value))
                tbc_Especialidades.MoveNext() ' vai para o próximo registro
            Next I
        End If
        Exit Sub
L0:
        ' After an error without retry, the items added so far stay in the list.
        If mdg_TrataErro(VB.Err.Number, VB.Err.Description, "Especialidades") Then
            Resume
        End If

    End Sub
    '=========================================================
    '= FUNÇÕES DE SISTEMA
    '=========================================================
    Public Sub HabilitaObjetosComandos()
        ' The exact texts "inclusão" and "alteração", accents included, select the editing state.
        ' Any other value, "" included, gives the browsing state.
        Select Case operacao
            Case "inclusão", "alteração"

                cmd_Anterior.Enabled = False
                cmd_Proximo.Enabled = False
                cmd_Primeiro.Enabled = False
                cmd_Ultimo.Enabled = False
                cmd_Incluir.Enabled = False
                cmd_Modificar.Enabled = False
                cmd_Excluir.Enabled = False
                cmd_Localizar.Enabled = False
                cmd_Salvar.Enabled = True
                cmd_Cancelar.Enabled = True
                cmd_Importar.Enabled = False

            Case Else

                cmd_Salvar.Enabled = False
                cmd_Anterior.Enabled = True
                cmd_Proximo.Enabled = True
                cmd_Primeiro.Enabled = True
                cmd_Ultimo.Enabled = True
                cmd_Incluir.Enabled = True
                cmd_Modificar.Enabled = True
                cmd_Excluir.Enabled = True
                cmd_Localizar.Enabled = True
                cmd_Cancelar.Enabled = False
                cmd_Importar.Enabled = True

        End Select
    End Sub
    ''' <summary>
    ''' CON is a String, but callers pass True or False. With Option Strict Off each assignment
    ''' converts it back to Boolean, so only values that convert to Boolean work.
    ''' </summary>
    Public Sub HabilitaObjetosdeDados(ByRef CON As String)
        txt_NOCREM.Enabled = CON
        cbo_ESPECI.Enabled = CON
        txt_NOQREM.Enabled = CON
        txt_APRREM.Enabled = CON
        txt_USOREM.Enabled = CON
        ' These fields stay enabled and are only made read-only and grayed, so their text can
        ' still be scrolled and selected while browsing. The editable color is copied from
        ' txt_NOCREM.
        txt_POSREM.ReadOnly = IIf(CON, False, True)
        txt_POSREM.ForeColor = System.Drawing.ColorTranslator.FromOle(IIf(CON, System.Drawing.ColorTranslator.ToOle(txt_NOCREM.ForeColor), System.Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.GrayText)))
        txt_FORREM.ReadOnly = IIf(CON, False, True)
        txt_FORREM.ForeColor = System.Drawing.ColorTranslator.FromOle(IIf(CON, System.Drawing.ColorTranslator.ToOle(txt_NOCREM.ForeColor), System.Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.GrayText)))
        txt_ORIREM.ReadOnly = IIf(CON, False, True)
        txt_ORIREM.ForeColor = System.Drawing.ColorTranslator.FromOle(IIf(CON, System.Drawing.ColorTranslator.ToOle(txt_NOCREM.ForeColor), System.Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.GrayText)))
        txt_INDREM.ReadOnly = IIf(CON, False, True)
        txt_INDREM.ForeColor = System.Drawing.ColorTranslator.FromOle(IIf(CON, System.Drawing.ColorTranslator.ToOle(txt_NOCREM.ForeColor), System.Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.GrayText)))
        txt_CINREM.ReadOnly = IIf(CON, False, True)
        txt_CINREM.ForeColor = System.Drawing.ColorTranslator.FromOle(IIf(CON, System.Drawing.ColorTranslator.ToOle(txt_NOCREM.ForeColor), System.Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.GrayText)))
        txt_OBSREM.ReadOnly = IIf(CON, False, True)
        txt_OBSREM.ForeColor = System.Drawing.ColorTranslator.FromOle(IIf(CON, System.Drawing.ColorTranslator.ToOle(txt_NOCREM.ForeColor), System.Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.GrayText)))
    End Sub
    Public Sub HabilitaObjetosOrdem(ByRef CON As String)
        Dim ORDEM As String

        ' With True, only the button for the index not in use is enabled; with False, both are
        ' disabled.
        If CBool(CON) Then
            ORDEM = tbm_Remedios.Index

            Select Case ORDEM

                Case "NOCREM"

                    cmd_OrdNomeComercial.Enabled = False
                    cmd_OrdNomeQuimico.Enabled = True

                Case "NOQREM"

                    cmd_OrdNomeComercial.Enabled = True
                    cmd_OrdNomeQuimico.Enabled = False

                Case Else

                    cmd_OrdNomeComercial.Enabled = True
                    cmd_OrdNomeQuimico.Enabled = True
            End Select
        Else
            cmd_OrdNomeComercial.Enabled = CON
            cmd_OrdNomeQuimico.Enabled = CON
        End If

    End Sub
    '=========================================================
    '= OPERAÇÕES INERENTES AOS BOTÕES DA TOOLBAR
    '=========================================================
    Public Sub EditarAnteriorCadastro()
        If tbm_Remedios.RecordCount > 0 Then ' SE A TABELA NÃO ESTIVER VAZIA
            '**********************************************************
            '* MOVE PARA O CADASTRO ANTERIOR                          *
            '* MOVE DADOS DO BANCO PARA AS VARIÁVEIS                  *
            '**********************************************************
            tbm_Remedios.MovePrevious()
            ' Moving back from the first record wraps round to the last.
            If tbm_Remedios.BOF Then tbm_Remedios.MoveLast() ' LOOP NO FIM
            Call VariaveisRecupera()
            '**********************************************************

        Else ' NÃO HÁ NENHUM REMÉDIO CADASTRADO
            Call VariaveisLimpa()
            MsgBox("Não há nenhum Remédio cadastrado !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    Public Sub EditarPrimeiroCadastro()
        If tbm_Remedios.RecordCount > 0 Then ' SE A TABELA NÃO ESTIVER VAZIA
            '**********************************************************
            '* MOVE PARA O PRIMEIRO CADASTRO                          *
            '* MOVE DADOS DO BANCO PARA AS VARIÁVEIS                  *
            '**********************************************************
            tbm_Remedios.MoveFirst() ' vai para o primeiro registro
            Call VariaveisRecupera()
            '**********************************************************
        Else ' NÃO HÁ NENHUM REMÉDIO CADASTRADO
            Call VariaveisLimpa()
            MsgBox("Não há nenhum Remédio cadastrado !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    Public Sub EditarProximoCadastro()
        If tbm_Remedios.RecordCount > 0 Then ' SE A TABELA NÃO ESTIVER VAZIA
            '**********************************************************
            '* MOVE PARA O PRÓXIMO CADASTRO                           *
            '* MOVE DADOS DO BANCO PARA AS VARIÁVEIS                  *
            '**********************************************************
            tbm_Remedios.MoveNext()
            ' Moving on from the last record wraps round to the first.
            If tbm_Remedios.EOF Then tbm_Remedios.MoveFirst() ' LOOP NO INÍCIO
            Call VariaveisRecupera()
            '**********************************************************
        Else ' NÃO HÁ NENHUM REMÉDIO CADASTRADO
            Call VariaveisLimpa()
            MsgBox("Não há nenhum Remédio cadastrado !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    Public Sub EditarUltimoCadastro()
        If tbm_Remedios.RecordCount > 0 Then ' SE A TABELA NÃO ESTIVER VAZIA
            '**********************************************************
            '* MOVE PARA O ÚLTIMO CADASTRO                            *
            '* MOVE DADOS DO BANCO PARA AS VARIÁVEIS                  *
            '**********************************************************
            tbm_Remedios.MoveLast() ' vai para o último registro
            Call VariaveisRecupera()
            '**********************************************************
        Else ' NÃO HÁ NENHUM REMÉDIO CADASTRADO
            Call VariaveisLimpa()
            MsgBox("Não há nenhum Remédio cadastrado !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    Public Sub EditarIncluirCadastro()
        '=========================================================
        '= TRATAMENTO DE ERROS DA ROTINA
        '=========================================================
        On Error GoTo L0

        ' An access level below 2 blocks inclusion, alteration and exclusion; browsing and
        ' searching are not checked.
        If vag_ACEREM < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If

        ' The names and the bookmark are taken before AddNew and VariaveisLimpa blank the fields.
        ' VerificaNomeComercial later compares the typed name against NOCANT.
        NOCANT = txt_NOCREM.Text ' SALVA NOME COMERCIAL ANTES DA ALTERAÇÃO
        NOQANT = txt_NOQREM.Text ' SALVA NOME QUÍMICO ANTES DA ALTERAÇÃO
        '**************************************************************
        '* SALVA BOOKMARK ATUAL                                       *
        '**************************************************************
        If tbm_Remedios.RecordCount <> 0 Then ' TABELA NÃO ESTÁ VAZIA
            ' Only read when the table has records, since an empty table has no current record to
            ' give a bookmark. On an empty table BOOKMA keeps whatever it last held. The bookmark
            ' bytes are kept as a UTF-16 string, so turning them back into bytes needs the same
            ' encoding.
            BOOKMA = Encoding.Unicode.GetString(tbm_Remedios.Bookmark)
        End If
        '**************************************************************

        '**************************************************************
        '* INCLUI NOVO CADASTRO                                       *
        '* LIMPA VARIÁVEIS E OS OBJETOS DE TELA                       *
        '* MUDA MODO DE EDIÇÃO PARA INCLUSÃO                          *
        '* HABILITA OS OBJETOS DE DADOS                               *
        '* HABILITA OS COMANDOS COM RELAÇÃO AO MODO DE EDIÇÃO        *
        '* DESABILITA OBJETOS DE ORDEM                                *
        '* HABILITA OBJETOS DA MANUTENÇÃO                             *
        '**************************************************************
        tbm_Remedios.AddNew() ' ADICIONA NOVO CADASTRO
        ' Set before HabilitaObjetosComandos and mdg_ObjetosEdicaoHabilita, which both read
        ' operacao. The exact text "inclusão" is also what VerificaNomeComercial tests for.
        operacao = "inclusão" ' ACERTA A VARIÁVEL DE EDIÇÃO
        Call VariaveisLimpa() ' LIMPA VARIÁVEIS E OBJETOS DE DADOS
        Call HabilitaObjetosdeDados(True) ' HABILITA OBJETOS DO CADASTRO
        Call HabilitaObjetosComandos() ' HABILITA COMANDOS DA EDIÇÃO
        Call HabilitaObjetosOrdem(False) ' DESABILITA COMANDOS DE ORDEM
        Call FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEREM, operacao) ' HABILITA COMANDOS DE MANUTENÇÃO
        txt_NOCREM.Focus() ' FOCA O NOME COMERCIAL DA FORMA
        Exit Sub
L0:
        If mdg_TrataErro(VB.Err.Number, VB.Err.Description, Tabela) Then
            Resume
        End If
    End Sub
    Public Sub EditarExcluirCadastro()
        '=========================================================
        '= TRATAMENTO DE ERROS DA ROTINA
        '=========================================================
        On Error GoTo L0
        '=========================================================
        '= DEFINIÇÕES DE DADOS DA ROTINA
        '=========================================================
        Dim ACHOU As Boolean ' INDICA SE O REGISTRO FOI ENCONTRADO
        '=========================================================

        If vag_ACEREM < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub

        End If

        ' The shown record is found again by NUMREM before anything else, so a record removed by
        ' another user is reported rather than deleted.
        If tbm_Remedios.RecordCount > 0 Then ' SE A TABELA NÃO ESTÁ VAZIA
            '**********************************************************
            '* LOCALIZA REGISTRO COM BASE NA CHAVE DE PESQUISA; "NUMREM"*
            '**********************************************************
            ACHOU = LocalizaRegistro(NUMREM)
            '**********************************************************
            If ACHOU Then ' SE O REGISTRO FOI ENCONTRADO

                ' 36 is the question icon (32) plus Yes/No buttons (4); DefaultButton2 makes No
                ' the default answer.
                If MsgBox("Confirma exclusão do cadastro do Remédio ?", 36 + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then ' EXCLUI ?
                    tbm_Remedios.Delete() ' EXECUTA A EXCLUSÃO

                    ' After Delete there is no current record. MovePrevious lands on the record
                    ' before the deleted one; deleting the first record reaches BOF, so the last
                    ' record is shown.
                    If tbm_Remedios.RecordCount > 0 Then ' SE AINDA RESTOU ALGUM CADASTRO
                        tbm_Remedios.MovePrevious()
                        If tbm_Remedios.BOF Then tbm_Remedios.MoveLast()

                        Call VariaveisRecupera()
                    Else
                        Call VariaveisLimpa() ' LIMPA VARIÁVEIS
                    End If
                End If

            End If

        Else ' A TABELA ESTÁ VAZIA
            MsgBox("Não há nenhum Remédio cadastrado !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        Exit Sub
L0:
        If mdg_TrataErro(VB.Err.Number, VB.Err.Description, Tabela) Then
            Resume
        End If
    End Sub
    Public Sub EditarModificarCadastro()
        '=========================================================
        '= TRATAMENTO DE ERROS DA ROTINA
        '=========================================================
        On Error GoTo L0
        '=========================================================
        '= DEFINIÇÕES DE DADOS DA ROTINA
        '=========================================================
        Dim ACHOU As Boolean ' INDICA SE O REGISTRO FOI ENCONTRADO
        '=========================================================

        If vag_ACEREM < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub

        End If

        If tbm_Remedios.RecordCount > 0 Then ' SE A TABELA NÃO ESTÁ VAZIA
            '**********************************************************
            '* LOCALIZA REGISTRO COM BASE NA CHAVE DE PESQUISA; "NUMREM"*
            '**********************************************************
            ACHOU = LocalizaRegistro(NUMREM)
            '**********************************************************
            If ACHOU Then ' SE O CADASTRO EXISTE
                ' Taken after LocalizaRegistro has reloaded the fields, so they hold the stored
                ' names of the record about to be edited.
                NOCANT = txt_NOCREM.Text ' SALVA NOME COMERCIAL ANTES DA ALTERAÇÃO
                NOQANT = txt_NOQREM.Text ' SALVA NOME QUÍMICO ANTES DA ALTERAÇÃO
                BOOKMA = Encoding.Unicode.GetString(tbm_Remedios.Bookmark)
                ' Edit must come after the seek in LocalizaRegistro, which makes this record
                ' current.
                tbm_Remedios.Edit()
                operacao = "alteração" ' ACERTA A VARIÁVEL DE EDIÇÃO
                Call HabilitaObjetosdeDados(True) ' HABILITA OBJETOS DO CADASTRO
                Call HabilitaObjetosComandos() ' HABILITA COMANDOS DA EDIÇÃO
                Call HabilitaObjetosOrdem(False) ' DESABILITA COMANDOS DE ORDEM
                Call FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEREM, operacao) ' HABILITA COMANDOS DE MANUTENÇÃO
                txt_NOCREM.Focus() ' FOCA O NOME COMERCIAL DA FORMA
            End If

        Else ' A TABELA ESTÁ VAZIA
            MsgBox("Não há nenhum Remédio cadastrado !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        Exit Sub
L0:
        If mdg_TrataErro(VB.Err.Number, VB.Err.Description, Tabela) Then
            Resume
        End If
    End Sub
    Public Function EditarSalvarCadastro() As Boolean
        '=========================================================
        '= TRATAMENTO DE ERROS DA ROTINA
        '=========================================================
        On Error GoTo L0

        EditarSalvarCadastro = False

        ' A name that fails its check keeps the AddNew or Edit pending, so it can be corrected.
        If Not VerificaNomeComercial(Trim(txt_NOCREM.Text)) Then
            txt_NOCREM.Focus()
            Exit Function
        End If
        If Not VerificaNomeQuimico(Trim(txt_NOQREM.Text)) Then
            txt_NOQREM.Focus()
            Exit Function
        End If

        If VariaveisSalva() Then
            tbm_Remedios.Update() ' GRAVA O CADASTRO
            operacao = "" ' VOLTA AO MODO DE CONSULTA
            ' The saved record is sought in the index being browsed, as LocalizaRegistro does.
            If tbm_Remedios.Index = "NOQREM" Then
                tbm_Remedios.Seek("=", Trim(txt_NOQREM.Text))
            Else
                tbm_Remedios.Seek("=", Trim(txt_NOCREM.Text))
            End If
            If Not tbm_Remedios.NoMatch Then Call VariaveisRecupera()
            Call HabilitaObjetosdeDados(False) ' DESABILITA OBJETOS DO CADASTRO
            Call HabilitaObjetosComandos() ' HABILITA COMANDOS DE CONSULTA
            Call HabilitaObjetosOrdem(True) ' HABILITA COMANDOS DE ORDEM
            Call FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEREM, operacao)
            EditarSalvarCadastro = True
        End If
        Exit Function
L0:
        If mdg_TrataErro(VB.Err.Number, VB.Err.Description, Tabela) Then
            Resume
        End If
    End Function
    Public Sub EditarCancelarCadastro()
        '=========================================================
        '= TRATAMENTO DE ERROS DA ROTINA
        '=========================================================
        On Error GoTo L0

        If operacao <> "" Then
            If MsgBox("Abandona " & operacao & " do cadastro do Remédio ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                tbm_Remedios.CancelUpdate() ' DESCARTA A INCLUSÃO/ALTERAÇÃO
                operacao = "" ' VOLTA AO MODO DE CONSULTA
                ' The record shown when the edit began is found again by the bookmark kept then.
                If tbm_Remedios.RecordCount > 0 Then
                    tbm_Remedios.Bookmark = Encoding.Unicode.GetBytes(BOOKMA)
                    Call VariaveisRecupera()
                Else
                    Call VariaveisLimpa()
                End If
                Call HabilitaObjetosdeDados(False) ' DESABILITA OBJETOS DO CADASTRO
                Call HabilitaObjetosComandos() ' HABILITA COMANDOS DE CONSULTA
                Call HabilitaObjetosOrdem(True) ' HABILITA COMANDOS DE ORDEM
                Call FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEREM, operacao)
            Else
                txt_NOCREM.Focus()
            End If
        End If
        Exit Sub
L0:
        If mdg_TrataErro(VB.Err.Number, VB.Err.Description, Tabela) Then
            Resume
        End If
    End Sub
    Public Sub EditarLocalizarCadastro()
        '=========================================================
        '= DEFINIÇÕES DE DADOS DA ROTINA
        '=========================================================
        Dim LOCALIZOU As Boolean ' INDICA SE TEM CADASTRO
        '=========================================================

        ReDim vag_CAMPES(4) ' DIMENSIONA VETOR DE CAMPOS PESQUISADOS (5-CAMPOS)
        ' Five rows, 0 to 4, one per searchable field, matching vag_CAMPES(4). Of the columns,
        ' only 1 to 3 (name, field, type) are filled here.
        ReDim vag_ORDPES(4, 3) ' DIMENSIONA VETOR DE ORDEM 1. DIM.: CAMPOS; 2. DIM.: NOME, CAMPO E TIPO
        ' vag_RETPES(0) is set to -1 before the search window opens. A value of 0 or more after it
        ' closes is the chosen NUMREM and is sought with LocalizaRegistro, while -1 means nothing
        ' was chosen.
        LOCALIZOU = (tbm_Remedios.RecordCount > 0)

        If LOCALIZOU Then ' SE A TABELA NÃO ESTÁ VAZIA
            '*********************************************************
            '* INICIALIZAÇÃO DE VARIÁVEIS DE PESQUISA                *
            '*********************************************************
            vag_TABPES = "Remedios" ' NOME DA TABELA PARA A PESQUISA
            vag_FILPES = "" ' CONDIÇÃO ADICIONAL DE FILTRAGEM DA TABELA

            '*********************************************************
            '* DEFINIÇÃO DE ORDENS [NOME, CAMPO, TIPO]               *
            '*    TIPO: CN = NÚMERICO, A = APROXIMADA, M = MEMO       *
            '*********************************************************

            '********************************************
            '* NUMREM: NUMÉRICO                        *
            '********************************************
            vag_ORDPES(0, 1) = "Número do Remédio"
            vag_ORDPES(0, 2) = "NUMREM"
            vag_ORDPES(0, 3) = "CN"

            '********************************************
            '* NOME COMERCIAL: APROXIMADA              *
            '********************************************
            vag_ORDPES(1, 1) = "Nome Comercial do Remédio"
            vag_ORDPES(1, 2) = "NOCREM"
            vag_ORDPES(1, 3) = "A"

            '********************************************
            '* NOME QUÍMICO: APROXIMADA                *
            '********************************************
            vag_ORDPES(2, 1) = "Nome Químico do Remédio"
            vag_ORDPES(2, 2) = "NOQREM"
            vag_ORDPES(2, 3) = "A"

            '********************************************
            '* CAMPO INDICAÇÃO: MEMO                   *
            '********************************************
            vag_ORDPES(3, 1) = "Indicações"
            vag_ORDPES(3, 2) = "INDREM"
            vag_ORDPES(3, 3) = "M"

            '********************************************
            '* CAMPO CONTRA-INDICAÇÃO: MEMO            *
            '********************************************
            vag_ORDPES(4, 1) = "Contra-Indicações"
            vag_ORDPES(4, 2) = "CINREM"
            vag_ORDPES(4, 3) = "M"

            '*********************************************************
            '* DEFINIÇÃO DE CAMPOS [NOME]                            *
            '*********************************************************

            '********************************************
            '* NÚMERO DO REMÉDIO                         *
            '********************************************
            vag_CAMPES(0) = "NUMREM"

            '********************************************
            '* NOME COMERCIAL DO REMÉDIO                 *
            '********************************************
            vag_CAMPES(1) = "NOCREM"

            '********************************************
            '* NOME QUÍMICO DO REMÉDIO                   *
            '********************************************
            vag_CAMPES(2) = "NOQREM"

            '********************************************
            '* INDICAÇÕES DO REMÉDIO                     *
            '********************************************
            vag_CAMPES(3) = "INDREM"

            '********************************************
            '* CONTRA-INDICAÇÕES DO REMÉDIO              *
            '********************************************
            vag_CAMPES(4) = "CINREM"

            '********************************************
            '= PARÂMETROS DE CHAMADA DA JANELA DE PESQUISA
            '********************************************
            '= SOMENTE UM REGISTRO SELECIONADO
            '********************************************
            vag_MULPES = False
            '********************************************

            '********************************************
            vag_RETPES(0) = -1

            '********************************************
            '= LOCALIZA CADASTRO
            '********************************************
            Call FuncoesDiversas.mdg_LerFormulario(frm_Localizar, 1, 9) ' CHAMA A JANELA DE PESQUISA

            '********************************************
            '= LOCALIZA REGISTRO COM BASE NO CÓDIGO RETORNADO;"NUMREM"
            '********************************************
            If vag_RETPES(0) >= 0 Then LocalizaRegistro(vag_RETPES(0))
            '********************************************

        Else ' A TABELA ESTÁ VAZIA
            MsgBox("Não há nenhum Remédio cadastrado !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    Public Sub EditarFecharCadastro()
        '=========================================================
        '= FECHA A JANELA DE EDIÇÃO
        '=========================================================
        Close() ' FECHA A JANELA DE EDIÇÃO
        '=========================================================
    End Sub
    ''' <summary>
    ''' Finds record Num through the NUMREM index, then seeks the same record again by its name in
    ''' the index that was active before. This leaves the table in the order the user was browsing,
    ''' with the fields reloaded from that record.
    ''' </summary>
    Public Function LocalizaRegistro(ByRef Num As Short) As Boolean
        '=========================================================
        '= DEFINIÇÕES DE DADOS DA ROTINA
        '=========================================================
        Dim ANTIGOINDEX As String ' GUARDA O INDEX ANTERIOR DA TABELA
        Dim NOCRT As String ' GUARDA O NOME COMERCIAL DO REGISTRO
        Dim NOQRT As String ' GUARDA O NOME QUÍMICO DO REGISTRO
        '=========================================================

        If tbm_Remedios.RecordCount > 0 Then ' SE A TABELA NÃO ESTÁ VAZIA

            '**********************************************
            '* ENCONTRA REGISTRO EM QUESTÃO: "NUMREM"        *
            '**********************************************
            '= MUDA O INDEX DA TABELA "Remédios"
            '**********************************************
            ANTIGOINDEX = tbm_Remedios.Index ' SALVA O INDEX ATUAL DA TABELA
            tbm_Remedios.Index = "NUMREM" ' INDEX PELO NÚMERO DO REMÉDIO
            '**********************************************

            '**********************************************
            '= PESQUISA NA TABELA
            '**********************************************
            tbm_Remedios.Seek("=", Num)

            '* CASO ENCONTRE O REGISTRO
            '********************************************
            If Not tbm_Remedios.NoMatch Then

                Select Case ANTIGOINDEX

                    Case "NOCREM"
                        '* PREPARA NOME COMERCIAL DO REMÉDIO P/ PESQUISA NO ÍNDICE "NOCREM"
                        '********************************************
                        NOCRT = tbm_Remedios.Fields.Item("NOCREM").Value

                        '********************************************
                        '= MUDA O INDEX DA TABELA PARA "NOCREM"
                        '********************************************
                        tbm_Remedios.Index = "NOCREM" ' INDEX PELO NOME COMERCIAL

                        '********************************************
                        '= PESQUISA NA TABELA PELO 'NOCREM'
                        '********************************************
                        tbm_Remedios.Seek("=", NOCRT)

                        '* SE ENCONTRA O NOME COMERCIAL
                        '********************************************
                        If Not tbm_Remedios.NoMatch Then
                            LocalizaRegistro = True

                            '********************************************
                            '* SE ENCONTROU O REGISTRO ATUAL; SETA TODAS AS VARIÁVEIS
                            '********************************************
                            Call VariaveisRecupera()
                            '********************************************
                        Else

                            '********************************************
                            '* INFORMA ERRO DE REGISTRO EXCLUÍDO POR OUTRO USUÁRIO
                            '* REMÉDIO EXCLUÍDO
                            '********************************************
                            LocalizaRegistro = False
                            MsgBox("Remédio excluído por outro usuário !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
                            '********************************************

                        End If

                    Case "NOQREM"

                        '********************************************
                        '= PREPARA NOME QUÍMICO DO REMÉDIO P/ PESQUISA NO ÍNDICE "NOQREM"
                        '********************************************
                        NOQRT = tbm_Remedios.Fields.Item("NOQREM").Value

                        '********************************************
                        '= MUDA O INDEX DA TABELA PARA "NOQREM"
                        '********************************************
                        tbm_Remedios.Index = "NOQREM" ' INDEX PELO NOME QUÍMICO

                        '********************************************
                        '= PESQUISA NA TABELA PELO NOME QUÍMICO;"NOQREM"
                        '********************************************
                        tbm_Remedios.Seek("=", NOQRT)

                        '********************************************
                        '** SE ENCONTRA O NOME QUÍMICO
                        '********************************************
                        If Not tbm_Remedios.NoMatch Then
                            LocalizaRegistro = True
                            '********************************************
                            '** SE ENCONTROU O REGISTRO ATUAL; SETA TODAS AS VARIÁVEIS
                            '********************************************
                            Do While tbm_Remedios.Fields.Item("NUMREM").Value <> Num
                                tbm_Remedios.MoveNext()
                            Loop
                            Call VariaveisRecupera()

                        Else

                            '********************************************
                            '* INFORMA ERRO DE REGISTRO EXCLUÍDO POR OUTRO USUÁRIO
                            '* REMÉDIO EXCLUÍDO
                            '********************************************
                            LocalizaRegistro = False
                            MsgBox("Remédio excluído por outro usuário !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")

                        End If

                End Select

            Else
                '* RESTAURA O INDEX ANTIGO DA TABELA
                '********************************************
                tbm_Remedios.Index = ANTIGOINDEX

                '********************************************
                '= INFORMA ERRO DE REGISTRO EXCLUÍDO POR OUTRO USUÁRIO
                '********************************************
                LocalizaRegistro = False
                MsgBox("Remédio excluído por outro usuário !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
                ' When record Num is gone, the previous index is restored first, and then the view
                ' jumps to the last record in that order.
                Call EditarUltimoCadastro() ' POSICIONA NO ÚLTIMO REMÉDIO CADASTRADO

            End If
        Else
            ' An empty table clears the fields instead of searching.
            Call VariaveisLimpa() ' LIMPA VARIÁVEIS
            MsgBox("Não há nenhum Remédio cadastrado !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function
    '=========================================================
    '= ROTINAS PARA CONFIGURAÇÃO DO SISTEMA
    '=========================================================
    Public Sub ConfiguraToolTipText()
        ' BOTÕES DE COMANDO
        ToolTip1.SetToolTip(cmd_Anterior, "Move para o cadastro anterior")
        ToolTip1.SetToolTip(cmd_Proximo, "Move para o próximo cadastro")
        ToolTip1.SetToolTip(cmd_Primeiro, "Move para o primeiro cadastro")
        ToolTip1.SetToolTip(cmd_Ultimo, "Move para o último cadastro")
        ToolTip1.SetToolTip(cmd_OrdNomeComercial, "Ordena cadastro por nome comercial")
        ToolTip1.SetToolTip(cmd_OrdNomeQuimico, "Ordena cadastro por nome químico")
        '**************************************************************************************
        ToolTip1.SetToolTip(cmd_Incluir, "Inclui novo cadastro")
        ToolTip1.SetToolTip(cmd_Modificar, "Modifica cadastro atual")
        ToolTip1.SetToolTip(cmd_Excluir, "Exclui cadastro atual")
        ToolTip1.SetToolTip(cmd_Localizar, "Localiza cadastro")
        ToolTip1.SetToolTip(cmd_Salvar, "Salva cadastro atual")
        '**************************************************************************************
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        ToolTip1.SetToolTip(cmd_Importar, "Importar da tabela Remédios")
        ToolTip1.SetToolTip(cmd_Fechar, "Fecha cadastro")
        ' CAMPOS DE DADOS
        ToolTip1.SetToolTip(txt_NOCREM, "Digite o nome comercial do Remédio")
        ToolTip1.SetToolTip(cbo_ESPECI, "Escolha a especialidade a qual o Remédio pertence")
        ToolTip1.SetToolTip(txt_NOQREM, "Digite o nome químico do Remédio")
        ToolTip1.SetToolTip(txt_APRREM, "Digite a apresentação do Remédio")
        ToolTip1.SetToolTip(txt_USOREM, "Digite o uso do Remédio")
        ToolTip1.SetToolTip(txt_POSREM, "Digite a posologia(dosagem) média do Remédio")
        ToolTip1.SetToolTip(txt_FORREM, "Digite a formula do Remédio, quando manipulado, a qual deverá constar na receita ")
        ToolTip1.SetToolTip(txt_ORIREM, "Digite as orientações do Remédio as quais deverão constar na receita ")
        ToolTip1.SetToolTip(txt_INDREM, "Digite as indicações do Remédio")
        ToolTip1.SetToolTip(txt_OBSREM, "Digite as observações diversas do Remédio")
        '********************************************************************************
    End Sub
End Class
