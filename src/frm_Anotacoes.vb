' Keeps a form for browsing, adding, changing and deleting annotation records in the Anotacoes
' table, each with a title, a specialty and a text. An editable DAO recordset is browsed in title
' order and fills the controls. A read-only copy is used for title lookups, so the record being
' edited is not moved. The operacao string holds the mode: empty while browsing, "inclusão" during
' an add and "alteração" during a change. Each command sets operacao first, then calls
' HabilitaObjetosdeDados, HabilitaObjetosComandos and mdg_ObjetosEdicaoHabilita. Salvar and
' Cancelar are the only ways back to browsing, and both end with the same calls.
Option Strict Off
Option Explicit On
Partial Friend Class frm_Anotacoes
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Editable recordset behind the controls. All navigation, AddNew, Edit, Update and Delete act
    ''' on its current record.
    ''' </summary>
    Dim tbm_Anotacoes As DAO.Recordset
    ''' <summary>
    ''' Read-only second view of the same table, searched by title for duplicate checks and for a
    ''' new record's number, leaving the editable recordset's position and pending edit alone.
    ''' </summary>
    Dim tbc_Anotacoes As DAO.Recordset
    ''' <summary>
    ''' Read-only source of the specialty combo; opened once and read again by TabelaEspecialidades
    ''' on every activation.
    ''' </summary>
    Dim tbc_Especialidades As DAO.Recordset

    ''' <summary>
    ''' Number of the record on screen, or 0 after VariaveisLimpa. LocalizaRegistro uses it to find
    ''' the record again before a change or delete.
    ''' </summary>
    Dim NUMANO As Integer
    ''' <summary>
    ''' Title as it was when an add or change began, so VerificaTitulo can skip the duplicate check
    ''' on a change that keeps the same title.
    ''' </summary>
    Dim TITANT As String
    ''' <summary>
    ''' Bookmark of the record shown before AddNew or Edit, kept as a string and turned back into
    ''' bytes by EditarCancelarCadastro to return to that record.
    ''' </summary>
    Dim BOOKMA As String
    ''' <summary>
    ''' Mode of the form: empty while browsing, "inclusão" or "alteração" while an edit is pending.
    ''' It decides the enabled buttons, the close prompt and the Cancel tooltip.
    ''' </summary>
    Public operacao As String

    ''' <summary>
    ''' Name passed to mdg_TrataErro and mdg_ObjetosEdicaoHabilita to identify this form's table.
    ''' </summary>
    Const Tabela As String = "Anotações"

    Private Sub frm_Anotacoes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call mdg_CentralizaFormulario(Me, 0)
        ' If the recordsets cannot be opened, vag_SITFRM is set False and none of the controls are
        ' filled.
        If AbrirTabelas Then
            Call TabelaEspecialidades()
            Call ConfiguraToolTipText()

            ' The title index sets the browse order for the navigation buttons; LocalizaRegistro
            ' switches to NUMANO only for a seek and then back to this.
            tbm_Anotacoes.Index = "TITANO"
            If tbm_Anotacoes.RecordCount > 0 Then
                ' Starts on the last record in title order, or blank fields on an empty table,
                ' always in browse mode with the data controls locked.
                tbm_Anotacoes.MoveLast()
                Call VariaveisRecupera()
            Else
                Call VariaveisLimpa()
            End If
            Call HabilitaObjetosdeDados(False)
            Call HabilitaObjetosComandos()
            operacao = ""
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If
    End Sub
    Private Sub frm_Anotacoes_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim ESPECI As Short
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Anotações")
        ' The list is rebuilt on each activation, and clearing it loses the selection, so the
        ' selected specialty number is read first and its new position is found afterwards.
        ESPECI = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
        Call TabelaEspecialidades()
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(ESPECI)
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Anotações")
        ' Passes the access level and current mode so the shared editing objects match this form
        ' while it is active; Deactivate turns them off again.
        Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEANO, operacao)
    End Sub
    Private Sub frm_Anotacoes_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub
    Private Sub frm_Anotacoes_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing during a pending add or change asks Yes/No/Cancel. Yes closes only if the save
        ' succeeds, and Cancel keeps the form open. In both of those cases vag_JanelasFechadas is
        ' set False whenever the close is refused.
        If operacao <> "" Then
            Select Case MsgBox("Salva " & operacao & " do cadastro da Anotação ?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "ATENÇÃO")
                Case MsgBoxResult.Yes
                    ' A failed save leaves the AddNew or Edit pending and its message already
                    ' shown, so the close is refused.
                    If EditarSalvarCadastro() Then
                        Call mdg_ObjetosEdicaoDesabilita()
                    Else
                        vag_JanelasFechadas = False
                        e.Cancel = True
                    End If
                Case MsgBoxResult.No
                    Call mdg_ObjetosEdicaoDesabilita()
                Case MsgBoxResult.Cancel
                    vag_JanelasFechadas = False
                    e.Cancel = True
            End Select
        Else
            Call mdg_ObjetosEdicaoDesabilita()
        End If
    End Sub
    Private Sub frm_Anotacoes_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Each recordset is closed only if it was opened, because AbrirTabelas can fail part way
        ' through.
        If Not tbm_Anotacoes Is Nothing Then tbm_Anotacoes.Close()
        If Not tbc_Anotacoes Is Nothing Then tbc_Anotacoes.Close()
        If Not tbc_Especialidades Is Nothing Then tbc_Especialidades.Close()
    End Sub
    ''----------------------------------------------------------
    ''-----------COMANDOS----------- Define Comandos de botões da tela
    ''----------------------------------------------------------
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
        Call EditarCancelarCadastro()
    End Sub
    Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = mdg_PixelsToTwips(eventArgs.X)
        Dim Y As Single = mdg_PixelsToTwips(eventArgs.Y)
        ' The tooltip is set on each mouse move so it names the current mode, for example "Cancela
        ' alteração do cadastro atual".
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
    End Sub
    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        Call EditarFecharCadastro()
    End Sub
    ''----------------------------------------------------------------------------
    ''----------------------EVENTOS DE CONTROLE-----------------------------------
    ''----------------------------------------------------------------------------
    Private Sub txt_TITANO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_TITANO.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' An apostrophe (code 39) is refused with a message. Setting KeyAscii to 0 and Handled to
        ' True drops the key.
        If KeyAscii = 39 Then
            Call mdg_MensagemApostrofo()
            KeyAscii = 0
        Else
            ' Every other character is turned to upper case before it reaches the box, so titles
            ' are stored in capitals.
            KeyAscii = Asc(UCase(Chr(KeyAscii)))
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''----------------------------------------------------------------------------
    ''-----------Funcão que limpa todas as variaveis contendo dados---------------
    ''----------------------------------------------------------------------------
    Public Sub VariaveisLimpa()
        ' Blanks the controls. Index 0 selects the first specialty in name order as the default.
        NUMANO = 0
        txt_TITANO.Text = ""
        cbo_ESPECI.SelectedIndex = 0
        txt_TEXANO.Text = ""
    End Sub
    ''----------------------------------------------------------------------------
    ''-----Funcão que recupera variáveis de dados do recordset para as caixas-----
    ''----------------------------------------------------------------------------
    Public Function VariaveisRecupera() As Boolean
        On Error GoTo Erro001

        ' Copies the current record of the editable recordset into the controls. The specialty
        ' number is turned into a combo position, or 0 if that number is not in the list.
        NUMANO = tbm_Anotacoes.Fields("NUMANO").Value
        txt_TITANO.Text = Trim(tbm_Anotacoes.Fields("TITANO").Value)
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(tbm_Anotacoes.Fields("ESPECI").Value)
        txt_TEXANO.Text = Trim(tbm_Anotacoes.Fields("TEXANO").Value)
        Return True
Erro001:
        ' If mdg_TrataErro returns True, the statement that failed is retried. Otherwise the
        ' function returns False and shows a message.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume 'o efeito deste resume é exatamente voltar para onde houve o erro.
        VariaveisRecupera = False
        MsgBox("Anotação não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function
    ''----------------------------------------------------------------------------
    ''----Funcão que salva variáveis com informações presentes nas caixas--------
    ''---------------------------------de dados no recordset-----------------------
    ''----------------------------------------------------------------------------
    Public Function VariaveisSalva() As Boolean
        On Error GoTo Erro001
        ' NUMANO is not written; the table gives it on Update.
        tbm_Anotacoes.Fields("TITANO").Value = txt_TITANO.Text
        tbm_Anotacoes.Fields("ESPECI").Value = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
        ' An empty text is stored as a single space, so the field never gets an empty string.
        tbm_Anotacoes.Fields("TEXANO").Value = IIf(txt_TEXANO.Text <> "", txt_TEXANO.Text, " ")
        Return True
Erro001:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume 'o efeito deste resume é exatamente voltar para onde houve o erro.
        VariaveisSalva = False
        MsgBox("Anotação não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function
    ''----------------------------------------------------------------------------
    ''-------Funcão que verifica se o Título já não foi cadastrado----------------
    ''----------------------------------------------------------------------------
    Public Function VerificaTitulo(ByRef TIT As String) As Boolean
        ' The title must be more than two characters after trimming. For example, "AB" is rejected
        ' and "ABC" passes.
        If Trim(TIT) <> "" And Len(Trim(TIT)) > 2 Then
            ' A change that keeps TITANT skips the search. An add always searches, because TITANT
            ' then holds the title of the record shown before the add.
            If operacao = "inclusão" Or TIT <> TITANT Then
                tbc_Anotacoes.Index = "TITANO"
                ' The seek uses the title as typed, not trimmed, on the read-only recordset. Any
                ' match means another record already has this title.
                tbc_Anotacoes.Seek("=", TIT)
                If tbc_Anotacoes.NoMatch Then
                    Return True
                Else
                    Dim NUM As String
                    NUM = tbc_Anotacoes.Fields("NUMANO").Value
                    Call MsgBox("Anotação (No: " & NUM & ") já cadastrada com este nome !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    Return False
                End If
            Else
                Return True
            End If
        Else
            Call MsgBox("Título inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Return False
        End If
    End Function
    ''----------------------------------------------------------------------------
    ''---------Funcão de Verificação da digitação do texto------------------------
    ''----------------------------------------------------------------------------
    Public Function VerificaTexto(ByRef TEX As String) As Boolean
        ' At least five characters after trimming. For example, "  abcd " (4) is rejected and
        ' "abcde" is accepted.
        If Len(Trim(TEX)) < 5 Then
            MsgBox("Texto inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Return False
        Else
            Return True
        End If
    End Function
    ''----------------------------------------------------------------------------
    ''-----------Funcão que procura e seta o item de uma Combo--------------------
    ''------------------padrão de especialidade-----------------------------------
    ''----------------------------------------------------------------------------
    Public Function ProcuraEspecialidade(ByVal CON As Short) As Short
        Dim I As Short
        Dim FLAG As Boolean

        FLAG = False
        ' Linear search of the combo's item data. For example, with data 7, 3, 9 in the list, CON
        ' = 3 returns 1.
        For I = 0 To cbo_ESPECI.Items.Count - 1
            If GetItemDataCbox(cbo_ESPECI, I) = CON Then
                FLAG = True
                Exit For
            End If
        Next
        ProcuraEspecialidade = IIf(FLAG, I, 0)
    End Function
    ''----------------------------------------------------------------------------
    ''---------------------Funcão que abre tabelas--------------------------------
    ''----------------------------------------------------------------------------
    Public Function AbrirTabelas() As Boolean
        On Error GoTo Erro001

        ' The first open is editable and the two others are read-only. All three use table-type
        ' recordsets, since their Index and Seek members are used elsewhere in the form.
        tbm_Anotacoes = dbg_Sistema.OpenRecordset("Anotacoes")
        tbc_Anotacoes = dbg_Sistema.OpenRecordset("Anotacoes", , DAO.RecordsetOptionEnum.dbReadOnly)
        tbc_Especialidades = dbg_Sistema.OpenRecordset("Especialidades", , DAO.RecordsetOptionEnum.dbReadOnly)
        Return True

Erro001:
        ' If the handler asks for a retry, the failing open runs again. Otherwise False tells Load
        ' not to continue.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        AbrirTabelas = False
    End Function
    ''----------------------------------------------------------------------------
    ''--------Funcão que monta lista Especialidades Disponíveis na combo----------
    ''---------------------de informações de alterar especialidades-------------
    ''----------------------------------------------------------------------------
    Public Sub TabelaEspecialidades()
        On Error GoTo Erro001

        Dim I As Short
        Dim N As Short

        N = tbc_Especialidades.RecordCount

        ' The combo is filled in specialty name order, and each item keeps NUMESP as its data and
        ' NOMESP as its text.
        tbc_Especialidades.Index = "NOMESP"
        cbo_ESPECI.Items.Clear()
        If N > 0 Then
            tbc_Especialidades.MoveFirst()
            ' The loop runs RecordCount times from the first record instead of testing EOF.
            For I = 0 To N - 1
                cbo_ESPECI.Items.Add(New MeuItemData(tbc_Especialidades.Fields("NUMESP").Value, tbc_Especialidades.Fields("NOMESP").Value))
                tbc_Especialidades.MoveNext()
            Next
        End If

        Exit Sub
Erro001:
        If mdg_TrataErro(Err.Number, Err.Description, "Especialidades") Then Resume
    End Sub
    ''----------------------------------------------------------------------------
    ''---Funcão que ativa os Commandbuttons de Acordo com a situação atual-------
    ''----------------------------------------------------------------------------
    Public Sub HabilitaObjetosComandos()
        ' Two states only. During an add or change, only Salvar and Cancelar are enabled. Any
        ' other value of operacao gives browse mode, with every command but Salvar and Cancelar
        ' enabled.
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
        End Select
    End Sub
    ''----------------------------------------------------------------------------
    ''--------Funcão que Habilita Objetos de dados da tela de acordo com----------
    ''------------------Situação de inclusão ou alteração------------------------
    ''----------------------------------------------------------------------------
    Public Sub HabilitaObjetosdeDados(ByRef CON As String)
        ' The title and combo are enabled or disabled. The text box is only made read-only, so it
        ' can still be scrolled, and it shows grey text while locked.
        txt_TITANO.Enabled = CON
        cbo_ESPECI.Enabled = CON
        txt_TEXANO.ReadOnly = IIf(CON, False, True)
        txt_TEXANO.ForeColor = System.Drawing.ColorTranslator.FromOle(IIf(CON, System.Drawing.ColorTranslator.ToOle(txt_TITANO.ForeColor), System.Drawing.ColorTranslator.ToOle((System.Drawing.SystemColors.GrayText))))
    End Sub
    ''----------------------------------------------------------------------------
    ''-----------------------Funcão Anterior--------------------------------------
    ''----------------------------------------------------------------------------
    Public Sub EditarAnteriorCadastro()
        If tbm_Anotacoes.RecordCount > 0 Then
            ' Moving back from the first record wraps to the last one in title order.
            tbm_Anotacoes.MovePrevious()
            If tbm_Anotacoes.BOF Then tbm_Anotacoes.MoveLast()
            Call VariaveisRecupera()
        Else
            Call VariaveisLimpa()
            MsgBox("Não há nenhuma Anotação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    ''----------------------------------------------------------------------------
    ''-----------------------Funcão primeiro--------------------------------------
    ''----------------------------------------------------------------------------
    Public Sub EditarPrimeiroCadastro()
        If tbm_Anotacoes.RecordCount > 0 Then
            tbm_Anotacoes.MoveFirst()
            Call VariaveisRecupera()
        Else
            Call VariaveisLimpa()
            MsgBox("Não há nenhuma Anotação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    ''----------------------------------------------------------------------------
    ''-----------------------Funcão proximo---------------------------------------
    ''----------------------------------------------------------------------------
    Public Sub EditarProximoCadastro()
        If tbm_Anotacoes.RecordCount > 0 Then
            ' Moving past the last record wraps to the first one in title order.
            tbm_Anotacoes.MoveNext()
            If tbm_Anotacoes.EOF Then tbm_Anotacoes.MoveFirst()
            Call VariaveisRecupera()
        Else
            Call VariaveisLimpa()
            MsgBox("Não há nenhuma Anotação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    ''----------------------------------------------------------------------------
    ''-----------------------Funcão ultimo----------------------------------------
    ''----------------------------------------------------------------------------
    Public Sub EditarUltimoCadastro()
        If tbm_Anotacoes.RecordCount > 0 Then
            tbm_Anotacoes.MoveLast()
            Call VariaveisRecupera()
        Else
            Call VariaveisLimpa()
            MsgBox("Não há nenhuma Anotação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    ''----------------------------------------------------------------------------
    ''-----------------------Funcão incluir---------------------------------------
    ''----------------------------------------------------------------------------
    Public Sub EditarIncluirCadastro()
        On Error GoTo Erro001

        ' Adding, changing and deleting all need access level vag_ACEANO of 2 or more.
        If vag_ACEANO < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            TITANT = txt_TITANO.Text
            ' The current record's bookmark is saved only when records exist. With an empty table,
            ' EditarCancelarCadastro clears the fields instead of returning to a bookmark.
            If tbm_Anotacoes.RecordCount Then BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Anotacoes.Bookmark)
            ' AddNew comes before VariaveisLimpa and the mode change, so an error here leaves the
            ' form in browse mode.
            tbm_Anotacoes.AddNew()
            operacao = "inclusão"
            Call VariaveisLimpa()
            Call HabilitaObjetosdeDados(True)
            Call HabilitaObjetosComandos()
            Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEANO, operacao)
            txt_TITANO.Focus()
        End If

        Exit Sub
Erro001:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub
    ''----------------------------------------------------------------------------
    ''-----------------------Funcão excluir---------------------------------------
    ''----------------------------------------------------------------------------
    Public Sub EditarExcluirCadastro()
        On Error GoTo Erro001

        If vag_ACEANO < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        ElseIf tbm_Anotacoes.RecordCount > 0 Then
            ' The shown record is found again by number, which makes it current in the editable
            ' recordset and confirms that it still exists before the delete.
            If LocalizaRegistro(NUMANO) Then
                ' DefaultButton2 makes No the default answer.
                If MsgBox("Confirma exclusão do cadastro da Anotação ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                    tbm_Anotacoes.Delete()
                    ' After a delete, the previous record in title order is shown, wrapping to the
                    ' last; with no records left the fields are cleared.
                    If tbm_Anotacoes.RecordCount > 0 Then
                        tbm_Anotacoes.MovePrevious()
                        If tbm_Anotacoes.BOF Then tbm_Anotacoes.MoveLast()
                        Call VariaveisRecupera()
                    Else
                        Call VariaveisLimpa()
                    End If
                End If
            End If
        Else
            Call MsgBox("Não há nenhuma Anotação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        Exit Sub
Erro001:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub
    ''----------------------------------------------------------------------------
    ''-----------------------Funcão modificar-------------------------------------
    ''----------------------------------------------------------------------------
    Public Sub EditarModificarCadastro()
        On Error GoTo Erro001

        If vag_ACEANO < 2 Then
            Call MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        ElseIf tbm_Anotacoes.RecordCount > 0 Then
            ' As with a delete, the record is found again by number before Edit, so the edit
            ' applies to the record on screen.
            If LocalizaRegistro(NUMANO) Then
                ' The title and bookmark are taken before Edit, for the duplicate check and for
                ' Cancel to come back to this record.
                TITANT = txt_TITANO.Text
                BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Anotacoes.Bookmark)
                tbm_Anotacoes.Edit()
                operacao = "alteração"
                Call HabilitaObjetosdeDados(True)
                Call HabilitaObjetosComandos()
                Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEANO, operacao)
                txt_TITANO.Focus()
            End If
        Else
            Call MsgBox("Não há nenhuma Anotação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        Exit Sub
Erro001:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub
    ''----------------------------------------------------------------------------
    ''-----------------------Funcão salvar----------------------------------------
    ''----------------------------------------------------------------------------
    Public Function EditarSalvarCadastro() As Boolean
        ' Salva a inclusão ou alteração do cadastro

        On Error GoTo Erro001

        ' False is the result of every early exit and of a failed VariaveisSalva, which makes
        ' FormClosing refuse to close.
        EditarSalvarCadastro = False

        ' Each check shows its own message. The AddNew or Edit stays pending, so the user can
        ' correct the field or cancel.
        If Not VerificaTitulo(txt_TITANO.Text) Then
            txt_TITANO.Focus()
            Exit Function
        End If

        If Not VerificaTexto(txt_TEXANO.Text) Then
            txt_TEXANO.Focus()
            Exit Function
        End If

        If VariaveisSalva() Then

            ' Update commits the pending AddNew or Edit. Any error goes to Erro001 with the edit
            ' still pending.
            tbm_Anotacoes.Update()

            EditarSalvarCadastro = True

            ' NUMANO is given by the table on Update. A new record is found by its title, which
            ' VerificaTitulo keeps unique, on the read-only recordset.
            If operacao = "inclusão" Then
                tbc_Anotacoes.Index = "TITANO"
                tbc_Anotacoes.Seek("=", txt_TITANO.Text)
                If Not tbc_Anotacoes.NoMatch Then NUMANO = tbc_Anotacoes.Fields("NUMANO").Value
            End If

            operacao = ""

            ' Shows the saved record, found again in the browse order.
            LocalizaRegistro(NUMANO)

            ' Saving ends the same way as cancelling: controls locked, browse buttons enabled and
            ' the editing objects reset for an empty mode.
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEANO, operacao)

        End If

        Exit Function

Erro001:
        ' Without a retry the function returns False and the record stays pending.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If

    End Function
    ''----------------------------------------------------------------------------
    ''-----------------------Funcão cancelar--------------------------------------
    ''----------------------------------------------------------------------------
    Public Sub EditarCancelarCadastro()
        ' Cancela a inclusão ou alteração do cadastro

        On Error GoTo Erro001

        ' In browse mode the button is disabled and the call does nothing.
        If operacao <> "" Then

            ' Drops the pending AddNew or Edit and goes back to the record shown before it began.
            tbm_Anotacoes.CancelUpdate()

            operacao = ""

            If tbm_Anotacoes.RecordCount > 0 Then
                ' The bookmark saved by Incluir or Modificar is turned back into bytes and
                ' restored, then the controls are filled again from that record.
                tbm_Anotacoes.Bookmark = System.Text.Encoding.Unicode.GetBytes(BOOKMA)
                VariaveisRecupera()
            Else
                VariaveisLimpa()
            End If

            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEANO, operacao)

        End If

        Exit Sub

Erro001:
        ' Without a retry the next statement runs, so the form still returns to browsing.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        Resume Next

    End Sub
    ''----------------------------------------------------------------------------
    ''-----------------------Funcão localizar-------------------------------------
    ''----------------------------------------------------------------------------
    Public Sub EditarLocalizarCadastro()
        ' The vag_ search globals are shared with frm_Localizar and are filled here before it
        ' opens. New Object(1) gives indices 0 and 1. New Object(1, 3) gives two orderings with
        ' slots 0 to 3, and this code fills slots 1 to 3 of each.
        vag_CAMPES = New Object(1) {}
        vag_ORDPES = New Object(1, 3) {}
        If tbm_Anotacoes.RecordCount > 0 Then
            vag_TABPES = "Anotacoes"
            vag_FILPES = ""
            ' Each ordering row holds a caption, a field name and a code, one row for the number
            ' and one for the title.
            vag_ORDPES(0, 1) = "Número da Anotação"
            vag_ORDPES(0, 2) = "NUMANO"
            vag_ORDPES(0, 3) = "CN"
            vag_ORDPES(1, 1) = "Título da Anotação"
            vag_ORDPES(1, 2) = "TITANO"
            vag_ORDPES(1, 3) = "A"

            vag_CAMPES(0) = "NUMANO"
            vag_CAMPES(1) = "TITANO"

            ' One choice only. The -1 lets this code tell, after mdg_LerFormulario returns,
            ' whether a record number was chosen.
            vag_MULPES = False
            vag_RETPES(0) = -1
            Call mdg_LerFormulario(frm_Localizar, 1, 9)
            ' A chosen number is found with LocalizaRegistro, which also fills the controls.
            If vag_RETPES(0) >= 0 Then Call LocalizaRegistro(vag_RETPES(0))
        Else
            Call MsgBox("Não há nenhuma Anotação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    ''----------------------------------------------------------------------------
    ''-----------------------Funcão para fechar-----------------------------------
    ''----------------------------------------------------------------------------
    Public Sub EditarFecharCadastro()
        Me.Close()
    End Sub
    ''----------------------------------------------------------------------------
    ''-----------------------Funcão localizar-------------------------------------
    ''----------------------------------------------------------------------------
    Public Function LocalizaRegistro(ByRef Num As Short) As Boolean
        ' The record is found by number on the NUMANO index. When browsing is in title order, it
        ' is then found again by its title on the TITANO index, so the current record stays the
        ' same and the next moves still follow title order.
        Dim INDICE As String

        ' The numeric RecordCount is used as a Boolean, so any non-zero count goes on to the seek.
        If tbm_Anotacoes.RecordCount Then
            INDICE = tbm_Anotacoes.Index
            tbm_Anotacoes.Index = "NUMANO"
            tbm_Anotacoes.Seek("=", Num)
            If tbm_Anotacoes.NoMatch = False Then
                Select Case INDICE
                    Case "NUMANO"
                        LocalizaRegistro = True
                        Call VariaveisRecupera()
                    Case "TITANO"
                        Dim TIT As String
                        TIT = tbm_Anotacoes.Fields("TITANO").Value
                        tbm_Anotacoes.Index = "TITANO"
                        tbm_Anotacoes.Seek("=", TIT)
                        If tbm_Anotacoes.NoMatch = False Then
                            LocalizaRegistro = True
                            Call VariaveisRecupera()
                        Else
                            LocalizaRegistro = False
                            MsgBox("Anotação excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        End If
                End Select
            Else
                ' With no match, the index in use before is restored. The user is told the record
                ' was deleted by another user, and the last record is shown.
                tbm_Anotacoes.Index = INDICE
                LocalizaRegistro = False
                MsgBox("Anotação excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Call EditarUltimoCadastro()
            End If
        Else
            ' An empty table clears the fields and returns False.
            Call VariaveisLimpa()
            Call MsgBox("Não há nenhuma Anotação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function
    ''-------------------------------------------------
    ''-------Funcão Configura os Tooltips--------------
    ''-------------------------------------------------
    Public Sub ConfiguraToolTipText()
        ' Fixed tooltips set once at load. Cancelar's tooltip is replaced on mouse move to name
        ' the current mode.
        ToolTip1.SetToolTip(cmd_Anterior, "Move para o cadastro anterior")
        ToolTip1.SetToolTip(cmd_Proximo, "Move para o próximo cadastro")
        ToolTip1.SetToolTip(cmd_Primeiro, "Move para o primeiro cadastro")
        ToolTip1.SetToolTip(cmd_Ultimo, "Move para o último cadastro")
        ToolTip1.SetToolTip(cmd_Incluir, "Inclui novo cadastro")
        ToolTip1.SetToolTip(cmd_Modificar, "Modifica cadastro atual")
        ToolTip1.SetToolTip(cmd_Excluir, "Exclui cadastro atual")
        ToolTip1.SetToolTip(cmd_Localizar, "Localiza cadastro")
        ToolTip1.SetToolTip(cmd_Salvar, "Salva cadastro atual")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        ToolTip1.SetToolTip(cmd_Fechar, "Fecha cadastro")

        ToolTip1.SetToolTip(txt_TITANO, "Digite o título da Anotação")
        ToolTip1.SetToolTip(cbo_ESPECI, "Escolha a especialidade a qual a Anotação pertence")
        ToolTip1.SetToolTip(txt_TEXANO, "Digite o texto da Anotação")
    End Sub
End Class
