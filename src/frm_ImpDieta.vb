''' <summary>
''' Lets the user compose a diet text for a patient, then print it or send it by e-mail or
''' WhatsApp/SMS, and optionally save it as a "Dieta" entry in the Condutas table. On load it fills
''' the doctor combo, presets patient and date, builds the doctor and specialty SQL filters and
''' opens Condutas for appending. Each output path first runs VerificaPaciente, which sets NumPac
''' and leaves tbc_Pacientes on the chosen patient, then VerificaTexto, then builds the outgoing
''' text from that record with MontaTexto or MontaTextoEmailWhats. After a successful output,
''' operacao is cleared before the form closes; while operacao is non-empty, closing asks whether to
''' print first.
''' </summary>
Friend Class frm_ImpDieta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opened append-only by AbrirTabelas; each save calls AddNew, lets VariaveisSalvar fill the
    ''' row and commits with Update.
    ''' </summary>
    Dim tbm_Condutas As DAO.Recordset
    ''' <summary>
    ''' Reopened by every patient lookup; after a successful VerificaPaciente it holds the patient
    ''' row read by the text builders and by the e-mail and WhatsApp paths.
    ''' </summary>
    Dim tbc_Pacientes As DAO.Recordset
    ''' <summary>
    ''' Reopened by LocalizarDieta for the existence check and by LocalizaDieta for each chosen
    ''' template.
    ''' </summary>
    Dim tbc_Dietas As DAO.Recordset

    ''' <summary>
    ''' Base queries set in AbrirTabelas; because of TOP 1, every lookup built on them returns at
    ''' most one row, so RecordCount &gt; 0 only means a match exists.
    ''' </summary>
    Dim SelectGerPac As String
    Dim SelectGerDie As String

    Dim SelectManPac As String
    Dim SelectManDie As String

    ''' <summary>
    ''' SQL conditions rebuilt by AtivarFiltros from the selected doctor; patient queries begin
    ''' their WHERE with FiltroMed and diet queries with FiltroEsp.
    ''' </summary>
    Dim FiltroMed As String
    Dim FiltroEsp As String

    ''' <summary>
    ''' Extra " and ..." clauses appended to those filters to pin down one exact patient or diet.
    ''' </summary>
    Dim FiltroManPac As String
    Dim FiltroManDie As String

    ''' <summary>
    ''' A failed VerificaPaciente leaves this unchanged; every save path stops on that failure
    ''' before VariaveisSalvar runs.
    ''' </summary>
    Dim NumPac As Integer
    ''' <summary>
    ''' Copy count taken from the Cbo_Vias item data (1 to 3) and passed to the print routine.
    ''' </summary>
    Dim QtdVia As Short

    ''' <summary>
    ''' Non-empty while a diet is being composed; FormClosing and EditarCancelarCadastro prompt only
    ''' while it is set, and Activated passes it to the shared edit-control helper.
    ''' </summary>
    Public operacao As String
    Private Sub frm_ImpDieta_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Sistema esta sendo carregado

        Call mdg_CentralizaFormulario(Me, 0)
        ' Cleared before VariaveisLimpa sets the doctor combo index. That raises
        ' SelectedIndexChanged, whose handler looks the patient up only when this box has text,
        ' and that lookup needs SelectGerPac, which AbrirTabelas has not set yet.
        txt_NOMPAC.Text = ""

        Call TabelaMedicos()
        Call VariaveisLimpa()
        Call AtivarFiltros()

        'Tenta conectar as tabelas se nao conseguir sai do sistema
        If AbrirTabelas() Then
            Call ConfiguraToolTipText()
            operacao = "impressão"
            Call HabilitaObjetosdeDados(True)
            ' Global flag recording whether the form managed to open its table.
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If

    End Sub

    Private Sub frm_ImpDieta_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        'Entrou no frm_ImpDieta
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Impressão de Dieta")
        ' Re-enables the shared edit controls each time this window gets focus, using vag_ACIDIE
        ' and the current operacao; Deactivate turns them off again.
        Call mdg_ObjetosEdicaoHabilita("geral", vag_ACIDIE, operacao)
    End Sub

    Private Sub frm_ImpDieta_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' F10 is a shortcut for the diet template locator, the same action as cmd_Dietas.
        If KeyCode = System.Windows.Forms.Keys.F10 Then Call LocalizarDieta()
    End Sub

    Private Sub frm_ImpDieta_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        'Saiu do frm_ImpDieta
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub

    Private Sub frm_ImpDieta_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        'descarrega formulario
        If operacao <> "" Then
            ' vbOKCancel (1) plus vbAbortRetryIgnore (2) adds up to 3, the Yes/No/Cancel button
            ' set, which is why the cases below test Yes, No and Cancel.
            Select Case MsgBox("Imprime Dieta ?", vbOKCancel + vbAbortRetryIgnore + vbQuestion, "ATENÇÃO")
                Case vbCancel
                    'So retorna ao sistema
                    vag_JanelasFechadas = False
                    e.Cancel = True

                Case vbYes
                    'Tenta imprimir, se houver problema volta
                    If EditarImprimirCadastro() = False Then
                        ' The print path validates first; if validation fails or the report
                        ' routine does not report success, closing is cancelled. On success it has
                        ' already cleared operacao and called Close itself.
                        vag_JanelasFechadas = False
                        e.Cancel = True
                    End If

                Case vbNo
                    'Sai sem imprimir
                    Call mdg_ObjetosEdicaoDesabilita()
            End Select
        Else
            ' Nothing pending, so only the shared edit controls are turned off.
            Call mdg_ObjetosEdicaoDesabilita()
        End If
    End Sub

    Private Sub cbo_Medico_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_MEDICO.SelectedIndexChanged
        ' A doctor change rebuilds the filters, then rechecks the typed patient under the new
        ' doctor filter so NumPac and tbc_Pacientes match it.
        Call AtivarFiltros()
        ' Len returns a number; any non-zero length counts as True.
        If Len(Trim(txt_NOMPAC.Text)) Then
            Call VerificaPaciente(txt_NOMPAC.Text)
            txt_NOMPAC.Focus()
        End If
    End Sub

    Private Sub txt_NOMPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Upper-cases each typed character before the box receives it.
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cmd_Paciente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Paciente.Click
        Call LocalizarPaciente()
    End Sub

    Private Sub cmd_Dietas_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Dietas.Click
        Call LocalizarDieta()
    End Sub

    Public Sub cmd_VerificarOrtografia_Click(sender As Object, e As EventArgs) Handles cmd_VerificarOrtografia.Click
        txt_TEXTOO.Text = mdg_VerificadorOrtografico(txt_TEXTOO.Text)
    End Sub

    Private Sub cmd_Imprimir_Click(sender As Object, e As EventArgs) Handles cmd_Imprimir.Click
        Call EditarImprimirCadastro()
    End Sub

    Private Sub cmd_EnvioEmail_Click(sender As Object, e As EventArgs) Handles cmd_EnvioEmail.Click
        Call EditarEmailCadastro()
    End Sub

    Private Sub cmd_EnvioWhatsAppSMS_Click(sender As Object, e As EventArgs) Handles cmd_EnvioWhatsAppSMS.Click
        Call EditarWhatsAppCadastro()
    End Sub

    Private Sub cmd_Cancelar_Click(sender As Object, e As EventArgs) Handles cmd_Cancelar.Click
        Call EditarCancelarCadastro()
    End Sub

    ''' <summary>
    ''' Fills cbo_MEDICO with items whose data is the doctor number and whose text is vag_SIGMED.
    ''' The global doctor arrays are 1-based, hence i + 1. With a logged-in doctor (vag_MEDUSU
    ''' non-zero), only that doctor is listed; otherwise every doctor not flagged in vag_CANMED is
    ''' listed.
    ''' </summary>
    Public Sub TabelaMedicos()

        Dim intcont As Short

        cbo_MEDICO.Items.Clear()
        'Carrega combo com médicos cadastrados só se não houver médico logado no sistema
        If vag_MEDUSU Then
            cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        Else
            intcont = 0
            For i As Short = 0 To vag_QTDMED - 1
                If Not vag_CANMED(i + 1) Then
                    cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(i + 1), vag_SIGMED(i + 1)))
                    intcont = intcont + 1
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Sets the base SELECTs and opens Condutas as an append-only dynaset. On error, mdg_TrataErro
    ''' decides: True retries the failing statement with Resume, False returns False so Load sets
    ''' vag_SITFRM to False.
    ''' </summary>
    Public Function AbrirTabelas() As Boolean
        On Error GoTo TrataError

        SelectGerPac = "select top 1 * from Pacientes"
        SelectGerDie = "select top 1 * from Dietas"

        tbm_Condutas = dbg_Sistema.OpenRecordset("Condutas", DAO.RecordsetTypeEnum.dbOpenDynaset, DAO.RecordsetOptionEnum.dbAppendOnly)

        'Se conseguiu abrir todas, retorna true
        AbrirTabelas = True

Sair:
        Exit Function

TrataError:
        If mdg_TrataErro(Err.Number, Err.Description, "Dieta") Then Resume

        AbrirTabelas = False
        GoTo Sair
    End Function
    ''' <summary>
    ''' Resets the inputs. A non-zero global vag_NUMPAC preloads that patient and selects their main
    ''' doctor, and ProcuraMedico falls back to index 0 when that doctor is not in the combo.
    ''' Cbo_Vias items carry the copy count as data, so index 0 means 1 copy.
    ''' </summary>
    Public Sub VariaveisLimpa()
        If vag_NUMPAC Then
            NumPac = vag_NUMPAC
            cbo_MEDICO.SelectedIndex = ProcuraMedico(vag_MEDNUM) 'Medico principal
            txt_NOMPAC.Text = vag_NOMPAC
        Else
            NumPac = 0
            cbo_MEDICO.SelectedIndex = 0
            txt_NOMPAC.Text = ""

        End If

        txt_DATCON.Value = Today
        txt_TEXTOO.Text = ""

        Cbo_Vias.Items.Clear()
        Cbo_Vias.Items.Add(New MeuItemData(1, "1 via"))
        Cbo_Vias.Items.Add(New MeuItemData(2, "2 vias"))
        Cbo_Vias.Items.Add(New MeuItemData(3, "3 vias"))
        Cbo_Vias.SelectedIndex = 0 '1 via so

    End Sub
    ''' <summary>
    ''' Fills the row opened by the caller's tbm_Condutas.AddNew; the caller commits with Update
    ''' only if this returns True. MeioEnvio names the channel: empty for print, otherwise a note
    ''' line is appended. For example, "e-mail" gives the diet text, a line break, then "OBS:
    ''' Enviado por e-mail".
    ''' </summary>
    Public Function VariaveisSalvar(ByVal MeioEnvio As String) As Boolean
        On Error GoTo TrataError

        'Salva Dieta no banco de dados
        tbm_Condutas.Fields("NUMPAC").Value = NumPac
        ' The doctor number comes from the combo item data, not from its index.
        tbm_Condutas.Fields("MEDICO").Value = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)

        ' A value that is not a date is stored as NULL.
        If IsDate(txt_DATCON.Value) Then
            tbm_Condutas.Fields("DATCON").Value = txt_DATCON.Value
        Else
            tbm_Condutas.Fields("DATCON").Value = System.DBNull.Value
        End If

        tbm_Condutas.Fields("TIPCON").Value = "Dieta"

        If Trim(MeioEnvio) = "" Then
            tbm_Condutas.Fields("TEXCON").Value = txt_TEXTOO.Text
        Else
            tbm_Condutas.Fields("TEXCON").Value = txt_TEXTOO.Text & vbNewLine & "OBS: Enviado por " & MeioEnvio
        End If

        tbm_Condutas.Fields("TIPMOD").Value = 0
        tbm_Condutas.Fields("USUCRI").Value = vag_NOMUSU
        tbm_Condutas.Fields("DATCRI").Value = Now
        tbm_Condutas.Fields("CRIPTO").Value = 0

        VariaveisSalvar = True

