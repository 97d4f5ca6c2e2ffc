' Provides a window for browsing and editing the Especialidades table through two DAO recordsets
' on it: an editable one that the user moves through and edits, and a read-only one used for
' lookups such as the next free number and duplicate checks. The field operacao holds the mode:
' empty while browsing, "inclusão" during AddNew, "alteração" during Edit. Include and Modify
' start a pending AddNew or Edit. Save then validates, copies the text boxes into the record and
' calls Update, while Cancel drops the pending change and returns to the bookmark saved when it
' began. After each change of mode, the Habilita routines and mdg_ObjetosEdicaoHabilita are called
' again so that the buttons, the fields and the outer edit objects match operacao.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Friend Class frm_Especialidades
	Inherits System.Windows.Forms.Form
	
	'=========================================================
	' Tabela: Especialidades
	'
	' Gerencia o cadastro de Especialidades
	'=========================================================
	
	Dim tbm_Especialidades As DAO.Recordset
	''' <summary>
	''' Read-only copy of the table, used by ProximoNumero and the Verifica functions, so their Seek
	''' and MoveLast calls never move the record shown in tbm_Especialidades.
	''' </summary>
	Dim tbc_Especialidades As DAO.Recordset
	
	''' <summary>
	''' Number and name shown when Include or Modify began; the Verifica functions compare against
	''' them so an unchanged value is not reported as a duplicate of its own record.
	''' </summary>
	Dim NUMANT As Integer
	Dim NOMANT As String
	''' <summary>
	''' Bookmark of the record shown before AddNew or Edit, kept as a string; EditarCancelarCadastro
	''' turns it back into bytes to return there.
	''' </summary>
	Dim BOOKMA As String
	
	''' <summary>
	''' Empty while browsing, "inclusão" or "alteração" while a change is pending; the text also
	''' appears in the close prompt and the Cancel tooltip.
	''' </summary>
	Public operacao As String
	
	Const Tabela As String = "Especialidades"
	
	''' <summary>
	''' A failure in AbrirTabelas skips all setup and leaves vag_SITFRM False.
	''' </summary>
	Private Sub frm_Especialidades_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Call mdg_CentralizaFormulario(Me, 0)
		
		If AbrirTabelas Then
			
			Call ConfiguraToolTipText()
			
			' The first view is in number order at the last record, which is the highest number;
			' an empty table shows blank fields with the next number instead.
			If tbm_Especialidades.RecordCount > 0 Then
				tbm_Especialidades.Index = "NUMESP"
				tbm_Especialidades.MoveLast()
				Call VariaveisRecupera()
			Else
				Call VariaveisLimpa()
			End If
			
			Call HabilitaObjetosdeDados(False)
			Call HabilitaObjetosComandos()
			Call HabilitaObjetosOrdem(True)
			
			operacao = ""
			
			vag_SITFRM = True
			
		Else
			vag_SITFRM = False
		End If
		
	End Sub
	
	
	''' <summary>
	''' Reapplies the edit objects each time the form gains focus, because Deactivate disables them
	''' when another window is activated.
	''' </summary>
	Private Sub frm_Especialidades_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Especialidades")
		
		Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEESP, operacao)
		
	End Sub
	
	
	Private Sub frm_Especialidades_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		
		Call mdg_ObjetosEdicaoDesabilita()
		
	End Sub
	
	
	''' <summary>
	''' A pending Include or Modify asks before closing. Cancel, or a Yes whose save fails
	''' validation, keeps the form open and sets vag_JanelasFechadas to False.
	''' </summary>
	Private Sub frm_Especialidades_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		
		Select Case operacao
			
			Case ""
				
				Call mdg_ObjetosEdicaoDesabilita()
				
			Case Else
				
				Select Case MsgBox("Salva " & operacao & " do cadastro da Especialidade ?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "ATENÇÃO")
					
					Case MsgBoxResult.Cancel
						
						vag_JanelasFechadas = False
						e.Cancel = True
						
					Case MsgBoxResult.Yes
						
						If EditarSalvarCadastro Then
							Call mdg_ObjetosEdicaoDesabilita()
						Else
							vag_JanelasFechadas = False
							e.Cancel = True
						End If
						
					Case MsgBoxResult.No
						
						Call mdg_ObjetosEdicaoDesabilita()
						
				End Select
				
		End Select
		
	End Sub
	''' <summary>
	''' Both recordsets are closed here; each is checked first because AbrirTabelas may have failed
	''' before opening one of them.
	''' </summary>
	Private Sub frm_Especialidades_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		If Not tbm_Especialidades Is Nothing Then tbm_Especialidades.Close()
		If Not tbc_Especialidades Is Nothing Then tbc_Especialidades.Close()
	End Sub
	
	
	Private Sub cmd_Anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Anterior.Click
		
		Call EditarAnteriorCadastro()
		
	End Sub
	
	
	Private Sub cmd_Primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Primeiro.Click
		
		Call EditarPrimeiroCadastro()
		
	End Sub
	
	
	Private Sub cmd_Proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Proximo.Click
		
		Call EditarProximoCadastro()
		
	End Sub
	
	
	Private Sub cmd_Ultimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Ultimo.Click
		
		Call EditarUltimoCadastro()
		
	End Sub
	
	
	''' <summary>
	''' Changing Index changes the order used by the navigation buttons; the button for the order
	''' now in force is disabled.
	''' </summary>
	Private Sub cmd_OrdNome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdNome.Click
		
		tbm_Especialidades.Index = "NOMESP"
		cmd_OrdCodigo.Enabled = True
		cmd_OrdNome.Enabled = False
		
	End Sub
	
	
	Private Sub cmd_OrdCodigo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdCodigo.Click
		
		tbm_Especialidades.Index = "NUMESP"
		cmd_OrdCodigo.Enabled = False
		cmd_OrdNome.Enabled = True
		
	End Sub
	
	
	Private Sub cmd_Incluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Incluir.Click
		
		Call EditarIncluirCadastro()
		
	End Sub
	
	
	Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
		
		Call EditarExcluirCadastro()
		
	End Sub
	
	
	Private Sub cmd_Modificar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Modificar.Click
		
		Call EditarModificarCadastro()
		
	End Sub
	
	
	Private Sub cmd_Localizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Localizar.Click
		
		Call EditarLocalizarCadastro()
		
	End Sub
	
	
	Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
		
		Call EditarSalvarCadastro()
		
	End Sub
	
	
	Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
		
		Call EditarCancelarCadastro()
		
	End Sub
	
	
	Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = mdg_PixelsToTwips(eventArgs.X)
		Dim Y As Single = mdg_PixelsToTwips(eventArgs.Y)

		' The tooltip follows the current mode, so during an include it reads "Cancela inclusão do
		' cadastro atual"; the Button, Shift, X and Y values above it are not used.
		ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")

	End Sub
	
	
	Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
		
		Call EditarFecharCadastro()
		
	End Sub
	
	
	Private Sub txt_NUMESP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NUMESP.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		' A zero returned by mdg_NumeroInteiro marks the key as handled, so it never reaches the
		' text box.
		KeyAscii = mdg_NumeroInteiro(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
	
	Private Sub txt_CBOESP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CBOESP.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		KeyAscii = mdg_NumeroInteiro(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
	
	Private Sub txt_NOMESP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMESP.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		' The apostrophe is refused with a message; every other key is upper-cased, so names are
		' stored in capitals and name comparisons see capitals.
		If KeyAscii = 39 Then
			Call mdg_MensagemApostrofo()
			KeyAscii = 0
		Else
			KeyAscii = Asc(UCase(Chr(KeyAscii)))
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
	
	Public Sub VariaveisLimpa()
		
		' The number box is always filled with the next free number, even when the fields are
		' cleared because the table is empty.
		txt_NUMESP.Text = ProximoNumero()
		txt_CBOESP.Text = ""
		txt_NOMESP.Text = ""
		
	End Sub
	
	
	''' <summary>
	''' Loads the current record into the text boxes; CBOESP may be null and then shows empty. When
	''' mdg_TrataErro returns True, Resume retries the failing statement; otherwise the function
	''' returns False with a message.
	''' </summary>
	Public Function VariaveisRecupera() As Boolean
		
		On Error GoTo Erro_Variaveis_Recupera
		
		txt_NUMESP.Text = tbm_Especialidades.Fields("NUMESP").Value
		
		If IsDbNull(tbm_Especialidades.Fields("CBOESP").Value) Then
			txt_CBOESP.Text = ""
		Else
			txt_CBOESP.Text = Trim(tbm_Especialidades.Fields("CBOESP").Value)
		End If
		
		txt_NOMESP.Text = Trim(tbm_Especialidades.Fields("NOMESP").Value)
		
		VariaveisRecupera = True
		Exit Function
		
