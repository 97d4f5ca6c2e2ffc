' Maintains the Anamneses table through a form that shows one record at a time. An editable table
' recordset holds the record on screen, a read-only recordset on the same table handles title
' lookups, and a third recordset fills the specialty combo. Browsing follows title order and wraps
' at either end. The string operacao holds the state: empty while browsing, "inclusão" after
' AddNew and "alteração" after Edit; the button and field toggles read it, and a save or cancel
' returns it to empty. Closing with an operation pending asks whether to save, discard or stay.
Partial Friend Class frm_Anamneses
	
	''' <summary>
	''' Editable table-type recordset whose current record is the one on screen; its Index decides
	''' the browse order.
	''' </summary>
	Dim tbm_Anamneses As DAO.Recordset
	''' <summary>
	''' Read-only cursor on the same table, used for title seeks, so checking a title never moves
	''' the displayed record.
	''' </summary>
	Dim tbc_Anamneses As DAO.Recordset
	''' <summary>
	''' Read-only source for the specialty combo, read again on each activation.
	''' </summary>
	Dim tbc_Especialidades As DAO.Recordset
	'
	Dim NUMANA As Integer
	''' <summary>
	''' Title on screen when an inclusion or alteration began; VerificaTitulo skips the duplicate
	''' check when an alteration leaves it unchanged.
	''' </summary>
	Dim TITANT As String
	''' <summary>
	''' Bookmark of the record shown before AddNew or Edit, kept as a string and turned back into
	''' bytes by EditarCancelarCadastro.
	''' </summary>
	Dim BOOKMA As String
	'
	Public operacao As String
	'
	Const Tabela As String = "Anamneses"

    Private Sub frm_Anamneses_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim F As System.Windows.Forms.Form
        Dim Aviso As Short
        Dim Editando As String

        'Permite centralizar o formulário na tela
        F = Me
        Aviso = 0
        mdg_CentralizaFormulario(F, Aviso)

        'Abre a tabela que vai ser manipulada
        If AbrirTabelas() = True Then

            'Inicializa as variáveis
            TabelaEspecialidades()
            ConfiguraToolTipText()
            ' Browsing follows title order; the form opens on the last title, or with blank fields
            ' when the table is empty.
            tbm_Anamneses.Index = "TITANA"
            If tbm_Anamneses.RecordCount > 0 Then
                tbm_Anamneses.MoveLast()
                VariaveisRecupera()
            Else
                VariaveisLimpa()
            End If
            Editando = False
            ' Editando is a String holding "False", which HabilitaObjetosdeDados converts back to
            ' Boolean, so the fields start locked for browsing.
            HabilitaObjetosdeDados(Editando)

            'Habilita os botões de movimentação conforme a operação
            HabilitaObjetosComandos()

            ' An empty operacao means browsing, the state that FormClosing and
            ' HabilitaObjetosComandos test.
            operacao = ""

            'Variável global que controla se o formulário está carregado
            vag_SITFRM = True

        Else

            'Variável global que controla se o formulário está carregado
            vag_SITFRM = False

        End If

    End Sub

    Private Sub frm_Anamneses_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        Dim TABCON As Short

        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(CType(frmMDI_Sistema, System.Windows.Forms.Control), "Cadastro de Anamneses")

        'Mantém a posição do cursor no combo
        TABCON = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
        TabelaEspecialidades()
        
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(TABCON)

        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(CType(frmMDI_Sistema, System.Windows.Forms.Control), "Cadastro de Anamneses")

        ' Applies the shared edit controls for this form's operation and access level each time it
        ' gets focus; Deactivate turns them off again.
        mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEANA, operacao)

    End Sub
	
	Private Sub frm_Anamneses_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		
		mdg_ObjetosEdicaoDesabilita()
		
	End Sub
	
	Private Sub frm_Anamneses_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		
        Dim Resposta As Short

        ' With an edit pending, Yes closes only if the save succeeds. Cancel or a failed save sets
        ' eventArgs.Cancel and clears vag_JanelasFechadas, so the form stays open with the edit
        ' still pending. No closes without saving.
        If operacao <> "" Then
            Resposta = MsgBox("Salva " & operacao & " do cadastro da Anamnese ?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "ATENÇÃO")
            Select Case Resposta
                Case MsgBoxResult.Cancel
                    vag_JanelasFechadas = False
                    eventArgs.Cancel = True
                    Exit Sub
                Case MsgBoxResult.Yes
                    If EditarSalvarCadastro() = True Then
                        mdg_ObjetosEdicaoDesabilita()
                    Else
                        vag_JanelasFechadas = False
                        eventArgs.Cancel = True
                        Exit Sub
                    End If
                Case MsgBoxResult.No
                    mdg_ObjetosEdicaoDesabilita()
            End Select
        Else
            mdg_ObjetosEdicaoDesabilita()
        End If

    End Sub
    ''' <summary>
    ''' Closes all three recordsets, skipping any that AbrirTabelas did not open.
    ''' </summary>
    Private Sub frm_Anamneses_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Not tbm_Anamneses Is Nothing Then tbm_Anamneses.Close()
        If Not tbc_Anamneses Is Nothing Then tbc_Anamneses.Close()
        If Not tbc_Especialidades Is Nothing Then tbc_Especialidades.Close()
    End Sub

    Private Sub cmd_Anterior_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Anterior.Click

        EditarAnteriorCadastro()

    End Sub

    Private Sub cmd_Primeiro_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Primeiro.Click

        EditarPrimeiroCadastro()

    End Sub

    Private Sub cmd_Proximo_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Proximo.Click

        EditarProximoCadastro()

    End Sub

    Private Sub cmd_Ultimo_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Ultimo.Click

        EditarUltimoCadastro()

    End Sub

    Private Sub cmd_Incluir_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Incluir.Click

        EditarIncluirCadastro()

    End Sub

    Private Sub cmd_Excluir_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Excluir.Click

        EditarExcluirCadastro()

    End Sub

    Private Sub cmd_Modificar_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Modificar.Click

        EditarModificarCadastro()

    End Sub

    Private Sub cmd_Localizar_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Localizar.Click

        EditarLocalizarCadastro()

    End Sub

    Private Sub cmd_Salvar_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Salvar.Click

        EditarSalvarCadastro()

    End Sub

    Private Sub cmd_Cancelar_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Cancelar.Click

        EditarCancelarCadastro()

    End Sub

    Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove

        ' Integer division turns the .NET values into the older small codes: MouseButtons.Left
        ' (&H100000) becomes 1, and Keys.Shift (&H10000) becomes 1.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim XTwips As Single
        Dim YTwips As Single

        XTwips = mdg_PixelsToTwips(CType(eventArgs.X, Short))
        YTwips = mdg_PixelsToTwips(CType(eventArgs.Y, Short))

        ' Set on each mouse move so the tip names the pending operation, e.g. "Cancela alteração
        ' do cadastro atual".
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")

    End Sub

	Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
		
        EditarFecharCadastro()

    End Sub

    Private Sub txt_TITANA_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_TITANA.KeyPress

        ' The apostrophe (code 39) is rejected with a message; every other key is changed to upper
        ' case, so titles are typed in capitals.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 39 Then

            mdg_MensagemApostrofo()

            KeyAscii = 0

        Else

            KeyAscii = Asc(UCase(Chr(KeyAscii)))

        End If

        eventArgs.KeyChar = Chr(KeyAscii)

        ' Zero marks the rejected key; Handled keeps it out of the text box.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Blanks the fields and resets NUMANA to 0; the combo falls back to its first item.
    ''' </summary>
    Public Sub VariaveisLimpa()

        NUMANA = 0
        txt_TITANA.Text = ""
        cbo_ESPECI.SelectedIndex = 0
        txt_TEXANA.Text = ""

    End Sub

    ''' <summary>
    ''' Copies the current record of tbm_Anamneses into the fields, trimming the text and mapping
    ''' the stored specialty number to its combo index.
    ''' </summary>
    Public Function VariaveisRecupera() As Boolean

        On Error GoTo TrataErro

        NUMANA = tbm_Anamneses.Fields("NUMANA").Value
        txt_TITANA.Text = Trim(tbm_Anamneses.Fields("TITANA").Value)
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(tbm_Anamneses.Fields("ESPECI").Value)
        txt_TEXANA.Text = Trim(tbm_Anamneses.Fields("TEXANA").Value)

        VariaveisRecupera = True

        Exit Function

TrataErro:

        ' When the shared handler asks for a retry, Resume runs the failing statement again;
        ' otherwise a message is shown and False is returned.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) = True Then Resume

        VariaveisRecupera = False

        MsgBox("Anamnese não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")

        Exit Function

    End Function

    ''' <summary>
    ''' Writes the fields into the pending AddNew or Edit buffer and leaves Update to the caller; an
    ''' empty text is stored as a single space.
    ''' </summary>
    Public Function VariaveisSalva() As Boolean

        On Error GoTo TrataErro

        tbm_Anamneses.Fields("TITANA").Value = txt_TITANA.Text
        tbm_Anamneses.Fields("ESPECI").Value = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
        tbm_Anamneses.Fields("TEXANA").Value = IIf(txt_TEXANA.Text <> "", txt_TEXANA.Text, " ")

        VariaveisSalva = True

        Exit Function

TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, Tabela) = True Then Resume

        VariaveisSalva = False

        MsgBox("Anamnese não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")

        Exit Function

    End Function

    ''' <summary>
    ''' The title must have more than two characters after trimming: "AB" fails and " ABC " passes.
    ''' The duplicate seek runs for every inclusion, but for an alteration only when the title
    ''' differs from TITANT.
    ''' </summary>
    Public Function VerificaTitulo(ByRef TIT As String) As Boolean

        If Trim(TIT) <> "" And Len(Trim(TIT)) > 2 Then

            If operacao = "inclusão" Or TIT <> TITANT Then

                tbc_Anamneses.Index = "TITANA"
                tbc_Anamneses.Seek("=", TIT)

                ' A match fails the check, and the message names the number of the existing
                ' record.
                If tbc_Anamneses.NoMatch = True Then
                    VerificaTitulo = True
                Else
                    Dim TABANA As String
                    TABANA = tbc_Anamneses.Fields("NUMANA").Value
                    MsgBox("Anamnese (No: " & TABANA & ") já cadastrada com este nome !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    VerificaTitulo = False
                End If

            Else

                VerificaTitulo = True

            End If

            Exit Function

        Else

            MsgBox("Título inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")

            VerificaTitulo = False

        End If

    End Function

    ''' <summary>
    ''' Passes when the text has at least five characters after trimming: "Dor" fails and "Dor leve"
    ''' passes.
    ''' </summary>
    Public Function VerificaTexto(ByRef TEX As String) As Boolean

        If Len(Trim(TEX)) >= 5 Then

            VerificaTexto = True

        Else

            MsgBox("Texto inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")

            VerificaTexto = False

        End If

    End Function

    ''' <summary>
    ''' Scans the combo for the item whose data equals CON and returns its index. It returns 0 when
    ''' nothing matches, so an unknown specialty shows the first item.
    ''' </summary>
    Public Function ProcuraEspecialidade(ByVal CON As Short) As Short

        Dim ENCCON As Boolean
        Dim I As Short

        ENCCON = False
        For I = 0 To cbo_ESPECI.Items.Count - 1
            If GetItemDataCbox(cbo_ESPECI, I) = CON Then
                ENCCON = True
                Exit For
            End If
        Next

        ProcuraEspecialidade = IIf(ENCCON, I, 0)

    End Function

    ''' <summary>
    ''' Opens the editable main recordset and two read-only ones. If an error is not retried, it
    ''' returns False and Load sets vag_SITFRM to False.
    ''' </summary>
    Public Function AbrirTabelas() As Boolean

        On Error GoTo TrataErro

        tbm_Anamneses = dbg_Sistema.OpenRecordset(Tabela)
        tbc_Anamneses = dbg_Sistema.OpenRecordset(Tabela, , DAO.RecordsetOptionEnum.dbReadOnly)
        tbc_Especialidades = dbg_Sistema.OpenRecordset("Especialidades", , DAO.RecordsetOptionEnum.dbReadOnly)

        AbrirTabelas = True

        Exit Function

TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, Tabela) = True Then Resume

        AbrirTabelas = False

    End Function

    ''' <summary>
    ''' Rebuilds the combo in specialty-name order, each item pairing NUMESP with NOMESP; the loop
    ''' runs RecordCount times from the first record.
    ''' </summary>
    Public Sub TabelaEspecialidades()

        Dim CONLIN As Short
        Dim CONREG As Short

        On Error GoTo TrataErro

        CONREG = tbc_Especialidades.RecordCount
        tbc_Especialidades.Index = "NOMESP"

        cbo_ESPECI.Items.Clear()
        If CONREG > 0 Then
            tbc_Especialidades.MoveFirst()
            For CONLIN = 0 To CONREG - 1
                cbo_ESPECI.Items.Add(New MeuItemData(tbc_Especialidades.Fields("NUMESP").Value, tbc_Especialidades.Fields("NOMESP").Value))
                tbc_Especialidades.MoveNext()
            Next
        End If

        Exit Sub

TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, "Especialidades") = True Then Resume

    End Sub

    ''' <summary>
    ''' Two states: during inclusão or alteração only Salvar and Cancelar are enabled. Otherwise
    ''' those two are disabled, and navigation, Incluir, Modificar, Excluir and Localizar are
    ''' enabled.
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

    ''' <summary>
    ''' CON arrives as a String such as "True" and is converted to Boolean. Title and combo are
    ''' enabled or disabled. The text box stays enabled but is read-only outside editing, drawn in
    ''' gray, and takes the title box's colour while editing.
    ''' </summary>
    Public Sub HabilitaObjetosdeDados(ByRef CON As String)

        txt_TITANA.Enabled = CON
        cbo_ESPECI.Enabled = CON
        txt_TEXANA.ReadOnly = IIf(CON, False, True)
        txt_TEXANA.ForeColor = System.Drawing.ColorTranslator.FromOle(CInt(IIf(CON, System.Drawing.ColorTranslator.ToOle(txt_TITANA.ForeColor), System.Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.GrayText))))

    End Sub

    ''' <summary>
    ''' Steps back in the current index; moving before the first record wraps to the last, so
    ''' browsing is circular.
    ''' </summary>
    Public Sub EditarAnteriorCadastro()

        If tbm_Anamneses.RecordCount > 0 Then
            tbm_Anamneses.MovePrevious()
            If tbm_Anamneses.BOF = True Then
                tbm_Anamneses.MoveLast()
            End If
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhuma Anamnese cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub

    Public Sub EditarPrimeiroCadastro()

        If tbm_Anamneses.RecordCount > 0 Then
            tbm_Anamneses.MoveFirst()
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhuma Anamnese cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' Moving past the last record wraps to the first.
    ''' </summary>
    Public Sub EditarProximoCadastro()

        If tbm_Anamneses.RecordCount > 0 Then
            tbm_Anamneses.MoveNext()
            If tbm_Anamneses.EOF = True Then
                tbm_Anamneses.MoveFirst()
            End If
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhuma Anamnese cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub

    Public Sub EditarUltimoCadastro()

        If tbm_Anamneses.RecordCount > 0 Then
            tbm_Anamneses.MoveLast()
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhuma Anamnese cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' Requires vag_ACEANA of at least 2. It keeps the title and, when a record exists, the
    ''' bookmark of the record on screen, then opens an AddNew buffer and clears the fields for
    ''' typing.
    ''' </summary>
    Public Sub EditarIncluirCadastro()

        Dim Editando As String

        On Error GoTo TrataErro

        If vag_ACEANA < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            TITANT = txt_TITANA.Text
            ' An empty table has no current record to bookmark; EditarCancelarCadastro then finds
            ' RecordCount at 0 and clears the fields instead.
            If tbm_Anamneses.RecordCount <> 0 Then BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Anamneses.Bookmark)
            tbm_Anamneses.AddNew()
            operacao = "inclusão"
            VariaveisLimpa()
            Editando = True
            HabilitaObjetosdeDados(Editando)
            HabilitaObjetosComandos()
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEANA, operacao)
            txt_TITANA.Focus()
        End If

        Exit Sub

TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, Tabela) = True Then Resume

    End Sub

    ''' <summary>
    ''' Needs access level 2 or more. LocalizaRegistro first seeks the shown record again by NUMANA,
    ''' so Delete removes that record, and it fails with a message if another user already deleted
    ''' it.
    ''' </summary>
    Public Sub EditarExcluirCadastro()

        On Error GoTo TrataErro

        If vag_ACEANA < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            If tbm_Anamneses.RecordCount > 0 Then
                If LocalizaRegistro(NUMANA) = True Then
                    ' DefaultButton2 makes No the default answer.
                    If MsgBox("Confirma exclusão do cadastro da Anamnese ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                        tbm_Anamneses.Delete()
                        ' After the delete, the form moves to the previous record in browse order,
                        ' wrapping to the last, or clears the fields if the table is now empty.
                        If tbm_Anamneses.RecordCount > 0 Then
                            tbm_Anamneses.MovePrevious()
                            If tbm_Anamneses.BOF = True Then
                                tbm_Anamneses.MoveLast()
                            End If
                            VariaveisRecupera()
                        Else
                            VariaveisLimpa()
                        End If
                    End If
                End If
            Else
                MsgBox("Não há nenhuma Anamnese cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        End If

        Exit Sub

TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, Tabela) = True Then Resume

    End Sub

    ''' <summary>
    ''' Follows the same access rule as inclusion. The shown record is found again by number before
    ''' Edit so the edit buffer belongs to it; its title and bookmark are kept for validation and
    ''' cancel.
    ''' </summary>
    Public Sub EditarModificarCadastro()

        Dim Editando As String

        On Error GoTo TrataErro

        If vag_ACEANA < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            If tbm_Anamneses.RecordCount > 0 Then
                If LocalizaRegistro(NUMANA) = True Then
                    TITANT = txt_TITANA.Text
                    BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Anamneses.Bookmark)
                    tbm_Anamneses.Edit()
                    operacao = "alteração"
                    Editando = True
                    HabilitaObjetosdeDados(Editando)
                    HabilitaObjetosComandos()
                    mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEANA, operacao)
                    txt_TITANA.Focus()
                End If
            Else
                MsgBox("Não há nenhuma Anamnese cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        End If

        Exit Sub

TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, Tabela) = True Then Resume

    End Sub

    Public Function EditarSalvarCadastro() As Boolean
        ' Salva a inclusão ou alteração do cadastro

        On Error GoTo TrataErro

        ' Stays False after any validation failure or error that is not retried, and FormClosing
        ' reads this to keep the form open.
        EditarSalvarCadastro = False

        ' Each check shows its own message. The AddNew or Edit stays pending, so the user can
        ' correct the field or cancel.
        If Not VerificaTitulo(txt_TITANA.Text) Then
            txt_TITANA.Focus()
            Exit Function
        End If

        If Not VerificaTexto(txt_TEXANA.Text) Then
            txt_TEXANA.Focus()
            Exit Function
        End If

        ' If copying fails, VariaveisSalva has already shown a message; the edit stays pending and
        ' False is returned.
        If VariaveisSalva() Then

            tbm_Anamneses.Update()

            EditarSalvarCadastro = True

            ' NUMANA is given by the table on Update. A new record is found by its title, which
            ' VerificaTitulo keeps unique, on the read-only recordset.
            If operacao = "inclusão" Then
                tbc_Anamneses.Index = "TITANA"
                tbc_Anamneses.Seek("=", txt_TITANA.Text)
                If Not tbc_Anamneses.NoMatch Then NUMANA = tbc_Anamneses.Fields("NUMANA").Value
            End If

            operacao = ""

            ' Shows the saved record, found again in the browse order.
            LocalizaRegistro(NUMANA)

            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            ' Runs after operacao is cleared, so the shared edit controls receive the browsing
            ' state.
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEANA, operacao)

        End If

        Exit Function

TrataErro:
        ' Without a retry the function returns False and the record stays pending.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If

    End Function

    Public Sub EditarCancelarCadastro()
        ' Cancela a inclusão ou alteração do cadastro

        On Error GoTo TrataErro

        If operacao <> "" Then

            ' Drops the pending AddNew or Edit and goes back to the record shown before it began.
            tbm_Anamneses.CancelUpdate()

            operacao = ""

            ' BOOKMA was saved only when records existed; an inclusion into an empty table leaves
            ' no record to return to, so the fields are cleared.
            If tbm_Anamneses.RecordCount > 0 Then
                tbm_Anamneses.Bookmark = System.Text.Encoding.Unicode.GetBytes(BOOKMA)
                VariaveisRecupera()
            Else
                VariaveisLimpa()
            End If

            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEANA, operacao)

        End If

        Exit Sub

TrataErro:
        ' Without a retry the next statement runs, so the form still returns to browsing.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        Resume Next

    End Sub

    ''' <summary>
    ''' Fills the global search parameters read by frm_Localizar: table name, no filter, two sort
    ''' choices each given as caption, field and code, and the fields to list. vag_RETPES(0) starts
    ''' at -1; a value still below 0 afterwards means nothing was chosen, otherwise it is the NUMANA
    ''' to show.
    ''' </summary>
    Public Sub EditarLocalizarCadastro()

        Dim ENCLOC As Boolean

        ' ReDim resets both arrays before they are filled.
        ReDim vag_CAMPES(1)
        ReDim vag_ORDPES(1, 3)

        ENCLOC = tbm_Anamneses.RecordCount > 0
        If ENCLOC = True Then

            vag_TABPES = Tabela
            vag_FILPES = ""

            vag_ORDPES(0, 1) = "Número da Anamnese"
            vag_ORDPES(0, 2) = "NUMANA"
            vag_ORDPES(0, 3) = "CN"
            vag_ORDPES(1, 1) = "Título da Anamnese"
            vag_ORDPES(1, 2) = "TITANA"
            vag_ORDPES(1, 3) = "A"

            vag_CAMPES(0) = "NUMANA"
            vag_CAMPES(1) = "TITANA"

            vag_MULPES = False
            vag_RETPES(0) = -1

            mdg_LerFormulario(frm_Localizar, 1, 9)
            If vag_RETPES(0) >= 0 Then
                LocalizaRegistro(vag_RETPES(0))
            End If

        Else

            MsgBox("Não há nenhuma Anamnese cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")

        End If

    End Sub

    ''' <summary>
    ''' Closing passes through FormClosing, which deals with any pending edit.
    ''' </summary>
    Public Sub EditarFecharCadastro()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Seeks Num on the NUMANA index and then restores the browse index. When that index was
    ''' TITANA, the found title is sought again on TITANA so the position fits title order: Num 7
    ''' titled "ASMA" leads to a second seek on "ASMA".
    ''' </summary>
    Public Function LocalizaRegistro(ByRef Num As Short) As Boolean

        Dim CHAPRI As String

        If tbm_Anamneses.RecordCount <> 0 Then

            CHAPRI = tbm_Anamneses.Index

            tbm_Anamneses.Index = "NUMANA"
            tbm_Anamneses.Seek("=", Num)

            If tbm_Anamneses.NoMatch = False Then
                Select Case CHAPRI
                    Case "NUMANA"
                        LocalizaRegistro = True
                        VariaveisRecupera()
                    Case "TITANA"
                        Dim TABANA As String
                        TABANA = tbm_Anamneses.Fields("TITANA").Value
                        tbm_Anamneses.Index = "TITANA"
                        tbm_Anamneses.Seek("=", TABANA)
                        If tbm_Anamneses.NoMatch = False Then
                            LocalizaRegistro = True
                            VariaveisRecupera()
                        Else
                            LocalizaRegistro = False
                            MsgBox("Anamnese excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        End If
                End Select
            Else
                ' A number not found means the record is gone; the browse index is put back and
                ' the form moves to the last record.
                tbm_Anamneses.Index = CHAPRI
                LocalizaRegistro = False
                MsgBox("Anamnese excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                EditarUltimoCadastro()
            End If

        Else

            VariaveisLimpa()
            MsgBox("Não há nenhuma Anamnese cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")

        End If

    End Function

    ''' <summary>
    ''' Sets fixed tips for every control; moving the mouse over Cancelar replaces its tip with one
    ''' that names the pending operation.
    ''' </summary>
    Public Sub ConfiguraToolTipText()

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
        ToolTip1.SetToolTip(txt_TITANA, "Digite o título da Anamnese")
        ToolTip1.SetToolTip(cbo_ESPECI, "Escolha a especialidade a qual a Anamnese pertence")
        ToolTip1.SetToolTip(txt_TEXANA, "Digite o texto da Anamnese")

    End Sub

End Class
