' Builds a patient orientation text and delivers it by printing, e-mail or WhatsApp/SMS, then
' optionally appends it to the patient's conduct records. Load fills the doctor list and defaults,
' builds the doctor and specialty SQL filters, and opens the Condutas recordset for appending.
' Each delivery path first checks the patient with VerificaPaciente, which refreshes tbc_Pacientes
' and NumPac, and checks the text with VerificaTexto. It then composes the message from the
' patient's sex and the doctor's global data, offers to save, clears operacao and closes the form.
' The search helpers fill the shared vag_*PES globals before opening frm_Localizar and read the
' chosen keys back from vag_RETPES.
Imports System.Windows.Forms
Imports System.ComponentModel
Partial Friend Class frm_ImpOrientacao
        Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Opened append-only in AbrirTabelas; the three delivery paths only call AddNew/Update on it.
    ''' </summary>
    Dim tbm_Condutas As DAO.Recordset
    ''' <summary>
    ''' Holds the result of the last patient query; MontaTexto and the e-mail/WhatsApp paths read
    ''' NOMPAC, SEXPAC and contact fields from it, so VerificaPaciente must refresh it first.
    ''' </summary>
    Dim tbc_Pacientes As DAO.Recordset
    Dim tbc_Orientacoes As DAO.Recordset
    
    ''' <summary>
    ''' The SelectGer* strings are base "select top 1" queries set in AbrirTabelas; the SelectMan*
    ''' strings add " where " plus the current filters.
    ''' </summary>
    Dim SelectGerPac As String
    Dim SelectGerOri As String
    Dim SelectManPac As String
    Dim SelectManOri As String
    ''' <summary>
    ''' Rebuilt by AtivarFiltros from the selected doctor: FiltroMed restricts patient queries and
    ''' FiltroEsp restricts orientation template queries.
    ''' </summary>
    Dim FiltroMed As String
    Dim FiltroEsp As String
    Dim FiltroManPac As String
    Dim FiltroManOri As String
    Dim NumPac As Integer
    ''' <summary>
    ''' Copy count taken from the item data of Cbo_Vias (1 to 3) and passed to the report printer.
    ''' </summary>
    Dim QtdVia As Short
    ''' <summary>
    ''' Set to "impressão" after a successful load; a non-empty value means an emission is pending,
    ''' so closing or cancelling asks first. Each completed delivery or confirmed abandon clears it.
    ''' </summary>
    Public operacao As String
    Private Sub frm_ImpOrientacao_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        Call mdg_CentralizaFormulario(Me, 0)
        txt_NOMPAC.Text = ""
        ' Order matters: the doctor combo must be filled before VariaveisLimpa selects an entry in
        ' it, and AtivarFiltros reads that selection.
        Call TabelaMedicos()
        Call VariaveisLimpa()
        Call AtivarFiltros()
        ' vag_SITFRM tells the caller whether the form is usable; on failure the data controls
        ' stay disabled.
        If AbrirTabelas() Then
            Call ConfiguraToolTipText()
            operacao = "impressão"
            Call HabilitaObjetosdeDados(True)
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If
    End Sub
    Private Sub frm_ImpOrientacao_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Impressão de Orientação")
        Call mdg_ObjetosEdicaoHabilita("geral", vag_ACIORI, operacao)
    End Sub
    Private Sub frm_ImpOrientacao_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' F10 gives the same template search as the cmd_Orientacoes button.
        If KeyCode = System.Windows.Forms.Keys.F10 Then
            Call LocalizarOrientacao()
        End If
    End Sub
    Private Sub frm_ImpOrientacao_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub
    Private Sub frm_ImpOrientacao_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel keeps the form open. Yes tries to print and keeps the form open if printing does
        ' not finish. A successful print clears operacao and calls Me.Close itself, so that nested
        ' close takes the plain branch. vag_JanelasFechadas = False reports that the close was
        ' refused.
        If operacao <> "" Then
            Select Case MsgBox("Imprime Orientação ?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "ATENÇÃO")
                Case MsgBoxResult.Cancel
                    vag_JanelasFechadas = False
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    If EditarImprimirCadastro() Then
                    Else
                        vag_JanelasFechadas = False
                        e.Cancel = True
                    End If
                Case MsgBoxResult.No
                    Call mdg_ObjetosEdicaoDesabilita()
            End Select
        Else
            Call mdg_ObjetosEdicaoDesabilita()
        End If
    End Sub
    Private Sub cbo_Medico_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_MEDICO.SelectedIndexChanged
        Call AtivarFiltros()
        ' Len is non-zero only when the name has non-blank text. The patient is then re-checked
        ' under the new doctor filter, which can reject a patient belonging to another doctor.
        If Len(Trim(txt_NOMPAC.Text)) Then
            Call VerificaPaciente(txt_NOMPAC.Text)
            txt_NOMPAC.Focus()
        End If
    End Sub

    Private Sub txt_NOMPAC_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMPAC.KeyPress
        ' Upper-cases each typed character by round-tripping it through Asc/Chr; a resulting null
        ' character is swallowed.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cmd_Paciente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Paciente.Click
        Call LocalizarPaciente()
    End Sub

    Private Sub cmd_Orientacoes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Orientacoes.Click
        Call LocalizarOrientacao()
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
    ''' When the user is a doctor (vag_MEDUSU non-zero), only that doctor is listed. Otherwise every
    ''' doctor whose vag_CANMED flag is False is listed. The doctor arrays are indexed from 1, hence
    ''' codMed + 1. The item data is the doctor number and the display text is vag_SIGMED.
    ''' </summary>
    Sub TabelaMedicos()
        Dim numMed As Short
        cbo_MEDICO.Items.Clear()
        If vag_MEDUSU Then
            cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        Else
            numMed = 0
            For codMed As Short = 0 To vag_QTDMED - 1 Step 1
                If vag_CANMED(codMed + 1) = False Then
                    cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(codMed + 1), vag_SIGMED(codMed + 1)))
                    numMed += 1
                End If
            Next
        End If
    End Sub
        ''' <summary>
        ''' Only Condutas is opened here; patient and orientation recordsets are opened per query.
        ''' If mdg_TrataErro returns True, Resume retries the failing statement; otherwise the
        ''' function returns False.
        ''' </summary>
        Function AbrirTabelas() As Boolean
            On Error GoTo TrataErro
            SelectGerPac = "select top 1 * from Pacientes"
            SelectGerOri = "select top 1 * from Orientacoes"
            tbm_Condutas = dbg_Sistema.OpenRecordset("Condutas",, DAO.RecordsetOptionEnum.dbAppendOnly)
            AbrirTabelas = True
        Exit Function
TrataErro:
            If mdg_TrataErro(Err.Number, Err.Description, "Orientações") Then
                Resume
            End If
            AbrirTabelas = False
        End Function

    ''' <summary>
    ''' A preset vag_NUMPAC (non-zero) pre-fills the patient and selects that patient's doctor
    ''' through ProcuraMedico; otherwise the first doctor and a blank name are used. The copies
    ''' combo is rebuilt with item data 1 to 3 and defaults to 1 copy.
    ''' </summary>
    Sub VariaveisLimpa()
        If vag_NUMPAC Then
            NumPac = vag_NUMPAC
            cbo_MEDICO.SelectedIndex = ProcuraMedico(vag_MEDNUM)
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
        Cbo_Vias.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Fills the record the caller has just opened with AddNew; the caller must call Update only
    ''' when this returns True. For example, MeioEnvio "e-mail" stores the text plus a new line and
    ''' "OBS: Enviado por e-mail", while printing passes "" and stores the bare text. On error the
    ''' warning is shown and the pending row is never updated.
    ''' </summary>
    Function VariaveisSalvar(MeioEnvio As String) As Boolean
        On Error GoTo TrataErro
        tbm_Condutas.Fields("NUMPAC").Value = NumPac
        tbm_Condutas.Fields("MEDICO").Value = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
        If IsDate(txt_DATCON.Value) Then
            tbm_Condutas.Fields("DATCON").Value = txt_DATCON.Value
        Else
            tbm_Condutas.Fields("DATCON").Value = System.DBNull.Value
        End If
        tbm_Condutas.Fields("TIPCON").Value = "Orientação"
        If Trim(MeioEnvio) = "" Then
            tbm_Condutas.Fields("TEXCON").Value = txt_TEXTOO.Text
        Else
            tbm_Condutas.Fields("TEXCON").Value = txt_TEXTOO.Text & vbNewLine & "OBS: Enviado por " & MeioEnvio
        End If
        tbm_Condutas.Fields("TIPMOD").Value = vbFalse
        tbm_Condutas.Fields("USUCRI").Value = vag_NOMUSU
        tbm_Condutas.Fields("DATCRI").Value = Now
        tbm_Condutas.Fields("CRIPTO").Value = vbFalse
        VariaveisSalvar = True
        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Orientações") Then
            Resume
        End If
        VariaveisSalvar = False
        MsgBox("Orientação não foi salva.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function
    Function Verificadata(ByRef DAT As String) As Boolean
        ' An empty string counts as valid; only non-empty text that is not a date is rejected.
        If Not IsDate(DAT) And DAT <> "" Then
            MsgBox("Data inválida, digite no formato dia/mês/ano !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Verificadata = False
        Else
            Verificadata = True
        End If
    End Function
    ''' <summary>
    ''' Looks up an exact trimmed name under the doctor filter and vag_FilPacExcObtCan, and takes
    ''' NumPac from the single row that "top 1" returns. On a miss, mdg_LocalizaBDNome tells a
    ''' nonexistent patient apart from an excluded, deceased or cancelled one. tbc_Pacientes is then
    ''' reopened on the doctor filter alone. A blank name only shows a message, and the function
    ''' stays at its default False.
    ''' </summary>
    Function VerificaPaciente(ByRef NOM As String) As Boolean
        If Trim(NOM) <> "" Then
            ' Single quotes are doubled for the SQL literal, e.g. D'ÁVILA becomes NOMPAC =
            ' 'D''ÁVILA'.
            FiltroManPac = " and NOMPAC = '" & Replace(Trim(NOM), "'", "''") & "'"
            SelectManPac = SelectGerPac & " where " & FiltroMed & vag_FilPacExcObtCan & FiltroManPac
            tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac)
            If tbc_Pacientes.RecordCount > 0 Then
                VerificaPaciente = True
                NumPac = tbc_Pacientes.Fields("NUMPAC").Value
            Else
                If mdg_LocalizaBDNome("Pacientes", NOM).RecordCount = 0 Then
                    MsgBox("Paciente inexistente !" & Chr(13) & "Digite parcialmente o nome paciente e clique" & Chr(13) & "na Lupa ao lado para localizá-lo", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Else
                    MsgBox("Paciente excluído, óbito ou cancelado !" & Chr(13) & "Emissão de orientação bloqueada para este paciente," & Chr(13) & "escolha outro paciente ou modifique o cadastro deste" & Chr(13) & "paciente.", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If
                VerificaPaciente = False
                SelectManPac = SelectGerPac & " where " & FiltroMed
                tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac,, DAO.RecordsetOptionEnum.dbAppendOnly)
            End If
        Else
            MsgBox("Digite nome do Paciente !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function
    Function VerificaTexto(ByRef TEX As String) As Boolean
        ' Length is measured after trimming, so "  ok  " (2 characters) is rejected and at least 5
        ' non-edge characters are needed.
        If Len(Trim(TEX)) < 5 Then
            MsgBox("Texto inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaTexto = False
        Else
            VerificaTexto = True
        End If
    End Function
    ''' <summary>
    ''' Linear search over the combo's item data. After Exit For, numMed holds the matching index.
    ''' When no item matches, the loop runs past the end, so IIf falls back to index 0.
    ''' </summary>
    Function ProcuraMedico(ByRef CON As Short) As Short
        Dim SegLoc As Boolean
        Dim numMed As Short
        SegLoc = False
        For numMed = 0 To cbo_MEDICO.Items.Count - 1 Step 1
            If CON = GetItemDataCbox(cbo_MEDICO, numMed) Then
                SegLoc = True
                Exit For
            End If
        Next
        ProcuraMedico = IIf(SegLoc, numMed, 0)
    End Function
    ''' <summary>
    ''' Callers pass True or False, which the String parameter carries through to each Enabled
    ''' property. The WhatsApp button ignores CON and follows vag_yourTipMessage only.
    ''' </summary>
    Sub HabilitaObjetosdeDados(ByRef CON As String)
        txt_DATCON.Enabled = CON
        cbo_MEDICO.Enabled = CON
        cmd_Paciente.Enabled = CON
        txt_NOMPAC.Enabled = CON
        cmd_Orientacoes.Enabled = CON
        txt_TEXTOO.Enabled = CON

        If vag_yourTipMessage Then
            cmd_EnvioWhatsAppSMS.Enabled = True
        Else
            cmd_EnvioWhatsAppSMS.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Returns True only after a successful print and the form closing. Failed validation, a failed
    ''' print or an unresumed error leave False from the initial assignment and keep the form open,
    ''' which FormClosing relies on.
    ''' </summary>
    Function EditarImprimirCadastro() As Boolean
        On Error GoTo TrataErro


        Cursor.Current = Cursors.WaitCursor
        EditarImprimirCadastro = False
        ' The copy count is read before validation, so it reflects the combo even if the attempt
        ' is aborted.
        QtdVia = GetItemDataCbox(Cbo_Vias, Cbo_Vias.SelectedIndex)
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
        Cursor.Current = Cursors.Default
        ' The printer receives the salutation plus text, the emission date, the doctor number from
        ' the combo's item data, and the copy count.
        If mdg_ImprimirRelatorio("ORIENTAÇÃO", MontaTexto(), txt_DATCON.Value, GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex), QtdVia) Then
            If MsgBox("Salva orientação no cadastro de condutas do Paciente ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATENÇÃO") = MsgBoxResult.Yes Then
                    Cursor.Current = Cursors.WaitCursor
                    ' AddNew opens the row that VariaveisSalvar fills; Update runs only if filling
                    ' succeeded.
                    tbm_Condutas.AddNew()
                    If VariaveisSalvar("") Then
                        tbm_Condutas.Update()
                    End If
                    Cursor.Current = Cursors.Default
                End If
                    ' operacao is cleared before Me.Close so FormClosing does not ask to print
                    ' again.
                    operacao = ""
                    Call HabilitaObjetosdeDados(False)
                    Me.Close()
                    EditarImprimirCadastro = True
        End If
        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Orientações") Then
            Resume
        End If
    End Function
    ''' <summary>
    ''' Same flow as printing, but the recipient name and EMAPAC come from the tbc_Pacientes row
    ''' that VerificaPaciente has just loaded. A null e-mail becomes "" and is still passed to
    ''' mdg_EnvioEmail.
    ''' </summary>
    Function EditarEmailCadastro() As Boolean
        Dim Paciente As String = ""
        Dim EmailPaciente As String = ""
        Dim Mensagem As String = ""
        On Error GoTo TrataErro

        Cursor.Current = Cursors.WaitCursor
        EditarEmailCadastro = False
        If Not VerificaPaciente(txt_NOMPAC.Text) Then
            txt_NOMPAC.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        Paciente = Trim(tbc_Pacientes.Fields("NOMPAC").Value)
        If IsDBNull(tbc_Pacientes.Fields("EMAPAC").Value) Then
            EmailPaciente = ""
        Else
            EmailPaciente = Trim(tbc_Pacientes.Fields("EMAPAC").Value)
        End If
        If Not VerificaTexto(txt_TEXTOO.Text) Then
            txt_TEXTOO.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        Mensagem = MontaTextoEmailWhats()
        Cursor.Current = Cursors.Default
        If mdg_EnvioEmail(Paciente, EmailPaciente, "ORIENTAÇÃO", Mensagem, "", False, True) Then
            If MsgBox("Salva orientação no cadastro de condutas do Paciente ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATENÇÃO") = MsgBoxResult.Yes Then
                Cursor.Current = Cursors.WaitCursor
                tbm_Condutas.AddNew()
                ' Tags the saved conduct so the stored text records that it was sent by e-mail.
                If VariaveisSalvar("e-mail") Then
                    tbm_Condutas.Update()
                End If
                Cursor.Current = Cursors.Default
            End If
            operacao = ""
            Call HabilitaObjetosdeDados(False)
            Me.Close()
            EditarEmailCadastro = True


        End If
        Exit Function

TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Orientação") Then
            Resume
        End If
    End Function
    ''' <summary>
    ''' Reads both patient phones, picks one by digit pattern, and sends through
    ''' SendMessageWhatsAPPorSMS with vag_yourDDIPhone prefixed. An unusable number shows a message
    ''' and returns False, leaving the form open.
    ''' </summary>
    Function EditarWhatsAppCadastro() As Boolean
        Dim Paciente As String = ""
        Dim FoneFix As String = ""
        Dim FoneCel As String = ""
        Dim Mensagem As String = ""
        Dim NroPhone As String = ""

        On Error GoTo TrataErro

        Cursor.Current = Cursors.WaitCursor
        EditarWhatsAppCadastro = False
        If Not VerificaPaciente(txt_NOMPAC.Text) Then
            txt_NOMPAC.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        Paciente = Trim(tbc_Pacientes.Fields("NOMPAC").Value)
        If IsDBNull(tbc_Pacientes.Fields("TE1PAC").Value) Then
            FoneFix = ""
        Else
            FoneFix = Trim(tbc_Pacientes.Fields("TE1PAC").Value)
        End If
        If IsDBNull(tbc_Pacientes.Fields("TE2PAC").Value) Then
            FoneCel = ""
        Else
            FoneCel = Trim(tbc_Pacientes.Fields("TE2PAC").Value)
        End If
        If Not VerificaTexto(txt_TEXTOO.Text) Then
            txt_TEXTOO.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        Mensagem = MontaTextoEmailWhats()
        ' Only the WhatsApp message gets this footer; the e-mail text ends at the clinic phones.
        Mensagem &= vbNewLine & vbNewLine & "Não responda esta mensagem, caso queira manter contato utilize os telefones acima"
        Cursor.Current = Cursors.Default
        ' TE1PAC is kept only if its digits number at least 11 and the third digit is "9";
        ' otherwise TE2PAC is tried. For example, "(11) 98765-4321" gives "11987654321", with
        ' length 11 and a third digit of 9, so it is kept. "(11) 3456-7890" gives only 10 digits,
        ' so the second phone is used.
        NroPhone = mdg_SoNumero(FoneFix)
        If Len(NroPhone) < 11 Or Mid(NroPhone, 3, 1) <> "9" Then
            NroPhone = mdg_SoNumero(FoneCel)
        End If
        ' The same rule (more than 10 digits and a 9 in third position) decides whether the chosen
        ' number is sent at all.
        If Len(NroPhone) > 10 And Mid(NroPhone, 3, 1) = "9" Then
            SendMessageWhatsAPPorSMS(vag_yourTipMessage, vag_yourDDIPhone & Trim(NroPhone), Mensagem)
            If MsgBox("Salva orientação no cadastro de condutas do Paciente ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATENÇÃO") = MsgBoxResult.Yes Then
                Cursor.Current = Cursors.WaitCursor
                tbm_Condutas.AddNew()
                If VariaveisSalvar("WhatsApp") Then
                    tbm_Condutas.Update()
                End If
                Cursor.Current = Cursors.Default
            End If
            operacao = ""
            Call HabilitaObjetosdeDados(False)
            Me.Close()
            EditarWhatsAppCadastro = True
        Else
            MsgBox("Telefone inválido, regularize o telefone no cadastro do paciente, lembre que para este recurso é necessario DDD + telefone !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        Exit Function

TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Orientação") Then
            Resume
        End If
    End Function
    ''' <summary>
    ''' With an emission pending, the confirmation defaults to No. Yes clears operacao so
    ''' FormClosing closes without the print prompt; No returns focus to the date.
    ''' </summary>
    Sub EditarCancelarCadastro()
        If operacao <> "" Then
            If MsgBox("Abandona emissão da Orientação ?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.Yes Then
                operacao = ""
                Me.Close()
            Else
                txt_DATCON.Focus()
            End If
        Else
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Doctor 0 matches every patient (MEDICO &gt; -1). Any other doctor matches shared rows and
    ''' their own, e.g. Med 5 gives "(MEDICO = 0 or MEDICO = 5)". The specialty filter follows the
    ''' same rule using vag_ESPMED of that doctor.
    ''' </summary>
    Sub AtivarFiltros()
        Dim Med As Short
        Dim Esp As Short
        
        Med = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
        If Med = 0 Then
            FiltroMed = "MEDICO > -1 "
        Else
            FiltroMed = "(MEDICO = 0 or MEDICO = " & Med & ")"
        End If

        Esp = vag_ESPMED(Med)
        If Esp = 0 Then
            FiltroEsp = "ESPECI > -1 "
        Else
            FiltroEsp = "(ESPECI = 0 or ESPECI = " & Esp & ")"
        End If
    End Sub
    ''' <summary>
    ''' Each vag_ORDPES row holds a label, field and code in columns 1 to 3; column 0 is left unset.
    ''' vag_MULPES False allows a single pick. The -1 in vag_RETPES(0) is a sentinel, so a value of
    ''' 0 or more after the search form returns means a patient was chosen.
    ''' </summary>
    Sub LocalizarPaciente()
        vag_ORDPES = New Object(2, 3) {}
        vag_CAMPES = New Object(2) {}


        vag_TABPES = "Pacientes"
        vag_FILPES = FiltroMed
        vag_TXTPES = Trim(txt_NOMPAC.Text)

        vag_ORDPES(0, 1) = "Código do Paciente"
        vag_ORDPES(0, 2) = "NUMPAC"
        vag_ORDPES(0, 3) = "CN"


        vag_ORDPES(1, 1) = "Nome do Paciente"
        vag_ORDPES(1, 2) = "NOMPAC"
        vag_ORDPES(1, 3) = "A"

        vag_ORDPES(2, 1) = "Sobrenome do Paciente"
        vag_ORDPES(2, 2) = "NOMPAC"
        vag_ORDPES(2, 3) = "S"

        vag_CAMPES(0) = "NUMPAC"
        vag_CAMPES(1) = "NOMPAC"
        vag_CAMPES(2) = "DTNPAC"

        vag_MULPES = False
        vag_RETPES(0) = -1

        Call mdg_LerFormulario(frm_Localizar, 1, 9)
        If vag_RETPES(0) >= 0 Then
            Call LocalizaPaciente(vag_RETPES(0))
        End If
    End Sub
    Sub LocalizaPaciente(ByRef Num As Object)
        ' NumPac is set here, in VerificaPaciente or from vag_NUMPAC, and VariaveisSalvar writes it
        ' as the patient of the saved record.
        FiltroManPac = " and NUMPAC = " & Trim(Num)
        ' Only the doctor filter applies here, not vag_FilPacExcObtCan, so the chosen patient is
        ' shown; the name is re-checked with that filter when the orientation is delivered.
        SelectManPac = SelectGerPac & " where " & FiltroMed & FiltroManPac
        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac)
        If tbc_Pacientes.RecordCount > 0 Then
            txt_NOMPAC.Text = tbc_Pacientes.Fields("NOMPAC").Value
            NumPac = tbc_Pacientes.Fields("NUMPAC").Value
        Else
            MsgBox("Paciente excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    Sub LocalizarOrientacao()
        ' A "top 1" probe under the specialty filter checks whether any template exists before the
        ' search form opens.
        SelectManOri = SelectGerOri & " where " & FiltroEsp
        tbc_Orientacoes = dbg_Sistema.OpenRecordset(SelectManOri)

        ' ReDim resizes both search arrays to two rows and drops the patient search's third row.
        ReDim vag_CAMPES(1)
        ReDim vag_ORDPES(1, 3)

        If tbc_Orientacoes.RecordCount > 0 Then
            vag_TABPES = "Orientacoes"
            vag_FILPES = FiltroEsp
            vag_ORDPES(0, 1) = "Número da Orientação"
            vag_ORDPES(0, 2) = "NUMORI"
            vag_ORDPES(0, 3) = "CN"

            vag_ORDPES(1, 1) = "Título da Orientacão"
            vag_ORDPES(1, 2) = "TITORI"
            vag_ORDPES(1, 3) = "A"

            vag_CAMPES(0) = "NUMORI"
            vag_CAMPES(1) = "TITORI"

            ' Multiple selection is allowed. Each chosen template is inserted at the caret in the
            ' order returned, followed by an extra new line.
            vag_MULPES = True
            vag_RETPES(0) = -1

            Call mdg_LerFormulario(frm_Localizar, 1, 9)
            If vag_RETPES(0) >= 0 Then
                Dim i As Short
                For i = 0 To UBound(vag_RETPES)
                    Call LocalizaOrientacao(vag_RETPES(i))
                    txt_TEXTOO.SelectedText = vbNewLine
                Next
            End If
        Else
            MsgBox("Não há nenhuma Orientação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    Sub LocalizaOrientacao(ByRef Num As Object)
        FiltroManOri = " and NUMORI = " & Trim(Num)
        SelectManOri = SelectGerOri & " where " & FiltroEsp & FiltroManOri
        tbc_Orientacoes = dbg_Sistema.OpenRecordset(SelectManOri)

        If tbc_Orientacoes.RecordCount > 0 Then
            txt_TEXTOO.Focus()
            ' Inserts the template text plus CR and LF at the caret, replacing any selected text,
            ' so templates build up in place.
            txt_TEXTOO.SelectedText = tbc_Orientacoes.Fields("TEXORI").Value + ChrW(Keys.Enter) + ChrW(Keys.LineFeed)
        Else
            MsgBox("Orientação excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    ''' <summary>
    ''' The salutation follows SEXPAC (1 gives "Ao Sr.:", 2 gives "À Sra.:", anything else gives the
    ''' neutral form). The name itself comes from the text box, not from the recordset.
    ''' </summary>
    Function MontaTexto() As String
        Select Case tbc_Pacientes.Fields("SEXPAC").Value
            Case 1
                MontaTexto = "Ao Sr.: " & Trim(txt_NOMPAC.Text) & vbNewLine
            Case 2
                MontaTexto = "À Sra.: " & Trim(txt_NOMPAC.Text) & vbNewLine
            Case Else
                MontaTexto = "Ao Sr(a).: " & Trim(txt_NOMPAC.Text) & vbNewLine
        End Select
        MontaTexto &= vbNewLine
        MontaTexto &= txt_TEXTOO.Text
    End Function
    ''' <summary>
    ''' Builds the e-mail/WhatsApp body in this order: salutation, subject line, text, city and
    ''' long-form date, doctor title and name, registration, optional phones, clinic address and
    ''' clinic phones. The doctor data comes from global arrays indexed by the doctor number in the
    ''' combo.
    ''' </summary>
    Function MontaTextoEmailWhats() As String
        Dim NumMed As Integer
        NumMed = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
        Select Case tbc_Pacientes.Fields("SEXPAC").Value
            Case 1
                MontaTextoEmailWhats = "Ao Sr.: " & Trim(txt_NOMPAC.Text) & vbNewLine
            Case 2
                MontaTextoEmailWhats = "À Sra.: " & Trim(txt_NOMPAC.Text) & vbNewLine
            Case Else
                MontaTextoEmailWhats = "Ao Sr(a).: " & Trim(txt_NOMPAC.Text) & vbNewLine
        End Select
        MontaTextoEmailWhats &= vbNewLine
        MontaTextoEmailWhats &= "Assunto: Orientação"
        MontaTextoEmailWhats &= vbNewLine
        MontaTextoEmailWhats &= vbNewLine
        MontaTextoEmailWhats &= txt_TEXTOO.Text
        MontaTextoEmailWhats &= vbNewLine
        ' The date reads "<city>, <day> de <month name> de <year>", with the month name formatted
        ' by the current culture.
        MontaTextoEmailWhats &= Trim(vag_CIDLIC) & ", " & Now.Day & " de " & Format(Now, "MMMM") & " de " & Format(Now, "yyyy")
        MontaTextoEmailWhats &= vbNewLine
        MontaTextoEmailWhats &= vbNewLine
        Select Case vag_SEXMED(NumMed)
            Case 1
                MontaTextoEmailWhats &= "Dr. " & vag_NOMMED(NumMed)
            Case 2
                MontaTextoEmailWhats &= "Dra. " & vag_NOMMED(NumMed)
            Case Else
                MontaTextoEmailWhats &= "Dr. " & vag_NOMMED(NumMed)
        End Select
        MontaTextoEmailWhats &= vbNewLine
        ' The registration line joins the council name looked up through vag_CRGMED, a hyphen, the
        ' state, a space and the registration number.
        MontaTextoEmailWhats &= vag_CONREG(vag_CRGMED(NumMed)) & "-" & vag_CUFMED(NumMed) & " " & vag_CRMMED(NumMed)
        MontaTextoEmailWhats &= vbNewLine
        ' Doctor phones are added only when non-blank, so an empty number leaves no labelled line.
        If Len(Trim(vag_TREMED(NumMed))) > 0 Then
            MontaTextoEmailWhats &= "Tel.Res.: " & vag_TREMED(NumMed)
            MontaTextoEmailWhats &= vbNewLine
        End If
        If Len(Trim(vag_TCEMED(NumMed))) > 0 Then
            MontaTextoEmailWhats &= "Tel.Cel.: " & vag_TCEMED(NumMed)
            MontaTextoEmailWhats &= vbNewLine
        End If
        MontaTextoEmailWhats &= vbNewLine
        MontaTextoEmailWhats &= Trim(vag_ENDLIC) & " "
        MontaTextoEmailWhats &= Trim(vag_ENDNUM)
        ' The complement and district are added only when non-blank, each preceded by " - ".
        If Trim(vag_ENDCOM) <> "" Then
            MontaTextoEmailWhats &= " - " & Trim(vag_ENDCOM)
        End If
        If Trim(vag_BAILIC) <> "" Then
            MontaTextoEmailWhats &= " - " & Trim(vag_BAILIC)
        End If
        MontaTextoEmailWhats &= vbNewLine
        MontaTextoEmailWhats &= Trim(vag_TE1LIC)
        If Trim(vag_TE2LIC) <> "" Then
            MontaTextoEmailWhats &= " / " & Trim(vag_TE2LIC)
        End If
    End Function
    ''' <summary>
    ''' Runs only after the tables have opened, so a failed load leaves the controls without
    ''' tooltips.
    ''' </summary>
    Sub ConfiguraToolTipText()
        ToolTip1.SetToolTip(txt_DATCON, "Digite a data de emissão da orientação")
        ToolTip1.SetToolTip(cbo_MEDICO, "Escolha o Médico ou Profissional que está solicitando a orientação")
        ToolTip1.SetToolTip(txt_NOMPAC, "Digite o nome do Paciente o qual será emitido a orientação")
        ToolTip1.SetToolTip(cmd_Paciente, "Localiza Paciente cadastrado, para agilizar consulta digite parte do nome ao lado")
        ToolTip1.SetToolTip(cmd_Orientacoes, "Localiza e insere orientações (modelo) cadastradas")
        ToolTip1.SetToolTip(txt_TEXTOO, "Digite o texto da orientação ou insira orientações (modelo) cadastradas")
        ToolTip1.SetToolTip(cmd_VerificarOrtografia, "Clique aqui para iniciar a verificação ortográfica do texto acima")
        ToolTip1.SetToolTip(Cbo_Vias, "Selecione a quantidade de vias para impressão")
        ToolTip1.SetToolTip(cmd_Imprimir, "Imprime orientação")
        ToolTip1.SetToolTip(cmd_EnvioEmail, "Envia orientação para o e-mail do paciente ou outro a ser definido")
        ToolTip1.SetToolTip(cmd_EnvioWhatsAppSMS, "Envia orientação para WhatsApp do telefone registrado no cadastro do paciente")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela a emissão da orientação")
    End Sub

End Class
