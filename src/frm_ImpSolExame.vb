' Builds an exam request for a chosen doctor and patient, then prints it, emails it or sends it by
' WhatsApp/SMS, and can append the request as a row in the Condutas table. On load, the form fills
' the doctor list, resets the fields, builds SQL filter fragments from the selected doctor and
' opens Condutas for appending; later queries join these fragments onto the base queries from
' AbrirTabelas. Each send path checks the patient with VerificaPaciente, which moves tbc_Pacientes
' onto the patient row. It then checks the text, builds the message from that row, and may save
' through AddNew, VariaveisSalvar and Update. A non-empty operacao marks an unsent request, so
' each successful send clears it before closing.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frm_ImpSolExame
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Opened append-only in AbrirTabelas; the send methods call AddNew on it, VariaveisSalvar
	''' fills the new row, and Update runs only if filling succeeded.
	''' </summary>
	Dim tbm_Condutas As DAO.Recordset
	''' <summary>
	''' Holds the current patient row after VerificaPaciente or LocalizaPaciente; MontaTexto,
	''' MontaTextoEmailWhats and the send methods read its fields, so it must be positioned before
	''' any of them run.
	''' </summary>
	Dim tbc_Pacientes As DAO.Recordset
	Dim tbc_Exames As DAO.Recordset 
	''' <summary>
	''' Base "top 1" queries are set in AbrirTabelas; the Man variants are those bases plus a WHERE
	''' clause assembled at search time.
	''' </summary>
	Dim SelectGerPac As String
	Dim SelectGerExa As String
	Dim SelectManPac As String
	Dim SelectManExa As String
	''' <summary>
	''' FiltroMed and FiltroEsp start a WHERE clause, while FiltroManPac and FiltroManExa begin with
	''' " and " so they can be appended after them.
	''' </summary>
	Dim FiltroMed As String
	Dim FiltroEsp As String
	Dim FiltroManPac As String
	Dim FiltroManExa As String
	''' <summary>
	''' Patient number written into the NUMPAC field when a request is saved.
	''' </summary>
	Dim NumPac As Integer
	''' <summary>
	''' Copy count taken from the item data of Cbo_Vias, 1 to 3.
	''' </summary>
	Dim QtdVia As Short
	''' <summary>
	''' Non-empty while a request is unsent; FormClosing and EditarCancelarCadastro ask before
	''' discarding it, and Activated passes it to the shared toolbar.
	''' </summary>
	Public operacao As String
	''' <summary>
	''' The order matters: TabelaMedicos fills cbo_MEDICO before VariaveisLimpa selects an index in
	''' it, and AtivarFiltros reads that selection. vag_SITFRM reports to the caller whether
	''' Condutas could be opened.
	''' </summary>
	Private Sub frm_ImpSolExame_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call mdg_CentralizaFormulario(Me, 0)
		txt_NOMPAC.Text = ""
        TabelaMedicos()
        VariaveisLimpa()
		AtivarFiltros()
		If AbrirTabelas() Then
			ConfiguraToolTipText()
			operacao = "impressão"
            HabilitaObjetosdeDados(True)
			vag_SITFRM = True
		Else
			vag_SITFRM = False
		End If
    End Sub
	''' <summary>
	''' Sets the help keyword and enables the shared edit objects according to vag_ACIEXA and the
	''' current operacao.
	''' </summary>
	Private Sub frm_ImpSolExame_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Impressão de Solicitação de Exames")
        mdg_ObjetosEdicaoHabilita("geral", vag_ACIEXA, operacao)
	End Sub
	Private Sub frm_ImpSolExame_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Integer division by &H10000 shifts the modifier-key bits of KeyData down into the low
		' bits.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' F10 opens the exam search, the same as the Exames button.
		If KeyCode = System.Windows.Forms.Keys.F10 Then		'F10
			LocalizarExame()
		End If
	End Sub
    Private Sub frm_ImpSolExame_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        mdg_ObjetosEdicaoDesabilita()
	End Sub
	''' <summary>
	''' With an unsent request, Cancel keeps the form open. Yes runs the print path and keeps the
	''' form open if that returns False. No only disables the shared edit objects and lets the close
	''' go on.
	''' </summary>
	Private Sub frm_ImpSolExame_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		If operacao <> "" Then
            Select Case MsgBox("Imprime Solicitação de Exames ?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "ATENÇÃO")
                Case MsgBoxResult.Cancel
                vag_JanelasFechadas = False
                e.Cancel = True
                Exit Sub
            Case MsgBoxResult.Yes
                If Not EditarImprimirCadastro() Then
                    vag_JanelasFechadas = False
                    e.Cancel = True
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
	''' Rebuilds the filters for the new doctor, then rechecks the typed patient against them,
	''' because that patient may not be visible under the new doctor.
	''' </summary>
	Private Sub cbo_Medico_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_MEDICO.SelectedIndexChanged
        AtivarFiltros()
        If Len(Trim(txt_NOMPAC.Text)) <> 0 Then
            VerificaPaciente(txt_NOMPAC.Text)
            txt_NOMPAC.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Converts every typed character to upper case; for example "a" (97) is replaced by "A" (65)
    ''' before the text box receives it.
    ''' </summary>
    Private Sub txt_NOMPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	Private Sub cmd_Paciente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Paciente.Click
		LocalizarPaciente()
	End Sub
    ''' <summary>
    ''' When the box is checked and vag_PROOP1 is set, each of the three diagnosis combos on
    ''' frm_Prontuarios1 whose selected index is not 0 adds its CIDDIA. Codes are joined with " / ",
    ''' so two picks give "first / second", and existing text is kept. Unchecking clears and
    ''' disables the field.
    ''' </summary>
    Private Sub chk_cidpac_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chk_cidpac.CheckStateChanged
        If chk_cidpac.CheckState = System.Windows.Forms.CheckState.Checked Then
            If vag_PROOP1 Then
                If frm_Prontuarios1.cbo_NUMDIA0.SelectedIndex <> 0 Then
                    ' The selected item's data is used as NUMDIA; index 0 is treated as no
                    ' diagnosis chosen and is skipped.
                    Dim vl_SeleDia As String = "select CIDDIA from Diagnosticos WHERE NUMDIA = " & Trim(GetItemDataCbox(frm_Prontuarios1.cbo_NUMDIA0, frm_Prontuarios1.cbo_NUMDIA0.SelectedIndex)) & " order by NUMDIA"
                    Dim vl_TABDIA As DAO.Recordset = dbg_Sistema.OpenRecordset(vl_SeleDia, , DAO.RecordsetOptionEnum.dbReadOnly)
                    If vl_TABDIA.RecordCount <> 0 Then
                        If txt_Diagno.Text = "" Then
                            txt_Diagno.Text = Trim(vl_TABDIA.Fields("CIDDIA").Value)
                        Else
                            txt_Diagno.Text = txt_Diagno.Text & " / " & Trim(vl_TABDIA.Fields("CIDDIA").Value)
                        End If
                    End If
                End If
                If frm_Prontuarios1.cbo_NUMDIA1.SelectedIndex <> 0 Then
                    Dim vl_SeleDia As String = "select CIDDIA from Diagnosticos WHERE NUMDIA = " & Trim(GetItemDataCbox(frm_Prontuarios1.cbo_NUMDIA1, frm_Prontuarios1.cbo_NUMDIA1.SelectedIndex)) & " order by NUMDIA"
                    Dim vl_TABDIA As DAO.Recordset = dbg_Sistema.OpenRecordset(vl_SeleDia, , DAO.RecordsetOptionEnum.dbReadOnly)
                    If vl_TABDIA.RecordCount <> 0 Then
                        If txt_Diagno.Text = "" Then
                            txt_Diagno.Text = Trim(vl_TABDIA.Fields("CIDDIA").Value)
                        Else
                            txt_Diagno.Text = txt_Diagno.Text & " / " & Trim(vl_TABDIA.Fields("CIDDIA").Value)
                        End If
                    End If
                End If
                If frm_Prontuarios1.cbo_NUMDIA2.SelectedIndex <> 0 Then
                    Dim vl_SeleDia As String = "select CIDDIA from Diagnosticos WHERE NUMDIA = " & Trim(GetItemDataCbox(frm_Prontuarios1.cbo_NUMDIA2, frm_Prontuarios1.cbo_NUMDIA2.SelectedIndex)) & " order by NUMDIA"
                    Dim vl_TABDIA As DAO.Recordset = dbg_Sistema.OpenRecordset(vl_SeleDia, , DAO.RecordsetOptionEnum.dbReadOnly)
                    If vl_TABDIA.RecordCount <> 0 Then
                        If txt_Diagno.Text = "" Then
                            txt_Diagno.Text = Trim(vl_TABDIA.Fields("CIDDIA").Value)
                        Else
                            txt_Diagno.Text = txt_Diagno.Text & " / " & Trim(vl_TABDIA.Fields("CIDDIA").Value)
                        End If
                    End If
                End If
            Else
                ' Without vag_PROOP1 the field starts empty and is enabled for typing the codes by
                ' hand.
                txt_Diagno.Text = ""
            End If
            txt_Diagno.Enabled = True
        Else
            txt_Diagno.Text = ""
            txt_Diagno.Enabled = False
        End If
    End Sub
	Private Sub cmd_Exames_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Exames.Click
		LocalizarExame()
	End Sub
    Public Sub cmd_VerificarOrtografia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_VerificarOrtografia.Click
        txt_TEXTOO.Text = mdg_VerificadorOrtografico(txt_TEXTOO.Text)
    End Sub
	Private Sub cmd_Imprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Imprimir.Click
		Call EditarImprimirCadastro()
	End Sub
    Private Sub cmd_EnvioEmail_Click(sender As Object, e As EventArgs) Handles cmd_EnvioEmail.Click
        Call EditarEmailCadastro()
    End Sub
    Private Sub cmd_EnvioWhatsAppSMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_EnvioWhatsAppSMS.Click
        Call EditarWhatsAppCadastro()
    End Sub
	Private Sub cmd_Cancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Cancelar.Click
		EditarCancelarCadastro()
	End Sub
	''' <summary>
	''' When vag_MEDUSU is non-zero, only that user's doctor is listed. Otherwise every doctor from
	''' 1 to vag_QTDMED whose vag_CANMED flag is False is listed; the arrays are 1-based, hence the
	''' +1. Item data is the doctor number and the text is vag_SIGMED.
	''' </summary>
	Sub TabelaMedicos()
		Dim vl_Contad As Short
		
		cbo_MEDICO.Items.Clear()
		If vag_MEDUSU <> 0 Then
			cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
		Else
			For vl_Contad = 0 To vag_QTDMED - 1
				If Not vag_CANMED(vl_Contad + 1) Then
					cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(vl_Contad + 1), vag_SIGMED(vl_Contad + 1)))
				End If
			Next vl_Contad
		End If
	End Sub
    ''' <summary>
    ''' Callers append " where ..." to the base queries set here. When mdg_TrataErro returns True,
    ''' Resume retries the failing statement; otherwise the function returns False.
    ''' </summary>
    Function AbrirTabelas() As Boolean
        On Error GoTo TrataErro
        Dim vl_Sel As String
        SelectGerPac = "select top 1 * from Pacientes"
        SelectGerExa = "select top 1 * from Exames"
        vl_Sel = "Condutas"
        tbm_Condutas = dbg_Sistema.OpenRecordset(vl_Sel, , DAO.RecordsetOptionEnum.dbAppendOnly)
        AbrirTabelas = True
        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Exames") Then
            Resume
        Else
            AbrirTabelas = False
        End If
    End Function
    ''' <summary>
    ''' Preselects the patient and doctor from the global vag_NUMPAC context when one is set;
    ''' otherwise it starts blank on the first doctor. The copies combo gets items whose data equals
    ''' the copy count.
    ''' </summary>
    Sub VariaveisLimpa()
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
        txt_Diagno.Text = ""
        txt_Diagno.Enabled = False
        Cbo_Vias.Items.Clear()
        Cbo_Vias.Items.Add(New MeuItemData(1, "1 via"))
        Cbo_Vias.Items.Add(New MeuItemData(2, "2 vias"))
        Cbo_Vias.Items.Add(New MeuItemData(3, "3 vias"))
        Cbo_Vias.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Fills the row that the caller opened with AddNew but does not commit it; the caller runs
    ''' Update only when this returns True. A non-empty MeioEnvio adds an "OBS" line naming the
    ''' channel, for example "e-mail". A non-date value is stored as DBNull.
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
        tbm_Condutas.Fields("TIPCON").Value = "Sol.de Exames"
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
        If mdg_TrataErro(Err.Number, Err.Description, "Exames") Then
            Resume
        Else
            VariaveisSalvar = False
            MsgBox("Dieta não foi salva.", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function
    ''' <summary>
    ''' An empty string counts as valid; only non-empty text that is not a date is rejected.
    ''' </summary>
    Function Verificadata(ByRef DAT As String) As Boolean
        If Not IsDate(DAT) And DAT <> "" Then
            MsgBox("Data inválida, digite no formato dia/mês/ano !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Verificadata = False
        Else
            Verificadata = True
        End If
    End Function
    ''' <summary>
    ''' Looks for an exact trimmed name match within the doctor filter plus vag_FilPacExcObtCan. On
    ''' a match, NumPac comes from the row. On a miss, mdg_LocalizaBDNome decides which message to
    ''' show: no such patient, or a blocked one. With an empty name, only the message is shown and
    ''' the function returns its default False.
    ''' </summary>
    Function VerificaPaciente(ByRef NOM As String) As Boolean
        If Trim(NOM) <> "" Then
            ' Single quotes are doubled so the name stays inside the SQL literal; for example
            ' D'AVILA becomes D''AVILA.
            FiltroManPac = " and NOMPAC = " & "'" & Replace(Trim(NOM), "'", "''") & "'"
            SelectManPac = SelectGerPac & " where " & FiltroMed & vag_FilPacExcObtCan & FiltroManPac
            tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac)
            If tbc_Pacientes.RecordCount > 0 Then
                VerificaPaciente = True
                NumPac = tbc_Pacientes.Fields("NUMPAC").Value
            Else
                If mdg_LocalizaBDNome("Pacientes", NOM).RecordCount = 0 Then
                    MsgBox("Paciente inexistente !" & Chr(13) & "Digite parcialmente o nome paciente e clique" & Chr(13) & "na Lupa ao lado para localizá-lo", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Else
                    MsgBox("Paciente excluído, óbito ou cancelado !" & Chr(13) & "Solicitação de exames bloqueada para este paciente," & Chr(13) & "escolha outro paciente ou modifique o cadastro deste" & Chr(13) & "paciente.", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If
                VerificaPaciente = False
                ' After a failed match, tbc_Pacientes is reopened with the doctor filter alone.
                SelectManPac = SelectGerPac & " where " & FiltroMed
                tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac, , DAO.RecordsetOptionEnum.dbAppendOnly)
            End If
        Else
            MsgBox("Digite nome do Paciente !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function
    ''' <summary>
    ''' Requires at least 5 characters after trimming; for example "RX" fails and "Hemograma"
    ''' passes.
    ''' </summary>
    Function VerificaTexto(ByRef TEX As String) As Boolean
        If Len(Trim(TEX)) < 5 Then
            MsgBox("Texto inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaTexto = False
        Else
            VerificaTexto = True
        End If
    End Function
    ''' <summary>
    ''' Scans the item data in a linear pass; after Exit For, vl_Contad holds the matching index. If
    ''' there is no match it returns 0, so an unknown doctor falls back to the first entry.
    ''' </summary>
    Function ProcuraMedico(ByRef CON As Short) As Short
        Dim vl_Contad As Short
        Dim vl_Achou As Boolean

        vl_Achou = False
        For vl_Contad = 0 To cbo_MEDICO.Items.Count - 1
            If GetItemDataCbox(cbo_MEDICO, vl_Contad) = CON Then
                vl_Achou = True
                Exit For
            End If
        Next vl_Contad
        ProcuraMedico = IIf(vl_Achou, vl_Contad, 0)
    End Function
    ''' <summary>
    ''' CON is converted to Boolean for each Enabled property. The WhatsApp button follows only
    ''' vag_yourTipMessage, not CON.
    ''' </summary>
    Sub HabilitaObjetosdeDados(ByRef CON As String)
        txt_DATCON.Enabled = CON
        cbo_MEDICO.Enabled = CON
        cmd_Paciente.Enabled = CON
        txt_NOMPAC.Enabled = CON
        cmd_Exames.Enabled = CON
        txt_TEXTOO.Enabled = CON

        If vag_yourTipMessage <> 0 Then     'tem o aplicativo whats configurado.
            cmd_EnvioWhatsAppSMS.Enabled = True
        Else
            cmd_EnvioWhatsAppSMS.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Checks the patient first and the text second; each failure restores the cursor, focuses the
    ''' field at fault and returns False. Only when mdg_ImprimirRelatorio returns True does it offer
    ''' to save, clear operacao, disable the inputs and close.
    ''' </summary>
    Function EditarImprimirCadastro() As Boolean
        On Error GoTo TrataErro
        Cursor.Current = Cursors.WaitCursor
        EditarImprimirCadastro = False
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
        ' MontaTexto reads tbc_Pacientes, which VerificaPaciente has just positioned on the
        ' patient.
        If mdg_ImprimirRelatorio("SOLICITAÇÃO DE EXAMES", MontaTexto(), txt_DATCON.Value, GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex), QtdVia) Then
            If MsgBox("Salva solicitação de exames no cadastro de condutas do Paciente ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.Yes Then
                Cursor.Current = Cursors.WaitCursor
                tbm_Condutas.AddNew()
                If VariaveisSalvar("") Then
                    ' Commits the new Condutas row only after VariaveisSalvar has filled every
                    ' field without error.
                    tbm_Condutas.Update(1, False)
                End If
                Cursor.Current = Cursors.Default
            End If
            ' operacao is cleared before Me.Close so FormClosing does not ask about printing
            ' again.
            operacao = ""
            HabilitaObjetosdeDados(False)
            Me.Close()
            EditarImprimirCadastro = True
        End If
		Exit Function
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, "Exames") Then
			Resume 
		Else
			EditarImprimirCadastro = False
		End If
    End Function
    ''' <summary>
    ''' Follows the same order as printing, but takes the name and e-mail from the patient row; a
    ''' null EMAPAC becomes an empty string and is still passed to mdg_EnvioEmail.
    ''' </summary>
    Function EditarEmailCadastro() As Boolean
        Dim vl_NOMPAC As String = ""
        Dim vl_EMAPAC As String = ""
        Dim vl_TEXTOO As String = ""
        On Error GoTo TrataErro
        Cursor.Current = Cursors.WaitCursor
        EditarEmailCadastro = False
        If Not VerificaPaciente(txt_NOMPAC.Text) Then
            txt_NOMPAC.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        Else
            vl_NOMPAC = Trim(tbc_Pacientes.Fields("NOMPAC").Value)
            If IsDBNull(tbc_Pacientes.Fields("EMAPAC").Value) Then
                vl_EMAPAC = ""
            Else
                vl_EMAPAC = Trim(tbc_Pacientes.Fields("EMAPAC").Value)
            End If
        End If
        If Not VerificaTexto(txt_TEXTOO.Text) Then
            txt_TEXTOO.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        vl_TEXTOO = MontaTextoEmailWhats()
        Cursor.Current = Cursors.Default

        If mdg_EnvioEmail(vl_NOMPAC, vl_EMAPAC, "SOLICITAÇÃO DE EXAMES", vl_TEXTOO, "", False, True) Then
            If MsgBox("Salva solicitação de exames no cadastro de condutas do Paciente ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.Yes Then
                Cursor.Current = Cursors.WaitCursor
                tbm_Condutas.AddNew()
                If VariaveisSalvar("e-mail") Then
                    tbm_Condutas.Update(1, False)
                End If
                Cursor.Current = Cursors.Default
            End If
            operacao = ""
            HabilitaObjetosdeDados(False)
            Me.Close()
            EditarEmailCadastro = True
        End If
        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Exames") Then
            Resume
        Else
            EditarEmailCadastro = False
        End If
    End Function
    ''' <summary>
    ''' Picks a mobile number, appends a do-not-reply line to the e-mail text and sends it through
    ''' WhatsAppSMS. It saves and closes only when a usable number was found.
    ''' </summary>
    Function EditarWhatsAppCadastro() As Boolean
        Dim vl_NOMPAC As String = ""
        Dim vl_TE1PAC As String = ""
        Dim vl_TE2PAC As String = ""
        Dim vl_NumWhatsApp As String = ""
        Dim vl_TEXTOOWhatsApp As String = ""
        On Error GoTo TrataErro
        Cursor.Current = Cursors.WaitCursor
        EditarWhatsAppCadastro = False
        If Not VerificaPaciente(txt_NOMPAC.Text) Then
            txt_NOMPAC.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        Else
            vl_NOMPAC = Trim(tbc_Pacientes.Fields("NOMPAC").Value)
            If IsDBNull(tbc_Pacientes.Fields("TE1PAC").Value) Then        'CELULAR
                vl_TE1PAC = ""
            Else
                vl_TE1PAC = Trim(tbc_Pacientes.Fields("TE1PAC").Value)
            End If
            If IsDBNull(tbc_Pacientes.Fields("TE2PAC").Value) Then
                vl_TE2PAC = "" 'Residencial
            Else
                vl_TE2PAC = Trim(tbc_Pacientes.Fields("TE2PAC").Value)
            End If
        End If
        If Not VerificaTexto(txt_TEXTOO.Text) Then
            txt_TEXTOO.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        vl_TEXTOOWhatsApp = MontaTextoEmailWhats()
        vl_TEXTOOWhatsApp = vl_TEXTOOWhatsApp & vbCrLf & vbCrLf
        vl_TEXTOOWhatsApp = vl_TEXTOOWhatsApp & "Não responda esta mensagem, caso queira manter contato utilize os telefones acima"
        Cursor.Current = Cursors.Default
        ' TE1PAC is tried first. It is replaced by TE2PAC when it has fewer than 11 characters or
        ' its third character is not "9". For example "3132211111" (10 digits) falls through to
        ' TE2PAC.
        vl_NumWhatsApp = mdg_SoNumero(vl_TE1PAC)
        If Len(vl_NumWhatsApp) < 11 Or Mid(vl_NumWhatsApp, 3, 1) <> "9" Then    'Exclui telefones 31-1111-1111  8 digitos e telefones (31)1111-1111 10 digitos   3 de DDD
            vl_NumWhatsApp = mdg_SoNumero(vl_TE2PAC)
        End If
        ' The number must have more than 10 characters with "9" third; for example "31912345678"
        ' qualifies. The vag_yourDDIPhone prefix is added before sending.
        If Len(vl_NumWhatsApp) > 10 And Mid(vl_NumWhatsApp, 3, 1) = "9" Then  'Somente número de celular no 11 digito a contar do terceiro
            Call WhatsAppSMS.SendMessageWhatsAPPorSMS(vag_yourTipMessage, vag_yourDDIPhone & Trim(vl_NumWhatsApp), vl_TEXTOOWhatsApp)
            If MsgBox("Salva solicitação de exames no cadastro de condutas do Paciente ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.Yes Then
                Cursor.Current = Cursors.WaitCursor
                tbm_Condutas.AddNew()
                If VariaveisSalvar("WhatsApp") Then
                    tbm_Condutas.Update(1, False)
                End If
                Cursor.Current = Cursors.Default
            End If
            operacao = ""
            HabilitaObjetosdeDados(False)
            Me.Close()
            EditarWhatsAppCadastro = True
        Else
            ' Neither number qualified; the form stays open and the function returns False.
            MsgBox("Telefone inválido, regularize o telefone no cadastro do paciente, lembre que para este recurso é necessario DDD + telefone !", vbExclamation, "ATENÇÃO")
        End If
        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Exames") Then
            Resume
        Else
            EditarWhatsAppCadastro = False
        End If
    End Function
    Sub EditarCancelarCadastro()
        If operacao <> "" Then
            ' 36 + 256 is Question (32) + YesNo (4) + DefaultButton2 (256), so No is the default
            ' answer.
            If MsgBox("Abandona emissão da Solicitação de Exames ?", 36 + 256, "ATENÇÃO") = MsgBoxResult.Yes Then
                operacao = ""
                Me.Close()
            Else
                txt_DATCON.Focus()
                Exit Sub
            End If
        Else
            Me.Close()
        End If
    End Sub
	''' <summary>
	''' A doctor code of 0 gives "MEDICO &gt; -1", which matches every row; for example code 5 gives
	''' "(MEDICO = 0 or MEDICO = 5)", so shared rows stay visible. The specialty filter follows the
	''' same rule using vag_ESPMED of that doctor.
	''' </summary>
	Sub AtivarFiltros()
		Dim CodMed As Short
		Dim CodEsp As Short
		
		CodMed = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
		If CodMed = 0 Then
			FiltroMed = "MEDICO > -1 "
		Else
			FiltroMed = "(MEDICO = 0 or MEDICO = " & CodMed & ")"
		End If
		CodEsp = vag_ESPMED(CodMed)
		If CodEsp = 0 Then
			FiltroEsp = "ESPECI > -1 "
		Else
			FiltroEsp = "(ESPECI = 0 or ESPECI = " & CodEsp & ")"
		End If
	End Sub
    ''' <summary>
    ''' Fills the global search parameters read by frm_Localizar: the table, the filter, the
    ''' starting text, three sort options (caption, field, mode code) and the columns. Only one row
    ''' can be picked. vag_RETPES(0) is preset to -1, so a value still below 0 afterwards means
    ''' nothing was chosen.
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
        mdg_LerFormulario(frm_Localizar, 1, 9)
        If vag_RETPES(0) >= 0 Then
            LocalizaPaciente(vag_RETPES(0))
        End If
    End Sub
	''' <summary>
	''' Reloads the patient by number within the doctor filter; zero rows means the record is no
	''' longer there, and the user is told so.
	''' </summary>
	Sub LocalizaPaciente(ByRef Num As Object)
		FiltroManPac = " and NUMPAC = " & Trim(Num)
		SelectManPac = SelectGerPac & " where " & FiltroMed & FiltroManPac
		tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac)
		If tbc_Pacientes.RecordCount > 0 Then
			txt_NOMPAC.Text = tbc_Pacientes.Fields("NOMPAC").Value
			NumPac = tbc_Pacientes.Fields("NUMPAC").Value
		Else
			MsgBox("Paciente excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Sub
	''' <summary>
	''' First checks that at least one exam exists under the specialty filter. It then opens a
	''' multi-select search and inserts each chosen exam at the caret, each followed by a line
	''' break. The ReDim calls size the shared arrays for two columns and two sort options.
	''' </summary>
	Sub LocalizarExame()
		SelectManExa = SelectGerExa & " where " & FiltroEsp
		tbc_Exames = dbg_Sistema.OpenRecordset(SelectManExa)
		ReDim vag_CAMPES(1)
		ReDim vag_ORDPES(1, 3)
		If tbc_Exames.RecordCount > 0 Then
			vag_TABPES = "Exames"
			vag_FILPES = FiltroEsp
			vag_ORDPES(0, 1) = "Número do Exame"
			vag_ORDPES(0, 2) = "NUMEXA"
			vag_ORDPES(0, 3) = "CN"
			vag_ORDPES(1, 1) = "Nome do Exame"
			vag_ORDPES(1, 2) = "NOMEXA"
			vag_ORDPES(1, 3) = "A"
			vag_CAMPES(0) = "NUMEXA"
			vag_CAMPES(1) = "NOMEXA"
			vag_MULPES = True
			vag_RETPES(0) = -1
			mdg_LerFormulario(frm_Localizar, 1, 9)
			If vag_RETPES(0) >= 0 Then
                Dim vl_Cont As Short
				' Runs through every slot of vag_RETPES, so the search form must size that array
				' to the number of exams selected.
				For vl_Cont = 0 To UBound(vag_RETPES)
					LocalizaExame(vag_RETPES(vl_Cont))
					txt_TEXTOO.SelectedText = vbCrLf
				Next vl_Cont
			End If
		Else
			MsgBox("Não há nenhum Exame cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Sub
    ''' <summary>
    ''' Focus is set first so the insertion lands at the caret of txt_TEXTOO.
    ''' </summary>
    Sub LocalizaExame(ByRef Num As Object)
		FiltroManExa = " and NUMEXA = " & Trim(Num)
		SelectManExa = SelectGerExa & " where " & FiltroEsp & FiltroManExa
		tbc_Exames = dbg_Sistema.OpenRecordset(SelectManExa)
		If tbc_Exames.RecordCount > 0 Then
			txt_TEXTOO.Focus()
			txt_TEXTOO.SelectedText = Trim(tbc_Exames.Fields("NOMEXA").Value) & ""
			If Not IsDBNull(tbc_Exames.Fields("ORIEXA").Value) Then
				If Trim(tbc_Exames.Fields("ORIEXA").Value) <> "" Then
					' After the previous assignment the selection is empty, so this inserts the
					' "Orientação" line right after the exam name. It is added only when ORIEXA is
					' neither null nor blank.
					txt_TEXTOO.SelectedText = txt_TEXTOO.SelectedText & vbCrLf & "Orientação: " & Trim(tbc_Exames.Fields("ORIEXA").Value)
				End If
			End If
		Else
			MsgBox("Exame excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Sub
    ''' <summary>
    ''' The salutation depends on SEXPAC: 1 gives "Ao Sr.", 2 gives "À Sra.", anything else the
    ''' neutral form. It uses the typed name rather than the row's name. The diagnosis line is added
    ''' only when the box is checked and the field is not empty.
    ''' </summary>
    Function MontaTexto() As String
        Select Case tbc_Pacientes.Fields("SEXPAC").Value
            Case 1
                MontaTexto = "Ao Sr.: " & Trim(txt_NOMPAC.Text) & vbCrLf
            Case 2
                MontaTexto = "À Sra.: " & Trim(txt_NOMPAC.Text) & vbCrLf
            Case Else
                MontaTexto = "Ao Sr(a).: " & Trim(txt_NOMPAC.Text) & vbCrLf
        End Select
        MontaTexto = MontaTexto & vbCrLf
        MontaTexto = MontaTexto & txt_TEXTOO.Text
        If chk_cidpac.CheckState <> 0 Then
            If txt_Diagno.Text <> "" Then
                MontaTexto = MontaTexto & vbCrLf
                MontaTexto = MontaTexto & "Diagnótico(s): " & txt_Diagno.Text
            End If
        End If
    End Function
    ''' <summary>
    ''' Uses the same heading as MontaTexto plus a subject line, then the city and today's date with
    ''' the month name from Format "MMMM". After that come the doctor's signature and the clinic's
    ''' address and phones. vl_SEXMED holds the selected doctor's number and is the index into every
    ''' vag_ doctor array.
    ''' </summary>
    Public Function MontaTextoEmailWhats() As String
        Dim vl_SEXMED As Integer = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
        Select Case tbc_Pacientes.Fields("SEXPAC").Value
            Case 1
                MontaTextoEmailWhats = "Ao Sr.: " & Trim(txt_NOMPAC.Text) & vbCrLf
            Case 2
                MontaTextoEmailWhats = "À Sra.: " & Trim(txt_NOMPAC.Text) & vbCrLf
            Case Else
                MontaTextoEmailWhats = "Ao Sr(a).: " & Trim(txt_NOMPAC.Text) & vbCrLf
        End Select
        MontaTextoEmailWhats = MontaTextoEmailWhats & vbCrLf
        MontaTextoEmailWhats = MontaTextoEmailWhats & "Assunto: Solicitação de Exames"
        MontaTextoEmailWhats = MontaTextoEmailWhats & vbCrLf & vbCrLf
        MontaTextoEmailWhats = MontaTextoEmailWhats & txt_TEXTOO.Text
        If chk_cidpac.CheckState <> 0 Then
            If txt_Diagno.Text <> "" Then
                MontaTextoEmailWhats = MontaTextoEmailWhats & vbCrLf
                MontaTextoEmailWhats = MontaTextoEmailWhats & "Diagnótico(s): " & txt_Diagno.Text
            End If
        End If

        MontaTextoEmailWhats = MontaTextoEmailWhats & vbCrLf
        ' For example, on day 5 this line ends with "5 de " followed by the month name and the
        ' four-digit year.
        MontaTextoEmailWhats = MontaTextoEmailWhats & Trim(vag_CIDLIC) & ", " & Now.Day & " de " & Format$(Now, "MMMM") & " de " & Format$(Now, "yyyy")
        MontaTextoEmailWhats = MontaTextoEmailWhats & vbCrLf & vbCrLf
        Select Case vag_SEXMED(vl_SEXMED)
            Case 1
                MontaTextoEmailWhats = MontaTextoEmailWhats & "Dr. " & vag_NOMMED(vl_SEXMED)
            Case 2
                MontaTextoEmailWhats = MontaTextoEmailWhats & "Dra. " & vag_NOMMED(vl_SEXMED)
            Case Else
                MontaTextoEmailWhats = MontaTextoEmailWhats & "Dr. " & vag_NOMMED(vl_SEXMED)
        End Select
        MontaTextoEmailWhats = MontaTextoEmailWhats & vbCrLf
        ' Writes the vag_CONREG entry chosen by vag_CRGMED, a hyphen, vag_CUFMED, then vag_CRMMED.
        MontaTextoEmailWhats = MontaTextoEmailWhats & vag_CONREG(vag_CRGMED(vl_SEXMED)) & "-" & vag_CUFMED(vl_SEXMED) & " " & vag_CRMMED(vl_SEXMED)
        MontaTextoEmailWhats = MontaTextoEmailWhats & vbCrLf
        ' Home and mobile phones are each written only when non-blank, so an empty entry leaves no
        ' label behind.
        If Len(Trim(vag_TREMED(vl_SEXMED))) > 0 Then
            MontaTextoEmailWhats = MontaTextoEmailWhats & "Tel.Res.: " & vag_TREMED(vl_SEXMED)
            MontaTextoEmailWhats = MontaTextoEmailWhats & vbCrLf
        End If
        If Len(Trim(vag_TCEMED(vl_SEXMED))) > 0 Then
            MontaTextoEmailWhats = MontaTextoEmailWhats & "Tel.Cel.: " & vag_TCEMED(vl_SEXMED)
            MontaTextoEmailWhats = MontaTextoEmailWhats & vbCrLf
        End If
        MontaTextoEmailWhats = MontaTextoEmailWhats & vbCrLf
        ' The clinic address gets the complement and district each behind " - " only when they are
        ' non-blank; the second clinic phone follows " / " under the same rule.
        MontaTextoEmailWhats = MontaTextoEmailWhats & Trim(vag_ENDLIC) & " "
        MontaTextoEmailWhats = MontaTextoEmailWhats & Trim(vag_ENDNUM)
        If Trim(vag_ENDCOM) <> "" Then
            MontaTextoEmailWhats = MontaTextoEmailWhats & " - " & Trim(vag_ENDCOM)
        End If
        If Trim(vag_BAILIC) <> "" Then
            MontaTextoEmailWhats = MontaTextoEmailWhats & " - " & Trim(vag_BAILIC)
        End If
        MontaTextoEmailWhats = MontaTextoEmailWhats & vbCrLf
        MontaTextoEmailWhats = MontaTextoEmailWhats & Trim(vag_TE1LIC)
        If Trim(vag_TE2LIC) <> "" Then
            MontaTextoEmailWhats = MontaTextoEmailWhats & " / " & Trim(vag_TE2LIC)
        End If
    End Function
    ''' <summary>
    ''' Sets a hover hint for each input and button; it is called once from Load, after the tables
    ''' open.
    ''' </summary>
    Sub ConfiguraToolTipText()
		ToolTip1.SetToolTip(txt_DATCON, "Digite a data de emissão da solicitação de exames")
		ToolTip1.SetToolTip(cbo_MEDICO, "Escolha o Médico ou Profissional que está solicitando os exames")
		ToolTip1.SetToolTip(txt_NOMPAC, "Digite o nome do Paciente o qual será emitido a solicitação de exames")
		ToolTip1.SetToolTip(cmd_Paciente, "Localiza Paciente cadastrado, para agilizar consulta digite parte do nome ao lado")
		ToolTip1.SetToolTip(cmd_Exames, "Localiza e insere exames cadastrados")
		ToolTip1.SetToolTip(txt_TEXTOO, "Digite o texto da solicitação de exames ou insira exames cadastrados")
        ToolTip1.SetToolTip(cmd_VerificarOrtografia, "Clique aqui para iniciar a verificação ortográfica do texto acima")
        ToolTip1.SetToolTip(chk_cidpac, "Selecione esta opção para incluir os CID´s, caso o prontuário(histórico) esteja aberto os CID´s serão resgatados do mesmo.")
        ToolTip1.SetToolTip(txt_Diagno, "Digite aqui somente os CID´s a serem impressos na solcitação de exame.")
        ToolTip1.SetToolTip(Cbo_Vias, "Selecione a quantidade de vias para impressão")
        ToolTip1.SetToolTip(cmd_Imprimir, "Imprime solicitação de exames")
        ToolTip1.SetToolTip(cmd_EnvioEmail, "Envia solitação de exames para o e-mail do paciente ou outro a ser definido")
        ToolTip1.SetToolTip(cmd_EnvioWhatsAppSMS, "Envia solicitação de exames para WhatsApp do telefone registrado no cadastro do paciente")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela emissão da solicitação de exames")
    End Sub
End Class
