' Maintains the clinical treatment table through a one-record-at-a-time Windows form backed by DAO
' recordsets. One editable recordset drives navigation and saving. A second, read-only recordset
' on the same table is used for duplicate checks without moving the main cursor, and a third fills
' the speciality list. The string field operacao holds the editing state: empty while browsing,
' "inclusão" after AddNew and "alteração" after Edit; the button, field and ordering enablers all
' read it. After an add or a modify, either EditarSalvarCadastro (validate, write, reposition) or
' EditarCancelarCadastro (discard, return by bookmark) must follow, and closing with a pending
' operation asks which. Each stored code is the typed code plus one trailing character, the
' complement letter or an asterisk, which is split apart for display and joined again on save.
Option Strict Off
Option Explicit On
Partial Friend Class frm_TratClinicos
    Inherits System.Windows.Forms.Form
    '===> Definição de Variáveis <===

    Dim tbm_TratClinicos As DAO.Recordset
    ''' <summary>
    ''' Read-only second cursor on the same table, used only for Seek in the duplicate checks, so
    ''' the record being edited in tbm_TratClinicos keeps its position and pending AddNew or Edit.
    ''' </summary>
    Dim tbc_TratClinicos As DAO.Recordset
    Dim tbc_Especialidades As DAO.Recordset

    ''' <summary>
    ''' Number of the record on screen, read by VariaveisRecupera; delete and modify use it to find
    ''' that record again before acting.
    ''' </summary>
    Dim NUMCLI As Integer
    ''' <summary>
    ''' AMBANT, CODANT and NOMANT hold the code, complement and name as they were when editing
    ''' began, so an alteration that leaves them unchanged skips the duplicate search that would
    ''' find the record itself.
    ''' </summary>
    Dim AMBANT As String
    Dim CODANT As String
    Dim NOMANT As String
    ''' <summary>
    ''' Bookmark of the record shown before AddNew or Edit, kept as text so that cancelling can
    ''' return to it.
    ''' </summary>
    Dim BOOKMA As String
    ''' <summary>
    ''' "" while browsing, "inclusão" or "alteração" while a record is pending; it also appears in
    ''' the prompts and tooltip shown to the user.
    ''' </summary>
    Public operacao As String

    ''' <summary>
    ''' Name passed to the shared error handler and to the edit-toolbar helpers.
    ''' </summary>
    Const Tabela As String = "TratClínicos"

    ''' <summary>
    ''' Startup order matters: the tables must open before the combos are filled, and the AMBCLI
    ''' index must be set before MoveLast so the form opens on the record with the highest code.
    ''' </summary>
    Private Sub frm_TratClinicos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mdg_CentralizaFormulario(Me, 0)
        If AbrirTabelas() Then
            TabelaEspecialidades()
            TabelaProcedimentos()
            ConfiguraToolTipText()
            tbm_TratClinicos.Index = "AMBCLI"
            If tbm_TratClinicos.RecordCount > 0 Then
                tbm_TratClinicos.MoveLast()
                VariaveisRecupera()
            Else
                VariaveisLimpa()
            End If
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(True)
            operacao = ""
            ' vag_SITFRM reports whether the form could open its tables; on failure it is False
            ' and no controls are set up.
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the speciality list on every activation, because it can change while this form is
    ''' in the background.
    ''' </summary>
    Private Sub frm_TratClinicos_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Tratamentos Clínicos")
        ' The current selection is kept by its item data, not its position, so it still points to
        ' the same speciality after the reload. For example, data 7 at index 2 is found again even
        ' if a new name now sorts before it.
        Dim CON As Short = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
        TabelaEspecialidades()
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(CON)
        ' The edit toolbar is rebuilt from the table name, access level and current operation, and
        ' is taken down again on Deactivate.
        mdg_ObjetosEdicaoHabilita(Tabela, vag_ACECLI, operacao)
    End Sub

    Private Sub frm_TratClinicos_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        mdg_ObjetosEdicaoDesabilita()
    End Sub

    Private Sub frm_TratClinicos_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' With a pending add or modify, the user picks Cancel (form stays open), Yes (save,
        ' staying open if validation fails) or No (close and drop the changes).
        If operacao <> "" Then
            Select Case MsgBox("Salva " & operacao & " do cadastro do Tratamento Clínico ?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "ATENÇÃO")
                Case MsgBoxResult.Cancel
                    ' vag_JanelasFechadas is cleared whenever closing is refused, so a caller
                    ' closing several windows can tell this one stayed open.
                    vag_JanelasFechadas = False
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    If EditarSalvarCadastro() Then
                        mdg_ObjetosEdicaoDesabilita()
                    Else
                        vag_JanelasFechadas = False
                        e.Cancel = True
                    End If
                Case MsgBoxResult.No
                    mdg_ObjetosEdicaoDesabilita()
            End Select
        Else
            mdg_ObjetosEdicaoDesabilita()
        End If
    End Sub
    Private Sub frm_TratClinicos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Each recordset is closed only if it was opened, since AbrirTabelas may have failed part
        ' way.
        If Not tbm_TratClinicos Is Nothing Then tbm_TratClinicos.Close()
        If Not tbc_TratClinicos Is Nothing Then tbc_TratClinicos.Close()
        If Not tbc_Especialidades Is Nothing Then tbc_Especialidades.Close()
    End Sub

    Private Sub cmd_Anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Anterior.Click
        EditarAnteriorCadastro()
    End Sub

    Private Sub cmd_Primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Primeiro.Click
        EditarPrimeiroCadastro()
    End Sub

    Private Sub cmd_Proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Proximo.Click
        EditarProximoCadastro()
    End Sub

    Private Sub cmd_Ultimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Ultimo.Click
        EditarUltimoCadastro()
    End Sub

    Private Sub cmd_OrdNome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdNome.Click
        ' Switching the index changes the order of First/Previous/Next/Last. The button for the
        ' active order is disabled, and HabilitaObjetosOrdem keeps the same rule.
        tbm_TratClinicos.Index = "NOMCLI"
        cmd_OrdCodigo.Enabled = True
        cmd_OrdNome.Enabled = False
    End Sub

    Private Sub cmd_OrdCodigo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdCodigo.Click
        tbm_TratClinicos.Index = "AMBCLI"
        cmd_OrdCodigo.Enabled = False
        cmd_OrdNome.Enabled = True
    End Sub

    Private Sub cmd_Incluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Incluir.Click
        EditarIncluirCadastro()
    End Sub

    Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
        EditarExcluirCadastro()
    End Sub

    Private Sub cmd_Modificar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Modificar.Click
        EditarModificarCadastro()
    End Sub

    Private Sub cmd_Localizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Localizar.Click
        EditarLocalizarCadastro()
    End Sub

    Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
        EditarSalvarCadastro()
    End Sub

    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        EditarCancelarCadastro()
    End Sub

    Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = mdg_PixelsToTwips(eventArgs.X)
        Dim Y As Single = mdg_PixelsToTwips(eventArgs.Y)
        ' The tooltip is rebuilt on each mouse move because its text includes operacao, which
        ' changes between add and modify.
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
    End Sub

    Private Sub cmd_Importar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Importar.Click
        ' vag_TABELA tells the import form which table to fill.
        vag_TABELA = "TratClinicos"
        Call mdg_LerFormulario(frm_ImportaTabelas, 1, 9)
        ' After the import, the form shows the last record in the current order, because the
        ' imported rows may have changed the table.
        If tbm_TratClinicos.RecordCount > 0 Then
            tbm_TratClinicos.MoveLast()
            VariaveisRecupera()
        End If
    End Sub

    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        EditarFecharCadastro()
    End Sub

    Private Sub txt_CODCLI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CODCLI.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Upper-cases every key, so complements are entered as capitals, which matches the A–Z
        ' check in VerificaCod.
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_NOMCLI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMCLI.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' An apostrophe is refused with a message, because a key of 0 marks the event handled and
        ' the character is dropped.
        If KeyAscii = 39 Then '   39 = Apóstrofo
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

    Private Sub txt_QCHCLI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_QCHCLI.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' The shared integer filter returns the key to keep; a result of 0 drops the key. The
        ' other two quantity boxes use the same filter.
        KeyAscii = mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_QCHCLI_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_QCHCLI.Leave
        ' Text that is not a number, such as an empty box, gives 0; the group separator is read back. The
        ' result is shown with group separators, so 1234567 is displayed as "1,234,567" under the
        ' current culture.
        txt_QCHCLI.Text = Format(If(IsNumeric(txt_QCHCLI.Text), CDbl(txt_QCHCLI.Text), 0), "###,###,##0")
    End Sub

    Private Sub txt_AUXCLI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_AUXCLI.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_PORCLI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_PORCLI.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Index 0 is selected in both combos, so a new record defaults to the first speciality by name
    ''' and the first procedure table.
    ''' </summary>
    Public Sub VariaveisLimpa()
        NUMCLI = 0
        txt_AMBCLI.Text = ""
        txt_CODCLI.Text = ""
        cbo_ESPECI.SelectedIndex = 0
        txt_NOMCLI.Text = ""
        txt_QCHCLI.Text = ""
        txt_AUXCLI.Text = ""
        txt_PORCLI.Text = ""
        cbo_TABCLI.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Splits the stored code into code and complement. For example, "12345A" shows "12345" and
    ''' "A", and "12345*" shows "12345" with an empty complement.
    ''' </summary>
    Public Function VariaveisRecupera() As Boolean
        ' Every field read goes through the shared handler. A True answer resumes at the failing
        ' line to retry; otherwise the function returns False and warns the user.
        On Error GoTo TrataErro
        NUMCLI = tbm_TratClinicos.Fields("NUMCLI").Value
        Dim AMB As String = Trim(tbm_TratClinicos.Fields("AMBCLI").Value)
        txt_AMBCLI.Text = Mid(AMB, 1, Len(AMB) - 1)
        txt_CODCLI.Text = IIf(Mid(AMB, Len(AMB), 1) <> "*", Mid(AMB, Len(AMB), 1), "")
        ' The speciality is stored as its item data and turned back into a combo position. An
        ' unknown value falls back to index 0.
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(tbm_TratClinicos.Fields("ESPECI").Value)
        txt_NOMCLI.Text = Trim(tbm_TratClinicos.Fields("NOMCLI").Value)
        txt_QCHCLI.Text = Trim(tbm_TratClinicos.Fields("QCHCLI").Value)
        txt_AUXCLI.Text = Trim(tbm_TratClinicos.Fields("AUXCLI").Value)
        txt_PORCLI.Text = Trim(tbm_TratClinicos.Fields("PORCLI").Value)
        ' TABCLI may be null in the table; the combo then shows its first entry. A stored value is
        ' used directly as the combo position.
        If IsDBNull(tbm_TratClinicos.Fields("TABCLI").Value) Then
            cbo_TABCLI.SelectedIndex = 0
        Else
            cbo_TABCLI.SelectedIndex = tbm_TratClinicos.Fields("TABCLI").Value
        End If
        VariaveisRecupera = True
        Exit Function
TrataErro:
        Dim Resposta As Short = mdg_TrataErro(Err.Number, Err.Description, Tabela)
        If Resposta Then
            Resume
        End If
        VariaveisRecupera = False
        MsgBox("Tratamento Clínico não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function

    ''' <summary>
    ''' Writes the controls into the pending AddNew or Edit buffer. The caller must call Update
    ''' afterwards.
    ''' </summary>
    Public Function VariaveisSalva() As Boolean
        On Error GoTo TrataErro
        ' Joins code and complement the same way the duplicate check and the post-save Seek do:
        ' "12345" with "A" becomes "12345A", and with an empty complement it becomes "12345*".
        Dim stringconcatena As String = IIf(Trim(txt_CODCLI.Text) <> "", txt_CODCLI.Text, "*")
        tbm_TratClinicos.Fields("AMBCLI").Value = txt_AMBCLI.Text & stringconcatena
        tbm_TratClinicos.Fields("ESPECI").Value = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
        tbm_TratClinicos.Fields("NOMCLI").Value = Trim(txt_NOMCLI.Text)
        ' Blank or non-numeric quantities are stored as 0, so VerificaQuantidade can accept an
        ' empty box.
        tbm_TratClinicos.Fields("QCHCLI").Value = IIf(IsNumeric(txt_QCHCLI.Text), txt_QCHCLI.Text, 0)
        tbm_TratClinicos.Fields("AUXCLI").Value = IIf(IsNumeric(txt_AUXCLI.Text), txt_AUXCLI.Text, 0)
        tbm_TratClinicos.Fields("PORCLI").Value = IIf(IsNumeric(txt_PORCLI.Text), txt_PORCLI.Text, 0)
        ' The procedure table is stored as the combo position, which equals the vag_TABPRO index
        ' because TabelaProcedimentos inserts each entry at its own index.
        tbm_TratClinicos.Fields("TABCLI").Value = cbo_TABCLI.SelectedIndex
        VariaveisSalva = True
        Exit Function
TrataErro:
        Dim Resposta As Short = mdg_TrataErro(Err.Number, Err.Description, Tabela)
        If Resposta Then
            Resume
        End If
        VariaveisSalva = False
        MsgBox("Tratamento Clínico não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function

    ''' <summary>
    ''' Rejects an empty code. On an add it always searches; on a modify it searches only if the
    ''' code or complement differs from the values kept when editing began. It returns False if
    ''' another record already has the joined key.
    ''' </summary>
    Public Function VerificaAMB(ByRef AMB As Object, ByRef COD As String) As Boolean
        If Trim(AMB) <> "" Then
            If operacao = "inclusão" Or AMB <> AMBANT Or COD <> CODANT Then
                tbc_TratClinicos.Index = "AMBCLI"
                ' The key is built like VariaveisSalva builds it, so a code without a complement
                ' is compared as code plus "*".
                tbc_TratClinicos.Seek("=", AMB & IIf(Trim(COD) <> "", COD, "*"))
                If tbc_TratClinicos.NoMatch Then
                    VerificaAMB = True
                Else
                    Dim NOM As String = RTrim(tbc_TratClinicos.Fields("NOMCLI").Value)
                    MsgBox("Tratamento Clínico (" & NOM & ") já cadastrada com este código !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    VerificaAMB = False
                End If
            Else
                VerificaAMB = True
            End If
        Else
            MsgBox("AMB inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaAMB = False
        End If
    End Function

    ''' <summary>
    ''' An empty complement is accepted and later saved as "*". Otherwise the value must fall
    ''' between "A" and "Z" in string comparison.
    ''' </summary>
    Public Function VerificaCod(ByRef COD As String) As Boolean
        If Trim(COD) <> "" Then
            If COD < "A" Or COD > "Z" Then
                MsgBox("Complemento inválido, digite somente letra de A à Z !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                VerificaCod = False
            Else
                VerificaCod = True
            End If
        Else
            VerificaCod = True
        End If
    End Function

    Public Function VerificaNome(ByRef NOM As String) As Boolean
        ' The trimmed name must have at least three characters. For example, "AB" is rejected and
        ' "ABC" goes on to the duplicate search.
        If Trim(NOM) <> "" And Len(Trim(NOM)) > 2 Then
            ' As in VerificaAMB, an unchanged name during a modify skips the search that would
            ' otherwise match the record itself.
            If operacao = "inclusão" Or NOM <> NOMANT Then
                tbc_TratClinicos.Index = "NOMCLI"
                tbc_TratClinicos.Seek("=", NOM)
                If tbc_TratClinicos.NoMatch Then
                    VerificaNome = True
                Else
                    Dim AMB As String = tbc_TratClinicos.Fields("AMBCLI").Value
                    MsgBox("Tratamento Clínico (Código " & AMB & ") já cadastrada com este nome !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    VerificaNome = False
                End If
            Else
                VerificaNome = True
            End If
        Else
            MsgBox("Nome inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaNome = False
        End If
    End Function

    ''' <summary>
    ''' Empty text passes (it is saved as 0), text that is not numeric fails, and negative numbers
    ''' fail. For example, "" passes, "x" fails, "-3" fails and "1,234" passes.
    ''' </summary>
    Public Function VerificaQuantidade(ByRef Num As Object) As Boolean
        If Len(Trim(Num)) > 0 Then
            If IsNumeric(Num) Then
                If Num < 0 Then
                    MsgBox("Quantidade inválido, digite apenas número positivo !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    VerificaQuantidade = False
                Else
                    VerificaQuantidade = True
                End If
            Else
                MsgBox("Quantidade inválido, digite apenas números !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                VerificaQuantidade = False
            End If
        Else
            VerificaQuantidade = True
        End If
    End Function

    ''' <summary>
    ''' Searches the combo items in order for the given item data and returns the first matching
    ''' position, or 0 if none matches. With item data 7, 3, 9, a search for 9 returns 2 and a
    ''' search for 5 returns 0.
    ''' </summary>
    Public Function ProcuraEspecialidade(ByVal CON As Short) As Short
        Dim Achou As Boolean = False
        Dim Ind As Short
        For Ind = 0 To cbo_ESPECI.Items.Count - 1
            If GetItemDataCbox(cbo_ESPECI, Ind) = CON Then
                Achou = True
                Exit For
            End If
        Next
        ProcuraEspecialidade = IIf(Achou, Ind, 0)
    End Function

    ''' <summary>
    ''' Opens the editable table, a read-only second cursor on the same table, and the read-only
    ''' specialities. After a failure that the handler does not retry, the form reports that it
    ''' could not open.
    ''' </summary>
    Public Function AbrirTabelas() As Boolean
        On Error GoTo TrataErro
        tbm_TratClinicos = dbg_Sistema.OpenRecordset("TratClinicos")
        tbc_TratClinicos = dbg_Sistema.OpenRecordset("TratClinicos", , DAO.RecordsetOptionEnum.dbReadOnly)
        tbc_Especialidades = dbg_Sistema.OpenRecordset("Especialidades", , DAO.RecordsetOptionEnum.dbReadOnly)
        AbrirTabelas = True
        Exit Function
TrataErro:
        Dim Resposta As Short = mdg_TrataErro(Err.Number, Err.Description, Tabela)
        If Resposta Then
            Resume
        End If
        AbrirTabelas = False
    End Function

    Public Sub TabelaEspecialidades()
        On Error GoTo TrataErro
        ' The count is taken before the loop, which then runs exactly that many MoveNext steps
        ' from the first record in name order.
        Dim NUMREG As Short = tbc_Especialidades.RecordCount
        tbc_Especialidades.Index = "NOMESP"
        cbo_ESPECI.Items.Clear()
        Dim Ind As Short
        If NUMREG > 0 Then
            tbc_Especialidades.MoveFirst()
            For Ind = 0 To NUMREG - 1
                ' Each item pairs the speciality number (read back by GetItemDataCbox) with its
                ' displayed name.
                cbo_ESPECI.Items.Add(New MeuItemData(tbc_Especialidades.Fields("NUMESP").Value, tbc_Especialidades.Fields("NOMESP").Value))
                tbc_Especialidades.MoveNext()
            Next
        End If
        Exit Sub
TrataErro:
        Dim Resposta As Short = mdg_TrataErro(Err.Number, Err.Description, "Especialidades")
        If Resposta Then
            Resume
        End If
    End Sub

    ''' <summary>
    ''' Inserting at each array index keeps every combo position equal to its vag_TABPRO index,
    ''' which is what TABCLI stores.
    ''' </summary>
    Public Sub TabelaProcedimentos()
        Dim ind As Short
        For ind = 0 To UBound(vag_TABPRO)
            cbo_TABCLI.Items.Insert(ind, vag_TABPRO(ind))
        Next
    End Sub

    ''' <summary>
    ''' While a record is pending, only Salvar and Cancelar are enabled, so the cursor cannot move
    ''' away from the open AddNew or Edit buffer. Any other value of operacao restores browsing.
    ''' </summary>
    Public Sub HabilitaObjetosComandos()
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
    ''' Callers pass a Boolean; with Option Strict Off it arrives as the text "True" or "False" and
    ''' is converted back when assigned to Enabled.
    ''' </summary>
    Public Sub HabilitaObjetosdeDados(ByRef CON As String)
        txt_AMBCLI.Enabled = CON
        txt_CODCLI.Enabled = CON
        cbo_ESPECI.Enabled = CON
        txt_NOMCLI.Enabled = CON
        txt_QCHCLI.Enabled = CON
        txt_AUXCLI.Enabled = CON
        txt_PORCLI.Enabled = CON
        cbo_TABCLI.Enabled = CON
    End Sub

    ''' <summary>
    ''' When enabled, the button for the current order is disabled. An index other than code or name
    ''' is reset to AMBCLI. When disabled, both buttons go off during editing.
    ''' </summary>
    Public Sub HabilitaObjetosOrdem(ByRef CON As String)
        If CON Then
            Select Case tbm_TratClinicos.Index
                Case "AMBCLI"
                    cmd_OrdCodigo.Enabled = False
                    cmd_OrdNome.Enabled = True
                Case "NOMCLI" ' Nome
                    cmd_OrdCodigo.Enabled = True
                    cmd_OrdNome.Enabled = False
                Case Else
                    cmd_OrdCodigo.Enabled = False
                    cmd_OrdNome.Enabled = True
                    tbm_TratClinicos.Index = "AMBCLI"
            End Select
        Else
            cmd_OrdCodigo.Enabled = CON
            cmd_OrdNome.Enabled = CON
        End If
    End Sub

    ''' <summary>
    ''' Navigation wraps around: stepping before the first record goes to the last, and Next past
    ''' the last goes to the first.
    ''' </summary>
    Public Sub EditarAnteriorCadastro()
        If tbm_TratClinicos.RecordCount > 0 Then
            tbm_TratClinicos.MovePrevious()
            If tbm_TratClinicos.BOF Then tbm_TratClinicos.MoveLast()
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Tratamento Clínico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    Public Sub EditarPrimeiroCadastro()
        If tbm_TratClinicos.RecordCount > 0 Then
            tbm_TratClinicos.MoveFirst()
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Tratamento Clínico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    Public Sub EditarProximoCadastro()
        If tbm_TratClinicos.RecordCount > 0 Then
            tbm_TratClinicos.MoveNext()
            If tbm_TratClinicos.EOF Then tbm_TratClinicos.MoveFirst()
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Tratamento Clínico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    Public Sub EditarUltimoCadastro()
        If tbm_TratClinicos.RecordCount > 0 Then
            tbm_TratClinicos.MoveLast()
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Tratamento Clínico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    Public Sub EditarIncluirCadastro()
        On Error GoTo TrataErro
        ' An access level below 2 blocks adding, modifying and deleting.
        If vag_ACECLI < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        ' Values from the record on screen are kept, but during an add VerificaAMB and
        ' VerificaNome always search, whatever these values are.
        AMBANT = txt_AMBCLI.Text
        CODANT = txt_CODCLI.Text
        NOMANT = txt_NOMCLI.Text
        ' A bookmark exists only when the table has records. EditarCancelarCadastro checks the
        ' same count before using it.
        If tbm_TratClinicos.RecordCount <> 0 Then
            BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_TratClinicos.Bookmark)
        End If
        tbm_TratClinicos.AddNew()
        operacao = "inclusão"
        ' Clearing must follow AddNew, because the cleared controls are what VariaveisSalva later
        ' writes into the new record.
        VariaveisLimpa()
        HabilitaObjetosdeDados(True)
        HabilitaObjetosComandos()
        HabilitaObjetosOrdem(False)
        mdg_ObjetosEdicaoHabilita(Tabela, vag_ACECLI, operacao)
        txt_AMBCLI.Focus()
        Exit Sub
TrataErro:
        Dim Resposta As Short = mdg_TrataErro(Err.Number, Err.Description, Tabela)
        If Resposta Then
            Resume
        End If
    End Sub

    Public Sub EditarExcluirCadastro()
        On Error GoTo TrataErro
        If vag_ACECLI < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        If tbm_TratClinicos.RecordCount > 0 Then
            ' Finds the shown record again by number before deleting, so a record already removed
            ' by another station gives a warning instead of a delete.
            If LocalizaRegistro(NUMCLI) Then
                If MsgBox("A exclusão do Tratamento Clínico afetará todas os cadastros de Históricos dos Pacientes e Recibos relacionados ao mesmo." & vbCr & vbCr & _
                        "Confirma exclusão do cadastro do Tratamento Clínico ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                    tbm_TratClinicos.Delete()
                    ' After the delete, the cursor moves to the previous record, wrapping to the
                    ' last; if the table is now empty, the fields are cleared.
                    If tbm_TratClinicos.RecordCount > 0 Then
                        tbm_TratClinicos.MovePrevious()
                        If tbm_TratClinicos.BOF Then
                            tbm_TratClinicos.MoveLast()
                        End If
                        VariaveisRecupera()
                    Else
                        VariaveisLimpa()
                    End If
                End If
            End If
        Else
            MsgBox("Não há nenhum Tratamento Clínico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        Exit Sub
TrataErro:
        Dim Resposta As Short = mdg_TrataErro(Err.Number, Err.Description, Tabela)
        If Resposta Then
            Resume
        End If
    End Sub

    Public Sub EditarModificarCadastro()
        On Error GoTo TrataErro
        If vag_ACECLI < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        If tbm_TratClinicos.RecordCount > 0 Then
            If MsgBox("As alterações realizadas no Tratamento Clínico afetaram todas os cadastros de Históricos dos Pacientes e Recibos relacionados ao mesmo." & vbCr & vbCr & _
                "Confirma alteração do cadastro do Tratamento Clínico ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                ' The record is found again and reloaded only after the user confirms, so the old
                ' values and the bookmark come from what is currently stored.
                If LocalizaRegistro(NUMCLI) Then
                    AMBANT = txt_AMBCLI.Text
                    CODANT = txt_CODCLI.Text
                    NOMANT = txt_NOMCLI.Text
                    BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_TratClinicos.Bookmark)
                    tbm_TratClinicos.Edit()
                    operacao = "alteração"
                    HabilitaObjetosdeDados(True)
                    HabilitaObjetosComandos()
                    HabilitaObjetosOrdem(False)
                    mdg_ObjetosEdicaoHabilita(Tabela, vag_ACECLI, operacao)
                    txt_AMBCLI.Focus()
                End If
            End If
        Else
            MsgBox("Não há nenhum Tratamento Clínico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        Exit Sub
TrataErro:
        Dim Resposta As Short = mdg_TrataErro(Err.Number, Err.Description, Tabela)
        If Resposta Then
            Resume
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the record was validated, written and the form went back to browsing.
    ''' FormClosing relies on this to decide whether it may close.
    ''' </summary>
    Public Function EditarSalvarCadastro() As Boolean
        On Error GoTo TrataErro
        EditarSalvarCadastro = False
        ' Code, complement, name and quantities are checked first. A failure keeps the AddNew or
        ' Edit pending, so the entry can be corrected.
        If Not VerificaAMB(txt_AMBCLI.Text, txt_CODCLI.Text) Then
            txt_AMBCLI.Focus()
            Exit Function
        End If
        If Not VerificaCod(txt_CODCLI.Text) Then
            txt_CODCLI.Focus()
            Exit Function
        End If
        If Not VerificaNome(Trim(txt_NOMCLI.Text)) Then
            txt_NOMCLI.Focus()
            Exit Function
        End If
        If Not VerificaQuantidade(txt_QCHCLI.Text) Then
            txt_QCHCLI.Focus()
            Exit Function
        End If
        If Not VerificaQuantidade(txt_AUXCLI.Text) Then
            txt_AUXCLI.Focus()
            Exit Function
        End If
        If Not VerificaQuantidade(txt_PORCLI.Text) Then
            txt_PORCLI.Focus()
            Exit Function
        End If
        ' If copying into the buffer fails, Update is not called and operacao stays set, so the
        ' user can correct the entry and save again.
        If VariaveisSalva() Then
            tbm_TratClinicos.Update()
            ' operacao is cleared before the enablers run, so they switch the form back to
            ' browsing.
            operacao = ""
            ' The saved record is sought in the index being browsed, as LocalizaRegistro does.
            If tbm_TratClinicos.Index = "NOMCLI" Then
                ' The name is saved trimmed, so searching with the trimmed text finds the record
                ' just written.
                tbm_TratClinicos.Seek("=", Trim(txt_NOMCLI.Text))
            Else
                ' The key is joined exactly as VariaveisSalva joined it. For example, "12345" with
                ' no complement is searched as "12345*".
                tbm_TratClinicos.Seek("=", txt_AMBCLI.Text & IIf(Trim(txt_CODCLI.Text) <> "", txt_CODCLI.Text, "*"))
            End If
            If Not tbm_TratClinicos.NoMatch Then VariaveisRecupera()
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(True)
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACECLI, operacao)
            EditarSalvarCadastro = True
        End If
        Exit Function
TrataErro:
        Dim Resposta As Short = mdg_TrataErro(Err.Number, Err.Description, Tabela)
        If Resposta Then
            Resume
        End If
    End Function
    Public Sub EditarCancelarCadastro()
        On Error GoTo TrataErro
        If operacao <> "" Then
            If MsgBox("Abandona " & operacao & " do cadastro do Tratamento Clínico ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                ' CancelUpdate drops the AddNew or Edit buffer, so none of the typed values reach
                ' the table.
                tbm_TratClinicos.CancelUpdate()
                operacao = ""
                ' The record shown when the edit began is found again by the bookmark kept then.
                If tbm_TratClinicos.RecordCount > 0 Then
                    ' The bookmark text is turned back into bytes with the same Unicode encoding
                    ' used when it was stored.
                    tbm_TratClinicos.Bookmark = System.Text.Encoding.Unicode.GetBytes(BOOKMA)
                    VariaveisRecupera()
                Else
                    VariaveisLimpa()
                End If
                HabilitaObjetosdeDados(False)
                HabilitaObjetosComandos()
                HabilitaObjetosOrdem(True)
                mdg_ObjetosEdicaoHabilita(Tabela, vag_ACECLI, operacao)
            Else
                txt_AMBCLI.Focus()
            End If
        End If
        Exit Sub
TrataErro:
        Dim Resposta As Short = mdg_TrataErro(Err.Number, Err.Description, Tabela)
        If Resposta Then
            Resume
        End If
    End Sub

    Public Sub EditarLocalizarCadastro()
        Dim Retorno As Boolean
        ' The search form receives its whole setup through these shared arrays and globals, which
        ' are filled before it opens.
        ReDim vag_CAMPES(2)         'Alocar espaço das chaves da tabela, sendo alocado um espaço a mais que o número de chaves
        ReDim vag_ORDPES(2, 3)      ' Linha : 0 = Número do Tratamento
        'Coluna 1 - Rótulo da Ordem     ' Linha : 1 = Nome do Tratamento
        'Coluna 2 - NOME do Campo da Tabela     ' Linha : 2 = Código do Tratamento
        'Coluna 3 - Letra do Campo para classificação atual da Tabela
        Retorno = (tbm_TratClinicos.RecordCount > 0)
        If Retorno Then
            vag_TABPES = "TratClinicos"                               ' Variavel Global que Armazena o NOME da Tabela a ser executada a pesquisa
            vag_FILPES = ""                                         ' Variavel Global que Armazena o filtro provisório a ser executado a pesquisa
            vag_ORDPES(0, 1) = "Número do Tratamento Clínico"          '   Titulo da ordem
            vag_ORDPES(0, 2) = "NUMCLI"                               'Nome do campo no banco de dados correspondente ao Titulo da ordem
            vag_ORDPES(0, 3) = "CN"                                 ' Letra correspondente ao nome do campo em forma de flag (para utilizar na inversão da ordenação)
            vag_ORDPES(1, 1) = "Nome do Tratamento Clínico"      '   Titulo da ordem
            vag_ORDPES(1, 2) = "NOMCLI"                          'Nome do campo no banco de dados correspondente ao Titulo da ordem
            vag_ORDPES(1, 3) = "A"                                 ' Letra correspondente ao nome do campo em forma de flag (para utilizar na inversão da ordenação)
            vag_ORDPES(2, 1) = "Código do Tratamento Clínico"       '   Titulo da ordem
            vag_ORDPES(2, 2) = "AMBCLI"                         'Nome do campo no banco de dados correspondente ao Titulo da ordem
            vag_ORDPES(2, 3) = "CA"                                 ' Letra correspondente ao nome do campo em forma de flag (para utilizar na inversão da ordenação)
            vag_CAMPES(0) = "NUMCLI"                              'Define as tabelas e seus campos que serão exibidos no resultado
            vag_CAMPES(1) = "NOMCLI"
            vag_CAMPES(2) = "AMBCLI"
            vag_MULPES = False                                      ' Variavel Global que indica se terá ou não mais de uma tabela na pesquisa
            ' -1 means nothing was chosen. After the modal search form closes, a value of 0 or
            ' more is the chosen record number.
            vag_RETPES(0) = -1                           '  Codigo que será retornado pelo Form de Pesquisa e que será utilizado no botão de visualizar
            Call mdg_LerFormulario(frm_Localizar, 1, 9)
            Retorno = (vag_RETPES(0) >= 0)
            If Retorno Then
                ' The chosen number is located the same way delete and modify locate a record,
                ' keeping the current browsing order.
                LocalizaRegistro(vag_RETPES(0))
            End If
        Else
            MsgBox("Não há nenhum Tratamento Clínico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    Public Sub EditarFecharCadastro()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Finds the record by number, then finds it again by its code or name in the index that was
    ''' active before, so the cursor sits in the browsing order and the screen is refreshed. It
    ''' returns False when the number is gone, when the second search fails, or when the previous
    ''' index was neither code nor name; in that last case the cursor stays on the NUMCLI index.
    ''' </summary>
    Public Function LocalizaRegistro(ByRef Num As Object) As Boolean
        Dim COD As String
        Dim AMB As String
        If tbm_TratClinicos.RecordCount <> 0 Then
            Dim INDEX As String = tbm_TratClinicos.Index
            tbm_TratClinicos.Index = "NUMCLI"
            tbm_TratClinicos.Seek("=", Num)
            If Not tbm_TratClinicos.NoMatch Then
                Select Case INDEX
                    Case "AMBCLI"
                        AMB = tbm_TratClinicos.Fields("AMBCLI").Value
                        tbm_TratClinicos.Index = "AMBCLI"
                        ' The code is searched as stored, complement character included, so it
                        ' matches the stored key exactly.
                        tbm_TratClinicos.Seek("=", AMB)
                        If Not tbm_TratClinicos.NoMatch Then
                            LocalizaRegistro = True
                            VariaveisRecupera()
                        Else ' Outra estação excluiu o registro
                            LocalizaRegistro = False
                            MsgBox("Tratamento Clínico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        End If
                    Case "NOMCLI" ' Nome
                        COD = tbm_TratClinicos.Fields("NOMCLI").Value
                        tbm_TratClinicos.Index = "NOMCLI"
                        tbm_TratClinicos.Seek("=", COD)
                        If Not tbm_TratClinicos.NoMatch Then
                            LocalizaRegistro = True
                            VariaveisRecupera()
                        Else ' Outra estação excluiu o registro
                            LocalizaRegistro = False
                            MsgBox("Tratamento Clínico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        End If
                End Select
            Else ' Outra estação excluiu registro
                ' The browsing index is restored before moving to the last record, so the fallback
                ' record follows the user's order.
                tbm_TratClinicos.Index = INDEX
                LocalizaRegistro = False
                MsgBox("Tratamento Clínico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                EditarUltimoCadastro()
            End If
        Else ' Nenhum registro cadastrado
            VariaveisLimpa()
            MsgBox("Não há nenhum Tratamento Clínico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function

    ''' <summary>
    ''' Set once at load. The Cancelar tooltip set here is replaced by the MouseMove handler, which
    ''' adds the current operation name.
    ''' </summary>
    Public Sub ConfiguraToolTipText()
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
        ToolTip1.SetToolTip(cmd_Importar, "Importar da tabela A.M.B")
        ToolTip1.SetToolTip(cmd_Fechar, "Fecha cadastro")
        ToolTip1.SetToolTip(txt_AMBCLI, "Digite o código do Tratamento Clínico (AMB, TUSS, CBHPM, etc.)")
        ToolTip1.SetToolTip(txt_CODCLI, "Digite o complemento do código do Tratamento Clínico (letra de A à Z)")
        ToolTip1.SetToolTip(cbo_ESPECI, "Escolha a especialidade a qual o Tratamento Clínico pertence")
        ToolTip1.SetToolTip(txt_NOMCLI, "Digite o nome do Tratamento Clínico")
        ToolTip1.SetToolTip(txt_QCHCLI, "Digite a quantidade de CH's do Tratamento Clínico")
        ToolTip1.SetToolTip(txt_AUXCLI, "Digite o número de auxiliares do Tratamento Clínico")
        ToolTip1.SetToolTip(txt_PORCLI, "Digite o porte anestésico do Tratamento Clínico")
        ToolTip1.SetToolTip(cbo_TABCLI, "Escolha a tabela de procedimentos a qual o Tratamento Clínico pertence")
    End Sub
End Class