Sair:
        Exit Function

TrataError:
        ' When the handler does not retry, this returns False, so the caller skips Update and the
        ' row is not committed.
        If mdg_TrataErro(Err.Number, Err.Description, "Dieta") Then Resume
        VariaveisSalvar = False
        MsgBox("Dieta não foi salva.", vbExclamation, "ATENÇÃO")
        GoTo Sair
    End Function
    ''' <summary>
    ''' Accepts a blank string or anything IsDate can parse; only a non-empty unparsable value warns
    ''' and returns False.
    ''' </summary>
    Public Function Verificadata(ByRef DAT As String) As Boolean
        'inserir data correta
        If Not IsDate(DAT) And DAT <> "" Then
            MsgBox("Data inválida, digite no formato dia/mês/ano !", vbExclamation, "ATENÇÃO")
            Verificadata = False
        Else
            Verificadata = True
        End If
    End Function

    ''' <summary>
    ''' Looks up the patient by exact trimmed name, within the doctor filter plus the global
    ''' vag_FilPacExcObtCan condition. On a hit it sets NumPac and leaves tbc_Pacientes on that row
    ''' for the callers. On a miss it uses mdg_LocalizaBDNome to tell a name that exists nowhere
    ''' from one excluded by those conditions, shows the matching message, and reopens tbc_Pacientes
    ''' with the doctor filter only. A blank name shows a prompt and returns the default False.
    ''' </summary>
    Public Function VerificaPaciente(ByRef NOM As String) As Boolean
        'Verifica Paciente digitado
        If Trim(NOM) <> "" Then
            ' Single quotes are doubled so that a name containing an apostrophe stays inside the
            ' SQL string literal.
            FiltroManPac = " and NOMPAC = '" & Replace(Trim(NOM), "'", "''") & "'"
            ' FiltroMed opens the WHERE clause, so vag_FilPacExcObtCan and FiltroManPac must each
            ' be empty or start with " and".
            SelectManPac = SelectGerPac & " where " & FiltroMed & vag_FilPacExcObtCan & FiltroManPac
            tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac)

            If tbc_Pacientes.RecordCount > 0 Then
                VerificaPaciente = True
                NumPac = tbc_Pacientes.Fields("NUMPAC").Value
            Else
                If mdg_LocalizaBDNome("Pacientes", NOM).RecordCount = 0 Then
                    MsgBox("Paciente inexistente !" & vbCr &
                           "Digite parcialmente o nome paciente e clique" & vbCr &
                           "na Lupa ao lado para localizá-lo", vbExclamation, "ATENÇÃO")
                Else
                    MsgBox("Paciente excluído, óbito ou cancelado !" & vbCr &
                           "Emissão de dieta bloqueada para este paciente," & vbCr &
                           "escolha outro paciente ou modifique o cadastro deste" & vbCr &
                           "paciente.", vbExclamation, "ATENÇÃO")
                End If
                VerificaPaciente = False
                SelectManPac = SelectGerPac & " where " & FiltroMed
                tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac, , DAO.RecordsetOptionEnum.dbAppendOnly)
            End If
        Else
            MsgBox("Digite nome do Paciente !", vbExclamation, "ATENÇÃO")
        End If

    End Function
    ''' <summary>
    ''' Requires at least 5 characters after trimming: "Sopa" (4) is rejected and "Sopas" passes.
    ''' </summary>
    Public Function VerificaTexto(ByRef TEX As String) As Boolean
        'Verifica Dieta digitada
        If Len(Trim(TEX)) < 5 Then
            MsgBox("Texto inválido !", vbExclamation, "ATENÇÃO")
            VerificaTexto = False
        Else
            VerificaTexto = True
        End If
    End Function

    ''' <summary>
    ''' Scans the combo for an item whose data equals doctor number CON and returns that index; Exit
    ''' For keeps intIndex at the match. With no match it returns 0, the first item, so a match at
    ''' index 0 and no match give the same result.
    ''' </summary>
    Public Function ProcuraMedico(ByRef CON As Short) As Short
        'Procura medico por num de registro
        Dim intIndex As Short
        Dim bytAchei As Boolean

        bytAchei = False
        For intIndex = 0 To cbo_MEDICO.Items.Count - 1
            If GetItemDataCbox(cbo_MEDICO, intIndex) = CON Then
                bytAchei = True
                Exit For
            End If
        Next
        ProcuraMedico = IIf(bytAchei, intIndex, 0)

    End Function

    ''' <summary>
    ''' Callers pass True or False. These arrive as the strings "True"/"False" and are converted
    ''' back to Boolean on each Enabled assignment. The WhatsApp button ignores CON and follows
    ''' vag_yourTipMessage alone.
    ''' </summary>
    Public Sub HabilitaObjetosdeDados(ByRef CON As String)
        'Habilita objetos de dados
        txt_DATCON.Enabled = CON
        cbo_MEDICO.Enabled = CON
        cmd_Paciente.Enabled = CON
        txt_NOMPAC.Enabled = CON
        cmd_Dietas.Enabled = CON
        txt_TEXTOO.Enabled = CON

        'Liberação do WhatsApp para Envio de Mensagem
        If vag_yourTipMessage Then
            cmd_EnvioWhatsAppSMS.Enabled = True
        Else
            cmd_EnvioWhatsAppSMS.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Print path. It reads the copy count, validates the patient and the text, then calls
    ''' mdg_ImprimirRelatorio. It returns True only when that routine reports success, after the
    ''' optional save, clearing operacao, disabling inputs and closing. A validation failure
    ''' refocuses the rejected field and returns False.
    ''' </summary>
    Public Function EditarImprimirCadastro() As Boolean
        On Error GoTo TrataError

        'Imprime os dados na tela
        Cursor.Current = Cursors.WaitCursor

        'Variavel de emissão e impressao
        EditarImprimirCadastro = False
        QtdVia = GetItemDataCbox(Cbo_Vias, Cbo_Vias.SelectedIndex)

        'Critica dados
        If Not VerificaPaciente(txt_NOMPAC.Text) Then
            txt_NOMPAC.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If

        If Not VerificaTexto(txt_TEXTOO.Text) Then
            txt_TEXTOO.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If

        'Traz dados na tela
        Cursor.Current = Cursors.Default

        'Chama rotina de impresssão ao final deve retornar se imprimiu ou não
        If mdg_ImprimirRelatorio("DIETA", MontaTexto(), txt_DATCON.Value, GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex), QtdVia) Then
            'Deve perguntar se imprimiu corretamente
            If MsgBox("Salva dieta no cadastro de condutas do Paciente ?", vbYesNo + vbQuestion, "ATENÇÃO") = vbYes Then
                Cursor.Current = Cursors.WaitCursor
                ' AddNew must precede the field assignments in VariaveisSalvar; if that call
                ' fails, Update is skipped and nothing is committed.
                tbm_Condutas.AddNew()
                If VariaveisSalvar("") Then tbm_Condutas.Update(1)
                Cursor.Current = Cursors.Default
            End If
            ' operacao is cleared before Close so that FormClosing skips its print prompt.
            operacao = ""
            Call HabilitaObjetosdeDados(False)
            Me.Close()

            EditarImprimirCadastro = True
        End If

        Cursor.Current = Cursors.Default

