' Lets a user add or edit a recado for a doctor, stored as a row of the AgendaRecados DAO table.
' On load it takes the pending operation and context from DeclaraVariaveisGlobais and opens the
' table. For an inclusion it resets the controls; otherwise it seeks the record by number and
' copies its fields into them. Saving validates the text, fills the record buffer in
' VariaveisSalva and commits it with Update. It may then append a notice to the Mensagens table,
' before clearing operacao and closing. A non-empty operacao marks unsaved work, so closing or
' cancelling prompts only in that state.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Friend Class frm_CadRecados
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Opened once in AbrirTabelas and positioned by ProcuraAgenda; VariaveisRecupera,
	''' VariaveisSalva and EditarSalvarCadastro all work on its current record.
	''' </summary>
	Dim tbm_AgendaRecados As DAO.Recordset
	''' <summary>
	''' DatOri and HorOri ("HH:mm" text) keep the record's origin date and time unchanged through an
	''' edit and are written back in VariaveisSalva.
	''' </summary>
	Dim DatOri As Date
	Dim HorOri As String
	''' <summary>
	''' "inclusão" adds a row and "alteração" edits one; empty means nothing is pending.
	''' </summary>
	Public operacao As String
	''' <summary>
	''' Doctor number, with 0 meaning none; it also indexes vag_SEXMED and vag_SIGMED for the window
	''' title.
	''' </summary>
	Public Medico As Short
	Const Tabela As String = "CadRecados"

	Private Sub frm_CadRecados_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		mdg_CentralizaFormulario(eventSender, 0)
		TabelaMedicos()
		' The global is consumed and cleared so the next form opened does not inherit this
		' operation.
		operacao = DeclaraVariaveisGlobais.vag_OPERAC
		DeclaraVariaveisGlobais.vag_OPERAC = ""
		
		If AbrirTabelas() Then
			ConfiguraToolTipText()
			
			If operacao = "inclusão" Then
				VariaveisLimpa()
				
				' A non-zero vag_MEDNUM fixes the doctor and date from the caller and hides the
				' choice; otherwise the user picks a doctor.
				If DeclaraVariaveisGlobais.vag_MEDNUM Then
					Medico = DeclaraVariaveisGlobais.vag_MEDNUM
					cbo_MEDICO.SelectedIndex = ProcuraMedico(Medico)
					txt_Data.Value = DeclaraVariaveisGlobais.vag_DATAGE
					lbl_Medico.Visible = False
					cbo_MEDICO.Visible = False
				Else
					lbl_Medico.Visible = True
					cbo_MEDICO.Visible = True
				End If
				
			Else
				' If the record is gone, ProcuraAgenda has already warned the user and the doctor
				' combo stays visible.
				If ProcuraAgenda(DeclaraVariaveisGlobais.vag_NUMAGE) Then
					If VariaveisRecupera() Then
						lbl_Medico.Visible = False
						cbo_MEDICO.Visible = False
					End If
				End If
			End If
			
			' Only runs when a doctor is known. An inclusion without vag_MEDNUM leaves Medico at
			' 0, so the title is left unchanged.
			If Medico Then
				Select Case DeclaraVariaveisGlobais.vag_SEXMED(Medico)
					Case 1
						Me.Text = "Cadastro de recados do Médico " & DeclaraVariaveisGlobais.vag_SIGMED(Medico)
					Case 2
						Me.Text = "Cadastro de recados da Médica " & DeclaraVariaveisGlobais.vag_SIGMED(Medico)
					Case Else
						Me.Text = "Cadastro de recados do(a) Médico(a) " & DeclaraVariaveisGlobais.vag_SIGMED(Medico)
				End Select
			End If
			' vag_SITFRM tells the caller whether the table opened.
			DeclaraVariaveisGlobais.vag_SITFRM = True
		Else
			DeclaraVariaveisGlobais.vag_SITFRM = False
		End If
		
	End Sub
	
	Private Sub frm_CadRecados_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Recados")
		txt_Recado.Focus()
		' Puts the caret after the existing text.
		txt_Recado.Select(Len(txt_Recado.Text), 1)
		
		mdg_ObjetosEdicaoHabilita(Tabela, DeclaraVariaveisGlobais.vag_ACEAGR, operacao)
	End Sub
	
	Private Sub frm_CadRecados_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		mdg_ObjetosEdicaoDesabilita()
	End Sub

	Private Sub frm_CadRecados_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		If operacao <> "" Then
			' OkCancel (1) plus AbortRetryIgnore (2) adds up to YesNoCancel (3), which is why the
			' cases test Yes, No and Cancel. Cancel and a failed save both keep the form open.
			Select Case MsgBox("Salva Recado ?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "ATENÇÃO")
				Case MsgBoxResult.Cancel
					DeclaraVariaveisGlobais.vag_JanelasFechadas = False
					e.Cancel = True
				Case MsgBoxResult.Yes
					If EditarSalvarCadastro() Then
					Else
						DeclaraVariaveisGlobais.vag_JanelasFechadas = False
						e.Cancel = True
					End If
				Case MsgBoxResult.No
					mdg_ObjetosEdicaoDesabilita()
			End Select
		Else
			mdg_ObjetosEdicaoDesabilita()
		End If
	End Sub

	Private Sub txt_Recado_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Recado.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' The key first passes through mdg_Data, which may change it. An Enter that survives saves
		' the record instead of reaching the text box.
		KeyAscii = mdg_Data(KeyAscii)
		If KeyAscii = 13 Then
			eventArgs.Handled = True
			EditarSalvarCadastro()
		End If
	End Sub

	Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
		EditarSalvarCadastro()
	End Sub

	Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
		EditarCancelarCadastro()
	End Sub
	
	Function AbrirTabelas() As Boolean
		On Error GoTo TrataErro
		' Seek and Index need a table-type recordset. On error, a True from mdg_TrataErro retries
		' the statement; otherwise the function returns False.
		tbm_AgendaRecados = dbg_Sistema.OpenRecordset("AgendaRecados", DAO.RecordsetTypeEnum.dbOpenTable, DAO.RecordsetOptionEnum.dbSeeChanges, DAO.LockTypeEnum.dbOptimistic)
		AbrirTabelas = True
		Exit Function
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume 
		AbrirTabelas = False
	End Function
	
	Function ProcuraAgenda(ByRef Num As Integer) As Boolean
		tbm_AgendaRecados.Index = "NUMAGE"
		' On a match the recordset stays on that row, ready for VariaveisRecupera and a later
		' Edit.
		tbm_AgendaRecados.Seek("=", Num)
		If tbm_AgendaRecados.NoMatch Then
			ProcuraAgenda = False
			MsgBox("Recado excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		Else
			ProcuraAgenda = True
		End If
	End Function
	
	Sub VariaveisLimpa()
		Medico = 0
		cbo_MEDICO.SelectedIndex = 0
		DatOri = VB.Today
		HorOri = VB.Format(VB.TimeOfDay, "HH:mm")
		txt_Data.Value = VB.Today
		txt_Recado.Text = ""
	End Sub
	
	Function VariaveisRecupera() As Boolean
		On Error GoTo TrataErro
		Medico = tbm_AgendaRecados.Fields("MEDICO").Value
		cbo_MEDICO.SelectedIndex = ProcuraMedico(Medico)
		DatOri = tbm_AgendaRecados.Fields("DATORI").Value
		Dim h As Short
		Dim M As Short
		' HORREC holds minutes since midnight. For example, 545 gives h = 9 and M = 5, and with an
		' HH:mm:ss time format the first five characters give "09:05".
		h = VB.Int(tbm_AgendaRecados.Fields("HORREC").Value / 60)
		M = tbm_AgendaRecados.Fields("HORREC").Value - h * 60
		HorOri = Mid(VB.TimeSerial(h, M, 0), 1, 5)
		txt_Data.Value = tbm_AgendaRecados.Fields("DATREC").Value
		txt_Recado.Text = Trim(tbm_AgendaRecados.Fields("TXTREC").Value)
		
		VariaveisRecupera = True
		Exit Function
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume 
		VariaveisRecupera = False
		MsgBox("Recado não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")
	End Function
	
	Function VariaveisSalva() As Boolean
		On Error GoTo TrataErro
		' Any other operacao leaves the recordset outside edit mode, so the field writes below
		' raise an error into TrataErro.
		Select Case operacao
			Case "inclusão"
				tbm_AgendaRecados.AddNew()
			Case "alteração"
				tbm_AgendaRecados.Edit()
		End Select
		' The doctor comes from the selected combo item's data, not from Medico.
		tbm_AgendaRecados.Fields("MEDICO").Value = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
		tbm_AgendaRecados.Fields("DATORI").Value = DatOri
		' This reverses the read: "09:05" gives 9*60+5 = 545. It relies on a two-digit hour
		' followed by a colon.
		tbm_AgendaRecados.Fields("HORREC").Value = CShort(Mid(HorOri, 1, 2)) * 60 + CShort(Mid(HorOri, 4, 2))
		tbm_AgendaRecados.Fields("DATREC").Value = txt_Data.Value
		
		' The author is recorded only on inclusion, so later edits keep the original one.
		If operacao = "inclusão" Then
			tbm_AgendaRecados.Fields("DEEREC").Value = DeclaraVariaveisGlobais.vag_NOMUSU
		End If
		
		tbm_AgendaRecados.Fields("TXTREC").Value = Trim(txt_Recado.Text)
		VariaveisSalva = True
		Exit Function
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume 
		VariaveisSalva = False
		MsgBox("Recado não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")
	End Function
	
	Sub EnviaMensagem()
		Dim tbm_Mensagens As DAO.Recordset
		
		On Error GoTo TrataErro
		
		' No notice is sent when the current user is the chosen doctor (trimmed names compared).
		' Otherwise the doctor's user row is sought by name, and a message is appended only if
		' RECAVI is set.
		If Trim(DeclaraVariaveisGlobais.vag_NOMUSU) <> Trim(DeclaraVariaveisGlobais.vag_SIGMED(IndiceMedico())) Then
			DeclaraVariaveisGlobais.tbg_Usuarios.Index = "NOMUSU"
			DeclaraVariaveisGlobais.tbg_Usuarios.Seek("=", DeclaraVariaveisGlobais.vag_SIGMED(IndiceMedico()))
			If Not DeclaraVariaveisGlobais.tbg_Usuarios.NoMatch Then
				If DeclaraVariaveisGlobais.tbg_Usuarios.Fields("RECAVI").Value Then
					tbm_Mensagens = dbg_Sistema.OpenRecordset("Mensagens", , DAO.RecordsetOptionEnum.dbAppendOnly)
					tbm_Mensagens.AddNew()
					tbm_Mensagens.Fields("DATMSG").Value = VB.Today
					tbm_Mensagens.Fields("HORMSG").Value = VB.TimeOfDay
					tbm_Mensagens.Fields("REMMSG").Value = DeclaraVariaveisGlobais.vag_NOMUSU
					tbm_Mensagens.Fields("DESMSG").Value = DeclaraVariaveisGlobais.vag_SIGMED(IndiceMedico())
					If operacao = "inclusão" Then
						tbm_Mensagens.Fields("TXTMSG").Value = "Inclui um recado para você no dia " & txt_Data.Value & "," & Chr(13) & "conforme segue abaixo:" & Chr(13) & Chr(13) & txt_Recado.Text
					Else
						tbm_Mensagens.Fields("TXTMSG").Value = "Alterei o seu recado do dia " & txt_Data.Value & "," & Chr(13) & "conforme segue abaixo:" & Chr(13) & Chr(13) & txt_Recado.Text
					End If
					tbm_Mensagens.Update(1)
					tbm_Mensagens.Close()
				End If
			End If
		End If
		
		Exit Sub
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, "Mensagem") Then Resume 
		MsgBox("Mensagem não foi enviada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		' Closes the message recordset only if it was opened before the failure.
		If Not tbm_Mensagens Is Nothing Then tbm_Mensagens.Close()
	End Sub
	
	Function VerificaRecado(ByRef Txt As String) As Boolean
		' Empty or whitespace-only text is rejected.
		If Len(Trim(Txt)) > 0 Then
			VerificaRecado = True
		Else
			MsgBox("Texto recado inválido ", MsgBoxStyle.Exclamation, "ATENÇÃO")
			VerificaRecado = False
		End If
	End Function
	
	Function EditarSalvarCadastro() As Boolean
		On Error GoTo TrataErro
		EditarSalvarCadastro = False
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		If Not VerificaRecado(txt_Recado.Text) Then
			txt_Recado.Focus()
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			Exit Function
		End If
		
		If VariaveisSalva() Then
			tbm_AgendaRecados.Update(1)
			' Set right after the commit, so a later error in the notice step leaves the saved row
			' alone and execution resumes past the failing statement.
			EditarSalvarCadastro = True
			If mdg_VerificaSeUsuarioEstaLogado(DeclaraVariaveisGlobais.vag_SIGMED(IndiceMedico())) Then
				' The notice goes out only when the doctor is logged in and the record is new or
				' has STATUS 0.
				If tbm_AgendaRecados.Fields("STATUS").Value = 0 Or operacao = "inclusão" Then EnviaMensagem()
			End If
		Else
			' Discards the partly filled buffer so the recordset leaves edit mode.
			tbm_AgendaRecados.CancelUpdate(1)
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			Exit Function
		End If
		
		' Cleared before Close so FormClosing takes its no-prompt branch.
		operacao = ""
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Me.Close()
		
		Exit Function
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume 
		If Not EditarSalvarCadastro Then
			' The error came before the commit, so any pending AddNew or Edit is cancelled and the
			' function returns False.
			If tbm_AgendaRecados.EditMode <> DAO.EditModeEnum.dbEditNone Then tbm_AgendaRecados.CancelUpdate(1)
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			Exit Function
		End If
		' After an unretried error once the record is saved, execution continues with the
		' statement that follows the failing one.
		Resume Next
	End Function
	
	Sub EditarCancelarCadastro()
		If operacao <> "" Then
			' DefaultButton2 makes No the default, so a stray Enter does not discard the work.
			If MsgBox("Abandona " & operacao & " do cadastro do Recado ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "ATENÇÃO") = MsgBoxResult.Yes Then
				operacao = ""
				Me.Close()
			Else
				txt_Data.Focus()
			End If
		Else
			Exit Sub
		End If
	End Sub
	
	Sub TabelaMedicos()
		Dim Item As Short
		Dim I As Short
		
		' Only doctors not flagged in vag_CANMED are listed. Combo positions therefore differ from
		' the global array indexes, and ProcuraMedico and IndiceMedico translate between them.
		cbo_MEDICO.Items.Clear()
		Item = 0
		For I = 1 To DeclaraVariaveisGlobais.vag_QTDMED
			If Not DeclaraVariaveisGlobais.vag_CANMED(I) Then
				cbo_MEDICO.Items.Add(New MeuItemData(DeclaraVariaveisGlobais.vag_NUMMED(I), DeclaraVariaveisGlobais.vag_SIGMED(I)))
				Item = Item + 1
			End If
		Next 
	End Sub
	
	Function ProcuraMedico(ByRef CON As Short) As Short
		Dim Item As Short
		Dim Achei As Boolean
		
		Achei = False
		' A linear scan of the item data. An unknown number returns 0, which silently selects the
		' first listed doctor.
		For Item = 0 To cbo_MEDICO.Items.Count - 1
			If GetItemDataCbox(cbo_MEDICO, Item) = CON Then
				Achei = True
				Exit For
			End If
		Next 
		
		ProcuraMedico = IIf(Achei, Item, 0)
		
	End Function
	
	Private Function IndiceMedico() As Short
		' Converts the selected doctor's number back to its index in the global doctor arrays.
		Return mdg_IndiceMedico(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex))
	End Function
	
	Sub ConfiguraToolTipText()
		ToolTip1.SetToolTip(Me.cmd_Salvar, "Salva cadastro atual")
		ToolTip1.SetToolTip(Me.cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
		ToolTip1.SetToolTip(Me.txt_Data, "Digite a data do recado (dia/mês/ano)")
		ToolTip1.SetToolTip(Me.cbo_MEDICO, "Escolha o Médico")
		ToolTip1.SetToolTip(Me.txt_Recado, "Digite os detalhes do recado (máximo de 120 caracteres) e ao final tecle [Enter] ou clique no botão [Salvar]")
		
	End Sub
End Class
