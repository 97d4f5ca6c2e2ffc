' Runs a Windows Forms MDI child that browses and edits the rows of the TratCirurgicos table
' through DAO recordsets. The editable recordset tbm_TratCirurgicos drives navigation, AddNew,
' Edit, Update and Delete. A read-only second view of the same table is used for duplicate checks,
' and the Especialidades table fills a combo. The module-level string operacao is empty while
' browsing and holds "inclusão" or "alteração" while an AddNew or Edit is pending; button
' enabling, closing, cancelling and validation all branch on it. Include and Modify first record
' the shown code, name and bookmark. Save validates, writes the controls, updates and seeks back.
' Cancel discards the buffer and returns to that bookmark.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frm_TratCirurgicos
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Updatable recordset for the table; its Index ("AMBCIR" or "NOMCIR") sets the browse order,
    ''' and every write goes through it.
    ''' </summary>
    Dim tbm_TratCirurgicos As DAO.Recordset
    ''' <summary>
    ''' Read-only view of the same table; VerificaAMB and VerificaNome seek duplicates here so the
    ''' current record and pending buffer of tbm_TratCirurgicos are not moved.
    ''' </summary>
    Dim tbc_TratCirurgicos As DAO.Recordset
    ''' <summary>
    ''' Read-only Especialidades rows, read in NOMESP order to fill cbo_ESPECI.
    ''' </summary>
    Dim tbc_Especialidades As DAO.Recordset
    '=========================================================
    Dim NUMCIR As Integer
    ''' <summary>
    ''' AMBANT, CODANT and NOMANT hold the code, complement and name shown when an inclusion or
    ''' alteration began; during alteração the validators skip the duplicate seek while these are
    ''' unchanged.
    ''' </summary>
    Dim AMBANT As String
    Dim CODANT As String
    Dim NOMANT As String
    ''' <summary>
    ''' Bookmark of tbm_TratCirurgicos kept as a string by Unicode-decoding its bytes;
    ''' EditarCancelarCadastro encodes it back to bytes to return to that record.
    ''' </summary>
    Dim BOOKMA As String
    ''' <summary>
    ''' "" while browsing, "inclusão" after AddNew, "alteração" after Edit; also used inside the
    ''' confirmation and tooltip texts.
    ''' </summary>
    Public operacao As String
    ''' <summary>
    ''' Label passed to mdg_TrataErro and mdg_ObjetosEdicaoHabilita; the recordsets themselves are
    ''' opened with the name "TratCirurgicos".
    ''' </summary>
    Const Tabela As String = "TratCirúrgicos"
    '=========================================================
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Makes the form a child of the main MDI window and shows that window so the child has a
        ' visible parent.
        Me.MdiParent = My.Forms.frmMDI_Sistema
        My.Forms.frmMDI_Sistema.Show()
    End Sub
    Private Sub frm_TratCirurgicos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        FuncoesDiversas.mdg_CentralizaFormulario(Me, 0)
        ' When the tables cannot be opened, vag_SITFRM is set False and no control is filled.
        If AbrirTabelas() Then
            ' Both combos are filled before any record is loaded, because VariaveisRecupera and
            ' VariaveisLimpa set SelectedIndex on them.
            TabelaEspecialidades()
            TabelaProcedimentos()
            ConfiguraToolTipText()
            ' The code order is chosen before MoveLast, so the first record shown is the last one
            ' by code; HabilitaObjetosOrdem(True) below reads this index to disable the code-order
            ' button.
            tbm_TratCirurgicos.Index = "AMBCIR"
            If tbm_TratCirurgicos.RecordCount > 0 Then
                tbm_TratCirurgicos.MoveLast(0)
                VariaveisRecupera()
            Else
                VariaveisLimpa()
            End If
            ' Data controls stay locked while browsing; only Incluir and Modificar unlock them.
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(True)
            operacao = ""
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If
    End Sub
    ''' <summary>
    ''' Each activation rebuilds the specialty list from the table while keeping the chosen
    ''' specialty by its id rather than by its position.
    ''' </summary>
    Private Sub frm_TratCirurgicos_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Tratamentos Cirúrgicos")
        Dim X As Short
        ' Captures the NUMESP id of the current selection before TabelaEspecialidades clears the
        ' items; ProcuraEspecialidade then finds that id again, or falls back to index 0 when it
        ' is gone.
        X = FuncoesDiversas.GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
        TabelaEspecialidades()
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(X)
        ' Re-enables the shared edit objects for this table with the access level vag_ACECIR and
        ' the current operacao; Deactivate disables them again.
        FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACECIR, operacao)
    End Sub
    Private Sub frm_TratCirurgicos_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
    End Sub
    Private Sub frm_TratCirurgicos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If operacao <> "" Then
            ' A pending edit offers Yes/No/Cancel. Cancel keeps the form open. Yes saves and keeps
            ' the form open if validation or saving fails. No closes without calling Update.
            Select Case MsgBox("Salva " & operacao & " do cadastro do Tratamento Cirúrgico ?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "ATENÇÃO")
                Case MsgBoxResult.Cancel
                    vag_JanelasFechadas = False
                    ' Setting vag_JanelasFechadas False reports that this window refused to close.
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    If EditarSalvarCadastro() Then
                        FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
                    Else
                        vag_JanelasFechadas = False
                        e.Cancel = True
                    End If
                Case MsgBoxResult.No
                    FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
            End Select
        Else
            FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
        End If
    End Sub
    Private Sub frm_TratCirurgicos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Each recordset is closed only when it was assigned, which covers AbrirTabelas failing
        ' after opening only some of them.
        If Not tbm_TratCirurgicos Is Nothing Then tbm_TratCirurgicos.Close()
        If Not tbc_TratCirurgicos Is Nothing Then tbc_TratCirurgicos.Close()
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
        ' The two order buttons toggle so that the one for the active index is disabled, the same
        ' state HabilitaObjetosOrdem(True) derives.
        tbm_TratCirurgicos.Index = "NOMCIR"
        cmd_OrdCodigo.Enabled = True
        cmd_OrdNome.Enabled = False
    End Sub
    Private Sub cmd_OrdCodigo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdCodigo.Click
        tbm_TratCirurgicos.Index = "AMBCIR"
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
        ' The tooltip is refreshed on hover so it names the current operation, e.g. "Cancela
        ' inclusão do cadastro atual"; with no edit pending, operacao is empty.
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
    End Sub
    Private Sub cmd_Importar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Importar.Click
        ' vag_TABELA tells frm_ImportaTabelas which table to import into; mdg_LerFormulario opens
        ' that form.
        vag_TABELA = "TratCirurgicos"
        Call mdg_LerFormulario(frm_ImportaTabelas, 1, 9)
        ' After the import, the display is reloaded from the last record in the active order, or
        ' cleared when the table is still empty.
        If tbm_TratCirurgicos.RecordCount > 0 Then
            tbm_TratCirurgicos.MoveLast(0)
            VariaveisRecupera()
        Else
            VariaveisLimpa()
        End If
    End Sub
    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        EditarFecharCadastro()
    End Sub
    Private Sub txt_CODCIR_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CODCIR.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Each typed character is uppercased, e.g. "b" becomes "B"; a resulting key code of 0 is
        ' marked handled so nothing is inserted.
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txt_NOMCIR_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMCIR.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' The apostrophe, Chr(39), is refused with a message and turned into 0, which marks the
        ' key handled; every other key is uppercased.
        If KeyAscii = Asc(Chr(39)) Then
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
    Private Sub txt_QCHCIR_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_QCHCIR.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' mdg_NumeroInteiro filters the key; when it returns 0, the key is marked handled and not
        ' inserted.
        KeyAscii = FuncoesControle.mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txt_QCHCIR_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_QCHCIR.Leave
        ' Non-numeric text becomes 0; numbers are shown with digit grouping, e.g. 12345 shows as
        ' 12,345 or 12.345 depending on the culture's group separator.
        txt_QCHCIR.Text = Format(If(IsNumeric(txt_QCHCIR.Text), CDbl(txt_QCHCIR.Text), 0), "###,###,##0")
    End Sub
    Private Sub txt_AUXCIR_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_AUXCIR.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = FuncoesControle.mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txt_PORCIR_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_PORCIR.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = FuncoesControle.mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Resets the view for an empty table or a new record; NUMCIR 0 means no record is shown. Both
    ''' combos must already hold items for index 0 to be valid, which Load ensures by filling them
    ''' first.
    ''' </summary>
    Sub VariaveisLimpa()
        NUMCIR = 0
        txt_AMBCIR.Text = ""
        txt_CODCIR.Text = ""
        cbo_ESPECI.SelectedIndex = 0
        txt_NOMCIR.Text = ""
        txt_QCHCIR.Text = ""
        txt_AUXCIR.Text = ""
        txt_PORCIR.Text = ""
        cbo_TABCIR.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Copies the current record of tbm_TratCirurgicos into the controls; the caller must have
    ''' positioned the recordset on a row.
    ''' </summary>
    Public Function VariaveisRecupera() As Boolean
        On Error GoTo TrataErro
        Dim AMB As String
        '----------------------------
        NUMCIR = tbm_TratCirurgicos.Fields("NUMCIR").Value
        '----------------------------
        AMB = Trim(tbm_TratCirurgicos.Fields("AMBCIR").Value)
        ' AMBCIR is stored as the code plus one trailing complement character, with "*" meaning no
        ' complement. "1234A" splits into "1234" and "A", and "1234*" into "1234" and an empty
        ' complement.
        txt_AMBCIR.Text = Mid(AMB, 1, Len(AMB) - 1)
        txt_CODCIR.Text = IIf(Mid(AMB, Len(AMB), 1) <> "*", Mid(AMB, Len(AMB), 1), "")
        '----------------------------
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(tbm_TratCirurgicos.Fields("ESPECI").Value)
        '----------------------------
        txt_NOMCIR.Text = Trim(tbm_TratCirurgicos.Fields("NOMCIR").Value)
        '----------------------------
        txt_QCHCIR.Text = Trim(tbm_TratCirurgicos.Fields("QCHCIR").Value)
        txt_AUXCIR.Text = Trim(tbm_TratCirurgicos.Fields("AUXCIR").Value)
        txt_PORCIR.Text = Trim(tbm_TratCirurgicos.Fields("PORCIR").Value)
        ' TABCIR holds a position in cbo_TABCIR; a null value selects the first entry.
        If IsDBNull(tbm_TratCirurgicos.Fields("TABCIR").Value) Then
            cbo_TABCIR.SelectedIndex = 0
        Else
            cbo_TABCIR.SelectedIndex = tbm_TratCirurgicos.Fields("TABCIR").Value
        End If
        '----------------------------
        VariaveisRecupera = True
        Exit Function
TrataErro:
        ' When mdg_TrataErro returns True, Resume retries the statement that failed; otherwise the
        ' function returns False and the user is told.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        VariaveisRecupera = False
        MsgBox("Tratamento Cirúrgico não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function
    ''' <summary>
    ''' Writes the controls into the pending AddNew or Edit buffer; the caller must have started
    ''' one, and EditarSalvarCadastro calls Update afterwards.
    ''' </summary>
    Function VariaveisSalva() As Boolean
        On Error GoTo TrataErro
        Dim COD As String
        '----------------------------
        COD = IIf(Trim(txt_CODCIR.Text) <> "", txt_CODCIR.Text, "*")
        '----------------------------
        tbm_TratCirurgicos.Fields("AMBCIR").Value = txt_AMBCIR.Text & COD
        ' Stores the NUMESP id carried by the selected specialty item, not its position in the
        ' list.
        tbm_TratCirurgicos.Fields("ESPECI").Value = FuncoesDiversas.GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
        tbm_TratCirurgicos.Fields("NOMCIR").Value = Trim(txt_NOMCIR.Text)
        ' Empty or non-numeric quantities are stored as 0; VerificaQuantidade lets empty fields
        ' through for this reason.
        tbm_TratCirurgicos.Fields("QCHCIR").Value = IIf(IsNumeric(txt_QCHCIR.Text), txt_QCHCIR.Text, 0)
        tbm_TratCirurgicos.Fields("AUXCIR").Value = IIf(IsNumeric(txt_AUXCIR.Text), txt_AUXCIR.Text, 0)
        tbm_TratCirurgicos.Fields("PORCIR").Value = IIf(IsNumeric(txt_PORCIR.Text), txt_PORCIR.Text, 0)
        ' The combo position is stored, and VariaveisRecupera reads it back as a position, so the
        ' order of vag_TABPRO determines what each stored number means.
        tbm_TratCirurgicos.Fields("TABCIR").Value = cbo_TABCIR.SelectedIndex
        '----------------------------
        VariaveisSalva = True
        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        VariaveisSalva = False
        MsgBox("Tratamento Cirúrgico não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function
    ''' <summary>
    ''' Rejects an empty code. During inclusão, or when the code or complement differs from the
    ''' values kept at the start, it seeks the full key (code plus complement or "*") in the
    ''' read-only view. A match means another record already owns the key, and its name is shown. An
    ''' alteração that keeps the same key skips the seek, so the record does not collide with
    ''' itself.
    ''' </summary>
    Function VerificaAMB(ByRef AMB As Object, ByRef COD As String) As Boolean
        If Trim(AMB) <> "" Then
            If operacao = "inclusão" Or AMB <> AMBANT Or COD <> CODANT Then
                tbc_TratCirurgicos.Index = "AMBCIR"
                tbc_TratCirurgicos.Seek("=", AMB & IIf(Trim(COD) <> "", COD, "*"))
                If tbc_TratCirurgicos.NoMatch Then
                    Return True
                Else
                    Dim NOM As String
                    NOM = RTrim(tbc_TratCirurgicos.Fields("NOMCIR").Value)
                    MsgBox("Tratamento Cirúrgico (" & NOM & ") já cadastrada com este código !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    Return False
                End If
            Else
                Return True
            End If
        Else
            MsgBox("AMB inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Return False
        End If
    End Function
    ''' <summary>
    ''' An empty complement is accepted. Otherwise the string must compare between "A" and "Z", so
    ''' "5" is rejected; the KeyPress handler already uppercases letters.
    ''' </summary>
    Function VerificaCod(ByRef COD As String) As Boolean
        If Trim(COD) <> "" Then
            If COD < "A" Or COD > "Z" Then
                MsgBox("Complemento inválido, digite somente letra de A à Z !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Return False
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' The trimmed name needs at least three characters, so "AB" is rejected and "ABC" passes. The
    ''' duplicate seek on the NOMCIR index follows the same inclusão-or-changed rule as VerificaAMB,
    ''' and a clash shows the other record's code.
    ''' </summary>
    Function VerificaNome(ByRef NOM As String) As Boolean
        If Trim(NOM) <> "" And Len(Trim(NOM)) > 2 Then
            If operacao = "inclusão" Or NOM <> NOMANT Then
                tbc_TratCirurgicos.Index = "NOMCIR"
                tbc_TratCirurgicos.Seek("=", NOM)
                If tbc_TratCirurgicos.NoMatch Then
                    Return True
                Else
                    Dim COD As String
                    COD = tbc_TratCirurgicos.Fields("AMBCIR").Value
                    MsgBox("Tratamento Cirúrgico (Código " & COD & ") já cadastrada com este nome !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    Return False
                End If
            Else
                Return True
            End If
        Else
            MsgBox("Nome inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Return False
        End If
    End Function
    ''' <summary>
    ''' Empty text passes and is saved as 0; non-numeric or negative text is rejected with a
    ''' message.
    ''' </summary>
    Function VerificaQuantidade(ByRef Num As Object) As Boolean
        If Len(Trim(Num)) > 0 Then
            If IsNumeric(Num) Then
                If Num < 0 Then
                    MsgBox("Quantidade inválido, digite apenas número positivo !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    Return False
                Else
                    Return True
                End If
            Else
                MsgBox("Quantidade inválido, digite apenas números !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Return False
            End If
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Linear scan for the item whose item data equals CON. With item data 5, 9 and 2, CON 9
    ''' returns 1; CON 7 matches nothing and returns 0, selecting the first item.
    ''' </summary>
    Function ProcuraEspecialidade(ByVal CON As Short) As Short
        Dim i As Short
        Dim achou As Boolean
        achou = False
        For i = 0 To cbo_ESPECI.Items.Count - 1
            If (FuncoesDiversas.GetItemDataCbox(cbo_ESPECI, i)) = CON Then
                achou = True
                Exit For
            End If
        Next
        Return IIf(achou, i, 0)
    End Function
    ''' <summary>
    ''' Opens the editable and read-only recordsets on dbg_Sistema. Index and Seek, used throughout
    ''' the form, work on table-type DAO recordsets. On failure it returns False, after
    ''' mdg_TrataErro has had the chance to retry.
    ''' </summary>
    Public Function AbrirTabelas() As Boolean
        On Error GoTo TrataErro
        tbm_TratCirurgicos = dbg_Sistema.OpenRecordset("TratCirurgicos")
        tbc_TratCirurgicos = dbg_Sistema.OpenRecordset("TratCirurgicos", , DAO.RecordsetOptionEnum.dbReadOnly)
        tbc_Especialidades = dbg_Sistema.OpenRecordset("Especialidades", , DAO.RecordsetOptionEnum.dbReadOnly)
        Return True
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        Return False
    End Function
    ''' <summary>
    ''' Rebuilds cbo_ESPECI in specialty-name order. Each item is a MeuItemData pairing NUMESP with
    ''' NOMESP, and GetItemDataCbox later reads the number back. The row count is taken first and
    ''' the loop moves through exactly that many rows.
    ''' </summary>
    Sub TabelaEspecialidades()
        On Error GoTo TrataErro
        Dim TotReg As Short
        Dim i As Short
        TotReg = tbc_Especialidades.RecordCount
        tbc_Especialidades.Index = "NOMESP"
        cbo_ESPECI.Items.Clear()
        If TotReg > 0 Then
            tbc_Especialidades.MoveFirst()
            For i = 0 To TotReg - 1
                cbo_ESPECI.Items.Add(New MeuItemData(tbc_Especialidades.Fields("NUMESP").Value, tbc_Especialidades.Fields("NOMESP").Value))
                tbc_Especialidades.MoveNext()
            Next
        End If
        Exit Sub
TrataErro:
        ' Errors here are reported under the Especialidades table; Resume retries after a True
        ' result.
        If mdg_TrataErro(Err.Number, Err.Description, "Especialidades") Then
            Resume
        End If
    End Sub
    ''' <summary>
    ''' Inserts entries 0 through UBound(vag_TABPRO) at matching positions, so a combo index equals
    ''' an array index, which is the number stored in TABCIR.
    ''' </summary>
    Sub TabelaProcedimentos()
        Dim iIndice As Short
        Dim totreg As Short
        totreg = UBound(vag_TABPRO)
        For iIndice = 0 To totreg
            cbo_TABCIR.Items.Insert(iIndice, vag_TABPRO(iIndice))
        Next
    End Sub
    ''' <summary>
    ''' While an inclusion or alteration is pending, only Salvar and Cancelar are enabled; otherwise
    ''' it is exactly the reverse. Fechar is left untouched in both cases.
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
    ''' CON is declared String but is passed True or False; with Option Strict Off, the value
    ''' converts to and from "True"/"False" when assigned to Enabled.
    ''' </summary>
    Sub HabilitaObjetosdeDados(ByRef CON As String)
        txt_AMBCIR.Enabled = CON
        txt_CODCIR.Enabled = CON
        cbo_ESPECI.Enabled = CON
        txt_NOMCIR.Enabled = CON
        txt_QCHCIR.Enabled = CON
        txt_AUXCIR.Enabled = CON
        txt_PORCIR.Enabled = CON
        cbo_TABCIR.Enabled = CON
    End Sub
    ''' <summary>
    ''' With True, only the button for the order that is not active is enabled; with False, both are
    ''' disabled, so the index cannot change during an edit.
    ''' </summary>
    Sub HabilitaObjetosOrdem(ByRef CON As String)
        If CON = True Then
            Select Case tbm_TratCirurgicos.Index
                Case "AMBCIR"
                    cmd_OrdCodigo.Enabled = False
                    cmd_OrdNome.Enabled = True
                Case "NOMCIR"
                    cmd_OrdCodigo.Enabled = True
                    cmd_OrdNome.Enabled = False
                Case Else
                    cmd_OrdCodigo.Enabled = True
                    cmd_OrdNome.Enabled = True
            End Select
        Else
            cmd_OrdCodigo.Enabled = CON
            cmd_OrdNome.Enabled = CON
        End If
    End Sub
    ''' <summary>
    ''' Navigation wraps around: MovePrevious from the first record reaches BOF, and the last record
    ''' is shown instead. An empty table clears the controls and warns.
    ''' </summary>
    Sub EditarAnteriorCadastro()
        If tbm_TratCirurgicos.RecordCount > 0 Then
            tbm_TratCirurgicos.MovePrevious()
            If tbm_TratCirurgicos.BOF Then
                tbm_TratCirurgicos.MoveLast(0)
            End If
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Tratamento Cirúrgico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    Sub EditarPrimeiroCadastro()
        If tbm_TratCirurgicos.RecordCount > 0 Then
            tbm_TratCirurgicos.MoveFirst()
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Tratamento Cirúrgico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    ''' <summary>
    ''' Wraps from the last record to the first when MoveNext reaches EOF.
    ''' </summary>
    Sub EditarProximoCadastro()
        If tbm_TratCirurgicos.RecordCount > 0 Then
            tbm_TratCirurgicos.MoveNext()
            If tbm_TratCirurgicos.EOF Then
                tbm_TratCirurgicos.MoveFirst()
            End If
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Tratamento Cirúrgico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    Sub EditarUltimoCadastro()
        If tbm_TratCirurgicos.RecordCount > 0 Then
            tbm_TratCirurgicos.MoveLast(0)
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Tratamento Cirúrgico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    ''' <summary>
    ''' An access level below 2 refuses the operation. The shown values and, when rows exist, the
    ''' bookmark are kept so Cancel can return. AddNew comes before the controls are cleared and
    ''' unlocked, and the order buttons are locked while the new row is pending.
    ''' </summary>
    Sub EditarIncluirCadastro()
        On Error GoTo TrataErro
        If vag_ACECIR < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            AMBANT = txt_AMBCIR.Text
            CODANT = txt_CODCIR.Text
            NOMANT = txt_NOMCIR.Text
            If tbm_TratCirurgicos.RecordCount <> 0 Then
                ' On an empty table no bookmark is taken; Cancel then finds RecordCount 0 and
                ' clears the view instead of using BOOKMA.
                BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_TratCirurgicos.Bookmark)
            End If
            tbm_TratCirurgicos.AddNew()
            operacao = "inclusão"
            VariaveisLimpa()
            HabilitaObjetosdeDados(True)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(False)
            FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACECIR, operacao)
            txt_AMBCIR.Focus()
        End If
        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Sub
    ''' <summary>
    ''' Requires access level 2 or higher. LocalizaRegistro seeks the shown record again by NUMCIR
    ''' and reloads it, and fails with a warning when the row is gone. The confirmation defaults to
    ''' No through DefaultButton2.
    ''' </summary>
    Sub EditarExcluirCadastro()
        On Error GoTo TrataErro
        If vag_ACECIR < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            If tbm_TratCirurgicos.RecordCount > 0 Then
                If LocalizaRegistro(NUMCIR) Then
                    If MsgBox("A exclusão do Tratamento Cirúrgico afetará todas os cadastros de Históricos dos Pacientes e Recibos relacionados ao mesmo." & vbCr & vbCr & "Confirma exclusão do cadastro do Tratamento Cirúrgico ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                        tbm_TratCirurgicos.Delete()
                        ' After the delete, the previous record is shown, wrapping to the last
                        ' when the deleted row was first; a table left empty clears the controls.
                        If tbm_TratCirurgicos.RecordCount > 0 Then
                            tbm_TratCirurgicos.MovePrevious()
                            If tbm_TratCirurgicos.BOF Then
                                tbm_TratCirurgicos.MoveLast(0)
                            End If
                            VariaveisRecupera()
                        Else
                            VariaveisLimpa()
                        End If
                    End If
                End If
            Else
                MsgBox("Não há nenhum Tratamento Cirúrgico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        End If
        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Sub
    ''' <summary>
    ''' The confirmation comes before the record is located. Only after LocalizaRegistro has made
    ''' the shown record current are the old values and bookmark kept and Edit started.
    ''' </summary>
    Sub EditarModificarCadastro()
        On Error GoTo TrataErro
        If vag_ACECIR < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            If tbm_TratCirurgicos.RecordCount > 0 Then
                If MsgBox("As alterações realizadas no Tratamento Cirúrgico afetaram todas os cadastros de Históricos dos Pacientes e Recibos relacionados ao mesmo." & vbCr & vbCr & "Confirma alteração do cadastro do Tratamento Cirúrgico ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                    If LocalizaRegistro(NUMCIR) Then
                        AMBANT = txt_AMBCIR.Text
                        CODANT = txt_CODCIR.Text
                        NOMANT = txt_NOMCIR.Text
                        BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_TratCirurgicos.Bookmark)
                        tbm_TratCirurgicos.Edit()
                        operacao = "alteração"
                        HabilitaObjetosdeDados(True)
                        HabilitaObjetosComandos()
                        HabilitaObjetosOrdem(False)
                        FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACECIR, operacao)
                        txt_AMBCIR.Focus()
                    End If
                End If
            Else
                MsgBox("Não há nenhum Tratamento Cirúrgico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        End If
        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Sub
    Function EditarSalvarCadastro() As Boolean
        On Error GoTo TrataErro
        ' Any validation exit leaves the result False, which FormClosing uses to keep the window
        ' open.
        EditarSalvarCadastro = False
        ' Code, complement, name and quantities are checked first. A failure keeps the AddNew or
        ' Edit pending, so the entry can be corrected.
        If Not VerificaAMB(txt_AMBCIR.Text, txt_CODCIR.Text) Then
            txt_AMBCIR.Focus()
            Exit Function
        End If
        If Not VerificaCod(txt_CODCIR.Text) Then
            txt_CODCIR.Focus()
            Exit Function
        End If
        If Not VerificaNome(Trim(txt_NOMCIR.Text)) Then
            txt_NOMCIR.Focus()
            Exit Function
        End If
        If Not VerificaQuantidade(txt_QCHCIR.Text) Then
            txt_QCHCIR.Focus()
            Exit Function
        End If
        If Not VerificaQuantidade(txt_AUXCIR.Text) Then
            txt_AUXCIR.Focus()
            Exit Function
        End If
        If Not VerificaQuantidade(txt_PORCIR.Text) Then
            txt_PORCIR.Focus()
            Exit Function
        End If
        If VariaveisSalva() Then
            ' Update commits the buffer; operacao is cleared only after it succeeds, so an error
            ' keeps the form in edit mode.
            tbm_TratCirurgicos.Update()
            operacao = ""
            ' The saved record is sought in the index being browsed, as LocalizaRegistro does.
            If tbm_TratCirurgicos.Index = "NOMCIR" Then
                ' The name is sought trimmed, matching what VariaveisSalva stored; the code is
                ' rebuilt with "*" for an empty complement, as stored.
                tbm_TratCirurgicos.Seek("=", Trim(txt_NOMCIR.Text))
            Else
                tbm_TratCirurgicos.Seek("=", txt_AMBCIR.Text & IIf(Trim(txt_CODCIR.Text) <> "", txt_CODCIR.Text, "*"))
            End If
            ' When the seek finds nothing, the controls keep the values just typed.
            If Not tbm_TratCirurgicos.NoMatch Then VariaveisRecupera()
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(True)
            FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACECIR, operacao)
            EditarSalvarCadastro = True
        End If
        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Function
    ''' <summary>
    ''' Only acts while an edit is pending. Answering No keeps editing and returns focus to the code
    ''' box.
    ''' </summary>
    Sub EditarCancelarCadastro()
        On Error GoTo TrataErro
        If operacao <> "" Then
            If MsgBox("Abandona " & operacao & " do cadastro do Tratamento Cirúrgico ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                ' CancelUpdate discards the AddNew or Edit buffer before the view is restored.
                tbm_TratCirurgicos.CancelUpdate()
                operacao = ""
                ' The record shown when the edit began is found again by the bookmark kept then.
                If tbm_TratCirurgicos.RecordCount > 0 Then
                    tbm_TratCirurgicos.Bookmark = System.Text.Encoding.Unicode.GetBytes(BOOKMA)
                    VariaveisRecupera()
                Else
                    VariaveisLimpa()
                End If
                HabilitaObjetosdeDados(False)
                HabilitaObjetosComandos()
                HabilitaObjetosOrdem(True)
                FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACECIR, operacao)
            Else
                txt_AMBCIR.Focus()
            End If
        End If
        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Sub
    Sub EditarLocalizarCadastro()
        ' Prepares the shared search globals for frm_Localizar: the table, no filter, three
        ' orderings (each with a label, a field and a code in column 3), three fields to show, and
        ' single selection. Row and column 0 of vag_ORDPES are left unused here.
        ReDim vag_CAMPES(2)
        ReDim vag_ORDPES(2, 3)
        If tbm_TratCirurgicos.RecordCount > 0 Then
            vag_TABPES = "TratCirurgicos"
            vag_FILPES = ""
            vag_ORDPES(0, 1) = "Número do Tratamento Cirúrgico"
            vag_ORDPES(0, 2) = "NUMCIR"
            vag_ORDPES(0, 3) = "CN"
            vag_ORDPES(1, 1) = "Nome do Tratamento Cirúrgico"
            vag_ORDPES(1, 2) = "NOMCIR"
            vag_ORDPES(1, 3) = "A"
            vag_ORDPES(2, 1) = "Código do Tratamento Cirúrgico"
            vag_ORDPES(2, 2) = "AMBCIR"
            vag_ORDPES(2, 3) = "CA"
            vag_CAMPES(0) = "NUMCIR"
            vag_CAMPES(1) = "NOMCIR"
            vag_CAMPES(2) = "AMBCIR"
            vag_MULPES = False
            ' Preset to -1, so a value of 0 or more after the search form closes means a record
            ' number was picked.
            vag_RETPES(0) = -1
            Call mdg_LerFormulario(frm_Localizar, 1, 9)
            If vag_RETPES(0) >= 0 Then
                LocalizaRegistro(vag_RETPES(0))
            End If
        Else
            MsgBox("Não há nenhum Tratamento Cirúrgico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    Sub EditarFecharCadastro()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Seeks the record by NUMCIR, then switches back to the index in use and seeks the same row by
    ''' its code or name, so browsing continues from it in the same order. Returns True and reloads
    ''' the controls when found. For example, number 42 with code "1234A" in code order is sought
    ''' again as "1234A".
    ''' </summary>
    Function LocalizaRegistro(ByRef Num As Object) As Boolean
        Dim Ordem As String
        Dim AMB As String
        Dim NOM As String
        If tbm_TratCirurgicos.RecordCount <> 0 Then
            Ordem = tbm_TratCirurgicos.Index
            tbm_TratCirurgicos.Index = "NUMCIR"
            tbm_TratCirurgicos.Seek("=", Num)
            If Not tbm_TratCirurgicos.NoMatch Then
                Select Case Ordem
                    Case "AMBCIR"
                        AMB = tbm_TratCirurgicos.Fields("AMBCIR").Value
                        tbm_TratCirurgicos.Index = "AMBCIR"
                        tbm_TratCirurgicos.Seek("=", AMB)
                        If Not tbm_TratCirurgicos.NoMatch Then
                            LocalizaRegistro = True
                            VariaveisRecupera()
                        Else
                            LocalizaRegistro = False
                            MsgBox("Tratamento Cirúrgico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        End If
                    Case "NOMCIR"
                        NOM = tbm_TratCirurgicos.Fields("NOMCIR").Value
                        tbm_TratCirurgicos.Index = "NOMCIR"
                        tbm_TratCirurgicos.Seek("=", NOM)
                        If Not tbm_TratCirurgicos.NoMatch Then
                            LocalizaRegistro = True
                            VariaveisRecupera()
                        Else
                            LocalizaRegistro = False
                            MsgBox("Tratamento Cirúrgico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        End If
                End Select
            Else
                ' When the number is not found, the previous index is restored, the user is
                ' warned, and the last record is shown.
                tbm_TratCirurgicos.Index = Ordem
                LocalizaRegistro = False
                MsgBox("Tratamento Cirúrgico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                EditarUltimoCadastro()
            End If
        Else
            ' An empty table clears the controls and returns False.
            VariaveisLimpa()
            MsgBox("Não há nenhum Tratamento Cirurgico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function
    ''' <summary>
    ''' Sets the fixed tooltip of each button and data control once at Load.
    ''' </summary>
    Sub ConfiguraToolTipText()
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
        ' This generic text is replaced on hover by cmd_Cancelar_MouseMove with the current
        ' operation.
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        ToolTip1.SetToolTip(cmd_Importar, "Importar da tabela A.M.B")
        ToolTip1.SetToolTip(cmd_Fechar, "Fecha cadastro")
        '---------------------------------------------------------------------
        ToolTip1.SetToolTip(txt_AMBCIR, "Digite o código do Tratamento Cirúrgico (AMB, TUSS, CBHPM, etc.)")
        ToolTip1.SetToolTip(txt_CODCIR, "Digite o complemento do código do Tratamento Cirúrgico (letra de A à Z)")
        ToolTip1.SetToolTip(cbo_ESPECI, "Escolha a especialidade a qual o Tratamento Cirúrgico pertence")
        ToolTip1.SetToolTip(txt_NOMCIR, "Digite o nome do Tratamento Cirúrgico")
        ToolTip1.SetToolTip(txt_QCHCIR, "Digite a quantidade de CH's do Tratamento Cirúrgico")
        ToolTip1.SetToolTip(txt_AUXCIR, "Digite o número de auxiliares do Tratamento Cirúrgico")
        ToolTip1.SetToolTip(txt_PORCIR, "Digite o porte anestésico do Tratamento Cirúrgico")
        ToolTip1.SetToolTip(cbo_TABCIR, "Escolha a tabela de procedimentos a qual o Tratamento Cirúrgico pertence")
    End Sub
End Class