Sair:
        Exit Function

TrataError:
        If mdg_TrataErro(Err.Number, Err.Description, "Dieta") Then Resume
        GoTo Sair
    End Function

    ''' <summary>
    ''' E-mail path, with the same shape as printing. After VerificaPaciente it reads the name and
    ''' EMAPAC from tbc_Pacientes, turning NULL into an empty string, builds the body with
    ''' MontaTextoEmailWhats and passes both to mdg_EnvioEmail. A True result leads to the optional
    ''' save tagged "e-mail" and to closing the form.
    ''' </summary>
    Public Function EditarEmailCadastro() As Boolean
        Dim strPacienteNome As String = ""
        Dim strPacienteEmail As String = ""
        Dim strMensagemTexto As String = ""

        On Error GoTo TrataError

        'Imprime os dados na tela
        EditarEmailCadastro = False
        Cursor.Current = Cursors.WaitCursor

        'Critica dados
        If Not VerificaPaciente(txt_NOMPAC.Text) Then
            txt_NOMPAC.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        Else
            strPacienteNome = Trim(tbc_Pacientes.Fields("NOMPAC").Value)
            If IsDBNull(tbc_Pacientes.Fields("EMAPAC").Value) Then
                strPacienteEmail = ""
            Else
                strPacienteEmail = Trim(tbc_Pacientes.Fields("EMAPAC").Value)
            End If
        End If

        If Not VerificaTexto(txt_TEXTOO.Text) Then
            txt_TEXTOO.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        Else
            strMensagemTexto = MontaTextoEmailWhats()
        End If

        'Traz dados na tela
        Cursor.Current = Cursors.Default

        'Chama rotina de envio ao final deve retornar se enviou ou não
        If mdg_EnvioEmail(strPacienteNome, strPacienteEmail, "DIETA", strMensagemTexto, "", False, True) Then
            'Deve perguntar se enviou corretamente
            If MsgBox("Salva dieta no cadastro de condutas do Paciente ?", vbYesNo + vbQuestion, "ATENÇÃO") = vbYes Then
                Cursor.Current = Cursors.WaitCursor
                tbm_Condutas.AddNew()
                If VariaveisSalvar("e-mail") Then tbm_Condutas.Update(1)
                Cursor.Current = Cursors.Default
            End If
            operacao = ""
            Call HabilitaObjetosdeDados(False)
            Me.Close()

            EditarEmailCadastro = True
        End If

