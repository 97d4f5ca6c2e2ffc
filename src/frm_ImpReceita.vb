' Lets the user compose a prescription for one doctor and patient, then print it, email it or send
' it by WhatsApp/SMS through helper routines, optionally appending a record to the Condutas table.
' Load fills the doctor list, resets the fields, builds the doctor and specialty filter strings
' and opens Condutas for appending. Patient and remedy lookups combine the base SELECTs from
' AbrirTabelas with those filters. Each output path checks the patient first, which leaves
' tbc_Pacientes on the patient's row for the text builders, then checks the text, sends, offers to
' save and closes. A non-empty operacao marks unsent work and makes closing or cancelling ask
' first.
Imports DAO

Friend Class frm_ImpReceita
    ''' <summary>
    ''' Opened append-only in AbrirTabelas, so it only receives new rows through AddNew/Update in
    ''' the three output paths.
    ''' </summary>
    Dim tbm_Condutas As Recordset
    ''' <summary>
    ''' Reopened by each patient check or lookup; after a successful VerificaPaciente it sits on the
    ''' row that MontaTexto and the email/WhatsApp paths read.
    ''' </summary>
    Private tbc_Pacientes As Recordset
    Private tbc_Remedios As Recordset
    ''' <summary>
    ''' Base "top 1" queries set in AbrirTabelas; every patient or remedy query appends " where "
    ''' plus the filter pieces to them.
    ''' </summary>
    Dim SelectGerPac As String
    Dim SelectGerRem As String
    Dim SelectManPac As String
    Dim SelectManRem As String
    ''' <summary>
    ''' Built by AtivarFiltros from the selected doctor and that doctor's specialty; they must be
    ''' refreshed whenever the doctor changes.
    ''' </summary>
    Dim FiltroMed As String
    Dim FiltroEsp As String
    Dim FiltroManPac As String
    Dim FiltroManRem As String
    ''' <summary>
    ''' Patient number written into Condutas; set by VariaveisLimpa, VerificaPaciente and
    ''' LocalizaPaciente.
    ''' </summary>
    Dim NumPac As Integer
    Dim QtdVia As Short
    ''' <summary>
    ''' Set to "impressão" once tables open, and cleared just before each successful Me.Close so
    ''' FormClosing skips its prompt.
    ''' </summary>
    Public operacao As String
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The form attaches itself to the MDI parent on construction and makes sure that parent is
        ' visible.
        Me.MdiParent = frmMDI_Sistema
        frmMDI_Sistema.Show()
    End Sub
    Private Sub frm_ImpReceita_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' txt_NOMPAC is emptied before the combo is filled and before VariaveisLimpa changes
        ' SelectedIndex, so the SelectedIndexChanged handlers fired here find no name and run no
        ' patient check.
        Call mdg_CentralizaFormulario(Me, 0)
        txt_NOMPAC.Text = ""
        Call TabelaMedicos
        Call VariaveisLimpa()
        Call AtivarFiltros
        ' Tooltips, the "impressão" state and enabled controls are set only when Condutas opened;
        ' vag_SITFRM reports the outcome either way.
        If AbrirTabelas() Then
            Call ConfiguraToolTipText()
            operacao = "impressão"
            Call HabilitaObjetosdeDados("True")
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If
    End Sub
    Private Sub frm_ImpReceita_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Impressão de Receita")
        ' Re-applied on every activation because Deactivate disables the shared edit objects.
        Call mdg_ObjetosEdicaoHabilita("geral", vag_ACIREC, operacao)
    End Sub
    Private Sub frm_ImpReceita_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            ' F10 is a keyboard shortcut for the same remedy lookup as the cmd_Remedios button.
            Case System.Windows.Forms.Keys.F10
                Call LocalizarRemedio()
        End Select
    End Sub
    Private Sub frm_ImpReceita_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate

        Call mdg_ObjetosEdicaoDesabilita()

    End Sub
    Private Sub frm_ImpReceita_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' With pending work, Yes prints; if printing is refused or validation fails, or Cancel is
        ' chosen, the close is cancelled and vag_JanelasFechadas is set False. No closes without
        ' printing.
        If operacao <> "" Then
            Select Case MsgBox("Imprime Receita ?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
                Case MsgBoxResult.Cancel
                    vag_JanelasFechadas = False
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    ' A successful print clears operacao and calls Me.Close itself, so the nested
                    ' FormClosing takes the Else branch instead of prompting again.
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
        ' The filters must follow the doctor, so a typed patient is rechecked against the new
        ' doctor's filter.
        Call AtivarFiltros
        If Len(Trim(txt_NOMPAC.Text)) <> 0 Then
            Call VerificaPaciente(txt_NOMPAC.Text)
            txt_NOMPAC.Focus()
        End If
    End Sub
    Private Sub txt_NOMPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Upper-cases each typed character so names match the stored NOMPAC values; a null
        ' character is swallowed.
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub cmd_Paciente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Paciente.Click

        Call LocalizarPaciente()

    End Sub
    Private Sub cmd_Remedios_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Remedios.Click

        Call LocalizarRemedio()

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
    Public Sub TabelaMedicos()

        ' With vag_MEDUSU set, only that doctor is listed; otherwise every doctor from 1 to
        ' vag_QTDMED whose vag_CANMED flag is False. The arrays are read 1-based, and each item
        ' stores the doctor number as data and vag_SIGMED as text.
        cbo_MEDICO.Items.Clear()
        If vag_MEDUSU <> 0 Then
            cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        Else
            Dim c As Short = 0
            For I As Short = 0 To vag_QTDMED - 1
                If vag_CANMED(I + 1) = False Then
                    cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(I + 1), vag_SIGMED(I + 1)))
                    c += +1
                End If
            Next
        End If

    End Sub
    Function AbrirTabelas() As Boolean

        ' When mdg_TrataErro returns True, Resume retries the statement that failed; otherwise the
        ' function returns False and Load leaves the form unusable.
        On Error GoTo TrataErro

        ' Only the first matching row is needed, because lookups either test for existence or
        ' fetch one row by key.
        SelectGerPac = "select top 1 * from Pacientes"
        SelectGerRem = "select top 1 * from Remedios"

        tbm_Condutas = dbg_Sistema.OpenRecordset("Condutas", , RecordsetOptionEnum.dbAppendOnly)
        AbrirTabelas = True

        Exit Function

TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Remédio") Then
            Resume
        End If
        Return False

    End Function
    ''' <summary>
    ''' A patient preset in vag_NUMPAC is carried in along with the doctor found by ProcuraMedico;
    ''' otherwise the first doctor is chosen and the name is cleared. The copies combo always gets 1
    ''' to 3 with 1 selected.
    ''' </summary>
    Public Sub VariaveisLimpa()

        If vag_NUMPAC <> 0 Then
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
    ''' Callers must have called tbm_Condutas.AddNew first and must call Update only when this
    ''' returns True. MeioEnvio "e-mail" stores the text followed by a new line and "OBS: Enviado
    ''' por e-mail"; an empty MeioEnvio (the print path) stores the text unchanged.
    ''' </summary>
    Function VariaveisSalvar(MeioEnvio As String) As Boolean

        On Error GoTo TrataErro

        tbm_Condutas.Fields("NUMPAC").Value = NumPac
        tbm_Condutas.Fields("MEDICO").Value = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
        ' An invalid date picker value is stored as DBNull rather than failing the save.
        If IsDate(txt_DATCON.Value) = True Then
            tbm_Condutas.Fields("DATCON").Value = txt_DATCON.Value
        Else
            tbm_Condutas.Fields("DATCON").Value = System.DBNull.Value
        End If
        tbm_Condutas.Fields("TIPCON").Value = "Receita"

        If Trim(MeioEnvio) = "" Then
            tbm_Condutas.Fields("TEXCON").Value = txt_TEXTOO.Text
        Else
            tbm_Condutas.Fields("TEXCON").Value = txt_TEXTOO.Text & vbCrLf & "OBS: Enviado por " & MeioEnvio
        End If

        tbm_Condutas.Fields("TIPMOD").Value = 0
        tbm_Condutas.Fields("USUCRI").Value = vag_NOMUSU
        tbm_Condutas.Fields("DATCRI").Value = Now
        tbm_Condutas.Fields("CRIPTO").Value = 0
        VariaveisSalvar = True

        Exit Function

TrataErro:
        ' When no retry is chosen, the pending AddNew row is left without Update and the user is
        ' told the prescription was not saved.
        If mdg_TrataErro(Err.Number, Err.Description, "Remédio") Then
            Resume
        End If
        VariaveisSalvar = False
        MsgBox("Receita não foi salva.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function
    Function Verificadata(ByRef DAT As String) As Boolean

        ' An empty string is accepted; only a non-empty string that is not a date is rejected.
        If IsDate(DAT) = False And DAT <> "" Then
            MsgBox("Data inválida, digite no formato dia/mês/ano !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Return False
        End If

        Return True

    End Function
    Function VerificaPaciente(ByRef NOM As String) As Boolean

        If Trim(NOM) <> "" Then
            ' The name must match NOMPAC exactly after trimming; single quotes are doubled so
            ' names like D'ÁVILA stay valid SQL.
            FiltroManPac = " and NOMPAC = '" & Replace(Trim(NOM), "'", "''") & "'"
            ' vag_FilPacExcObtCan is inserted verbatim between the doctor filter and the name
            ' clause, so its text must carry its own connector.
            SelectManPac = SelectGerPac & " where " & FiltroMed & vag_FilPacExcObtCan & FiltroManPac
            tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac)
            If tbc_Pacientes.RecordCount > 0 Then
                VerificaPaciente = True
                ' On success NumPac is updated and tbc_Pacientes stays on the matched row for the
                ' caller.
                NumPac = CInt(tbc_Pacientes.Fields("NUMPAC").Value)
            Else
                ' A second, unfiltered name search tells a nonexistent patient apart from one that
                ' exists but is excluded by the filter.
                If mdg_LocalizaBDNome("Pacientes", NOM).RecordCount = 0 Then
                    MsgBox("Paciente inexistente !" & vbCr & "Digite parcialmente o nome paciente e clique" & vbCr & "na Lupa ao lado para localizá-lo", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Else
                    MsgBox("Paciente excluído, óbito ou cancelado !" & vbCr & "Emissão de receita bloqueada para este paciente," & vbCr & "escolha outro paciente ou modifique o cadastro deste" & vbCr & "paciente.", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If
                VerificaPaciente = False
                ' After a failure tbc_Pacientes is reopened on the doctor filter alone, so it no
                ' longer points at a matched patient.
                SelectManPac = SelectGerPac & " where " & FiltroMed
                tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac, , RecordsetOptionEnum.dbAppendOnly)
            End If
        Else
            ' With a blank name the return value is never assigned and stays at the Boolean
            ' default False, so callers treat it as a failure.
            MsgBox("Digite nome do Paciente !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Function
    Function VerificaTexto(ByRef TEX As String) As Boolean

        ' Fewer than five characters after trimming is rejected; "  ab  " trims to 2 and fails.
        If Len(Trim(TEX)) < 5 Then
            MsgBox("Texto inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Return False
        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' Returns the combo index whose item data equals CON; with items holding 3 and 7, CON 7 gives
    ''' 1. Not found also gives 0, which is the first doctor.
    ''' </summary>
    Function ProcuraMedico(ByRef CON As Short) As Short

        Dim I As Short
        Dim NAOLOC As Boolean

        NAOLOC = False
        For I = 0 To cbo_MEDICO.Items.Count - 1
            If GetItemDataCbox(cbo_MEDICO, I) = CON Then
                NAOLOC = True
                Exit For
            End If
        Next I

        ProcuraMedico = CShort(IIf(NAOLOC = True, I, 0))

    End Function
    Public Sub HabilitaObjetosdeDados(ByRef CON As String)

        ' CON is a string turned into a Boolean by CBool, so callers pass "True" or "False".
        txt_DATCON.Enabled = CBool(CON)
        cbo_MEDICO.Enabled = CBool(CON)
        cmd_Paciente.Enabled = CBool(CON)
        txt_NOMPAC.Enabled = CBool(CON)
        cmd_Remedios.Enabled = CBool(CON)
        txt_TEXTOO.Enabled = CBool(CON)
        ' The WhatsApp/SMS button ignores CON and depends only on vag_yourTipMessage being
        ' non-zero.
        If vag_yourTipMessage <> 0 Then
            cmd_EnvioWhatsAppSMS.Enabled = True
        Else
            cmd_EnvioWhatsAppSMS.Enabled = False
        End If

    End Sub
    Function EditarImprimirCadastro() As Boolean

        On Error GoTo TrataErro

        Cursor.Current = Cursors.WaitCursor
        EditarImprimirCadastro = False
        ' Item data of Cbo_Vias is the copy count, 1 to 3.
        QtdVia = CShort(GetItemDataCbox(Cbo_Vias, Cbo_Vias.SelectedIndex))

        ' The patient check must come first because it positions tbc_Pacientes, which MontaTexto
        ' reads.
        If VerificaPaciente(txt_NOMPAC.Text) = False Then
            txt_NOMPAC.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        If VerificaTexto(txt_TEXTOO.Text) = False Then
            txt_TEXTOO.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If

        Cursor.Current = Cursors.Default
        ' True is returned only when the report helper succeeds; the save prompt, disabling and
        ' closing happen only then.
        If mdg_ImprimirRelatorio("RECEITA", MontaTexto(), txt_DATCON.Value, CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)), QtdVia) Then
            If MsgBox("Salva receita no cadastro de condutas do Paciente ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.Yes Then
                Cursor.Current = Cursors.WaitCursor
                tbm_Condutas.AddNew()
                If VariaveisSalvar("") Then
                    tbm_Condutas.Update()
                End If
                Cursor.Current = Cursors.Default
            End If
            operacao = ""
            Call HabilitaObjetosdeDados("False")
            Me.Close()
            EditarImprimirCadastro = True
        End If

        Exit Function

TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Remédio") Then
            Resume
        End If
        Exit Function

    End Function
    Function EditarEmailCadastro() As Boolean

        Dim NOM As String = ""
        Dim EMA As String = ""
        Dim TEX As String = ""

        On Error GoTo TrataErro

        Cursor.Current = Cursors.WaitCursor
        EditarEmailCadastro = False

        If VerificaPaciente(txt_NOMPAC.Text) = False Then
            txt_NOMPAC.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        ' Name and address come from the matched patient row, not the text box; a null EMAPAC
        ' becomes "" and is still passed to mdg_EnvioEmail.
        NOM = Trim(tbc_Pacientes.Fields("NOMPAC").Value)
        If IsDBNull(tbc_Pacientes.Fields("EMAPAC").Value) Then
            EMA = ""
        Else
            EMA = Trim(tbc_Pacientes.Fields("EMAPAC").Value)
        End If
        If VerificaTexto(txt_TEXTOO.Text) = False Then
            txt_TEXTOO.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        TEX = MontaTextoEmailWhats()

        Cursor.Current = Cursors.Default
        ' The Boolean arguments are passed through to mdg_EnvioEmail unchanged; the save prompt,
        ' disabling and closing follow only a True result.
        If mdg_EnvioEmail(NOM, EMA, "RECEITA", TEX, "", False, True) Then
            If MsgBox("Salva receita no cadastro de condutas do Paciente ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.Yes Then
                Cursor.Current = Cursors.WaitCursor
                tbm_Condutas.AddNew()
                If VariaveisSalvar("e-mail") Then
                    tbm_Condutas.Update()
                End If
                Cursor.Current = Cursors.Default
            End If
            operacao = ""
            Call HabilitaObjetosdeDados("False")
            Me.Close()
            EditarEmailCadastro = True
        End If

        Exit Function

TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Receita") Then
            Resume
        End If
        Exit Function

    End Function
    Function EditarWhatsAppCadastro() As Boolean

        Dim NOM As String = ""
        Dim TE1 As String = ""
        Dim TE2 As String = ""
        Dim CEL As String = ""
        Dim TEX As String = ""

        On Error GoTo TrataErro

        Cursor.Current = Cursors.WaitCursor
        EditarWhatsAppCadastro = False

        If VerificaPaciente(txt_NOMPAC.Text) = False Then
            txt_NOMPAC.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        ' Both phone fields are read with nulls turned into "", so either one can supply the
        ' mobile number.
        NOM = Trim(tbc_Pacientes.Fields("NOMPAC").Value)
        If IsDBNull(tbc_Pacientes.Fields("TE1PAC").Value) Then
            TE1 = ""
        Else
            TE1 = Trim(tbc_Pacientes.Fields("TE1PAC").Value)
        End If
        If IsDBNull(tbc_Pacientes.Fields("TE2PAC").Value) Then
            TE2 = ""
        Else
            TE2 = Trim(tbc_Pacientes.Fields("TE2PAC").Value)
        End If

        If VerificaTexto(txt_TEXTOO.Text) = False Then
            txt_TEXTOO.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        TEX = MontaTextoEmailWhats()
        TEX &= vbCrLf & vbCrLf
        TEX &= "Não responda esta mensagem, caso queira manter contato utilize os telefones acima"

        Cursor.Current = Cursors.Default
        ' A number qualifies when its digits number more than 10 and the third digit is 9, i.e.
        ' area code then a mobile starting with 9. Example: TE1 "(11) 3456-7890" gives
        ' "1134567890", only 10 digits, so TE2 "(11) 98765-4321" is tried and gives "11987654321",
        ' which qualifies.
        CEL = mdg_SoNumero(TE1)
        If Len(CEL) < 11 Or Mid(CEL, 3, 1) <> "9" Then
            CEL = mdg_SoNumero(TE2)
        End If
        If Len(CEL) > 10 And Mid(CEL, 3, 1) = "9" Then
            ' vag_yourDDIPhone is prefixed to the digits, and vag_yourTipMessage is passed as text
            ' to the send routine.
            Call WhatsAppSMS.SendMessageWhatsAPPorSMS(CStr(vag_yourTipMessage), vag_yourDDIPhone & Trim(CEL), TEX)

            If MsgBox("Salva receita no cadastro de condutas do Paciente ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.Yes Then
                Cursor.Current = Cursors.WaitCursor
                tbm_Condutas.AddNew()
                If VariaveisSalvar("WhatsApp") Then
                    tbm_Condutas.Update()
                End If
                Cursor.Current = Cursors.Default
            End If
            operacao = ""
            Call HabilitaObjetosdeDados("False")
            Me.Close()
            EditarWhatsAppCadastro = True
        Else
            ' Neither phone qualified, so nothing is sent or saved and the form stays open.
            MsgBox("Telefone inválido, regularize o telefone no cadastro do paciente, lembre que para este recurso é necessario DDD + telefone !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        Exit Function

TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Receita") Then
            Resume
        End If
        Exit Function

    End Function
    Public Sub EditarCancelarCadastro()
        If operacao <> "" Then
            ' The default button is No, so an accidental Enter keeps the form open and returns
            ' focus to the date.
            If MsgBox("Abandona emissão da Receita ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                operacao = ""
                Me.Close()
            Else
                txt_DATCON.Focus()
            End If
        Else
            Me.Close()
        End If
    End Sub
    Public Sub AtivarFiltros()

        ' Doctor code 0 matches every non-negative MEDICO; code 5 gives "(MEDICO = 0 or MEDICO =
        ' 5)", so rows tied to no doctor stay visible.
        Dim CodigoMedico As Short = CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
        If CodigoMedico = 0 Then
            FiltroMed = "MEDICO > -1 "
        Else
            FiltroMed = "(MEDICO = 0 or MEDICO = " & CStr(CodigoMedico) & ")"
        End If
        ' The specialty is looked up in vag_ESPMED using the doctor code as the index and filtered
        ' the same way: 0 allows all, otherwise ESPECI 0 or that specialty.
        Dim CodigoEspecialidade As Short = CShort(vag_ESPMED(CodigoMedico))
        If CodigoEspecialidade = 0 Then
            FiltroEsp = "ESPECI > -1 "
        Else
            FiltroEsp = "(ESPECI = 0 or ESPECI = " & CStr(CodigoEspecialidade) & ")"
        End If

    End Sub
    Public Sub LocalizarPaciente()

        ' The vag_*PES globals are the parameters read by frm_Localizar. Each vag_ORDPES row holds
        ' a caption, a field and a mode code, and vag_CAMPES lists the columns shown.
        ReDim vag_ORDPES(2, 3)
        ReDim vag_CAMPES(2)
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
        ' -1 acts as a "nothing chosen" marker; it is still negative after the search form returns
        ' when the user picked nothing.
        vag_RETPES(0) = -1
        Call mdg_LerFormulario(frm_Localizar, 1, 9)

        If vag_RETPES(0) < 0 Then Exit Sub
        ' Single selection (vag_MULPES False), so only vag_RETPES(0) is used.
        Call LocalizaPaciente(vag_RETPES(0))

    End Sub
    Public Sub LocalizaPaciente(ByRef Num As Object)

        ' The number is concatenated unquoted, so it must be numeric. FiltroMed is reapplied, so a
        ' patient outside the current doctor filter is reported as excluded.
        FiltroManPac = " and NUMPAC = " & Trim(CStr(Num))
        SelectManPac = SelectGerPac & " where " & FiltroMed & FiltroManPac
        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac)
        If tbc_Pacientes.RecordCount > 0 Then
            txt_NOMPAC.Text = CStr(tbc_Pacientes.Fields("NOMPAC").Value)
            NumPac = CInt(tbc_Pacientes.Fields("NUMPAC").Value)
        Else
            MsgBox("Paciente excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub
    Public Sub LocalizarRemedio()

        Dim I As Short
        ' A first "top 1" query under the specialty filter checks that at least one remedy exists
        ' before the search form is opened.
        SelectManRem = SelectGerRem & " where " & FiltroEsp
        tbc_Remedios = dbg_Sistema.OpenRecordset(SelectManRem)
        ReDim vag_CAMPES(4)
        ReDim vag_ORDPES(4, 3)
        If tbc_Remedios.RecordCount > 0 Then
            vag_TABPES = "Remedios"
            vag_FILPES = FiltroEsp
            vag_ORDPES(0, 1) = "Número do Remédio"
            vag_ORDPES(0, 2) = "NUMREM"
            vag_ORDPES(0, 3) = "CN"
            vag_ORDPES(1, 1) = "Nome Comercial do Remédio"
            vag_ORDPES(1, 2) = "NOCREM"
            vag_ORDPES(1, 3) = "A"
            vag_ORDPES(2, 1) = "Nome Químico do Remédio"
            vag_ORDPES(2, 2) = "NOQREM"
            vag_ORDPES(2, 3) = "A"
            vag_ORDPES(3, 1) = "Indicações"
            vag_ORDPES(3, 2) = "INDREM"
            vag_ORDPES(3, 3) = "M"
            vag_ORDPES(4, 1) = "Contra-Indicações"
            vag_ORDPES(4, 2) = "CINREM"
            vag_ORDPES(4, 3) = "M"
            vag_CAMPES(0) = "NUMREM"
            vag_CAMPES(1) = "NOCREM"
            vag_CAMPES(2) = "NOQREM"
            vag_CAMPES(3) = "INDREM"
            vag_CAMPES(4) = "CINREM"
            ' Multiple selection is allowed; each returned number is inserted in order at the
            ' caret, followed by an extra blank line.
            vag_MULPES = True
            vag_RETPES(0) = -1
            Call mdg_LerFormulario(frm_Localizar, 1, 9)

            If vag_RETPES(0) < 0 Then Exit Sub
            For I = 0 To UBound(vag_RETPES)
                Call LocalizaRemedio(vag_RETPES(I))
                txt_TEXTOO.SelectedText = vbCrLf
            Next I
        Else
            MsgBox("Não há nenhum Remédio cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub
    Public Sub LocalizaRemedio(ByRef Num As Object)

        FiltroManRem = " and NUMREM = " & Trim(CStr(Num))
        SelectManRem = SelectGerRem & " where " & FiltroEsp & FiltroManRem
        tbc_Remedios = dbg_Sistema.OpenRecordset(SelectManRem)
        If tbc_Remedios.RecordCount > 0 Then
            txt_TEXTOO.Focus()
            ' Assigning SelectedText replaces the current selection and leaves the caret after the
            ' inserted text, so the following lines stack in order at the cursor.
            txt_TEXTOO.SelectedText = ""
            If Trim(tbc_Remedios.Fields("USOREM").Value) <> "" Then
                txt_TEXTOO.SelectedText = "Uso: " & Trim(tbc_Remedios.Fields("USOREM").Value) & vbCrLf
            End If
            ' With both names present they share one line as "commercial - chemical"; otherwise
            ' whichever one is non-blank gets its own line.
            If Trim(tbc_Remedios.Fields("NOCREM").Value) <> "" And Trim(tbc_Remedios.Fields("NOQREM").Value) <> "" Then
                txt_TEXTOO.SelectedText = Trim(tbc_Remedios.Fields("NOCREM").Value) & " - " & Trim(tbc_Remedios.Fields("NOQREM").Value) & vbCrLf
            Else
                If Trim(tbc_Remedios.Fields("NOCREM").Value) <> "" Then
                    txt_TEXTOO.SelectedText = Trim(tbc_Remedios.Fields("NOCREM").Value) & vbCrLf
                End If
                If Trim(tbc_Remedios.Fields("NOQREM").Value) <> "" Then
                    txt_TEXTOO.SelectedText = Trim(tbc_Remedios.Fields("NOQREM").Value) & vbCrLf
                End If
            End If
            If Trim(tbc_Remedios.Fields("APRREM").Value) <> "" Then
                txt_TEXTOO.SelectedText = "Apresentação: " & Trim(tbc_Remedios.Fields("APRREM").Value) & vbCrLf
            End If
            If Trim(tbc_Remedios.Fields("POSREM").Value) <> "" Then
                txt_TEXTOO.SelectedText = Trim(tbc_Remedios.Fields("POSREM").Value) & vbCrLf
            End If
            If Trim(tbc_Remedios.Fields("FORREM").Value) <> "" Then
                txt_TEXTOO.SelectedText = "Formula: " & Trim(tbc_Remedios.Fields("FORREM").Value) & vbCrLf
            End If
            If Trim(tbc_Remedios.Fields("ORIREM").Value) <> "" Then
                txt_TEXTOO.SelectedText = "Orientação: " & Trim(tbc_Remedios.Fields("ORIREM").Value) & vbCrLf
            End If
        Else
            MsgBox("Remédio excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub
    Function MontaTexto() As String

        ' SEXPAC 1 gives "Ao Sr.:", 2 gives "À Sra.:", anything else (including null) gives the
        ' neutral form. The name comes from the text box, already confirmed by VerificaPaciente.
        Select Case tbc_Pacientes.Fields("SEXPAC").Value
            Case 1
                MontaTexto = "Ao Sr.: " & Trim(txt_NOMPAC.Text) & vbCrLf
            Case 2
                MontaTexto = "À Sra.: " & Trim(txt_NOMPAC.Text) & vbCrLf
            Case Else
                MontaTexto = "Ao Sr(a).: " & Trim(txt_NOMPAC.Text) & vbCrLf
        End Select
        ' The address block appears only when chk_endpac is checked and ENDPAC is non-blank; its
        ' lines are indented six spaces. The CEP/city/state line is added when either CEP or city
        ' is filled.
        If Not chk_endpac.CheckState = 0 Then
            If Trim(tbc_Pacientes.Fields("ENDPAC").Value) <> "" Then
                MontaTexto &= Space(6) & Trim(tbc_Pacientes.Fields("ENDPAC").Value)
                If Trim(tbc_Pacientes.Fields("BAIPAC").Value) <> "" Then
                    MontaTexto &= " - " & Trim(tbc_Pacientes.Fields("BAIPAC").Value) & vbCrLf
                Else
                    MontaTexto &= vbCrLf
                End If
                If Trim(tbc_Pacientes.Fields("CEPPAC").Value) <> "" Or Trim(tbc_Pacientes.Fields("CIDPAC").Value) <> "" Then
                    MontaTexto &= Space(6) & Trim(tbc_Pacientes.Fields("CEPPAC").Value) & " - " & Trim(tbc_Pacientes.Fields("CIDPAC").Value) & " - " & Trim(tbc_Pacientes.Fields("ESTPAC").Value) & vbCrLf
                End If
            End If
        End If
        MontaTexto &= vbCrLf
        MontaTexto &= txt_TEXTOO.Text

    End Function
    Function MontaTextoEmailWhats() As String

        ' The combo's item data is the doctor number, and it indexes every vag_*MED array below
        ' directly.
        Dim MedIndex As Integer = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)

        Select Case tbc_Pacientes.Fields("SEXPAC").Value
            Case 1
                MontaTextoEmailWhats = "Ao Sr.: " & Trim(txt_NOMPAC.Text) & vbCrLf
            Case 2
                MontaTextoEmailWhats = "À Sra.: " & Trim(txt_NOMPAC.Text) & vbCrLf
            Case Else
                MontaTextoEmailWhats = "Ao Sr(a).: " & Trim(txt_NOMPAC.Text) & vbCrLf
        End Select
        MontaTextoEmailWhats &= vbCrLf
        MontaTextoEmailWhats &= "Assunto: Receita"
        MontaTextoEmailWhats &= vbCrLf & vbCrLf
        MontaTextoEmailWhats &= Trim(txt_TEXTOO.Text)
        MontaTextoEmailWhats &= vbCrLf
        ' Date line such as "<city>, 5 de <month name> de <year>"; the month name comes from
        ' Format with "MMMM", so it follows the current culture.
        MontaTextoEmailWhats &= Trim(vag_CIDLIC) & ", " & Now.Day & " de " & Format(Now, "MMMM") & " de " & Format(Now, "yyyy")
        MontaTextoEmailWhats &= vbCrLf & vbCrLf
        ' vag_SEXMED 2 signs as "Dra."; 1 or any other value signs as "Dr.".
        Select Case vag_SEXMED(MedIndex)
            Case 1
                MontaTextoEmailWhats = MontaTextoEmailWhats & "Dr. " & vag_NOMMED(MedIndex)
            Case 2
                MontaTextoEmailWhats = MontaTextoEmailWhats & "Dra. " & vag_NOMMED(MedIndex)
            Case Else
                MontaTextoEmailWhats = MontaTextoEmailWhats & "Dr. " & vag_NOMMED(MedIndex)
        End Select
        MontaTextoEmailWhats &= vbCrLf
        ' The registration line is the council name from vag_CONREG (indexed through vag_CRGMED),
        ' a hyphen, the state from vag_CUFMED, a space and the number from vag_CRMMED.
        MontaTextoEmailWhats = MontaTextoEmailWhats & vag_CONREG(vag_CRGMED(MedIndex)) & "-" & vag_CUFMED(MedIndex) & " " & vag_CRMMED(MedIndex)
        MontaTextoEmailWhats &= vbCrLf
        ' Doctor phones are added only when non-blank, each on its own line.
        If Len(Trim(vag_TREMED(MedIndex))) > 0 Then
            MontaTextoEmailWhats = MontaTextoEmailWhats & "Tel.Res.: " & vag_TREMED(MedIndex)
            MontaTextoEmailWhats &= vbCrLf
        End If
        If Len(Trim(vag_TCEMED(MedIndex))) > 0 Then
            MontaTextoEmailWhats = MontaTextoEmailWhats & "Tel.Cel.: " & vag_TCEMED(MedIndex)
            MontaTextoEmailWhats &= vbCrLf
        End If
        MontaTextoEmailWhats &= vbCrLf
        ' The closing block is the vag_*LIC address and phones; the complement, district and
        ' second phone are added only when non-blank.
        MontaTextoEmailWhats = MontaTextoEmailWhats & Trim(vag_ENDLIC) & " "
        MontaTextoEmailWhats &= Trim(vag_ENDNUM)
        If Trim(vag_ENDCOM) <> "" Then MontaTextoEmailWhats = MontaTextoEmailWhats & " - " & Trim(vag_ENDCOM)
        If Trim(vag_BAILIC) <> "" Then MontaTextoEmailWhats = MontaTextoEmailWhats & " - " & Trim(vag_BAILIC)
        MontaTextoEmailWhats &= vbCrLf
        MontaTextoEmailWhats &= Trim(vag_TE1LIC)
        If Trim(vag_TE2LIC) <> "" Then MontaTextoEmailWhats = MontaTextoEmailWhats & " / " & Trim(vag_TE2LIC)

    End Function
    Public Sub ConfiguraToolTipText()
        ' Each input and button gets a tooltip describing its role.
        Call ToolTip1.SetToolTip(txt_DATCON, "Digite a data de emissão da receita")
        Call ToolTip1.SetToolTip(cbo_MEDICO, "Escolha o Médico ou Profissional que está solicitando a receita")
        Call ToolTip1.SetToolTip(txt_NOMPAC, "Digite o nome do Paciente o qual será emitido a receita")
        Call ToolTip1.SetToolTip(chk_endpac, "Marque esta opção caso queira que na receita seja impresso o endereço do paciente")
        Call ToolTip1.SetToolTip(cmd_Paciente, "Localiza Paciente cadastrado, para agilizar consulta digite parte do nome ao lado")
        Call ToolTip1.SetToolTip(cmd_Remedios, "Localiza e insere remédios cadastrados")
        Call ToolTip1.SetToolTip(txt_TEXTOO, "Digite o texto da receita ou insira remédios cadastrados")
        Call ToolTip1.SetToolTip(cmd_VerificarOrtografia, "Clique aqui para iniciar a verificação ortográfica do texto acima")
        Call ToolTip1.SetToolTip(Cbo_Vias, "Selecione a quantidade de vias para impressão")
        Call ToolTip1.SetToolTip(cmd_Imprimir, "Imprime receita")
        Call ToolTip1.SetToolTip(cmd_EnvioEmail, "Envia receita para e-mail do paciente ou outro a ser definido")
        Call ToolTip1.SetToolTip(cmd_EnvioWhatsAppSMS, "Envia receita para WhatsApp do telefone registrado no cadastro do paciente")
        Call ToolTip1.SetToolTip(cmd_Cancelar, "Cancela emissão da receita")

    End Sub
End Class
