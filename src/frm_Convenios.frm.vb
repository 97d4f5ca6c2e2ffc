' Maintains the records of tbm_Convenios in a Windows form. On load it builds a doctor filter from
' vag_MEDUSU, opens the tables and either fills the fields from the current record or clears them
' for a new one. The string operacao holds the pending edit, and it is empty while browsing; that
' state decides the close prompt, the Cancel tooltip and whether the address and CEP lookups are
' enabled. The command buttons pass record work to the shared Editar… routines, and the two
' ordering buttons reopen tbm_Convenios from SelectGer, FiltroMed and one field. KeyPress handlers
' reject or change the case of keystrokes before they reach each text box.
Partial Friend Class frm_Convenios
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Name passed to the shared edit-toolbar and error routines so that they act for this form.
	''' </summary>
	Private Const Tabela As String = "Convênios"

	Private Sub frm_Convenios_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

		mdg_CentralizaFormulario(Me, 0)

		' A zero vag_MEDUSU lets every row with MEDICO above -1 through; otherwise only shared
		' rows (MEDICO = 0) and that doctor's own rows pass, e.g. 7 gives "(MEDICO = 0 or MEDICO =
		' 7)". The ordering buttons later prefix this filter to their queries.
		If vag_MEDUSU = 0 Then
			FiltroMed = "MEDICO > -1 "
		Else
			FiltroMed = "(MEDICO = 0 or MEDICO = " & CStr(vag_MEDUSU) & ")"
		End If

		OrderBy = "NUMCON"

		' When the tables fail to open, the lists, fields and buttons are left unset, and
		' vag_SITFRM reports the failure instead.
		If AbrirTabelas() Then

			TabelaMedicos()
			TabelaProcedimentos()

			ConfiguraToolTipText()

			With tbm_Convenios
				' The record count is read after the requery, so an empty table gets cleared
				' fields and a proposed next number instead of a read from a recordset with no
				' current row.
				.Requery()
				If .RecordCount > 0 Then
					VariaveisRecupera()
				Else
					VariaveisLimpa()
				End If
			End With

			HabilitaObjetosdeDados(False)
			HabilitaObjetosComandos()
			HabilitaObjetosOrdem(True)

			' Empty operacao marks browse mode, which the closing, tooltip and lookup-enabling
			' handlers all test.
			operacao = ""

			vag_SITFRM = True
		Else
			vag_SITFRM = False
		End If

	End Sub
	Private Sub frm_Convenios_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Convênios")
		mdg_ObjetosEdicaoHabilita(Tabela, vag_ACECON, operacao)
	End Sub
	Private Sub frm_Convenios_Deactivate(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Deactivate
		mdg_ObjetosEdicaoDesabilita()
	End Sub
	Private Sub frm_Convenios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

		Dim SalvaRegistro As Short

		If operacao <> "" Then
			' OkCancel (1) Or AbortRetryIgnore (2) gives 3, the Yes/No/Cancel button set, which is
			' why the answer is compared with Yes, No and Cancel.
			SalvaRegistro = MsgBox("Salva " & operacao & " do cadastro do Convênio ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.ApplicationModal, "ATENÇÃO")
			' Cancel keeps the form open and clears vag_JanelasFechadas so that a close-all
			' sequence stops here.
			If SalvaRegistro = MsgBoxResult.Cancel Then
				vag_JanelasFechadas = False
				e.Cancel = True
			ElseIf SalvaRegistro = MsgBoxResult.Yes Then
				' A failed save also cancels the close, so the pending edit is kept on screen
				' instead of being lost.
				If EditarSalvarCadastro() Then
					mdg_ObjetosEdicaoDesabilita()
				Else
					vag_JanelasFechadas = False
					e.Cancel = True
				End If
			ElseIf SalvaRegistro = MsgBoxResult.No Then
				mdg_ObjetosEdicaoDesabilita()
			End If
		Else
			mdg_ObjetosEdicaoDesabilita()
		End If

	End Sub
	Private Sub frm_Convenios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		' Each recordset is closed only when it was created, since opening the tables may have
		' failed during Load.
		If Not tbm_Convenios Is Nothing Then tbm_Convenios.Close()
		If Not tbc_Convenios Is Nothing Then tbc_Convenios.Close()
	End Sub

	Private Sub cmd_Endereco_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Endereco.Click

		' The lookup is described to frm_Localizar through shared globals: two sort options, each
		' with a caption, a field and a kind code, and four columns to show, searched in table CEP
		' of "Tabelas" starting from the typed street.
		ReDim vag_ORDPES(1, 3)
		ReDim vag_CAMPES(3)

		vag_BDAPES = "Tabelas"
		vag_TABPES = "CEP"
		vag_TXTPES = Trim(txt_ENDCON.Text)
		vag_FILPES = ""

		vag_ORDPES(0, 1) = "CEP"
		vag_ORDPES(0, 2) = "CEP"
		vag_ORDPES(0, 3) = "CN"

		vag_ORDPES(1, 1) = "Logradouro"
		vag_ORDPES(1, 2) = "Logradouro"
		vag_ORDPES(1, 3) = "A"

		vag_CAMPES(0) = "Logradouro"
		vag_CAMPES(1) = "Bairro"
		vag_CAMPES(2) = "Cidade"
		vag_CAMPES(3) = "CEP"

		vag_MULPES = False

		' -1 marks that nothing was chosen; a value of zero or more after the dialog is the picked
		' CEP.
		vag_RETPES(0) = -1

		mdg_LerFormulario(frm_Localizar, 1, 9)

		If vag_RETPES(0) >= 0 Then

			tbc_CEP = mdg_Localiza_CEP_Endereco(2, Str(vag_RETPES(0)))

			' BOF on the returned recordset means the lookup found no row.
			If tbc_CEP.BOF Then
				MsgBox("CEP inexistente ou inválido, verifique!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
			Else
				' Each value is cut to the field width (40, 20, 20 and 2 characters), and the CEP
				' is rebuilt with its hyphen, so a numeric 1310100 shows as 01310-100.
				txt_ENDCON.Text = Trim(Mid(tbc_CEP.Fields("Logradouro").Value, 1, 40))
				txt_CIDCON.Text = Trim(Mid(tbc_CEP.Fields("Cidade").Value, 1, 20))
				txt_BAICON.Text = Trim(Mid(tbc_CEP.Fields("Bairro").Value, 1, 20))
				txt_ESTCON.Text = Trim(Mid(tbc_CEP.Fields("Estado").Value, 1, 2))
				txt_CEPCON.Text = Format(tbc_CEP.Fields("CEP").Value, "00000-000")
			End If

		End If

		' The search database is set back to "Sistema" so that later searches by other forms do
		' not stay on the CEP tables.
		vag_BDAPES = "Sistema"

	End Sub
	Private Sub cmd_CEP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_CEP.Click

		Dim TRACO As Integer
		Dim pos_trc As String

		' Only the first hyphen is removed: for "01310-100" TRACO is 6, LSet keeps "01310", Mid
		' takes the 3 characters after it, and the lookup gets "01310100".
		TRACO = InStr(1, txt_CEPCON.Text, "-")
		If TRACO > 0 Then
			pos_trc = LSet(txt_CEPCON.Text, TRACO - 1) & Mid(txt_CEPCON.Text, TRACO + 1, Len(txt_CEPCON.Text) - TRACO)
		Else
			pos_trc = txt_CEPCON.Text
		End If

		tbc_CEP = mdg_Localiza_CEP_Endereco(2, pos_trc)

		If tbc_CEP.BOF Then
			MsgBox("CEP inexistente ou inválido, verifique!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
		Else
			txt_ENDCON.Text = Trim(Mid(tbc_CEP.Fields("Logradouro").Value, 1, 40))
			txt_CIDCON.Text = Trim(Mid(tbc_CEP.Fields("Cidade").Value, 1, 20))
			txt_BAICON.Text = Trim(Mid(tbc_CEP.Fields("Bairro").Value, 1, 20))
			txt_ESTCON.Text = Trim(Mid(tbc_CEP.Fields("Estado").Value, 1, 2))
			txt_CEPCON.Text = Format(tbc_CEP.Fields("CEP").Value, "00000-000")
		End If

	End Sub
	Private Sub cmd_Email_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Email.Click

		' mdg_TrataErro decides whether a failing statement is retried by Resume; otherwise the
		' handler ends without sending.
		On Error GoTo TrataErro
		Dim MailAluno As String
		Dim MailLista As String
		Dim Assunto As String
		Dim Mensagem As String
		Dim Anexo As String = ""
		Dim Autoriza As Boolean = False
		Dim Seleciona As Boolean = True

		If Not IsDBNull(txt_EMACON.Text) Then

			' The message is built and sent only for an address that mdg_ValidEMail accepts.
			If mdg_ValidEMail(txt_EMACON.Text) Then

				MailAluno = CStr(Trim(txt_NOMCON.Text))
				MailLista = CStr(Trim(txt_EMACON.Text))
				Assunto = "Aviso " & vag_USULIC
				' The greeting is followed by three blank placeholder paragraphs that the user
				' fills in before sending.
				Mensagem = "Prezado(a) " & txt_NOMCON.Text & "," & vbNewLine & vbNewLine
				Mensagem = Mensagem & " " & vbNewLine & vbNewLine
				Mensagem = Mensagem & " " & vbNewLine & vbNewLine
				Mensagem = Mensagem & " " & vbNewLine & vbNewLine
				Mensagem = Mensagem & "Atenciosamente, " & vbNewLine & vbNewLine
				' Index 0 of the doctor list means no doctor, so the licensee signs. Otherwise the
				' selected doctor's number gives the position in vag_NOMMED.
				If cbo_MEDCON.SelectedIndex <> 0 Then
					Mensagem = Mensagem & vag_NOMMED(IndiceMedico()) & vbNewLine
				Else
					Mensagem = Mensagem & vag_USULIC & vbNewLine
				End If
				' The signature block uses the licence address. The complement, the neighbourhood
				' and the second phone are appended with separators only when they are not blank,
				' so empty parts leave no stray dashes or slashes.
				Mensagem = Mensagem & Trim(vag_ENDLIC) & " "
				Mensagem = Mensagem & Trim(vag_ENDNUM)
				If Trim(vag_ENDCOM) <> "" Then
					Mensagem = Mensagem & " - " & Trim(vag_ENDCOM)
				End If
				If Trim(vag_BAILIC) <> "" Then
					Mensagem = Mensagem & " - " & Trim(vag_BAILIC)
				End If
				Mensagem = Mensagem & vbNewLine
				Mensagem = Mensagem & Trim(vag_CEPLIC) & " - " & Trim(vag_CIDLIC) & " - " & Trim(vag_ESTLIC)
				Mensagem = Mensagem & vbNewLine
				Mensagem = Mensagem & Trim(vag_TE1LIC)
				If Trim(vag_TE2LIC) <> "" Then
					Mensagem = Mensagem & " / " & Trim(vag_TE2LIC)
				End If
				If mdg_EnvioEmail(MailAluno, MailLista, Assunto, Mensagem, Anexo, Autoriza, Seleciona) Then
				End If

			End If

		End If

		Exit Sub

TrataErro:
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If

	End Sub
	''' <summary>
	''' The position in vag_NOMMED of the doctor whose number is the selected item data, or 0
	''' when none matches.
	''' </summary>
	Private Function IndiceMedico() As Short
		Return mdg_IndiceMedico(GetItemDataCbox(cbo_MEDCON, cbo_MEDCON.SelectedIndex))
	End Function
	''' <summary>
	''' Each navigation button passes the move to the matching shared record routine, which keeps
	''' the fields and toolbar in step.
	''' </summary>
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

		' Reopens tbm_Convenios holding only rows whose SIGCON equals the current abbreviation,
		' ordered by it. Apostrophes are doubled for the SQL literal, so O'K becomes 'O''K', and
		' the query reads SelectGer where FiltroMed and SIGCON = '…' order by SIGCON.
		OrderBy = "SIGCON"
		FiltroMan = FiltroMed & " and SIGCON = '" & Replace(txt_SIGCON.Text, "'", "''") & "'"
		SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy
		tbm_Convenios = dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset)

		VariaveisRecupera()

		' The two ordering buttons are kept opposite, so only the order not in use can be chosen.
		cmd_OrdCodigo.Enabled = True
		cmd_OrdNome.Enabled = False

	End Sub
	Private Sub cmd_OrdCodigo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdCodigo.Click

		OrderBy = "NUMCON"
		' Val then CLng turns the typed number into a plain integer literal: "12a" gives 12, and
		' blank text gives 0.
		FiltroMan = FiltroMed & " and NUMCON = " & CStr(CLng(Val(txt_NUMCON.Text)))
		SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy
		tbm_Convenios = dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset)

		VariaveisRecupera()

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
		' The tooltip is rebuilt on each mouse move so that it names the edit now pending in
		' operacao.
		ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
	End Sub
	Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
		EditarFecharCadastro()
	End Sub

	Private Sub txt_NUMCON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NUMCON.KeyPress
		' A zero from mdg_NumeroInteiro means the key is rejected, and Handled keeps it out of the
		' box.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = mdg_NumeroInteiro(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_ANSCON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_ANSCON.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = mdg_NumeroInteiro(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_SIGCON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_SIGCON.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' The apostrophe (code 39) is refused with a warning; any other key is raised to upper
		' case, e.g. 'a' (97) becomes 'A' (65).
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
	Private Sub txt_PLACON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_PLACON.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Only the apostrophe is blocked here; the plan text keeps the case it was typed in.
		If KeyAscii = 39 Then
			mdg_MensagemApostrofo()
			KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_NOMCON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMCON.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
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
	Private Sub txt_ENDCON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_ENDCON.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Street, neighbourhood, city, state and contact are stored in upper case, so each
		' keystroke is converted as it is typed.
		KeyAscii = Asc(UCase(Chr(KeyAscii)))
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_ENDCON_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_ENDCON.TextChanged
		' The street search is offered only while editing and only when there is text to search
		' from.
		If Len(Trim(txt_ENDCON.Text)) > 0 And operacao <> "" Then
			cmd_Endereco.Enabled = True
		Else
			cmd_Endereco.Enabled = False
		End If
	End Sub
	Private Sub txt_BAICON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_BAICON.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = Asc(UCase(Chr(KeyAscii)))
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_CIDCON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CIDCON.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = Asc(UCase(Chr(KeyAscii)))
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_ESTCON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_ESTCON.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = Asc(UCase(Chr(KeyAscii)))
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_CEPCON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CEPCON.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = mdg_NumeroInteiro(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_CEPCON_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_CEPCON.TextChanged
		' CEP lookup is enabled only while editing and only when a CEP has been typed.
		If Len(Trim(txt_CEPCON.Text)) > 0 And operacao <> "" Then
			cmd_CEP.Enabled = True
		Else
			cmd_CEP.Enabled = False
		End If
	End Sub
	Private Sub txt_CONCON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CONCON.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = Asc(UCase(Chr(KeyAscii)))
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_EMACON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_EMACON.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' E-mail and home page are forced to lower case as they are typed.
		KeyAscii = Asc(LCase(Chr(KeyAscii)))
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_EMACON_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_EMACON.TextChanged
		' The e-mail button follows the address's validity on every change, including changes from
		' loading a record.
		If mdg_VerificaEmail(txt_EMACON.Text) Then
			cmd_Email.Enabled = True
		Else
			cmd_Email.Enabled = False
		End If
	End Sub
	Private Sub txt_HPGCON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_HPGCON.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = Asc(LCase(Chr(KeyAscii)))
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_VCOCON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_VCOCON.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' mdg_NumeroPositivo screens these value fields instead of the integer-only check used for
		' codes.
		KeyAscii = mdg_NumeroPositivo(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_VCOCON_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_VCOCON.Leave
		' Non-numeric text falls back to 0 before CSng, so leaving the field cannot fail on
		' conversion. The value is shown with two decimals and grouping in the current culture,
		' e.g. 1234.5 becomes 1,234.50 under US settings.
		If Not IsNumeric(txt_VCOCON.Text) Then txt_VCOCON.Text = "0"
		txt_VCOCON.Text = Format(CSng(txt_VCOCON.Text), "###,##0.00")
	End Sub
	Private Sub txt_VCHCON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_VCHCON.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = mdg_NumeroPositivo(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_VCHCON_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_VCHCON.Leave
		If Not IsNumeric(txt_VCHCON.Text) Then txt_VCHCON.Text = "0"
		' This value keeps three decimals, so 2.5 is shown as 2.500.
		txt_VCHCON.Text = Format(CSng(txt_VCHCON.Text), "##,##0.000")
	End Sub
	Private Sub txt_RETCON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_RETCON.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = mdg_NumeroInteiro(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>
	''' Puts the form in its blank state for a new record. The number is proposed by ProximoNumero,
	''' city and state default to the licence's values in upper case, numeric fields start at "0" so
	''' their Leave formatting has a number, and both lists return to their first entry.
	''' </summary>
	Public Sub VariaveisLimpa()

		txt_NUMCON.Text = CStr(ProximoNumero())
		txt_ANSCON.Text = ""
		txt_CPOCON.Text = ""
		' Index 0 of the doctor list is the no-doctor entry, so a cleared record is not tied to
		' any doctor.
		cbo_MEDCON.SelectedIndex = 0
		txt_SIGCON.Text = ""
		txt_PLACON.Text = ""
		txt_NOMCON.Text = ""
		txt_ENDCON.Text = ""
		txt_BAICON.Text = ""
		txt_CIDCON.Text = UCase(CStr(vag_CIDLIC))
		txt_ESTCON.Text = UCase(CStr(vag_ESTLIC))
		txt_CEPCON.Text = ""
		txt_IESCON.Text = ""
		txt_CGCCON.Text = ""
		txt_CONCON.Text = ""
		txt_TE1CON.Text = ""
		txt_TE2CON.Text = ""
		txt_FAXCON.Text = ""
		txt_EMACON.Text = ""
		txt_HPGCON.Text = ""
		txt_RETCON.Text = "0"
		txt_VCOCON.Text = "0"
		txt_VCHCON.Text = "0"
		cbo_TABCON.SelectedIndex = 0
		chk_STATUS.CheckState = System.Windows.Forms.CheckState.Unchecked

	End Sub

End Class