Sair:
        Exit Function

TrataError:
        If mdg_TrataErro(Err.Number, Err.Description, "Dieta") Then Resume
        GoTo Sair
    End Function

    ''' <summary>
    ''' WhatsApp/SMS path. It reads both patient phones and picks one that passes the mobile test.
    ''' It appends a do-not-reply line to the body and hands it to SendMessageWhatsAPPorSMS,
    ''' together with vag_yourTipMessage and the number prefixed by vag_yourDDIPhone. No result of
    ''' that call is checked, so the save question and close follow whenever a number passes the
    ''' test.
    ''' </summary>
    Public Function EditarWhatsAppCadastro() As Boolean
        Dim strPacienteNome As String = ""
        Dim strPacienteTerp1 As String = ""
        Dim strPacienteTerp2 As String = ""
        Dim strPacienteTel As String = ""
        Dim strMessage As String = ""

        On Error GoTo TrataError

        'Imprime os dados na tela
        EditarWhatsAppCadastro = False
        Cursor.Current = Cursors.WaitCursor

        'Critica dados
        If Not VerificaPaciente(txt_NOMPAC.Text) Then
            txt_NOMPAC.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        Else
            strPacienteNome = Trim(tbc_Pacientes.Fields("NOMPAC").Value)
            If IsDBNull(tbc_Pacientes.Fields("TE1PAC").Value) Then
                strPacienteTerp1 = ""
            Else
                strPacienteTerp1 = Trim(tbc_Pacientes.Fields("TE1PAC").Value)
            End If
            If IsDBNull(tbc_Pacientes.Fields("TE2PAC").Value) Then
                strPacienteTerp2 = ""
            Else
                strPacienteTerp2 = Trim(tbc_Pacientes.Fields("TE2PAC").Value)
            End If
        End If

        If Not VerificaTexto(txt_TEXTOO.Text) Then
            txt_TEXTOO.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        Else
            strMessage = MontaTextoEmailWhats()
            strMessage = strMessage & vbNewLine & vbNewLine
            strMessage = strMessage & "Não responda esta mensagem, caso queira manter contato utilize os telefones acima"
        End If

        'Traz dados na tela
        Cursor.Current = Cursors.Default

        'Vai verificar se Terp2 é celular pois provavelmente o Terp1 é fixo
        strPacienteTel = mdg_SoNumero(strPacienteTerp1)
        ' Phone 1 is kept only if it has 11 or more digits and its third digit is 9; with a
        ' two-digit area code first, that 9 is the first digit after the code. A 10-digit number,
        ' or one whose third digit is not 9, falls back to phone 2.
        If Len(strPacienteTel) < 11 Or Mid(strPacienteTel, 3, 1) <> "9" Then
            strPacienteTel = mdg_SoNumero(strPacienteTerp2)
        End If

        'Chama rotina de envio se o telefone for celular
        If Len(strPacienteTel) > 10 And Mid(strPacienteTel, 3, 1) = "9" Then
            Call SendMessageWhatsAPPorSMS(vag_yourTipMessage, vag_yourDDIPhone & Trim(strPacienteTel), strMessage)
            'Deve perguntar se enviou corretamente
            If MsgBox("Salva dieta no cadastro de condutas do Paciente ?", vbYesNo + vbQuestion, "ATENÇÃO") = vbYes Then
                Cursor.Current = Cursors.WaitCursor
                tbm_Condutas.AddNew()
                If VariaveisSalvar("WhatsApp") Then tbm_Condutas.Update(1)
                Cursor.Current = Cursors.Default
            End If
            operacao = ""
            Call HabilitaObjetosdeDados(False)
            Me.Close()

            EditarWhatsAppCadastro = True
        Else
            MsgBox("Telefone inválido, regularize o telefone no cadastro do paciente, lembre que para este recurso é necessario DDD + telefone !", vbExclamation, "ATENÇÃO")
        End If

Sair:
        Exit Function

TrataError:
        If mdg_TrataErro(Err.Number, Err.Description, "Dieta") Then Resume
        GoTo Sair
    End Function

    ''' <summary>
    ''' Asks only while operacao is set, with No as the default button. Clearing operacao before
    ''' Close keeps FormClosing from prompting again.
    ''' </summary>
    Public Sub EditarCancelarCadastro()
        'Confirma se realmente deseja sair.
        If operacao <> "" Then
            If MsgBox("Abandona emissão da Dieta ?", vbYesNo + vbQuestion + vbDefaultButton2, "ATENÇÃO") = vbYes Then
                operacao = ""
                Me.Close()
            Else
                'Desistiu de cancelar
                txt_DATCON.Focus()
            End If
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds FiltroMed and FiltroEsp from the selected doctor's number. A value of 0 applies no
    ''' restriction; any other value matches rows with 0 or that value, e.g. doctor 3 gives "(MEDICO
    ''' = 0 or MEDICO = 3)". The specialty comes from vag_ESPMED indexed by the doctor number and
    ''' follows the same rule on ESPECI.
    ''' </summary>
    Public Sub AtivarFiltros()
        'Ativa filtros de visualização e inserção
        Dim intMed As Short = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
        Dim intEsp As Short

        If intMed = 0 Then
            FiltroMed = "MEDICO > -1 "     'pega todos
        Else
            FiltroMed = "(MEDICO = 0 or MEDICO = " & intMed & ")"     'pega todos 0 ou = ao escolhido
        End If

        intEsp = vag_ESPMED(intMed)
        If intEsp = 0 Then
            FiltroEsp = "ESPECI > -1 "     'pega todos
        Else
            FiltroEsp = "(ESPECI = 0 or ESPECI = " & intEsp & ")"     'pega todos 0 ou = ao escolhido
        End If

    End Sub

    ''' <summary>
    ''' Configures the shared locator globals, then opens frm_Localizar. Each vag_ORDPES row is a
    ''' sort option holding a label, a field and a mode code, and vag_CAMPES lists the columns
    ''' shown. Selection is single, limited by FiltroMed only, and starts from the typed name as
    ''' search text.
    ''' </summary>
    Public Sub LocalizarPaciente()
        'Localiza paciente cadastrado
        ReDim vag_ORDPES(2, 3)                             '1a ordem, 2 = n Campos  -  Descrições da ordem
        vag_ORDPES(0, 1) = "Código do Paciente"
        vag_ORDPES(0, 2) = "NUMPAC"
        vag_ORDPES(0, 3) = "CN"
        vag_ORDPES(1, 1) = "Nome do Paciente"
        vag_ORDPES(1, 2) = "NOMPAC"
        vag_ORDPES(1, 3) = "A"
        vag_ORDPES(2, 1) = "Sobrenome do Paciente"
        vag_ORDPES(2, 2) = "NOMPAC"
        vag_ORDPES(2, 3) = "S"

        ReDim vag_CAMPES(2)
        vag_CAMPES(0) = "NUMPAC"
        vag_CAMPES(1) = "NOMPAC"
        vag_CAMPES(2) = "DTNPAC"

        vag_MULPES = False
        vag_TABPES = "Pacientes"
        vag_FILPES = FiltroMed
        vag_TXTPES = Trim(txt_NOMPAC.Text)

        ' Slot 0 is preset to -1; the test below treats a value still below 0 as no choice made.
        vag_RETPES(0) = -1 'Coloca numero invalido para desativar escolha de itens
        Call mdg_LerFormulario(frm_Localizar, 1, 9)       'Abre form para localizar dado

        If vag_RETPES(0) >= 0 Then                       'Escolheu um paciente
            Call LocalizaPaciente(vag_RETPES(0))
        End If

    End Sub

    ''' <summary>
    ''' Reloads the patient by number under FiltroMed only, without the vag_FilPacExcObtCan
    ''' condition; a later VerificaPaciente on the copied name applies it. An empty result is
    ''' reported as deleted by another user.
    ''' </summary>
    Public Sub LocalizaPaciente(ByRef Num As Object)
        'Localiza paciente invocando por codigo
        FiltroManPac = " and NUMPAC = " & Trim(Num)
        SelectManPac = SelectGerPac & " where " & FiltroMed & FiltroManPac
        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac)

        If tbc_Pacientes.RecordCount > 0 Then
            txt_NOMPAC.Text = tbc_Pacientes.Fields("NOMPAC").Value
            ' NumPac, which is saved into Condutas, is set here, in VerificaPaciente and in
            ' VariaveisLimpa.
            NumPac = tbc_Pacientes.Fields("NUMPAC").Value
        Else
            MsgBox("Paciente excluído por outro usuário !", vbExclamation, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' First checks, through the TOP 1 query under FiltroEsp, that at least one template is
    ''' visible, then opens the locator in multi-select mode. Each returned number is inserted at
    ''' the caret of txt_TEXTOO by LocalizaDieta, followed by another line break, so consecutive
    ''' templates are separated by a blank line.
    ''' </summary>
    Public Sub LocalizarDieta()
        'Emite relacao de dietas

        SelectManDie = SelectGerDie & " where " & FiltroEsp
        tbc_Dietas = dbg_Sistema.OpenRecordset(SelectManDie)

        ' ReDim without Preserve discards the earlier locator setup before it is configured for
        ' Dietas.
        ReDim vag_CAMPES(1)
        ReDim vag_ORDPES(1, 3)

        If tbc_Dietas.RecordCount > 0 Then
            vag_TABPES = "Dietas"
            vag_FILPES = FiltroEsp
            vag_ORDPES(0, 1) = "Número da Dieta"
            vag_ORDPES(0, 2) = "NUMDIE"
            vag_ORDPES(0, 3) = "CN"
            vag_ORDPES(1, 1) = "Título da Dieta"
            vag_ORDPES(1, 2) = "TITDIE"
            vag_ORDPES(1, 3) = "A"
            vag_CAMPES(0) = "NUMDIE"
            vag_CAMPES(1) = "TITDIE"

            'Coloca numero invalido para desativar escolha de itens
            vag_RETPES(0) = -1
            'Abre form para localizar dado
            vag_MULPES = True
            Call mdg_LerFormulario(frm_Localizar, 1, 9)

            If vag_RETPES(0) >= 0 Then
                ' Every slot up to UBound is treated as a chosen number; when one no longer
                ' exists, only the extra line break is inserted after the warning.
                For i As Short = 0 To UBound(vag_RETPES)
                    Call LocalizaDieta(vag_RETPES(i))
                    txt_TEXTOO.SelectedText = vbNewLine ' adicionando proxima linha
                Next
            End If
        Else
            MsgBox("Não há nenhuma Dieta cadastrada !", vbExclamation, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' Inserts TEXDIE plus CR LF at the current caret of txt_TEXTOO, replacing any selected text;
    ''' an empty result under FiltroEsp is reported as deleted by another user.
    ''' </summary>
    Public Sub LocalizaDieta(ByRef Num As Object)
        'Localiza Dieta invocando por codigo
        FiltroManDie = " and NUMDIE = " & Trim(Num)
        SelectManDie = SelectGerDie & " where " & FiltroEsp & FiltroManDie
        tbc_Dietas = dbg_Sistema.OpenRecordset(SelectManDie)

        If tbc_Dietas.RecordCount > 0 Then
            txt_TEXTOO.Focus()
            txt_TEXTOO.SelectedText = tbc_Dietas.Fields("TEXDIE").Value + vbCr + vbLf
        Else
            MsgBox("Dieta excluída por outro usuário !", vbExclamation, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' Builds the printed body: a salutation chosen by SEXPAC (1 gives Sr., 2 gives Sra., anything
    ''' else Sr(a).), the trimmed name, a blank line, then the diet text unchanged.
    ''' </summary>
    Public Function MontaTexto() As String
        'Monta Texto da receita e relatorio
        Select Case tbc_Pacientes.Fields("SEXPAC").Value
            Case 1 : MontaTexto = "Ao Sr.: " & Trim(txt_NOMPAC.Text) & vbNewLine
            Case 2 : MontaTexto = "À Sra.: " & Trim(txt_NOMPAC.Text) & vbNewLine
            Case Else : MontaTexto = "Ao Sr(a).: " & Trim(txt_NOMPAC.Text) & vbNewLine
        End Select
        MontaTexto = MontaTexto & vbNewLine
        MontaTexto = MontaTexto & txt_TEXTOO.Text

    End Function

    ''' <summary>
    ''' Builds the e-mail/WhatsApp body: the same salutation, a subject line, the diet text, a
    ''' place-and-date line, the doctor's signature block, then the address and phones from the
    ''' vag_*LIC globals. Every doctor array is indexed by the doctor number from the combo item
    ''' data, not by combo position.
    ''' </summary>
    Public Function MontaTextoEmailWhats() As String
        'Monta Email para envio
        Dim intMED As Integer

        intMED = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)

        Select Case tbc_Pacientes.Fields("SEXPAC").Value
            Case 1 : MontaTextoEmailWhats = "Ao Sr.: " & Trim(txt_NOMPAC.Text) & vbNewLine
            Case 2 : MontaTextoEmailWhats = "À Sra.: " & Trim(txt_NOMPAC.Text) & vbNewLine
            Case Else : MontaTextoEmailWhats = "Ao Sr(a).: " & Trim(txt_NOMPAC.Text) & vbNewLine
        End Select
        MontaTextoEmailWhats = MontaTextoEmailWhats & vbNewLine
        MontaTextoEmailWhats = MontaTextoEmailWhats & "Assunto: Dieta"
        MontaTextoEmailWhats = MontaTextoEmailWhats & vbNewLine & vbNewLine
        MontaTextoEmailWhats = MontaTextoEmailWhats & txt_TEXTOO.Text
        MontaTextoEmailWhats = MontaTextoEmailWhats & vbNewLine
        ' Uses today's date, with the month name from Format "MMMM" in the current culture; for
        ' example, on day 5 this gives the vag_CIDLIC text, ", 5 de ", the month name, " de " and
        ' the four-digit year.
        MontaTextoEmailWhats = MontaTextoEmailWhats & Trim(vag_CIDLIC) & ", " & Now.Day & " de " & Format(Now, "MMMM") & " de " & Format(Now, "yyyy")
        MontaTextoEmailWhats = MontaTextoEmailWhats & vbNewLine & vbNewLine
        Select Case vag_SEXMED(intMED) 'Sexo
            Case 1 : MontaTextoEmailWhats = MontaTextoEmailWhats & "Dr. " & vag_NOMMED(intMED)
            Case 2 : MontaTextoEmailWhats = MontaTextoEmailWhats & "Dra. " & vag_NOMMED(intMED)
            ' Any SEXMED other than 2 gets "Dr.".
            Case Else : MontaTextoEmailWhats = MontaTextoEmailWhats & "Dr. " & vag_NOMMED(intMED)
        End Select
        MontaTextoEmailWhats = MontaTextoEmailWhats & vbNewLine
        ' Joins the vag_CONREG entry selected by vag_CRGMED, a hyphen, vag_CUFMED, a space and
        ' vag_CRMMED.
        MontaTextoEmailWhats = MontaTextoEmailWhats & vag_CONREG(vag_CRGMED(intMED)) & "-" & vag_CUFMED(intMED) & " " & vag_CRMMED(intMED)
        MontaTextoEmailWhats = MontaTextoEmailWhats & vbNewLine

        ' Phone lines are added only when non-blank, so an empty phone leaves no label behind.
        If Len(Trim(vag_TREMED(intMED))) > 0 Then
            MontaTextoEmailWhats = MontaTextoEmailWhats & "Tel.Res.: " & vag_TREMED(intMED)
            MontaTextoEmailWhats = MontaTextoEmailWhats & vbNewLine
        End If

        If Len(Trim(vag_TCEMED(intMED))) > 0 Then
            MontaTextoEmailWhats = MontaTextoEmailWhats & "Tel.Cel.: " & vag_TCEMED(intMED)
            MontaTextoEmailWhats = MontaTextoEmailWhats & vbNewLine
        End If
        MontaTextoEmailWhats = MontaTextoEmailWhats & vbNewLine
        MontaTextoEmailWhats = MontaTextoEmailWhats & Trim(vag_ENDLIC) & " "
        MontaTextoEmailWhats = MontaTextoEmailWhats & Trim(vag_ENDNUM)
        ' Each of these two parts is appended after " - " only when non-blank.
        If Trim(vag_ENDCOM) <> "" Then MontaTextoEmailWhats = MontaTextoEmailWhats & " - " & Trim(vag_ENDCOM)
        If Trim(vag_BAILIC) <> "" Then MontaTextoEmailWhats = MontaTextoEmailWhats & " - " & Trim(vag_BAILIC)

        MontaTextoEmailWhats = MontaTextoEmailWhats & vbNewLine
        MontaTextoEmailWhats = MontaTextoEmailWhats & Trim(vag_TE1LIC)
        ' The second phone is added only when present, after " / ".
        If Trim(vag_TE2LIC) <> "" Then MontaTextoEmailWhats = MontaTextoEmailWhats & " / " & Trim(vag_TE2LIC)

    End Function

    ''' <summary>
    ''' Sets hover help for each input and button; Load calls this only after the table has opened.
    ''' </summary>
    Public Sub ConfiguraToolTipText()
        'Configura o ToolTipText de todos os objetos
        ToolTip1.SetToolTip(txt_DATCON, "Digite a data de emissão da dieta")
        ToolTip1.SetToolTip(cbo_MEDICO, "Escolha o Médico ou Profissional que está solicitando a dieta")
        ToolTip1.SetToolTip(txt_NOMPAC, "Digite o nome do Paciente o qual será emitido a dieta")
        ToolTip1.SetToolTip(cmd_Paciente, "Localiza Paciente cadastrado, para agilizar consulta digite parte do nome ao lado")
        ToolTip1.SetToolTip(cmd_Dietas, "Localiza e insere dietas (modelo) cadastradas")
        ToolTip1.SetToolTip(txt_TEXTOO, "Digite o texto da dieta ou insira dietas (modelo) cadastradas")
        ToolTip1.SetToolTip(cmd_VerificarOrtografia, "Clique aqui para iniciar a verificação ortográfica do texto acima")
        ToolTip1.SetToolTip(Cbo_Vias, "Selecione a quantidade de vias para impressão")
        ToolTip1.SetToolTip(cmd_Imprimir, "Imprime dieta")
        ToolTip1.SetToolTip(cmd_EnvioEmail, "Envia dieta para o e-mail do paciente ou outro a ser definido")
        ToolTip1.SetToolTip(cmd_EnvioWhatsAppSMS, "Envia dieta para WhatsApp do telefone registrado no cadastro do paciente")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela a emissão da dieta")

    End Sub

End Class
