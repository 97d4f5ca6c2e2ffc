' Keeps a one-row window onto the referral table, filtered by the practitioner tied to the user.
' Browsing, including, changing, deleting and searching all work the same way: they rebuild a SQL
' string and reopen tbm_Indicacoes on a single row. A separate read-only table recordset,
' tbc_Indicacoes, serves the index seeks that catch duplicate numbers and names and that give the
' next free number. The shared field operacao is "" while browsing and "inclusão" or "alteração"
' while a pending AddNew or Edit is open. Each edit action must set it before refreshing the
' enabled state of the controls. Searches go through shared globals read by a separate search
' form.
Option Strict Off
Option Explicit On

Partial Friend Class frm_Indicacoes
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Holds only the current row, because every query starts with "select top 1". It is replaced
	''' by each navigation, search or save, and each pending AddNew or Edit sits on it.
	''' </summary>
	Dim tbm_Indicacoes As DAO.Recordset 'DAO
	''' <summary>
	''' Whole-table recordset opened by table name and read-only. This gives a table-type recordset,
	''' so Index and Seek can be used on it for the duplicate checks and for ProximoNumero. It is
	''' not limited by FiltroMed.
	''' </summary>
	Dim tbc_Indicacoes As DAO.Recordset 'DAO
	''' <summary>
	''' Result of the last postal-code lookup, read by both address lookup buttons.
	''' </summary>
	Dim tbc_CEP As DAO.Recordset 'DAO
	
	''' <summary>
	''' Base query, set once in AbrirTabelas, to which every WHERE and ORDER BY clause is appended.
	''' </summary>
	Dim SelectGer As String
	Dim SelectMan As String
	''' <summary>
	''' Browse order, either "NUMIND" or "NOMIND". Navigation compares the current row's number or
	''' name against the table depending on this value.
	''' </summary>
	Dim OrderBy As String
	''' <summary>
	''' Practitioner filter built on load and prefixed to every query. It is also handed to the
	''' search form as its filter.
	''' </summary>
	Dim FiltroMed As String
	''' <summary>
	''' The extra condition added to FiltroMed for the current move. Most builders start it with
	''' FiltroMed itself, but LocalizaRegistro starts it with " and ".
	''' </summary>
	Dim FiltroMan As String
	
	''' <summary>
	''' Number and name as they stood when an inclusion or change began. VerificaNumero and
	''' VerificaNome skip the duplicate seek while the value is unchanged during a change.
	''' </summary>
	Dim NUMANT As Integer
	Dim NOMANT As String
	''' <summary>
	''' Bookmark of the row current when editing began, kept as a Unicode string.
	''' EditarCancelarCadastro turns it back into bytes to return to that row.
	''' </summary>
	Dim BOOKMA As String
	''' <summary>
	''' Text of the pending operation, also spliced into user prompts such as "Salva inclusão do
	''' cadastro...". An empty value means browsing.
	''' </summary>
	Public operacao As String
	
	''' <summary>
	''' Passed to the error handler and to the shared edit-object enabling routine as this form's
	''' identity.
	''' </summary>
	Const Tabela As String = "Indicações"

	''' <summary>
	''' Makes the form a child of the main MDI window and ensures that window is shown before this
	''' form appears.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		InitializeComponent()
		Me.MdiParent = My.Forms.frmMDI_Sistema
		My.Forms.frmMDI_Sistema.Show()
	End Sub

    ''' <summary>
    ''' Order matters here: FiltroMed and OrderBy must be set before AbrirTabelas, because its first
    ''' query is built from both.
    ''' </summary>
    Private Sub frm_Indicacoes_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
		Dim ret As Short
		Call FuncoesDiversas.mdg_CentralizaFormulario(Me, ret)
		
		' A zero user-practitioner value shows every row. Otherwise only shared rows (MEDICO 0)
		' and the user's own rows are shown. For example, a value of 3 gives "(MEDICO = 0 or
		' MEDICO = 3)".
		If DeclaraVariaveisGlobais.vag_MEDUSU = 0 Then
			FiltroMed = "MEDICO > -1 "
		Else
			FiltroMed = "(MEDICO = 0 or MEDICO = " & CStr(DeclaraVariaveisGlobais.vag_MEDUSU) & ")"
		End If
		
		' With OrderBy at "NUMIND", the first query's "desc" order opens the form on the
		' highest-numbered visible referral.
		OrderBy = "NUMIND"
		
		' The global vag_SITFRM records whether the tables opened. It is False when AbrirTabelas
		' failed and the error handler declined to retry.
		If AbrirTabelas Then
			Call TabelaMedicos()
			Call ConfiguraToolTipText()
			
			' An empty result leaves the form with cleared fields and the next free number instead
			' of reading fields from no row.
			tbm_Indicacoes.Requery()
			If tbm_Indicacoes.RecordCount > 0 Then
				Call VariaveisRecupera()
			Else
				Call VariaveisLimpa()
			End If
			
			' The form starts in browse mode: data fields locked, navigation on, and the order
			' button for the current order disabled.
			Call HabilitaObjetosdeDados(False)
			Call HabilitaObjetosComandos()
			Call HabilitaObjetosOrdem(True)
			operacao = ""
			DeclaraVariaveisGlobais.vag_SITFRM = True
		Else
			DeclaraVariaveisGlobais.vag_SITFRM = False
		End If
	End Sub
	
	''' <summary>
	''' Each time the form gets focus, the shared edit controls are set again from this table's
	''' access level and the pending operation.
	''' </summary>
	Private Sub frm_Indicacoes_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Indicações")
		Call FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, DeclaraVariaveisGlobais.vag_ACEIND, operacao)
	End Sub
	
	''' <summary>
	''' Shared edit controls are switched off while another window is active.
	''' </summary>
	Private Sub frm_Indicacoes_Deactivate(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Deactivate
		Call FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
	End Sub
	
	''' <summary>
	''' Closing while an operation is pending asks whether to save. Cancel keeps the form open, and
	''' so does a Yes whose save fails validation. In both cases vag_JanelasFechadas is cleared.
	''' </summary>
	Private Sub frm_Indicacoes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		Select Case operacao
			Case ""
				Call FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
				
			Case Else
				
				' The prompt is built from operacao, so it names the pending inclusion or change.
				Select Case CShort(MsgBox("Salva " & operacao & " do cadastro do usuário ?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "ATENÇÃO"))
					Case MsgBoxResult.Cancel
						DeclaraVariaveisGlobais.vag_JanelasFechadas = False
						e.Cancel = True
					Case MsgBoxResult.Yes
						' EditarSalvarCadastro returns True only after Update succeeds. A False
						' result leaves the pending AddNew or Edit open for correction.
						If EditarSalvarCadastro Then
							Call FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
						Else
							DeclaraVariaveisGlobais.vag_JanelasFechadas = False
							e.Cancel = True
						End If
					Case MsgBoxResult.No
						Call FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
				End Select
		End Select
	End Sub
	''' <summary>
	''' Only the two referral recordsets are closed here, and each only if it was opened.
	''' </summary>
	Private Sub frm_Indicacoes_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		If Not tbm_Indicacoes Is Nothing Then tbm_Indicacoes.Close()
		If Not tbc_Indicacoes Is Nothing Then tbc_Indicacoes.Close()
	End Sub
	
    ''' <summary>
    ''' Looks up a postal code by the typed street name through the shared search form. The form
    ''' reads its inputs from the global vag_ fields and writes the chosen key to vag_RETPES(0).
    ''' </summary>
    Private Sub cmd_Endereco_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Endereco.Click
		DeclaraVariaveisGlobais.vag_ORDPES = New Object(1, 3) {}
		DeclaraVariaveisGlobais.vag_CAMPES = New Object(3) {}
		
		' The lookup runs against the "Tabelas" database. It is set back to "Sistema" at the end
		' because EditarLocalizarCadastro does not set vag_BDAPES and relies on that value.
		DeclaraVariaveisGlobais.vag_BDAPES = "Tabelas"
		DeclaraVariaveisGlobais.vag_TABPES = "CEP"
		DeclaraVariaveisGlobais.vag_TXTPES = Trim(txt_ENDIND.Text)
		DeclaraVariaveisGlobais.vag_FILPES = ""
		' Each row of vag_ORDPES is one offered ordering: caption, field and a code read by the
		' search form.
		DeclaraVariaveisGlobais.vag_ORDPES(0, 1) = "CEP"
		DeclaraVariaveisGlobais.vag_ORDPES(0, 2) = "CEP"
		DeclaraVariaveisGlobais.vag_ORDPES(0, 3) = "CN"
		DeclaraVariaveisGlobais.vag_ORDPES(1, 1) = "Logradouro"
		DeclaraVariaveisGlobais.vag_ORDPES(1, 2) = "Logradouro"
		DeclaraVariaveisGlobais.vag_ORDPES(1, 3) = "A"
		DeclaraVariaveisGlobais.vag_CAMPES(0) = "Logradouro"
		DeclaraVariaveisGlobais.vag_CAMPES(1) = "Bairro"
		DeclaraVariaveisGlobais.vag_CAMPES(2) = "Cidade"
		DeclaraVariaveisGlobais.vag_CAMPES(3) = "CEP"
		DeclaraVariaveisGlobais.vag_MULPES = False
		' -1 is the no-choice marker. The search form leaves it unchanged when nothing is picked.
		DeclaraVariaveisGlobais.vag_RETPES(0) = -1
		Call FuncoesDiversas.mdg_LerFormulario(frm_Localizar, 1, 9)
		
		' The chosen postal code is read again in full through the same lookup mode (2) that
		' cmd_CEP_Click uses.
		If DeclaraVariaveisGlobais.vag_RETPES(0) >= 0 Then
			tbc_CEP = FuncoesBancoDeDados.mdg_Localiza_CEP_Endereco(2, Str(DeclaraVariaveisGlobais.vag_RETPES(0)))
			If tbc_CEP.BOF Then
				MsgBox("CEP inexistente ou inválido, verifique!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
			Else
				' Mid keeps at most the first 40 characters of the street and 20 of the city and
				' district, plus 2 for the state, before trimming.
				txt_ENDIND.Text = Trim(Mid(CStr(tbc_CEP.Fields("Logradouro").Value), 1, 40))
				txt_CIDIND.Text = Trim(Mid(CStr(tbc_CEP.Fields("Cidade").Value), 1, 20))
				txt_BAIIND.Text = Trim(Mid(CStr(tbc_CEP.Fields("Bairro").Value), 1, 20))
				txt_ESTIND.Text = Trim(Mid(CStr(tbc_CEP.Fields("Estado").Value), 1, 2))
				' The number is shown zero-padded with a hyphen, so 1310100 becomes "01310-100".
				txt_CEPIND.Text = Format(tbc_CEP.Fields("CEP").Value, "00000-000")
			End If
		End If
		' Restores the default database for later searches that rely on it.
		DeclaraVariaveisGlobais.vag_BDAPES = "Sistema"
	End Sub
	
    ''' <summary>
    ''' Looks up the address for the typed postal code and fills street, city, district and state.
    ''' </summary>
    Private Sub cmd_CEP_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_CEP.Click
		Dim Num As String
		Dim Pos As Integer
		
		' The first hyphen is removed before lookup. For "01310-100", Pos is 6, LSet keeps
		' "01310", Mid takes 3 characters from position 7 ("100"), and the result is "01310100".
		' Text without a hyphen is passed unchanged.
		Pos = InStr(1, txt_CEPIND.Text, "-")
		If Pos > 0 Then
			Num = LSet(txt_CEPIND.Text, Pos - 1) & Mid(txt_CEPIND.Text, Pos + 1, Len(txt_CEPIND.Text) - Pos)
		Else
			Num = txt_CEPIND.Text
		End If
		
		' BOF on the result means no row matched, and the message is shown instead.
		tbc_CEP = FuncoesBancoDeDados.mdg_Localiza_CEP_Endereco(2, Num)
		If tbc_CEP.BOF Then
			MsgBox("CEP inexistente ou inválido, verifique!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
		Else
			txt_ENDIND.Text = Trim(Mid(CStr(tbc_CEP.Fields("Logradouro").Value), 1, 40))
			txt_CIDIND.Text = Trim(Mid(CStr(tbc_CEP.Fields("Cidade").Value), 1, 20))
			txt_BAIIND.Text = Trim(Mid(CStr(tbc_CEP.Fields("Bairro").Value), 1, 20))
			txt_ESTIND.Text = Trim(Mid(CStr(tbc_CEP.Fields("Estado").Value), 1, 2))
			txt_CEPIND.Text = Format(tbc_CEP.Fields("CEP").Value, "00000-000")
		End If
	End Sub
	
    ''' <summary>
    ''' Builds a notice e-mail to the referral signed by the selected practitioner or the licensee,
    ''' then hands it to the shared sender. Any error goes to the shared handler, which may retry
    ''' the failing statement.
    ''' </summary>
    Private Sub cmd_Email_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Email.Click
        On Error GoTo cmd_Email_Click_error
		Dim EndereçoDestinatario As String
		Dim NomeDestinatario As String
		Dim Assunto As String
		Dim Texto As String
		Dim Anexo As String
		Dim ChamaOutlook As Boolean
		Dim ExibeMsg As Boolean
		
		If Not IsDBNull(txt_EMAIND.Text) Then
			' Nothing is sent unless the address passes the shared validator.
			If mdg_ValidEMail(txt_EMAIND.Text) Then
				NomeDestinatario = Trim(txt_NOMIND.Text)
				EndereçoDestinatario = Trim(txt_EMAIND.Text)
				Assunto = "Aviso " & vag_USULIC
				Texto = "Prezado(a) " & txt_NOMIND.Text & "," & vbCrLf & vbCrLf
				Texto = Texto & " " & vbCrLf & vbCrLf
				Texto = Texto & " " & vbCrLf & vbCrLf
				Texto = Texto & " " & vbCrLf & vbCrLf
				Texto = Texto & "Atenciosamente, " & vbCrLf & vbCrLf
				If cbo_MEDIND.SelectedIndex <> 0 Then
					Texto = Texto & vag_NOMMED(IndiceMedico()) & vbCrLf
				Else
					Texto = Texto & vag_USULIC & vbCrLf
				End If
				
				' The signature block uses the licensee's address. Complement and district are
				' added only when they are not blank, so "Rua X 100 - Sala 2 - Centro" loses its "
				' - " parts when those values are empty.
				Texto = Texto & Trim(vag_ENDLIC) & " "
				Texto = Texto & Trim(vag_ENDNUM)
				
				If Trim(vag_ENDCOM) <> "" Then
					Texto = Texto & " - " & Trim(vag_ENDCOM)
				End If
				
				If Trim(vag_BAILIC) <> "" Then
					Texto = Texto & " - " & Trim(vag_BAILIC)
				End If
				
				Texto = Texto & vbCrLf
				Texto = Texto & Trim(vag_CEPLIC) & " - " & Trim(vag_CIDLIC) & " - " & Trim(vag_ESTLIC)
				
				Texto = Texto & vbCrLf
				Texto = Texto & Trim(vag_TE1LIC)
				
				If Trim(vag_TE2LIC) <> "" Then
					Texto = Texto & " / " & Trim(vag_TE2LIC)
				End If
				
				' No attachment is sent. The flags passed are False for the first and True for the
				' second, as the sender expects them.
				Anexo = ""
				ChamaOutlook = False
				ExibeMsg = True
				
				If mdg_EnvioEmail(NomeDestinatario, EndereçoDestinatario, Assunto, Texto, Anexo, ChamaOutlook, ExibeMsg) Then
				End If
			End If
		End If
		
		Exit Sub
		
' A True answer from the handler means retry: Resume runs the failing statement again.
cmd_Email_Click_error:
		If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If
    End Sub
	
    Private Sub cmd_Anterior_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Anterior.Click
		Call EditarAnteriorCadastro()
	End Sub
	
    Private Sub cmd_Primeiro_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Primeiro.Click
		Call EditarPrimeiroCadastro()
	End Sub
	
    Private Sub cmd_Proximo_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Proximo.Click
		Call EditarProximoCadastro()
	End Sub
	
    Private Sub cmd_Ultimo_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Ultimo.Click
		Call EditarUltimoCadastro()
	End Sub
	
    ''' <summary>
    ''' Switches to name order and reopens the window on the row whose name equals the current name.
    ''' Later moves then compare names, for example NOMIND &lt; 'MARIA' for the previous row.
    ''' </summary>
    Private Sub cmd_OrdNome_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_OrdNome.Click
		OrderBy = "NOMIND"
		' Apostrophes are doubled so the name can sit inside a quoted SQL literal.
		FiltroMan = FiltroMed & " and NOMIND = '" & Replace(txt_NOMIND.Text, "'", "''") & "'"
		SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy
		tbm_Indicacoes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectMan)
		Call VariaveisRecupera()
		cmd_OrdCodigo.Enabled = True
		cmd_OrdNome.Enabled = False
	End Sub
	
    ''' <summary>
    ''' Switches back to number order and reopens on the current number, then swaps which order
    ''' button is enabled.
    ''' </summary>
    Private Sub cmd_OrdCodigo_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_OrdCodigo.Click
		OrderBy = "NUMIND"
		' Val reads the leading number in the text. Empty text gives 0, which no row matches under
		' the number rules.
		FiltroMan = FiltroMed & " and NUMIND = " & Val(txt_NUMIND.Text)
		SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy
		tbm_Indicacoes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectMan)
		Call VariaveisRecupera()
		cmd_OrdCodigo.Enabled = False
		cmd_OrdNome.Enabled = True
	End Sub
	
    Private Sub cmd_Incluir_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Incluir.Click
		Call EditarIncluirCadastro()
	End Sub
	
    Private Sub cmd_Excluir_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Excluir.Click
		Call EditarExcluirCadastro()
	End Sub
	
    Private Sub cmd_Modificar_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Modificar.Click
		Call EditarModificarCadastro()
	End Sub
	
    Private Sub cmd_Localizar_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Localizar.Click
		Call EditarLocalizarCadastro()
	End Sub
	
    Private Sub cmd_Salvar_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Salvar.Click
		Call EditarSalvarCadastro()
	End Sub
	
    Private Sub cmd_Cancelar_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Cancelar.Click
		Call EditarCancelarCadastro()
	End Sub
	
    ''' <summary>
    ''' The tooltip is set again on each mouse move so it names the operation currently pending.
    ''' </summary>
    Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
		Dim Botao As Short = eventArgs.Button \ &H100000
		Dim ShiftAsc As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = FuncoesDiversas.mdg_PixelsToTwips(eventArgs.X)
		Dim Y As Single = FuncoesDiversas.mdg_PixelsToTwips(eventArgs.Y)
		ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
	End Sub
	
    Private Sub cmd_Fechar_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_Fechar.Click
        Call EditarFecharCadastro()
    End Sub
	
    ''' <summary>
    ''' mdg_NumeroInteiro returns 0 for a key it rejects. That key is then marked handled and never
    ''' reaches the box.
    ''' </summary>
    Private Sub txt_NUMIND_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NUMIND.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = FuncoesControle.mdg_NumeroInteiro(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		' A zero key code marks the key as handled, so the box ignores it.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    ''' <summary>
    ''' Names are kept in upper case, and the apostrophe (code 39) is refused with a message.
    ''' </summary>
    Private Sub txt_NOMIND_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMIND.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
        ' The apostrophe key is turned into 0 so the handled check below swallows it.
        If KeyAscii = 39 Then
			Call FuncoesDiversas.mdg_MensagemApostrofo()
			KeyAscii = 0
        Else
			' Upper-casing is done on every other key. Control keys such as backspace pass through
			' unchanged.
			KeyAscii = Asc(UCase(Chr(KeyAscii)))
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' The age label is refreshed against today's date only when the birth date parses. Otherwise
    ''' it is blanked.
    ''' </summary>
    Private Sub txt_DTNIND_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txt_DTNIND.Leave
        If IsDate(txt_DTNIND.Text) Then
            lbl_Idade.Text = FuncoesDiversas.mdg_CalculaIdade(CDate(txt_DTNIND.Text), Today)
        Else
            lbl_Idade.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The specialty, street, district, city and state handlers all upper-case each key typed.
    ''' </summary>
    Private Sub txt_ESPIND_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_ESPIND.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txt_ENDIND_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_ENDIND.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' The street lookup button is usable only during an edit and only when some street text
    ''' exists.
    ''' </summary>
    Private Sub txt_ENDIND_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txt_ENDIND.TextChanged
        If Len(Trim(txt_ENDIND.Text)) > 0 And operacao <> "" Then
            cmd_Endereco.Enabled = True
        Else
            cmd_Endereco.Enabled = False
        End If
    End Sub

    Private Sub txt_BAIIND_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_BAIIND.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txt_CIDIND_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CIDIND.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txt_ESTIND_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_ESTIND.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' The postal-code box accepts only keys passed by the integer filter, so a hyphen must come
    ''' from formatting, not from typing.
    ''' </summary>
    Private Sub txt_CEPIND_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CEPIND.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = FuncoesControle.mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txt_CEPIND_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txt_CEPIND.TextChanged
        If Len(Trim(txt_CEPIND.Text)) > 0 And operacao <> "" Then
            cmd_CEP.Enabled = True
        Else
            cmd_CEP.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' E-mail addresses are typed in lower case.
    ''' </summary>
    Private Sub txt_EMAIND_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_EMAIND.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(LCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' The send button follows the address check on every change, whether or not an edit is
    ''' pending.
    ''' </summary>
    Private Sub txt_EMAIND_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txt_EMAIND.TextChanged
        If FuncoesControle.mdg_VerificaEmail(txt_EMAIND.Text) Then
            cmd_Email.Enabled = True
        Else
            cmd_Email.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Resets the fields for a new entry. The number is the next free one from the whole table, and
    ''' city and state default to the licensee's.
    ''' </summary>
    Sub VariaveisLimpa()
        ' ProximoNumero reads tbc_Indicacoes, so the suggestion is made across all practitioners,
        ' not only the filtered ones.
        txt_NUMIND.Text = CStr(ProximoNumero())
        txt_DTCIND.Value = Today
        cbo_MEDIND.SelectedIndex = 0
        txt_NOMIND.Text = ""
        ' The mask is lifted for clearing and then restored to "99/99/9999", so later typing is
        ' again held to a day/month/year digit pattern.
        txt_DTNIND.Mask = ""
        txt_DTNIND.Text = ""
        txt_DTNIND.Mask = "99/99/9999"
        txt_ESPIND.Text = ""
        txt_ENDIND.Text = ""
        txt_BAIIND.Text = ""
        ' The defaults come from the licensee's city and state, upper-cased to match the typed
        ' fields.
        txt_CIDIND.Text = UCase(vag_CIDLIC)
        txt_ESTIND.Text = UCase(vag_ESTLIC)
        txt_CEPIND.Text = ""
        txt_TE1IND.Text = ""
        txt_TE2IND.Text = ""
        txt_FAXIND.Text = ""
        txt_EMAIND.Text = ""
        lbl_Idade.Text = ""
    End Sub

    ''' <summary>
    ''' Copies the current row of tbm_Indicacoes into the controls. It returns False, with a
    ''' message, when a read fails and the handler does not retry. Callers must make sure the window
    ''' holds a row first.
    ''' </summary>
    Function VariaveisRecupera() As Boolean
        On Error GoTo VariaveisRecupera_error

        ' Number, name and practitioner are read without a null check. The remaining text fields
        ' are tested with IsDBNull and shown as empty when null.
        txt_NUMIND.Text = tbm_Indicacoes.Fields("NUMIND").Value
        If IsDate(tbm_Indicacoes.Fields("DTCIND").Value) Then txt_DTCIND.Value = CDate(tbm_Indicacoes.Fields("DTCIND").Value)
        txt_NOMIND.Text = Trim(tbm_Indicacoes.Fields("NOMIND").Value)
        If IsDate(tbm_Indicacoes.Fields("DTNIND").Value) Then
            txt_DTNIND.Text = Format(tbm_Indicacoes.Fields("DTNIND").Value, "dd/MM/yyyy")
            lbl_Idade.Text = FuncoesDiversas.mdg_CalculaIdade(CDate(tbm_Indicacoes.Fields("DTNIND").Value), Today)
        Else
            txt_DTNIND.Mask = ""
            txt_DTNIND.Text = ""
            txt_DTNIND.Mask = "99/99/9999"
            lbl_Idade.Text = ""
        End If
        cbo_MEDIND.SelectedIndex = ProcuraMedico(CShort(tbm_Indicacoes.Fields("MEDICO").Value))
        If IsDBNull(tbm_Indicacoes.Fields("ESPIND").Value) Then
            txt_ESPIND.Text = ""
        Else
            txt_ESPIND.Text = Trim(tbm_Indicacoes.Fields("ESPIND").Value)
        End If
        If IsDBNull(tbm_Indicacoes.Fields("ENDIND").Value) Then
            txt_ENDIND.Text = ""
        Else
            txt_ENDIND.Text = Trim(tbm_Indicacoes.Fields("ENDIND").Value)
        End If
        If IsDBNull(tbm_Indicacoes.Fields("BAIIND").Value) Then
            txt_BAIIND.Text = ""
        Else
            txt_BAIIND.Text = Trim(tbm_Indicacoes.Fields("BAIIND").Value)
        End If
        If IsDBNull(tbm_Indicacoes.Fields("CIDIND").Value) Then
            txt_CIDIND.Text = ""
        Else
            txt_CIDIND.Text = Trim(tbm_Indicacoes.Fields("CIDIND").Value)
        End If
        If IsDBNull(tbm_Indicacoes.Fields("ESTIND").Value) Then
            txt_ESTIND.Text = ""
        Else
            txt_ESTIND.Text = Trim(tbm_Indicacoes.Fields("ESTIND").Value)
        End If
        If IsDBNull(tbm_Indicacoes.Fields("CEPIND").Value) Then
            txt_CEPIND.Text = ""
        Else
            txt_CEPIND.Text = Trim(tbm_Indicacoes.Fields("CEPIND").Value)
        End If
        If IsDBNull(tbm_Indicacoes.Fields("TE1IND").Value) Then
            txt_TE1IND.Text = ""
        Else
            txt_TE1IND.Text = Trim(tbm_Indicacoes.Fields("TE1IND").Value)
        End If
        If IsDBNull(tbm_Indicacoes.Fields("TE2IND").Value) Then
            txt_TE2IND.Text = ""
        Else
            txt_TE2IND.Text = Trim(tbm_Indicacoes.Fields("TE2IND").Value)
        End If
        If IsDBNull(tbm_Indicacoes.Fields("FAXIND").Value) Then
            txt_FAXIND.Text = ""
        Else
            txt_FAXIND.Text = Trim(tbm_Indicacoes.Fields("FAXIND").Value)
        End If
        If IsDBNull(tbm_Indicacoes.Fields("EMAIND").Value) Then
            txt_EMAIND.Text = ""
        Else
            txt_EMAIND.Text = Trim(tbm_Indicacoes.Fields("EMAIND").Value)
        End If

        VariaveisRecupera = True
        Exit Function

' The handler may ask for a retry of the failing statement. Otherwise the controls may hold a mix
' of old and new values.
VariaveisRecupera_error:
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        VariaveisRecupera = False
        MsgBox("Indicação não foi recuperada.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
    End Function

    ''' <summary>
    ''' Writes the controls into the pending AddNew or Edit buffer of tbm_Indicacoes. It does not
    ''' call Update, which is left to EditarSalvarCadastro.
    ''' </summary>
    Function VariaveisSalva() As Boolean
        On Error GoTo VariaveisSalva_error

        ' A blank or unparsable birth or registration date is stored as null rather than as a
        ' date.
        tbm_Indicacoes.Fields("NUMIND").Value = txt_NUMIND.Text
        If IsDate(txt_DTCIND.Value) Then
            tbm_Indicacoes.Fields("DTCIND").Value = txt_DTCIND.Value
        Else
            tbm_Indicacoes.Fields("DTCIND").Value = DBNull.Value
        End If
        tbm_Indicacoes.Fields("NOMIND").Value = Trim(txt_NOMIND.Text)
        If IsDate(txt_DTNIND.Text) Then
            tbm_Indicacoes.Fields("DTNIND").Value = CDate(txt_DTNIND.Text)
        Else
            tbm_Indicacoes.Fields("DTNIND").Value = DBNull.Value
        End If
        ' The stored practitioner is the item data of the selection. The first entry carries 0,
        ' which marks a shared referral.
        tbm_Indicacoes.Fields("MEDICO").Value = FuncoesDiversas.GetItemDataCbox(cbo_MEDIND, cbo_MEDIND.SelectedIndex)
        tbm_Indicacoes.Fields("ESPIND").Value = Trim(txt_ESPIND.Text)
        tbm_Indicacoes.Fields("ENDIND").Value = Trim(txt_ENDIND.Text)
        tbm_Indicacoes.Fields("BAIIND").Value = Trim(txt_BAIIND.Text)
        tbm_Indicacoes.Fields("CIDIND").Value = Trim(txt_CIDIND.Text)
        tbm_Indicacoes.Fields("ESTIND").Value = Trim(txt_ESTIND.Text)
        tbm_Indicacoes.Fields("CEPIND").Value = Trim(txt_CEPIND.Text)
        tbm_Indicacoes.Fields("TE1IND").Value = Trim(txt_TE1IND.Text)
        tbm_Indicacoes.Fields("TE2IND").Value = Trim(txt_TE2IND.Text)
        tbm_Indicacoes.Fields("FAXIND").Value = Trim(txt_FAXIND.Text)
        tbm_Indicacoes.Fields("EMAIND").Value = Trim(txt_EMAIND.Text)

        VariaveisSalva = True
        Exit Function

VariaveisSalva_error:
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        VariaveisSalva = False
        MsgBox("Indicação não foi salva.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
    End Function

    ''' <summary>
    ''' Accepts a positive number that no other row already uses. During a change the seek is
    ''' skipped while the number still equals NUMANT, because the row's own number would otherwise
    ''' count as a duplicate.
    ''' </summary>
    Function VerificaNumero(ByRef Num As Integer) As Boolean
        If Num > 0 Then
            ' For example, changing row 12 with the number left at 12 passes at once. Including 12
            ' when 12 exists fails, and the message names the owner and practitioner.
            If operacao = "inclusão" Or Num <> NUMANT Then
                tbc_Indicacoes.Index = "NUMIND"
                tbc_Indicacoes.Seek("=", Num)
                If tbc_Indicacoes.NoMatch Then
                    VerificaNumero = True
                Else
                    Dim NOMIND As String
                    Dim MEDICO As String
                    NOMIND = RTrim(tbc_Indicacoes.Fields("NOMIND").Value)
                    MEDICO = RTrim(tbc_Indicacoes.Fields("MEDICO").Value)
                    MsgBox("Indicação (" & NOMIND & " / Med. " & MEDICO & ") já cadastrada com este número !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                    VerificaNumero = False
                End If
            Else
                VerificaNumero = True
            End If
        Else
            MsgBox("Número inválido !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            VerificaNumero = False
        End If
    End Function

    ''' <summary>
    ''' Requires at least three non-blank characters and a name not already stored. "AB" is rejected
    ''' while "ANA" goes on to the seek. During a change the seek is skipped while the name still
    ''' equals NOMANT.
    ''' </summary>
    Function VerificaNome(ByRef NOM As String) As Boolean
        ' A name of three or more characters after Trim is always non-blank, so the length test
        ' alone decides this condition.
        If Trim(NOM) <> "" And Len(Trim(NOM)) > 2 Then
            If operacao = "inclusão" Or NOM <> NOMANT Then
                tbc_Indicacoes.Index = "NOMIND"
                tbc_Indicacoes.Seek("=", NOM)
                If tbc_Indicacoes.NoMatch Then
                    VerificaNome = True
                Else
                    Dim NUMIND As Integer
                    Dim MEDICO As String
                    NUMIND = tbc_Indicacoes.Fields("NUMIND").Value
                    MEDICO = RTrim(tbc_Indicacoes.Fields("MEDICO").Value)
                    MsgBox("Indicação (No. " & NUMIND & " / Med. " & MEDICO & ") já cadastrada com este nome !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                    VerificaNome = False
                End If
            Else
                VerificaNome = True
            End If
        Else
            MsgBox("Nome inválido !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            VerificaNome = False
        End If
    End Function

    ''' <summary>
    ''' Opens the one-row browse window and the whole-table seek recordset. It returns False if
    ''' either open fails and the handler does not retry.
    ''' </summary>
    Function AbrirTabelas() As Boolean
        On Error GoTo AbrirTabelas_error

        ' Every later query is built by appending clauses to this base, so each result holds at
        ' most one row.
        SelectGer = "select top 1 * from Indicacoes"
        SelectMan = SelectGer & " where " & FiltroMed & " order by " & OrderBy & " desc"
        tbm_Indicacoes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectMan)
        ' Opening by table name allows Index and Seek on this recordset. The read-only option
        ' keeps it out of the way of the edits made through tbm_Indicacoes.
        tbc_Indicacoes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset("Indicacoes", , DAO.RecordsetOptionEnum.dbReadOnly)

        AbrirTabelas = True
        Exit Function

AbrirTabelas_error:
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        AbrirTabelas = False
    End Function

    ''' <summary>
    ''' Rebuilds the practitioner list and selects the practitioner that was chosen before. It falls
    ''' back to the first entry when there was no selection or the practitioner is no longer listed.
    ''' </summary>
    Sub AtualizaMedicos()
        Dim MEDICO As Short

        If IsNumeric(cbo_MEDIND.SelectedIndex) And cbo_MEDIND.SelectedIndex >= 0 Then
            MEDICO = FuncoesDiversas.GetItemDataCbox(cbo_MEDIND, cbo_MEDIND.SelectedIndex)
        Else
            MEDICO = 0
        End If

        Call TabelaMedicos()

        cbo_MEDIND.SelectedIndex = ProcuraMedico(MEDICO)
    End Sub

    ''' <summary>
    ''' Refills the practitioner list. Entry 0 is always the shared item with data 0, and list
    ''' positions follow list order, not practitioner numbers.
    ''' </summary>
    Sub TabelaMedicos()
        Dim Med As Short

        cbo_MEDIND.Items.Clear()

        ' Item 0 stands for the whole office, and ProcuraMedico falls back to it.
        cbo_MEDIND.Items.Add(New MeuItemData(0, "Consultório (todos)"))

        ' A user tied to one practitioner sees only that practitioner. The global arrays are
        ' indexed by the user's practitioner value.
        If DeclaraVariaveisGlobais.vag_MEDUSU <> 0 Then
            cbo_MEDIND.Items.Add(New MeuItemData(DeclaraVariaveisGlobais.vag_NUMMED(DeclaraVariaveisGlobais.vag_MEDUSU), DeclaraVariaveisGlobais.vag_SIGMED(DeclaraVariaveisGlobais.vag_MEDUSU)))
        Else
            Dim QTD As Short
            QTD = 1

            ' Otherwise every practitioner from 1 to vag_QTDMED is listed, except that an
            ' inclusion leaves out those flagged in vag_CANMED. Operacao must therefore be set
            ' before this call for the skip to apply.
            For Med = 1 To DeclaraVariaveisGlobais.vag_QTDMED
                If operacao = "inclusão" Then
                    If Not DeclaraVariaveisGlobais.vag_CANMED(Med) Then
                        cbo_MEDIND.Items.Add(New MeuItemData(DeclaraVariaveisGlobais.vag_NUMMED(Med), DeclaraVariaveisGlobais.vag_SIGMED(Med)))
                        QTD = QTD + 1
                    End If
                Else
                    cbo_MEDIND.Items.Add(New MeuItemData(DeclaraVariaveisGlobais.vag_NUMMED(Med), DeclaraVariaveisGlobais.vag_SIGMED(Med)))
                End If
            Next Med
        End If
    End Sub
	
	''' <summary>
	''' Switches the command buttons between browse mode, where navigation and editing are on and
	''' Save and Cancel are off, and edit mode, which is the reverse.
	''' </summary>
	Sub HabilitaObjetosComandos()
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
	''' The argument arrives as the text "True" or "False" and is converted back to Boolean on each
	''' assignment. Both lookup buttons are always switched off here and are switched on again only
	''' by their text-change handlers.
	''' </summary>
	Sub HabilitaObjetosdeDados(ByRef CON As String)
		txt_NUMIND.Enabled = CON
		txt_DTCIND.Enabled = CON
		cbo_MEDIND.Enabled = CON
		txt_NOMIND.Enabled = CON
		txt_DTNIND.Enabled = CON
		txt_ESPIND.Enabled = CON
		txt_ENDIND.Enabled = CON
		cmd_Endereco.Enabled = False
		txt_BAIIND.Enabled = CON
		txt_CIDIND.Enabled = CON
		txt_ESTIND.Enabled = CON
		txt_CEPIND.Enabled = CON
		cmd_CEP.Enabled = False
		txt_TE1IND.Enabled = CON
		txt_TE2IND.Enabled = CON
		txt_FAXIND.Enabled = CON
		txt_EMAIND.Enabled = CON
	End Sub
	
	''' <summary>
	''' When True, only the button for the order not in use is enabled, because the current order
	''' needs no button. When False both are disabled during an edit.
	''' </summary>
	Sub HabilitaObjetosOrdem(ByRef CON As String)
		' The text "True" or "False" is read back as a Boolean here.
		If CBool(CON) Then
			Select Case OrderBy
				Case "NUMIND"
					cmd_OrdCodigo.Enabled = False
					cmd_OrdNome.Enabled = True
				Case "NOMIND"
					cmd_OrdCodigo.Enabled = True
					cmd_OrdNome.Enabled = False
				Case Else
					cmd_OrdCodigo.Enabled = True
					cmd_OrdNome.Enabled = True
			End Select
		Else
			' The argument is False on this branch, so both order buttons are disabled.
			cmd_OrdCodigo.Enabled = CON
			cmd_OrdNome.Enabled = CON
		End If
	End Sub
	
	''' <summary>
	''' Returns one more than the highest number in the whole table. With 41 as the highest number
	''' it returns 42, and with an empty table it returns 1.
	''' </summary>
	Function ProximoNumero() As Integer
		If tbc_Indicacoes.RecordCount > 0 Then
			tbc_Indicacoes.Index = "NUMIND"
			' With the NUMIND index active, MoveLast lands on the largest number.
			tbc_Indicacoes.MoveLast()
			ProximoNumero = tbc_Indicacoes.Fields("NUMIND").Value + 1
		Else
			ProximoNumero = 1
		End If
	End Function
	
	''' <summary>
	''' Scans the list for the item whose data equals the practitioner number and returns its
	''' position. With item data 0, 5 and 8, a search for 8 returns 2.
	''' </summary>
	Function ProcuraMedico(ByVal CON As Short) As Short
		Dim Cont As Short
		Dim Achou As Boolean
		
		Achou = False
		
		For Cont = 0 To cbo_MEDIND.Items.Count - 1
			If FuncoesDiversas.GetItemDataCbox(cbo_MEDIND, Cont) = CON Then
				Achou = True
				Exit For
			End If
		Next Cont
		
		' Exit For leaves Cont on the matching position. When nothing matches, 0 selects the
		' shared entry.
		ProcuraMedico = IIf(Achou = True, Cont, 0)
	End Function
	
	''' <summary>
	''' This returns the practitioner array position whose number equals the selected item data,
	''' or 0 when none matches.
	''' </summary>
	Private Function IndiceMedico() As Short
		Return mdg_IndiceMedico(GetItemDataCbox(cbo_MEDIND, cbo_MEDIND.SelectedIndex))
	End Function
	
    ''' <summary>
    ''' Moves to the row just before the current one in the active order, within FiltroMed. For
    ''' numbers 3, 7 and 9 with 7 shown, "NUMIND &lt; 7 order by NUMIND desc" with top 1 returns 3.
    ''' </summary>
    Sub EditarAnteriorCadastro()
        If tbm_Indicacoes.RecordCount > 0 Then
            Select Case OrderBy
                Case "NUMIND"
                    ' The comparison uses the values now in the controls, so the move is relative
                    ' to what is displayed.
                    FiltroMan = FiltroMed & " and NUMIND < " & Val(txt_NUMIND.Text)
                Case "NOMIND"
                    FiltroMan = FiltroMed & " and NOMIND < '" & Replace(Trim(txt_NOMIND.Text), "'", "''") & "'"
            End Select
            SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy & " desc"
            tbm_Indicacoes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectMan)

            ' At the start of the list, the window is reopened with ">=" in ascending order so it
            ' stays on the current row. With 3 shown, it returns to 3.
            If tbm_Indicacoes.RecordCount = 0 Then
                MsgBox("Não existe Indicação anterior a atual !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                Select Case OrderBy
                    Case "NUMIND"
                        FiltroMan = FiltroMed & " and NUMIND >= " & Val(txt_NUMIND.Text)
                    Case "NOMIND"
                        FiltroMan = FiltroMed & " and NOMIND >= '" & Replace(Trim(txt_NOMIND.Text), "'", "''") & "'"
                End Select
                SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy
                tbm_Indicacoes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectMan)
            End If

            If tbm_Indicacoes.RecordCount > 0 Then
                VariaveisRecupera()
            Else
                VariaveisLimpa()
                MsgBox("Não há mais Indicação cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            End If
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhuma Indicação cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If

    End Sub
	
	''' <summary>
	''' Mirror of EditarAnteriorCadastro: "&gt;" in ascending order gives the next row. At the end,
	''' "&lt;=" in descending order keeps the window on the current row.
	''' </summary>
	Sub EditarProximoCadastro()
		If tbm_Indicacoes.RecordCount > 0 Then
			Select Case OrderBy
				Case "NUMIND"
					FiltroMan = FiltroMed & " and NUMIND > " & Val(txt_NUMIND.Text)
				Case "NOMIND"
					FiltroMan = FiltroMed & " and NOMIND > '" & Replace(Trim(txt_NOMIND.Text), "'", "''") & "'"
			End Select
			SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy
			tbm_Indicacoes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectMan)
			
			' Nothing follows the current row, so the fallback below looks back to the current
			' row.
			If tbm_Indicacoes.RecordCount = 0 Then 
				MsgBox("Não existe Indicação próxima a atual !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
				Select Case OrderBy
					Case "NUMIND"
						FiltroMan = FiltroMed & " and NUMIND <= " & Val(txt_NUMIND.Text)
					Case "NOMIND"
						FiltroMan = FiltroMed & " and NOMIND <= '" & Replace(Trim(txt_NOMIND.Text), "'", "''") & "'"
				End Select
				SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy & " desc"
				tbm_Indicacoes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectMan)
			End If
			
			If tbm_Indicacoes.RecordCount > 0 Then 
				VariaveisRecupera()
			Else
				VariaveisLimpa()
				MsgBox("Não há mais Indicação cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
			End If
		Else
			VariaveisLimpa()
			MsgBox("Não há nenhum Indicação cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
		End If
	End Sub
	
    ''' <summary>
    ''' Opens on the lowest number or name within the practitioner filter. When no row matches, the
    ''' fields are cleared and the next free number is shown.
    ''' </summary>
    Sub EditarPrimeiroCadastro()
        SelectMan = SelectGer & " where " & FiltroMed & " order by " & OrderBy & " asc"
        tbm_Indicacoes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectMan)
        If tbm_Indicacoes.RecordCount > 0 Then
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhuma Indicação cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If
    End Sub
	
    ''' <summary>
    ''' Opens on the highest number or name within the filter. LocalizaRegistro also falls back here
    ''' when its row is gone.
    ''' </summary>
    Sub EditarUltimoCadastro()
        SelectMan = SelectGer & " where " & FiltroMed & " order by " & OrderBy & " desc"
        tbm_Indicacoes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectMan)
        If tbm_Indicacoes.RecordCount > 0 Then
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhuma Indicação cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If
    End Sub
	
	''' <summary>
	''' Starts an inclusion. It needs access level 2 or more, remembers the current number, name and
	''' bookmark for Cancel, and opens AddNew on the browse window.
	''' </summary>
	Sub EditarIncluirCadastro()
        On Error GoTo EditarIncluirCadastro_error

        Dim Obj As String

        ' Levels below 2 only browse. The same check guards Excluir and Modificar.
        If DeclaraVariaveisGlobais.vag_ACEIND < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            Exit Sub
        Else
            NUMANT = txt_NUMIND.Text
            NOMANT = txt_NOMIND.Text
            ' With no row there is no bookmark, and BOOKMA keeps its previous value.
            If tbm_Indicacoes.RecordCount <> 0 Then BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Indicacoes.Bookmark)
            ' AddNew opens the new-row buffer that VariaveisSalva fills and EditarSalvarCadastro
            ' commits.
            tbm_Indicacoes.AddNew()
            operacao = "inclusão"
            ' Operacao is already "inclusão" here, so practitioners flagged in vag_CANMED are left
            ' out of the list.
            Call TabelaMedicos()
            ' This call must come after TabelaMedicos, because it selects item 0 of the new list
            ' and proposes the next number.
            Call VariaveisLimpa()
            Call HabilitaObjetosdeDados(True)
            Call HabilitaObjetosComandos()
            Call HabilitaObjetosOrdem(False)

            Obj = Tabela
            Call FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Obj, DeclaraVariaveisGlobais.vag_ACEIND, operacao)

            txt_NUMIND.Focus()
            Exit Sub
        End If

EditarIncluirCadastro_error:
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Sub

    ''' <summary>
    ''' Deletes the displayed referral after confirmation, then shows the row before it in the
    ''' active order, or the row after it when none precedes it.
    ''' </summary>
    Sub EditarExcluirCadastro()
        On Error GoTo EditarExcluirCadastro_error

        Dim RetSub As Boolean
        Dim NucleoAtend As Short

        If DeclaraVariaveisGlobais.vag_ACEIND < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            Exit Sub
        End If

        If tbm_Indicacoes.RecordCount > 0 Then

            With txt_NUMIND
                NucleoAtend = .Text
                ' The row is read again by its number first. If another user has removed it,
                ' LocalizaRegistro reports that, moves to the last row and returns False, and
                ' nothing is deleted.
                RetSub = LocalizaRegistro(NucleoAtend)
                .Text = NucleoAtend

                If RetSub Then
                    If MsgBox("Confirma exclusão do cadastro da Indicação ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                        ' After Delete the controls still hold the deleted row's values, and the
                        ' searches below use them as the reference point.
                        tbm_Indicacoes.Delete()

                        ' For example, deleting 7 from 3, 7 and 9 shows 3. Deleting 3 finds
                        ' nothing below it, so ">= 3" in ascending order shows 7.
                        Select Case OrderBy
                            Case "NUMIND"
                                FiltroMan = FiltroMed & " and NUMIND < " & Val(txt_NUMIND.Text)
                            Case "NOMIND"
                                FiltroMan = FiltroMed & " and NOMIND < '" & Replace(Trim(txt_NOMIND.Text), "'", "''") & "'"
                        End Select
                        SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy & " desc"
                        tbm_Indicacoes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectMan)

                        ' When nothing lies before the deleted row, the search moves forward.
                        If tbm_Indicacoes.RecordCount = 0 Then
                            Select Case OrderBy
                                Case "NUMIND"
                                    FiltroMan = FiltroMed & " and NUMIND >= " & Val(txt_NUMIND.Text)
                                Case "NOMIND"
                                    FiltroMan = FiltroMed & " and NOMIND >= '" & Replace(Trim(txt_NOMIND.Text), "'", "''") & "'"
                            End Select
                            SelectMan = SelectGer & " where " & FiltroMan & " order by " & OrderBy
                            tbm_Indicacoes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectMan)
                        End If

                        If tbm_Indicacoes.RecordCount > 0 Then
                            VariaveisRecupera()
                        Else
                            MsgBox("Não há mais Indicação cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                            VariaveisLimpa()
                        End If
                    End If
                End If
            End With

        Else
            MsgBox("Não há nenhuma Indicação cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If

        Exit Sub

EditarExcluirCadastro_error:
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Sub

    ''' <summary>
    ''' Starts a change after a warning that the change reaches every patient linked to this
    ''' referral. It needs access level 2 or more and an existing row.
    ''' </summary>
    Sub EditarModificarCadastro()
        On Error GoTo EditarModificarCadastro_error

        Dim Num As Short
        Dim Obj As String

        If DeclaraVariaveisGlobais.vag_ACEIND < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            Exit Sub
        End If

        If tbm_Indicacoes.RecordCount > 0 Then

            ' The default button is No, so pressing Enter does not start the change.
            If MsgBox("As alterações realizadas na Indicação afetaram todas os cadastros de Pacientes relacionados a mesma." & Chr(13) & Chr(13) & "Confirma a alteração do cadastro da Indicação ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then

                Num = CShort(txt_NUMIND.Text)

                ' The row is read fresh from the database before Edit, so the change starts from
                ' stored values. If the row has been deleted by someone else, no edit starts.
                If LocalizaRegistro(Num) Then
                    NUMANT = txt_NUMIND.Text
                    NOMANT = txt_NOMIND.Text
                    BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Indicacoes.Bookmark)
                    ' Edit opens the buffer that VariaveisSalva fills. Operacao is set next so the
                    ' refresh calls below see edit mode.
                    tbm_Indicacoes.Edit()
                    operacao = "alteração"
                    Call HabilitaObjetosdeDados(True)
                    Call HabilitaObjetosComandos()
                    Call HabilitaObjetosOrdem(False)

                    Obj = Tabela
                    Call FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Obj, DeclaraVariaveisGlobais.vag_ACEIND, operacao)

                    ' The number stays locked during a change. VerificaNumero then always meets
                    ' the value equal to NUMANT and skips the seek.
                    txt_NUMIND.Enabled = False
                    txt_NOMIND.Focus()
                End If
            End If

            Exit Sub
        Else
            MsgBox("Não há nenhuma Indicação cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If

        Exit Sub

EditarModificarCadastro_error:
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Sub
	
    ''' <summary>
    ''' Validates and commits the pending inclusion or change, then returns to browse mode on the
    ''' saved row. It returns True only when Update ran. A number outside the Short range fails on
    ''' conversion and goes to the error handler.
    ''' </summary>
    Function EditarSalvarCadastro() As Boolean
        On Error GoTo EditarSalvarCadastro_error

        Dim Num As Short
        Dim Obj As String

        EditarSalvarCadastro = False

        ' Number, name and e-mail are checked first. A failure keeps the pending AddNew or Edit
        ' open so the entry can be corrected.
        Num = Val(txt_NUMIND.Text)
        ' Each failed check puts focus back on the field at fault and leaves the AddNew or Edit
        ' pending.
        If Not VerificaNumero(Num) Then
            txt_NUMIND.Focus()
            Exit Function
        End If
        If Not VerificaNome(Trim(txt_NOMIND.Text)) Then
            txt_NOMIND.Focus()
            Exit Function
        End If
        If Trim(txt_EMAIND.Text) <> "" Then
            If Not FuncoesControle.mdg_ValidEMail(Trim(txt_EMAIND.Text)) Then
                txt_EMAIND.Focus()
                Exit Function
            End If
        End If

        ' Update runs only after every field was written to the buffer without error.
        If VariaveisSalva() Then
            tbm_Indicacoes.Update()
            operacao = ""
            ' Back to browsing: the full practitioner list, then the saved entry read again by
            ' its number.
            Call TabelaMedicos()
            Call LocalizaRegistro(Num)
            Call HabilitaObjetosdeDados(False)
            Call HabilitaObjetosComandos()
            Call HabilitaObjetosOrdem(True)

            Obj = Tabela
            Call FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Obj, DeclaraVariaveisGlobais.vag_ACEIND, operacao)
            EditarSalvarCadastro = True
        End If
        Exit Function

EditarSalvarCadastro_error:
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Function

    ''' <summary>
    ''' Abandons a pending inclusion or change after confirmation, discards the buffer with
    ''' CancelUpdate, and returns to browse mode. Answering No puts focus back on the name field.
    ''' </summary>
    Sub EditarCancelarCadastro()
        On Error GoTo EditarCancelarCadastro_error

        Dim Obj As String

        ' With no pending operation there is nothing to abandon, and the call does nothing.
        If operacao <> "" Then
            If MsgBox("Abandona " & operacao & " do cadastro da Indicação ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                tbm_Indicacoes.CancelUpdate()
                operacao = ""
                Call TabelaMedicos()
                ' The row current when the edit began is found again by the bookmark kept then.
                If tbm_Indicacoes.RecordCount > 0 Then
                    tbm_Indicacoes.Bookmark = System.Text.Encoding.Unicode.GetBytes(BOOKMA)
                    Call VariaveisRecupera()
                Else
                    Call VariaveisLimpa()
                End If
                Call HabilitaObjetosdeDados(False)
                Call HabilitaObjetosComandos()
                Call HabilitaObjetosOrdem(True)

                Obj = Tabela
                Call FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Obj, DeclaraVariaveisGlobais.vag_ACEIND, operacao)
            Else
                txt_NOMIND.Focus()
            End If
        End If
        Exit Sub

EditarCancelarCadastro_error:
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Sub

    ''' <summary>
    ''' Fills the shared search globals for the referral table, with the practitioner filter, three
    ''' orderings and two columns. It then opens the search form and goes to the chosen number.
    ''' </summary>
    Sub EditarLocalizarCadastro()
        ReDim DeclaraVariaveisGlobais.vag_CAMPES(1)
        ReDim DeclaraVariaveisGlobais.vag_ORDPES(2, 3)

        Dim RetSub As Boolean

        RetSub = tbc_Indicacoes.RecordCount > 0

        If RetSub Then

            ' vag_BDAPES is not set here, so the search depends on the value left by the previous
            ' search, which cmd_Endereco_Click sets back to "Sistema".
            DeclaraVariaveisGlobais.vag_TABPES = "Indicacoes"
            DeclaraVariaveisGlobais.vag_FILPES = FiltroMed

            DeclaraVariaveisGlobais.vag_ORDPES(0, 1) = "Código da Indicação"
            DeclaraVariaveisGlobais.vag_ORDPES(0, 2) = "NUMIND"
            DeclaraVariaveisGlobais.vag_ORDPES(0, 3) = "CN"
            DeclaraVariaveisGlobais.vag_ORDPES(1, 1) = "Nome da Indicação"
            DeclaraVariaveisGlobais.vag_ORDPES(1, 2) = "NOMIND"
            DeclaraVariaveisGlobais.vag_ORDPES(1, 3) = "A"
            DeclaraVariaveisGlobais.vag_ORDPES(2, 1) = "Sobrenome da Indicação"
            DeclaraVariaveisGlobais.vag_ORDPES(2, 2) = "NOMIND"
            DeclaraVariaveisGlobais.vag_ORDPES(2, 3) = "S"

            DeclaraVariaveisGlobais.vag_CAMPES(0) = "NUMIND"
            DeclaraVariaveisGlobais.vag_CAMPES(1) = "NOMIND"

            DeclaraVariaveisGlobais.vag_MULPES = False

            ' -1 stays when the user closes the search without choosing a row.
            DeclaraVariaveisGlobais.vag_RETPES(0) = -1

            FuncoesDiversas.mdg_LerFormulario(frm_Localizar, 1, 9)

            ' The chosen number is passed to LocalizaRegistro, which reads the row through the
            ' practitioner filter.
            If DeclaraVariaveisGlobais.vag_RETPES(0) >= 0 Then
                Call LocalizaRegistro(DeclaraVariaveisGlobais.vag_RETPES(0))
            End If

        Else
            MsgBox("Não há nenhuma Indicação cadastrada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If

    End Sub
	
    ''' <summary>
    ''' Prints the displayed referral alone, headed by the selected practitioner's name or by
    ''' "Consultório" for the shared entry.
    ''' </summary>
    Sub EditarImprimirCadastro()
        Dim Sel As String
        Dim Nome As String

        ' Item 0 is the shared entry. Any other item is turned into an index into the practitioner
        ' arrays.
        If cbo_MEDIND.SelectedIndex <> 0 Then
            Nome = DeclaraVariaveisGlobais.vag_NOMMED(IndiceMedico())
        Else
            Nome = "Consultório"
        End If

        If Trim(txt_NUMIND.Text) <> "" Then
            Sel = "select * from Indicacoes where NUMIND = " & Val(txt_NUMIND.Text)
            FuncoesImpressao.mdg_ListaIndicacoes(Sel, Nome)
        End If
    End Sub
	
	''' <summary>
	''' Closing goes through FormClosing, which handles any pending operation.
	''' </summary>
	Sub EditarFecharCadastro()
		Me.Close()
	End Sub
	
	''' <summary>
	''' Reopens the browse window on the given number within FiltroMed and copies that row to the
	''' controls. When no row is found, it reports a deletion by another user and moves to the last
	''' row.
	''' </summary>
	Function LocalizaRegistro(ByRef Num As Short) As Boolean
		' This clause starts with " and " because it is appended straight after FiltroMed.
		FiltroMan = " and NUMIND = " & Trim(CStr(Num))
		SelectMan = SelectGer & " where " & FiltroMed & FiltroMan & " order by " & OrderBy
		' Opened as a dynaset that sees other users' changes and uses optimistic locking, so a
		' later Edit or Delete works on current data.
		tbm_Indicacoes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset, DAO.RecordsetOptionEnum.dbSeeChanges, DAO.LockTypeEnum.dbOptimistic)
		If tbm_Indicacoes.RecordCount > 0 Then
			LocalizaRegistro = True
			Call VariaveisRecupera()
		Else
			' On a miss, EditarUltimoCadastro replaces the window, so callers that go on after a
			' False result are acting on the last row.
			LocalizaRegistro = False
			MsgBox("Indicação excluída por outro usuário !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
			Call EditarUltimoCadastro()
		End If
	End Function
	
	''' <summary>
	''' Sets the fixed help text for every button and field once on load. The Cancel text is
	''' replaced on mouse move so it names the pending operation.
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
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        ToolTip1.SetToolTip(cmd_Fechar, "Fecha cadastro")

        ' The number range in this text is advisory only. VerificaNumero checks only that the
        ' number is above zero.
        ToolTip1.SetToolTip(txt_NUMIND, "Digite o número do Indicação (1 à 32700)")
        ToolTip1.SetToolTip(txt_DTCIND, "Digite a data de cadastro da Indicação (dia/mês/ano)")
        ToolTip1.SetToolTip(cbo_MEDIND, "Escolha o Médico ou Profissional o qual a Indicação pertence")
        ToolTip1.SetToolTip(txt_NOMIND, "Digite o nome da Indicação")
        ToolTip1.SetToolTip(txt_DTNIND, "Digite a data de nascimento da Indicação (dia/mês/ano)")
        ToolTip1.SetToolTip(txt_ESPIND, "Digite a especialidade da Indicação")
        ToolTip1.SetToolTip(txt_ENDIND, "Digite o endereço da Indicação")
        ToolTip1.SetToolTip(cmd_Endereco, "Localiza endereço pelo logradouro digitado ao lado, digitar somente logradouro para esta pesquisa (sem Rua, Avenida,..,etc.)")
        ToolTip1.SetToolTip(txt_BAIIND, "Digite o nome do bairro onde reside a Indicação")
        ToolTip1.SetToolTip(txt_CIDIND, "Digite o nome da cidade onde reside a Indicação")
        ToolTip1.SetToolTip(txt_ESTIND, "Digite a sigla do estado onde reside a Indicação")
        ToolTip1.SetToolTip(txt_CEPIND, "Digite o número do CEP do local onde reside a Indicação")
        ToolTip1.SetToolTip(cmd_CEP, "Localiza endereço pelo CEP digitado ao lado")
        ToolTip1.SetToolTip(txt_TE1IND, "Digite o número do telefone(1) da Indicação")
        ToolTip1.SetToolTip(txt_TE2IND, "Digite o número do telefone(2) da Indicação")
        ToolTip1.SetToolTip(txt_FAXIND, "Digite o número do fax da Indicação")
        ToolTip1.SetToolTip(txt_EMAIND, "Digite o E-Mail (endereço eletrônico para correspondência) da Indicação")
        ToolTip1.SetToolTip(cmd_Email, "Enviar e-mail para a Indicação")

    End Sub
End Class