Erro_Variaveis_Recupera: 
		
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		End If
		
		VariaveisRecupera = False
		MsgBox("Especialidade não foi recuperada.", MsgBoxStyle.Exclamation, "ATENÇÃO")
	End Function
	
	
	Public Function VariaveisSalva() As Boolean
		
		On Error GoTo Erro_Variaveis_Salva
		
		' Writes only into the buffer of the pending AddNew or Edit; nothing is stored until
		' EditarSalvarCadastro calls Update.
		tbm_Especialidades.Fields("NUMESP").Value = txt_NUMESP.Text
		tbm_Especialidades.Fields("CBOESP").Value = txt_CBOESP.Text
		tbm_Especialidades.Fields("NOMESP").Value = txt_NOMESP.Text
		
		VariaveisSalva = True
		Exit Function
		
Erro_Variaveis_Salva: 
		
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		End If
		
		VariaveisSalva = False
		MsgBox("Especialidade não foi salva.", MsgBoxStyle.Exclamation, "ATENÇÃO")
	End Function
	
	
	Function VerificaNumero(ByRef Num As Short) As Boolean
		
		' Any number from zero upward passes the range check; a negative one fails with a message.
		If Num > -1 Then
			' During an alteration that keeps the same number, the lookup is skipped because it
			' would find the record being edited. For example, editing number 5 while keeping 5
			' returns True at once.
			If operacao = "inclusão" Or Num <> NUMANT Then
				With tbc_Especialidades
					.Index = "NUMESP"
					.Seek("=", Num)
					If .NoMatch Then
						VerificaNumero = True
					Else
						Dim NOMESP As String = RTrim(.Fields("NOMESP").Value)
						VerificaNumero = False
						MsgBox("Especialidade (" & NOMESP & ") já cadastrada com este número !", MsgBoxStyle.Exclamation, "ATENÇÃO")
					End If
				End With
			Else
				VerificaNumero = True
			End If
		Else
			VerificaNumero = False
			MsgBox("Número inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
		
	End Function
	
	
	Function VerificaNome(ByRef NOM As String) As Boolean
		
		' The trimmed name must have at least three characters: "AB" is rejected, "ABC" passes.
		If Trim(NOM) <> "" And Len(Trim(NOM)) > 2 Then
			' The comparison with NOMANT uses the untrimmed text, and the Seek below searches the
			' NOMESP index for that same text.
			If operacao = "inclusão" Or NOM <> NOMANT Then
				With tbc_Especialidades
					.Index = "NOMESP"
					.Seek("=", NOM)
					If .NoMatch Then
						VerificaNome = True
					Else
						Dim NUMESP As Integer = .Fields("NUMESP").Value
						VerificaNome = False
						MsgBox("Especialidade (No. " & CStr(NUMESP) & ") já cadastrada com este nome !", MsgBoxStyle.Exclamation, "ATENÇÃO")
					End If
				End With
			Else
				VerificaNome = True
			End If
		Else
			VerificaNome = False
			MsgBox("Nome inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
		
	End Function
	
	
	Public Function AbrirTabelas() As Boolean
		
		On Error GoTo Erro_AbrirTabelas
		
		tbm_Especialidades = dbg_Sistema.OpenRecordset(Tabela)
		
		' The same table is opened a second time read-only for lookups; an error in either open
		' can be retried through mdg_TrataErro, and otherwise the function returns False.
		tbc_Especialidades = dbg_Sistema.OpenRecordset(Tabela, Options:=DAO.RecordsetOptionEnum.dbReadOnly)
		
		AbrirTabelas = True
		Exit Function
		
Erro_AbrirTabelas: 
		
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		End If
		
		AbrirTabelas = False
	End Function
	
	
	''' <summary>
	''' Only two button states exist: while editing, just Save and Cancel are enabled, and in any
	''' other mode those two are disabled and all the rest are enabled.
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
	
	
	Public Sub HabilitaObjetosdeDados(ByRef CON As String)
		
		' The number box is disabled in every mode, so the number always comes from ProximoNumero
		' or from the stored record.
		txt_NUMESP.Enabled = False
		txt_CBOESP.Enabled = CON
		txt_NOMESP.Enabled = CON
		
	End Sub
	
	
	Public Sub HabilitaObjetosOrdem(ByRef CON As String)
		
		' When order buttons are enabled, the button for the current index is disabled so only the
		' other order can be chosen; passing False disables both while editing.
		If CON Then
			Select Case tbm_Especialidades.Index
				Case "NUMESP"
					cmd_OrdCodigo.Enabled = False
					cmd_OrdNome.Enabled = True
				Case "NOMESP"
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
	
	
	Public Function ProximoNumero() As Integer
		
		If tbm_Especialidades.RecordCount > 0 Then
			With tbc_Especialidades
				.Index = "NUMESP"
				.MoveLast()
				' Moving last on the number index gives the highest number in use, so with numbers
				' 1, 2 and 7 stored the next one is 8; gaps are never reused.
				ProximoNumero = .Fields("NUMESP").Value + 1
			End With
		Else
			ProximoNumero = 1
		End If
		
	End Function
	
	
	Public Sub EditarAnteriorCadastro()
		
		If tbm_Especialidades.RecordCount > 0 Then
			tbm_Especialidades.MovePrevious()
			' Moving before the first record wraps around to the last one.
			If tbm_Especialidades.BOF Then
				tbm_Especialidades.MoveLast()
			End If
			VariaveisRecupera()
		Else
			VariaveisLimpa()
			MsgBox("Não há nenhuma Especialidade cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
		
	End Sub
	
	
	Public Sub EditarProximoCadastro()
		
		If tbm_Especialidades.RecordCount > 0 Then
			tbm_Especialidades.MoveNext()
			' Moving past the last record wraps around to the first one.
			If tbm_Especialidades.EOF Then
				tbm_Especialidades.MoveFirst()
			End If
			VariaveisRecupera()
		Else
			VariaveisLimpa()
			MsgBox("Não há nenhuma Especialidade cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
		
	End Sub
	
	
	Public Sub EditarPrimeiroCadastro()
		
		If tbm_Especialidades.RecordCount > 0 Then
			tbm_Especialidades.MoveFirst()
			VariaveisRecupera()
		Else
			VariaveisLimpa()
			MsgBox("Não há nenhuma Especialidade cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
		
	End Sub
	
	
	Public Sub EditarUltimoCadastro()
		
		If tbm_Especialidades.RecordCount > 0 Then
			tbm_Especialidades.MoveLast()
			VariaveisRecupera()
		Else
			VariaveisLimpa()
			MsgBox("Não há nenhuma Especialidade cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
		
	End Sub
	
	
	Public Sub EditarIncluirCadastro()
		
		On Error GoTo Erro_EditarIncluirCadastro
		
		' Access levels below 2 may only browse; the same check guards Delete and Modify.
		If vag_ACEESP < 2 Then
			MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		Else
			
			NUMANT = txt_NUMESP.Text
			NOMANT = txt_NOMESP.Text
			
			' A bookmark is taken only when records exist, since an empty table has no current
			' record to return to.
			If tbm_Especialidades.RecordCount <> 0 Then
				BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Especialidades.Bookmark)
			End If
			
			' AddNew starts a pending new record; the text boxes are cleared after it, and the
			' next number is put into the number box.
			tbm_Especialidades.AddNew()
			
			operacao = "inclusão"
			
			Call VariaveisLimpa()
			Call HabilitaObjetosdeDados(True)
			Call HabilitaObjetosComandos()
			Call HabilitaObjetosOrdem(False)
			Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEESP, operacao)
			
			txt_CBOESP.Focus()
			
		End If
		
		Exit Sub
		
Erro_EditarIncluirCadastro: 
		
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		End If
		
	End Sub
	
	
	Public Sub EditarExcluirCadastro()
		
		Dim NUMESP As Short
		Dim PODEXCLUIR As Boolean
		
		On Error GoTo Erro_EditarExcluirCadastro
		
		' A record whose number reads as zero, or a blank number box, cannot be deleted.
		If Val(txt_NUMESP.Text) = 0 Then
			MsgBox("Esta Especialidade não pode ser excluída !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			Exit Sub
		End If
		
		If vag_ACEESP < 2 Then
			MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		Else
			If tbm_Especialidades.RecordCount > 0 Then
				NUMESP = txt_NUMESP.Text
				' Seeks the record again by its number so a row removed by another user is
				' detected before deleting; the seek also leaves it as the current record.
				PODEXCLUIR = LocalizaRegistro(NUMESP)
				txt_NUMESP.Text = CStr(NUMESP)
				If PODEXCLUIR Then
					If MsgBox("Confirma exclusão do cadastro da Especialidade ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
						tbm_Especialidades.Delete()
						' After the delete, the previous record is shown, wrapping to the last if
						' the deleted record was first; an empty table falls back to cleared
						' fields.
						If tbm_Especialidades.RecordCount > 0 Then
							tbm_Especialidades.MovePrevious()
							If tbm_Especialidades.BOF Then
								tbm_Especialidades.MoveLast()
							End If
							VariaveisRecupera()
						Else
							VariaveisLimpa()
						End If
					End If
				End If
			Else
				MsgBox("Não há nenhuma Especialidade cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			End If
		End If
		
		Exit Sub
		
Erro_EditarExcluirCadastro: 
		
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		End If
		
	End Sub
	
	
	Public Sub EditarModificarCadastro()
		
		Dim NUMESP As Short
		
		On Error GoTo Erro_EditarModificarCadastro
		
		If Val(txt_NUMESP.Text) = 0 Then
			MsgBox("Esta Especialidade não pode ser modificada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			Exit Sub
		End If
		
		If vag_ACEESP < 2 Then
			MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		Else
			If tbm_Especialidades.RecordCount > 0 Then
				NUMESP = txt_NUMESP.Text
				' The record is found again before Edit so the edit applies to the row that
				' matches the number shown.
				If LocalizaRegistro(NUMESP) Then
					
					NUMANT = txt_NUMESP.Text
					NOMANT = txt_NOMESP.Text
					
					' The bookmark is taken after the seek, so Cancel returns to this same record.
					BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Especialidades.Bookmark)
					
					tbm_Especialidades.Edit()
					
					operacao = "alteração"
					
					Call HabilitaObjetosdeDados(True)
					Call HabilitaObjetosComandos()
					Call HabilitaObjetosOrdem(False)
					Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEESP, operacao)
					
					txt_NUMESP.Enabled = False
					txt_NOMESP.Focus()
					
				End If
			Else
				MsgBox("Não há nenhuma Especialidade cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			End If
		End If
		
		Exit Sub
		
Erro_EditarModificarCadastro: 
		
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		End If
		
	End Sub
	
	
	''' <summary>
	''' Returns True only when validation passes and Update succeeds; FormClosing relies on this
	''' result to decide whether the window may close.
	''' </summary>
	Public Function EditarSalvarCadastro() As Boolean
		
		Dim NUMESP As Short
		
		On Error GoTo Erro_EditarSalvarCadastro
		
		EditarSalvarCadastro = False
		
		' Inclusion and alteration take the same checks. A failed check leaves the AddNew or
		' Edit pending, so the user can correct the field or cancel.
		NUMESP = Val(txt_NUMESP.Text)
		If Not VerificaNumero(NUMESP) Then
			' The number box is never enabled, so there is nothing to focus for it.
			Exit Function
		End If
		
		If Not VerificaNome(txt_NOMESP.Text) Then
			txt_NOMESP.Focus()
			Exit Function
		End If
		
		' VariaveisSalva reports its own error message; when it returns False, Update is skipped
		' and the record stays pending.
		If VariaveisSalva() Then
			
			tbm_Especialidades.Update()
			
			EditarSalvarCadastro = True
			
			operacao = ""
			
			' After Update DAO leaves a new record off the current position, so the saved record
			' is sought by its number, keeping the order the user chose.
			LocalizaRegistro(NUMESP)
			
			Call HabilitaObjetosdeDados(False)
			Call HabilitaObjetosComandos()
			Call HabilitaObjetosOrdem(True)
			Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEESP, operacao)
			
		End If
		
		Exit Function
		
Erro_EditarSalvarCadastro: 
		
		' Without a retry the function returns False and the record stays pending.
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		End If
		
	End Function
	
	
	Public Sub EditarCancelarCadastro()
		
		On Error GoTo Erro_EditarCancelarCadastro
		
		If operacao <> "" Then
			
			' Drops the pending AddNew or Edit and goes back to the record shown before it began.
			tbm_Especialidades.CancelUpdate()
			
			operacao = ""
			
			' With no records, for example after cancelling an include into an empty table, there
			' is no bookmark to restore, so the fields are cleared instead.
			If tbm_Especialidades.RecordCount > 0 Then
				tbm_Especialidades.Bookmark = System.Text.Encoding.Unicode.GetBytes(BOOKMA)
				Call VariaveisRecupera()
			Else
				Call VariaveisLimpa()
			End If
			
			Call HabilitaObjetosdeDados(False)
			Call HabilitaObjetosComandos()
			Call HabilitaObjetosOrdem(True)
			Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEESP, operacao)
			
		End If
		
		Exit Sub
		
Erro_EditarCancelarCadastro: 
		
		' Without a retry the next statement runs, so the form still returns to browsing.
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		End If
		Resume Next
		
	End Sub

	
	
	Public Sub EditarLocalizarCadastro()
		
		'---| Localizar Registro nesta tabela |------
		Dim PODELOCALIZAR As Boolean = (tbm_Especialidades.RecordCount > 0)
		' The search window reads its settings from the global vag_ variables filled below: the
		' table, an empty filter, three search orders of label, field and a type code, and the
		' three fields it returns.
		If PODELOCALIZAR Then
			'-----| Abertura da tabela |-----
			vag_TABPES = Tabela
			'-----| Filtros |-----
			vag_FILPES = ""
			'-----| Ordem de Pesquisa - I |-----
			ReDim vag_ORDPES(2, 3)
			'-----| Ordem de Pesquisa - II |-----
			vag_ORDPES(0, 1) = "Código da Especialidade"
			vag_ORDPES(0, 2) = "NUMESP"
			vag_ORDPES(0, 3) = "CN"
			'-----| Ordem de Pesquisa - III |-----
			vag_ORDPES(1, 1) = "Nome da Especialidade"
			vag_ORDPES(1, 2) = "NOMESP"
			vag_ORDPES(1, 3) = "A"
			'-----| Ordem de Pesquisa - IV |-----
			vag_ORDPES(2, 1) = "C.B.O. da Especialidade"
			vag_ORDPES(2, 2) = "CBOESP"
			vag_ORDPES(2, 3) = "CN"
			'-----| Campos de Retorno |-----
			ReDim vag_CAMPES(2)
			vag_CAMPES(0) = "NUMESP"
			vag_CAMPES(1) = "NOMESP"
			vag_CAMPES(2) = "CBOESP"
			'-----| Pesquisa em Multitabelas |-----
			vag_MULPES = False
			'---------------------------------------
			vag_RETPES(0) = -1
			Call mdg_LerFormulario(frm_Localizar, 1, 9)
			If vag_RETPES(0) >= 0 Then
				LocalizaRegistro(vag_RETPES(0))
			End If
		Else
			MsgBox("Não há nenhuma Especialidade cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
		
	End Sub
	
	
	Public Sub EditarFecharCadastro()
		
		' Closing goes through FormClosing, so a pending include or change still gets the save
		' prompt.
		Me.Close()
		
	End Sub
	
	
	''' <summary>
	''' Positions tbm_Especialidades on the record with the given number and shows it, returning
	''' True when found. Seek needs the NUMESP index, so the index in use is saved first.
	''' </summary>
	Public Function LocalizaRegistro(ByRef Num As Short) As Boolean
		
		If tbm_Especialidades.RecordCount <> 0 Then
			
			Dim INDICE As String
			INDICE = tbm_Especialidades.Index
			
			tbm_Especialidades.Index = "NUMESP"
			tbm_Especialidades.Seek("=", Num)
			
			If Not tbm_Especialidades.NoMatch Then
				Dim NOM As String
				' When the user was browsing by name, the name index is set again and the record
				' is sought by its name, so Next and Previous keep following name order from this
				' record.
				If INDICE = "NOMESP" Then
					NOM = tbm_Especialidades.Fields("NOMESP").Value
					tbm_Especialidades.Index = "NOMESP"
					tbm_Especialidades.Seek("=", NOM)
					If Not tbm_Especialidades.NoMatch Then
						LocalizaRegistro = True
						VariaveisRecupera()
					Else
						LocalizaRegistro = False
						MsgBox("Especialidade excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
					End If
				Else
					LocalizaRegistro = True
					VariaveisRecupera()
				End If
			Else
				' On a miss, the saved index is restored and the last record is shown in its
				' place.
				tbm_Especialidades.Index = INDICE
				LocalizaRegistro = False
				MsgBox("Especialidade excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
				EditarUltimoCadastro()
			End If
			
		Else
			Call VariaveisLimpa()
			MsgBox("Não há nenhuma Especialidade cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
		
	End Function
	
	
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
		' This fixed text is replaced on each mouse move over Cancel by a tooltip that names the
		' current operation.
		ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
		
		ToolTip1.SetToolTip(cmd_Fechar, "Fecha cadastro")
		
		ToolTip1.SetToolTip(txt_NUMESP, "Digite o número da Especialidade")
		ToolTip1.SetToolTip(txt_CBOESP, "Digite o código de Especialidade (CBO)")
		ToolTip1.SetToolTip(txt_NOMESP, "Digite o nome da Especialidade")
		
	End Sub
	
End Class
