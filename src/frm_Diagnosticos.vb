' Maintains the diagnosis table through DAO: the user browses records in CID or name order, and
' can add, change, delete, search and import them. One editable recordset holds the record on
' screen and any pending AddNew or Edit. A second, read-only recordset on the same table serves
' the duplicate checks and number lookups, and a third fills the specialty combo. The string
' operacao is the mode that all routines share: empty while browsing, "inclusão" or "alteração"
' while a change is pending, and the Habilita routines set buttons and fields from it. An edit
' starts in EditarIncluirCadastro or EditarModificarCadastro, which save the shown values and a
' bookmark, and ends in EditarSalvarCadastro or EditarCancelarCadastro.
Imports VB = Microsoft.VisualBasic
Imports System.Text

Friend Class frm_Diagnosticos
    Inherits System.Windows.Forms.Form
    '----------------------------------------------------------------------------------------------------------------
    Dim tbm_Diagnosticos As DAO.Recordset
    ''' <summary>
    ''' Read-only copy of the table opened beside the editable recordset above. Seeks done here for
    ''' duplicates or numbers leave the shown record and any pending AddNew or Edit untouched.
    ''' </summary>
    Dim tbc_Diagnosticos As DAO.Recordset
    ''' <summary>
    ''' Read-only specialty table, read only to fill cbo_ESPECI in name order.
    ''' </summary>
    Dim tbc_Especialidades As DAO.Recordset
    '---------------------------------------------------------------------------------------------------------------------
    Dim NUMDIA As Integer
    '----------------------------------------------------------------------------------------------------------------
    Dim CIDANT As String
    ''' <summary>
    ''' With CIDANT above and NOMANT below, these hold the values shown when an edit began.
    ''' VerificaCID and VerificaNome skip the duplicate search while a field still equals its saved
    ''' value.
    ''' </summary>
    Dim CODANT As String
    Dim NOMANT As String
    ''' <summary>
    ''' Bookmark of the record shown before an edit began. It is kept as a string decoded as Unicode
    ''' and encoded back to bytes in EditarCancelarCadastro to return to that record.
    ''' </summary>
    Dim BOOKMA As String
    '----------------------------------------------------------------------------------------------------------------
    Public operacao As String
    ''' <summary>
    ''' Table name passed to mdg_TrataErro and mdg_ObjetosEdicaoHabilita so messages and shared
    ''' controls refer to this table.
    ''' </summary>
    Const Tabela As String = "Diagnósticos"
    '----------------------------------------------------------------------------------------------------------------
    '----------------------------------------------------------------------------------------------------------------
    Private Sub frm_Diagnosticos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Runs before the tables open, so the form is placed even when opening fails.
        mdg_CentralizaFormulario(Me, 0)
        If AbrirTabelas() Then
            TabelaEspecialidades()
            ConfiguraToolTipText()
            ' The form opens in CID order, so MoveLast shows the record with the highest CID key.
            tbm_Diagnosticos.Index = "CIDDIA"
            If tbm_Diagnosticos.RecordCount > 0 Then
                tbm_Diagnosticos.MoveLast()
                VariaveisRecupera()
            Else
                VariaveisLimpa()
            End If
            ' Start in browsing mode: data fields locked, navigation enabled, and order buttons
            ' set from the index chosen above.
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(True)
            operacao = ""
            ' vag_SITFRM records whether the tables opened; when AbrirTabelas fails it is False
            ' and nothing else is set up.
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub frm_Diagnosticos_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Dim codigo As Short
        '
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Diagnósticos")
        ' 
        codigo = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
        ' Rebuilding the list clears its selection, so the specialty code read just before is
        ' looked up again; a code no longer in the list falls back to the first item.
        TabelaEspecialidades()
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(codigo)
        ' Enables the shared editing controls for this table with the user's access level and the
        ' current mode; Deactivate disables them again.
        mdg_ObjetosEdicaoHabilita((Tabela), vag_ACEDIA, operacao)
        '
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub frm_Diagnosticos_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        '
        mdg_ObjetosEdicaoDesabilita()
        '
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub frm_Diagnosticos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' While browsing nothing is pending, so the form just closes.
        If operacao = "" Then
            mdg_ObjetosEdicaoDesabilita()
        Else
            ' During an edit, Yes tries to save, No closes without calling Update, and Cancel
            ' keeps the form open.
            Select Case MsgBox("Salva " & operacao & " do cadastro do Diagnóstico ?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "ATENÇÃO")
                Case MsgBoxResult.Yes
                    If EditarSalvarCadastro() Then
                        mdg_ObjetosEdicaoDesabilita()
                    Else
                        ' A failed save keeps the form open so the user can correct the field, and
                        ' vag_JanelasFechadas is set False, as on Cancel.
                        vag_JanelasFechadas = False
                        e.Cancel = True
                    End If
                Case MsgBoxResult.No
                    mdg_ObjetosEdicaoDesabilita()
                Case MsgBoxResult.Cancel
                    vag_JanelasFechadas = False
                    e.Cancel = True
            End Select
        End If
    End Sub
    Private Sub frm_Diagnosticos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Each recordset is checked because AbrirTabelas can fail before all three are open.
        If Not tbm_Diagnosticos Is Nothing Then tbm_Diagnosticos.Close()
        If Not tbc_Diagnosticos Is Nothing Then tbc_Diagnosticos.Close()
        If Not tbc_Especialidades Is Nothing Then tbc_Especialidades.Close()
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_Anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Anterior.Click
        ' The four navigation buttons move in the order of the current index, so the order buttons
        ' change their sequence.
        EditarAnteriorCadastro()
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_Primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Primeiro.Click
        EditarPrimeiroCadastro()
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_Proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Proximo.Click
        EditarProximoCadastro()
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_Ultimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Ultimo.Click
        EditarUltimoCadastro()
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_OrdNome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdNome.Click
        ' Switches navigation to name order; the button of the active order is disabled so only
        ' the other one can be pressed.
        tbm_Diagnosticos.Index = "NOMDIA"
        cmd_OrdCodigo.Enabled = True
        cmd_OrdNome.Enabled = False
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_OrdCodigo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdCodigo.Click
        ' Switches navigation back to CID order, the order set on load.
        tbm_Diagnosticos.Index = "CIDDIA"
        cmd_OrdCodigo.Enabled = False
        cmd_OrdNome.Enabled = True
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_Incluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Incluir.Click
        EditarIncluirCadastro()
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
        EditarExcluirCadastro()
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_Modificar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Modificar.Click
        EditarModificarCadastro()
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_Localizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Localizar.Click
        EditarLocalizarCadastro()
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
        EditarSalvarCadastro()
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        EditarCancelarCadastro()
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = mdg_PixelsToTwips(eventArgs.X)
        Dim Y As Single = mdg_PixelsToTwips(eventArgs.Y)
        ' The tooltip is set on each mouse move so it names the pending operation, for example
        ' "Cancela inclusão do cadastro atual".
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_Importar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Importar.Click
        '
        vag_TABELA = "Diagnosticos"
        ' The import form opens after the table name is placed in the global vag_TABELA.
        mdg_LerFormulario(frm_ImportaTabelas, 1, 9)
        '
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        EditarFecharCadastro()
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub txt_CODDIA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CODDIA.KeyPress
        ' Each typed character is turned to upper case before it reaches the box; a key whose code
        ' ends as 0 is marked handled and dropped.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Private Sub txt_NOMDIA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMDIA.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' The apostrophe (code 39) is refused with a message; code 0 then marks the key handled.
        ' Any other character is upper-cased.
        If KeyAscii = 39 Then
            mdg_MensagemApostrofo()
            KeyAscii = 0
        Else
            KeyAscii = Asc(UCase(Chr(KeyAscii)))
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    Public Sub VariaveisLimpa()
        '
        NUMDIA = 0
        ' NUMDIA was set to 0 just above, so no record number is held while the fields are blank.
        txt_CIDDIA.Text = ""
        txt_CODDIA.Text = ""
        ' Selects the first specialty, so the combo must hold at least one item when this runs.
        cbo_ESPECI.SelectedIndex = 0
        txt_NOMDIA.Text = ""
        '
    End Sub
    '-------------------------------------------------------------------------------------------------------------------
    Public Function VariaveisRecupera() As Boolean
        '
        Dim CID As String
        '
        On Error GoTo L_mdc_TrataErro
        NUMDIA = tbm_Diagnosticos.Fields("NUMDIA").Value
        CID = Trim(tbm_Diagnosticos.Fields("CIDDIA").Value)
        ' CIDDIA holds the CID followed by one complement character. For "1.234.5B" the CID box
        ' gets "1.234.5" and the complement box "B".
        txt_CIDDIA.Text = Mid(CID, 1, Len(CID) - 1)
        ' A trailing "*" marks a record without complement: "1.234.5*" leaves the complement box
        ' empty.
        txt_CODDIA.Text = IIf(Mid(CID, Len(CID), 1) <> "*", Mid(CID, Len(CID), 1), "")
        ' The stored specialty code is turned into a combo index; an unknown code selects the
        ' first item.
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(tbm_Diagnosticos.Fields("ESPECI").Value)
        txt_NOMDIA.Text = Trim(tbm_Diagnosticos.Fields("NOMDIA").Value)
        VariaveisRecupera = True
        Exit Function
L_mdc_TrataErro:
        ' When mdg_TrataErro returns True the failing statement runs again; otherwise the function
        ' returns False with a message.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        VariaveisRecupera = False
        MsgBox("Diagnóstico não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function
    '----------------------------------------------------------------------------------------------------------------
    Public Function VariaveisSalva() As Boolean
        '
        Dim COD As String
        '
        On Error GoTo L_mdc_TrataErro
        ' An empty complement is stored as "*", so CIDDIA always ends with one character that
        ' VariaveisRecupera strips. "1.234.5" with no complement becomes "1.234.5*".
        COD = IIf(Trim(txt_CODDIA.Text) <> "", txt_CODDIA.Text, "*")
        tbm_Diagnosticos.Fields("CIDDIA").Value = Trim(txt_CIDDIA.Text) & COD
        ' Stores the specialty code carried by the chosen item, not its position in the list.
        ' NUMDIA is not written here.
        tbm_Diagnosticos.Fields("ESPECI").Value = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
        tbm_Diagnosticos.Fields("NOMDIA").Value = Trim(txt_NOMDIA.Text)
        VariaveisSalva = True
        Exit Function
        '
L_mdc_TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        VariaveisSalva = False
        MsgBox("Diagnóstico não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")
        '
    End Function
    '-------------------------------------------------------------------------------------------------------------------
    Public Function VerificaCID(ByRef CID As Object, ByRef COD As String) As Boolean
        Dim NOM As String
        '
        If Trim(CID) <> "" Then
            ' The search is skipped only during an alteration where both CID and complement equal
            ' the values saved when the edit began. A new record is always searched.
            If operacao = "inclusão" Or CID <> CIDANT Or COD <> CODANT Then
                tbc_Diagnosticos.Index = "CIDDIA"
                ' The key is built the same way VariaveisSalva stores it, so CID "1.234.5" with no
                ' complement is sought as "1.234.5*".
                tbc_Diagnosticos.Seek("=", CID & IIf(Trim(COD) <> "", COD, "*"))
                If tbc_Diagnosticos.NoMatch Then
                    'CID não esta cadastrada, pode ser utilizada
                    VerificaCID = True
                Else
                    'CID ja cadastrada
                    NOM = RTrim(tbc_Diagnosticos.Fields("NOMDIA").Value)
                    MsgBox("Diagnóstico (" & NOM & ") já cadastrada com este CID !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    VerificaCID = False
                End If
            Else
                'CID nao foi alterada
                VerificaCID = True
            End If
        Else
            'CID invalida
            MsgBox("CID inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaCID = False
        End If
    End Function
    '-------------------------------------------------------------------------------------------------------------------
    Public Function VerificaCod(ByRef COD As String) As Boolean
        If Trim(COD) <> "" Then
            ' Compares as strings, so a complement from "A" to "Z" passes; a blank complement
            ' passes as "no complement".
            If COD < "A" Or COD > "Z" Then
                'COD invalido
                MsgBox("Complemento inválido, digite somente letra de A à Z !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                VerificaCod = False
            Else
                VerificaCod = True
            End If
        Else
            'COD em branco
            VerificaCod = True
        End If
    End Function
    '-------------------------------------------------------------------------------------------------------------------
    Public Function VerificaNome(ByRef NOM As String) As Boolean
        ' The trimmed name must have more than two characters: "AB" is refused, "ABC" passes on to
        ' the duplicate search.
        If Trim(NOM) <> "" And Len(Trim(NOM)) > 2 Then
            If operacao = "inclusão" Or NOM <> NOMANT Then
                ' Nome foi alterado
                tbc_Diagnosticos.Index = "NOMDIA"
                ' Exact match on the name index; as stored names are trimmed and typed in upper
                ' case, the caller passes the trimmed text.
                tbc_Diagnosticos.Seek("=", NOM)
                If tbc_Diagnosticos.NoMatch Then
                    'Nome não esta cadastrado, pode ser utilizado
                    VerificaNome = True
                Else
                    Dim sCID As String = tbc_Diagnosticos.Fields("CIDDIA").Value
                    'Nome já cadastrado
                    MsgBox("Diagnóstico (CID " & sCID & ") já cadastrada com este nome !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    VerificaNome = False
                End If
            Else
                'Nome não foi alterado
                VerificaNome = True
            End If
        Else
            '
            MsgBox("Nome inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaNome = False
        End If
    End Function
    '-------------------------------------------------------------------------------------------------------------------
    Public Function ProcuraEspecialidade(ByVal CON As Short) As Short
        Dim ACHOU As Boolean
        '
        ACHOU = False
        ' The function name doubles as the loop counter, so on a match it already holds the index
        ' of the item whose code equals CON.
        For ProcuraEspecialidade = 0 To cbo_ESPECI.Items.Count - 1
            If GetItemDataCbox(cbo_ESPECI, ProcuraEspecialidade) = CON Then
                ACHOU = True
                Exit For
            End If
        Next
        ' With no match the counter ends at the item count: for three items it is 3 and is
        ' replaced by 0, selecting the first item. An empty list also gives 0.
        ProcuraEspecialidade = IIf(ACHOU, ProcuraEspecialidade, 0)
        '
    End Function
    '------------------------------------------------------------------------------------------------------------------
    Public Function AbrirTabelas() As Boolean
        '
        On Error GoTo L_mdc_TrataErro
        ' The editable table recordset holds the shown record and any pending AddNew or Edit; the
        ' other two are read-only.
        tbm_Diagnosticos = dbg_Sistema.OpenRecordset("Diagnosticos")
        tbc_Diagnosticos = dbg_Sistema.OpenRecordset("Diagnosticos", , DAO.RecordsetOptionEnum.dbReadOnly)
        tbc_Especialidades = dbg_Sistema.OpenRecordset("Especialidades", , DAO.RecordsetOptionEnum.dbReadOnly)
        AbrirTabelas = True
        Exit Function
L_mdc_TrataErro:
        ' A True from mdg_TrataErro retries the failed open; otherwise the form reports failure to
        ' its Load handler.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        AbrirTabelas = False
    End Function
    '----------------------------------------------------------------------------------------------------------------
    Public Sub TabelaEspecialidades()
        '
        Dim qtd_Itens As Short
        Dim MeuItemData As MeuItemData
        Dim l_ContItens As Short
        '
        On Error GoTo L_mdc_TrataErro
        ' The record count sets how many rows are read after MoveFirst.
        qtd_Itens = tbc_Especialidades.RecordCount
        ' The name index puts the specialties in alphabetical order in the combo.
        tbc_Especialidades.Index = "NOMESP"
        cbo_ESPECI.Items.Clear()
        If qtd_Itens > 0 Then
            tbc_Especialidades.MoveFirst()
            For l_ContItens = 0 To qtd_Itens - 1
                ' Each item carries the specialty code and name; GetItemDataCbox later reads back
                ' the code.
                MeuItemData = New MeuItemData(tbc_Especialidades.Fields("NUMESP").Value, tbc_Especialidades.Fields("NOMESP").Value)
                cbo_ESPECI.Items.Add(MeuItemData)
                tbc_Especialidades.MoveNext()
            Next
        End If
        Exit Sub
L_mdc_TrataErro:
        ' When the error is not retried, the list keeps the items added before it.
        If mdg_TrataErro(Err.Number, Err.Description, "Especialidades") Then Resume
        '
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------------------------------
    Public Sub HabilitaObjetosComandos()
        ' 
        Select Case operacao
            ' While a change is pending, only Salvar and Cancelar are enabled, so the pending
            ' record can't be left by navigation, a new edit or an import.
            Case "inclusão", "alteração"
                cmd_Anterior.Enabled = False
                cmd_Proximo.Enabled = False
                cmd_Primeiro.Enabled = False
                cmd_Ultimo.Enabled = False
                '
                cmd_Incluir.Enabled = False
                cmd_Modificar.Enabled = False
                cmd_Excluir.Enabled = False
                cmd_Localizar.Enabled = False
                '
                cmd_Salvar.Enabled = True
                cmd_Cancelar.Enabled = True
                '
                cmd_Importar.Enabled = False
            ' Browsing mode: everything but Salvar and Cancelar is enabled.
            Case Else
                cmd_Salvar.Enabled = False
                cmd_Anterior.Enabled = True
                cmd_Proximo.Enabled = True
                cmd_Primeiro.Enabled = True
                cmd_Ultimo.Enabled = True
                '
                cmd_Incluir.Enabled = True
                cmd_Modificar.Enabled = True
                cmd_Excluir.Enabled = True
                cmd_Localizar.Enabled = True
                '
                cmd_Cancelar.Enabled = False
                cmd_Importar.Enabled = True
        End Select
        '
    End Sub
    '-----------------------------------------------------------------------------------------------------------------
    Public Sub HabilitaObjetosdeDados(ByRef CON As String)
        '
        txt_CIDDIA.Enabled = CON
        txt_CODDIA.Enabled = CON
        cbo_ESPECI.Enabled = CON
        txt_NOMDIA.Enabled = CON
        '
    End Sub
    '-----------------------------------------------------------------------------------------------------------------
    Public Sub HabilitaObjetosOrdem(ByRef CON As String)
        '
        If CON Then
            ' With True, the button of the active order is disabled and the other enabled; any
            ' other index enables both.
            Select Case tbm_Diagnosticos.Index
                Case "CIDDIA"
                    cmd_OrdCodigo.Enabled = False
                    cmd_OrdNome.Enabled = True
                Case "NOMDIA"
                    cmd_OrdCodigo.Enabled = True
                    cmd_OrdNome.Enabled = False
                Case Else
                    cmd_OrdCodigo.Enabled = True
                    cmd_OrdNome.Enabled = True
            End Select
        Else
            ' With False both order buttons are disabled, which keeps the index fixed while an
            ' edit is pending.
            cmd_OrdCodigo.Enabled = CON
            cmd_OrdNome.Enabled = CON
        End If
        '
    End Sub
    '-----------------------------------------------------------------------------------------------------------------
    Public Function ProximoNumero() As Integer
        '
        tbc_Diagnosticos.Index = "NUMDIA"
        ' The number index puts the highest NUMDIA last: if it is 41 the result is 42. An empty
        ' table gives 1.
        If tbc_Diagnosticos.RecordCount > 0 Then
            tbc_Diagnosticos.MoveLast()
            ProximoNumero = tbc_Diagnosticos.Fields("NUMDIA").Value + 1
        Else
            ProximoNumero = 1
        End If
        '
    End Function
    '------------------------------------------------------------------------------------------------------------
    Public Sub EditarAnteriorCadastro()
        '
        If tbm_Diagnosticos.RecordCount > 0 Then
            ' Moves in the current index order and wraps: stepping before the first record goes to
            ' the last.
            tbm_Diagnosticos.MovePrevious()
            If tbm_Diagnosticos.BOF Then
                'Ultimo cadastro
                tbm_Diagnosticos.MoveLast()
            End If
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Diagnóstico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        '
    End Sub
    '------------------------------------------------------------------------------------------------------------
    Public Sub EditarPrimeiroCadastro()
        '
        If tbm_Diagnosticos.RecordCount > 0 Then
            ' Empty table: fields are cleared and a message shown, as in the other navigation
            ' routines.
            tbm_Diagnosticos.MoveFirst()
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Diagnóstico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        '
    End Sub
    '------------------------------------------------------------------------------------------------------------
    Public Sub EditarProximoCadastro()
        '
        If tbm_Diagnosticos.RecordCount > 0 Then
            ' Wraps the other way: stepping past the last record returns to the first.
            tbm_Diagnosticos.MoveNext()
            If tbm_Diagnosticos.EOF Then
                'Primeiro cadastro
                tbm_Diagnosticos.MoveFirst()
            End If
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Diagnóstico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        '
    End Sub
    '------------------------------------------------------------------------------------------------------------
    Public Sub EditarUltimoCadastro()
        '
        If tbm_Diagnosticos.RecordCount > 0 Then
            ' Jumps to the end of the current order: the highest CID or the last name.
            tbm_Diagnosticos.MoveLast()
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Diagnóstico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        '
    End Sub
    '------------------------------------------------------------------------------------------------------------
    Public Sub EditarIncluirCadastro()
        '
        On Error GoTo L_mdc_TrataErro
        ' Verifica se o usuario tem acesso a função
        If vag_ACEDIA < 2 Then
            ' An access level below 2 refuses the operation; deletion and modification check the
            ' same level.
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        ' The shown values are saved for the duplicate checks and so a cancel can return to this
        ' record.
        CIDANT = txt_CIDDIA.Text
        CODANT = txt_CODDIA.Text
        NOMANT = txt_NOMDIA.Text
        ' An empty table has no bookmark, and none is saved. After a cancel the count is still 0,
        ' so EditarCancelarCadastro clears the fields instead of using it.
        If tbm_Diagnosticos.RecordCount <> 0 Then BOOKMA = Encoding.Unicode.GetString(tbm_Diagnosticos.Bookmark)
        ' Opens a pending new record that stays open until Update in EditarSalvarCadastro or
        ' CancelUpdate in EditarCancelarCadastro.
        tbm_Diagnosticos.AddNew()
        operacao = "inclusão"
        ' Mode is set before the Habilita calls below, which read operacao.
        VariaveisLimpa()
        HabilitaObjetosdeDados(True)
        HabilitaObjetosComandos()
        HabilitaObjetosOrdem(False)
        mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEDIA, operacao)
        txt_CIDDIA.Focus()
        Exit Sub
        '
L_mdc_TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        '
    End Sub
    '------------------------------------------------------------------------------------------------------------
    Public Sub EditarExcluirCadastro()
        '
        On Error GoTo L_mdc_TrataErro
        Dim RET As MsgBoxResult
        Dim CID As String = txt_CIDDIA.Text
        Dim COD As String = txt_CODDIA.Text
        '
        If Trim(CID) & Trim(COD) = "0.000.0" Then
            MsgBox("Este Diagnóstico não pode ser excluído !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        If vag_ACEDIA < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            If tbm_Diagnosticos.RecordCount > 0 Then
                ' The record is found again by its number, both to check that it still exists and
                ' to make it current before Delete.
                If LocalizaRegistro(NUMDIA) Then
                    RET = MsgBox("Confirma exclusão do cadastro do Diagnóstico ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO")
                    If RET = MsgBoxResult.Yes Then
                        tbm_Diagnosticos.Delete()
                        ' Move para o registro anterior
                        If tbm_Diagnosticos.RecordCount > 0 Then
                            ' After Delete there is no current record; MovePrevious reaches the
                            ' one before it in the current order, wrapping to the last at the
                            ' start.
                            tbm_Diagnosticos.MovePrevious()
                            If tbm_Diagnosticos.BOF Then tbm_Diagnosticos.MoveLast()
                            VariaveisRecupera()
                        Else
                            VariaveisLimpa()
                        End If
                    End If
                End If
            Else
                MsgBox("Não há nenhum Diagnóstico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        End If
        Exit Sub
        '
L_mdc_TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        '
    End Sub
    '------------------------------------------------------------------------------------------------------------
    Public Sub EditarModificarCadastro()
        '
        On Error GoTo L_mdc_TrataErro
        Dim RET As MsgBoxResult
        Dim CID As String = txt_CIDDIA.Text
        Dim COD As String = txt_CODDIA.Text
        '
        If Trim(CID) & Trim(COD) = "0.000.0" Then
            MsgBox("Este Diagnóstico não pode ser alterado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        If vag_ACEDIA < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            If tbm_Diagnosticos.RecordCount > 0 Then
                ' The user confirms before the record is located; No leaves everything unchanged.
                RET = MsgBox("As alterações realizadas no Diagnóstico afetaram todas os cadastros de Históricos dos Pacientes e Recibos relacionados ao mesmo." & vbCr & vbCr & "Confirma a alteração do cadastro do Diagnóstico ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO")
                If RET = MsgBoxResult.Yes Then
                    ' Only a record still found by its number enters edit mode; otherwise
                    ' LocalizaRegistro has already warned and moved.
                    If LocalizaRegistro(NUMDIA) Then
                        CIDANT = txt_CIDDIA.Text
                        CODANT = txt_CODDIA.Text
                        NOMANT = txt_NOMDIA.Text
                        ' The bookmark saved here lets a cancel return to this record after the
                        ' Edit is dropped.
                        BOOKMA = Encoding.Unicode.GetString(tbm_Diagnosticos.Bookmark)
                        ' Edit opens the pending change on the current record, which stays open
                        ' until Update or CancelUpdate.
                        tbm_Diagnosticos.Edit()
                        operacao = "alteração"
                        HabilitaObjetosdeDados(True)
                        HabilitaObjetosComandos()
                        HabilitaObjetosOrdem(False)
                        mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEDIA, operacao)
                        txt_CIDDIA.Focus()
                    End If
                End If
            Else
                MsgBox("Não há nenhum Diagnóstico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        End If
        Exit Sub
        '
L_mdc_TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        '
    End Sub
    '------------------------------------------------------------------------------------------------------------
    Public Function EditarSalvarCadastro() As Boolean
        '
        On Error GoTo L_mdc_TrataErro
        '
        EditarSalvarCadastro = False
        ' Each check shows its own message. The AddNew or Edit stays pending, so the user can
        ' correct the field or cancel. CID and name are checked trimmed, as VariaveisSalva stores
        ' them.
        If Not VerificaCID(Trim(txt_CIDDIA.Text), txt_CODDIA.Text) Then
            txt_CIDDIA.Focus()
            Exit Function
        End If
        If Not VerificaCod(txt_CODDIA.Text) Then
            txt_CODDIA.Focus()
            Exit Function
        End If
        If Not VerificaNome(Trim(txt_NOMDIA.Text)) Then
            txt_NOMDIA.Focus()
            Exit Function
        End If
        ' VariaveisSalva copies the fields into the pending record and Update writes it. If
        ' copying fails, the record stays pending and the function returns False.
        If VariaveisSalva() Then
            tbm_Diagnosticos.Update()
            EditarSalvarCadastro = True
            ' NUMDIA is given by the table on Update. A new record is found by its name, which
            ' VerificaNome keeps unique, on the read-only recordset.
            If operacao = "inclusão" Then
                tbc_Diagnosticos.Index = "NOMDIA"
                tbc_Diagnosticos.Seek("=", Trim(txt_NOMDIA.Text))
                If Not tbc_Diagnosticos.NoMatch Then NUMDIA = tbc_Diagnosticos.Fields("NUMDIA").Value
            End If
            ' The mode is cleared before the Habilita calls below, which read operacao to switch
            ' back to browsing.
            operacao = ""
            ' Shows the saved record, found again in the order the user chose.
            LocalizaRegistro(NUMDIA)
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(True)
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEDIA, operacao)
        End If
        Exit Function
        '
L_mdc_TrataErro:
        ' Without a retry the function returns False and the record stays pending.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        '
    End Function
    '------------------------------------------------------------------------------------------------------------
    Public Sub EditarCancelarCadastro()
        '
        On Error GoTo L_mdc_TrataErro
        '
        If operacao <> "" Then
            ' Drops the pending AddNew or Edit and goes back to the record shown before it began.
            tbm_Diagnosticos.CancelUpdate()
            operacao = ""
            ' The saved bookmark exists only when the table had records when the edit began, which
            ' a nonzero count here reflects.
            If tbm_Diagnosticos.RecordCount > 0 Then
                ' The bytes are rebuilt from the string saved when the edit began, returning to
                ' the record shown before it.
                tbm_Diagnosticos.Bookmark = Encoding.Unicode.GetBytes(BOOKMA)
                VariaveisRecupera()
            Else
                VariaveisLimpa()
            End If
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(True)
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEDIA, operacao)
        End If
        Exit Sub
        '
L_mdc_TrataErro:
        ' Without a retry the next statement runs, so the form still returns to browsing.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        Resume Next
        '
    End Sub
    '-----------------------------------------------------------------------------------------------------------------
    Public Sub EditarLocalizarCadastro()
        '
        Dim LOCALIZOU As Boolean
        '
        vag_CAMPES = New Object(2) {}
        ' Search settings go to globals read by frm_Localizar. Each row of vag_ORDPES gives one
        ' search order: column 1 its label, column 2 its field, column 3 a code; column 0 is not
        ' set here.
        vag_ORDPES = New Object(2, 3) {}
        LOCALIZOU = (tbm_Diagnosticos.RecordCount > 0)
        If LOCALIZOU Then
            vag_TABPES = "Diagnosticos"
            vag_FILPES = ""
            vag_ORDPES(0, 1) = "Código do Diagnóstico"
            vag_ORDPES(0, 2) = "NUMDIA"
            vag_ORDPES(0, 3) = "CN"
            vag_ORDPES(1, 1) = "Nome do Diagnóstico"
            vag_ORDPES(1, 2) = "NOMDIA"
            vag_ORDPES(1, 3) = "A"
            vag_ORDPES(2, 1) = "C.I.D. do Diagnóstico"
            vag_ORDPES(2, 2) = "CIDDIA"
            vag_ORDPES(2, 3) = "CA"
            vag_CAMPES(0) = "NUMDIA"
            vag_CAMPES(1) = "NOMDIA"
            vag_CAMPES(2) = "CIDDIA"
            vag_MULPES = False
            ' -1 marks "nothing chosen". A value of 0 or more read back after the dialog is used
            ' as a NUMDIA.
            vag_RETPES(0) = -1
            mdg_LerFormulario(frm_Localizar, 1, 9)
            ' Se localizou, carrega o registro na tela
            If vag_RETPES(0) >= 0 Then LocalizaRegistro(vag_RETPES(0))
        Else
            MsgBox("Não há nenhum Diagnóstico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        '
    End Sub
    '------------------------------------------------------------------------------------------------------------
    Public Sub EditarFecharCadastro()
        '
        Me.Close()
        '
    End Sub
    '------------------------------------------------------------------------------------------------------------
    Public Function LocalizaRegistro(ByRef Num As Short) As Boolean
        '
        Dim INDEXANT As String
        Dim CID As String
        Dim NOM As String
        '
        If tbm_Diagnosticos.RecordCount <> 0 Then
            ' The current index is remembered so navigation order survives a lookup by number.
            INDEXANT = tbm_Diagnosticos.Index
            tbm_Diagnosticos.Index = "NUMDIA"
            ' Finds the record by NUMDIA, then seeks it again under the former index with its own
            ' key, so the same record is current and navigation keeps the user's order.
            tbm_Diagnosticos.Seek("=", Num)
            If tbm_Diagnosticos.NoMatch = False Then
                ' Under the CID index the record's full CIDDIA key, complement character included,
                ' is sought; under the name index, its NOMDIA.
                Select Case INDEXANT
                    Case "CIDDIA"
                        CID = tbm_Diagnosticos.Fields("CIDDIA").Value
                        tbm_Diagnosticos.Index = "CIDDIA"
                        tbm_Diagnosticos.Seek("=", CID)
                        If tbm_Diagnosticos.NoMatch = False Then
                            LocalizaRegistro = True
                            VariaveisRecupera()
                        Else
                            LocalizaRegistro = False
                            MsgBox("Diagnóstico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        End If
                    Case "NOMDIA"
                        NOM = tbm_Diagnosticos.Fields("NOMDIA").Value
                        tbm_Diagnosticos.Index = "NOMDIA"
                        tbm_Diagnosticos.Seek("=", NOM)
                        If tbm_Diagnosticos.NoMatch = False Then
                            LocalizaRegistro = True
                            VariaveisRecupera()
                        Else
                            LocalizaRegistro = False
                            MsgBox("Diagnóstico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        End If
                End Select
            Else
                ' A number not found restores the index, warns, and shows the last record in that
                ' order.
                tbm_Diagnosticos.Index = INDEXANT
                LocalizaRegistro = False
                MsgBox("Diagnóstico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                EditarUltimoCadastro()
            End If
        Else
            ' Empty table: fields are cleared and the result is left False.
            VariaveisLimpa()
            MsgBox("Não há nenhum Diagnóstico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        '
    End Function
    '------------------------------------------------------------------------------------------------------------
    Public Sub ConfiguraToolTipText()
        ' Fixed tips for all buttons and fields; the tip of cmd_Cancelar is replaced on each mouse
        ' move with the pending operation.
        ToolTip1.SetToolTip(cmd_Anterior, "Move para o cadastro anterior")
        ToolTip1.SetToolTip(cmd_Proximo, "Move para o próximo cadastro")
        ToolTip1.SetToolTip(cmd_Primeiro, "Move para o primeiro cadastro")
        ToolTip1.SetToolTip(cmd_Ultimo, "Move para o último cadastro")
        ToolTip1.SetToolTip(cmd_OrdNome, "Ordena cadastro por nome")
        ToolTip1.SetToolTip(cmd_OrdCodigo, "Ordena cadastro por código")
        ToolTip1.SetToolTip(cmd_Incluir, "Inclui novo cadastro")
        ToolTip1.SetToolTip(cmd_Modificar, "Modifica cadastro atual")
        ToolTip1.SetToolTip(cmd_Excluir, "Exclui cadastro atual")
        ToolTip1.SetToolTip(cmd_Localizar, "Localiza cadastro")
        ToolTip1.SetToolTip(cmd_Salvar, "Salva cadastro atual")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        ToolTip1.SetToolTip(cmd_Importar, "Importar da tabela C.I.D")
        ToolTip1.SetToolTip(cmd_Fechar, "Fecha cadastro")
        ToolTip1.SetToolTip(txt_CIDDIA, "Digite o CID do Diagnostico (formato 9.999.9), não digite o digito verificador")
        ToolTip1.SetToolTip(txt_CODDIA, "Digite o complemento do CID do Diagnostico (letra de A à Z)")
        ToolTip1.SetToolTip(cbo_ESPECI, "Escolha a especialidade a qual o Diagnostico pertence")
        ToolTip1.SetToolTip(txt_NOMDIA, "Digite o nome do Diagnostico")
    End Sub
    '------------------------------------------------------------------------------------------------------------
End Class
