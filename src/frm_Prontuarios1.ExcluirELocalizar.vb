' Runs the tab-dependent edit commands on a patient's history, conduct and image records, choosing
' its behaviour from SSTab1.SelectedIndex (1 history, 2 conduct, 3 image). Deletion checks the
' user's access level, then an hour-based lock window, then asks for confirmation. It then deletes
' the current record, requeries, and refreshes the count variable and tab caption. Searching fills
' the shared vag_ORDPES, vag_CAMPES, vag_TABPES, vag_FILPES and vag_RETPES values, shows
' frm_Localizar, and reads back the chosen key from vag_RETPES(0). Cancel reloads the saved record
' and disables the data controls, and PacienteCorrente publishes the current patient to shared
' variables.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports System.Drawing

Partial Public Class frm_Prontuarios1
	Inherits System.Windows.Forms.Form
	
	
	
	Public Sub EditarExcluirCadastro()
		' Starts False and is set to True only when the record's age exceeds vag_BLOQUE hours.
		Dim Bloqueado As Boolean
		
		Select Case SSTab1.SelectedIndex
			
			Case 1
				
				' Each tab case installs its own handler so mdg_TrataErro receives the matching
				' table label; a True result makes Resume retry the failing line, otherwise Resume
				' Next skips it.
				On Error GoTo ErroExcHistorico
				
				' Deletion needs an access level of at least 2; levels 0 and 1 are refused.
				If vag_ACEPRH < 2 Then
					MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
				Else
					If LocalizarHistorico(NumHis) = True Then
						' vag_BLOQUE is a limit in hours; zero or less disables the lock entirely.
						If vag_BLOQUE > 0 Then
							If Not IsDbNull(tbm_Historicos.Fields("DATCRI").Value) Then
								' Example: DATCRI 50 hours ago with vag_BLOQUE 48 gives 50 > 48,
								' so the record is locked.
								If DateDiff(DateInterval.Hour, CDate(tbm_Historicos.Fields("DATCRI").Value), Now) > vag_BLOQUE Then
									Bloqueado = True
								End If
							Else
								' Without a creation timestamp, age is whole days since DATHIS
								' times 24, so a record from three days ago counts as 72 hours and
								' is locked at vag_BLOQUE 48.
								If DateDiff(DateInterval.DayOfYear, CDate(tbm_Historicos.Fields("DATHIS").Value), Now) * 24 > vag_BLOQUE Then
									Bloqueado = True
								End If
							End If
						End If
						
						If Bloqueado = True Then
							MsgBox("Operação não autorizada, conforme CFM esta alteração é proibida !", MsgBoxStyle.Exclamation, "ATENÇÃO")
						Else
							If MsgBox("Atenção: Operação proibida pelo C.F.M. (Conselho Federal de Medicina), sendo de sua total responsabilidade tal exclusão." & Chr(13) & Chr(13) & "Confirma exclusão do histórico ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
								
								' The linked TISS guide recordsets are deleted before the history
								' itself; answering No aborts the whole deletion.
								If tbc_GuiaConsulta.RecordCount > 0 Or tbc_GuiaHonorarios.RecordCount > 0 Then
									If MsgBox("Exite(m) guia(s) TISS associada(s) a este histórico, a exclusão do histórico excluirá a(s) guia(s), confirma exclusão do histórico ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.No Then
										Exit Sub
									Else
										If tbc_GuiaConsulta.RecordCount > 0 Then
											tbc_GuiaConsulta.Delete()
										End If
										
										If tbc_GuiaHonorarios.RecordCount > 0 Then
											tbc_GuiaHonorarios.Delete()
										End If
									End If
								End If
								
								tbm_Historicos.Delete()
								' Requery refreshes the recordset so RecordCount no longer
								' includes the deleted row.
								tbm_Historicos.Requery()
								
								If tbm_Historicos.RecordCount > 0 Then
									EditarUltimoCadastro()
								Else
									Call VariaveisLimpaHistorico()
									MsgBox("Não há mais histórico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
									SSTab1.TabPages(4).Enabled = False
									cmd_TISS.Enabled = False
								End If
							End If
							
							' These lines run even when the confirmation is declined, so the count
							' and the caption of tab index 1 stay in step with the recordset.
							QtdHis = tbm_Historicos.RecordCount
							Me.SSTab1.TabPages(0 + 1).Text = "Históricos (" & tbm_Historicos.RecordCount & ")"
						End If
					End If
				End If
				
			Case 2
				
				On Error GoTo ErroExcConduta
				
				If vag_ACEPRC < 2 Then
					MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
				Else
					If LocalizarConduta(NumCon) = True Then
						If vag_BLOQUE > 0 Then
							If Not IsDbNull(tbm_Condutas.Fields("DATCRI").Value) Then
								If DateDiff(DateInterval.Hour, CDate(tbm_Condutas.Fields("DATCRI").Value), Now) > vag_BLOQUE Then
									Bloqueado = True
								End If
							Else
								If DateDiff(DateInterval.DayOfYear, CDate(tbm_Condutas.Fields("DATCON").Value), Now) * 24 > vag_BLOQUE Then
									Bloqueado = True
								End If
							End If
						End If
						
						If Bloqueado = True Then
							MsgBox("Operação não autorizada, conforme CFM esta alteração é proibida !", MsgBoxStyle.Exclamation, "ATENÇÃO")
						Else
							If MsgBox("Atenção: Operação proibida pelo C.F.M. (Conselho Federal de Medicina), sendo de sua total responsabilidade tal exclusão." & Chr(13) & Chr(13) & "Confirma exclusão da conduta ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
								
								tbm_Condutas.Delete()
								tbm_Condutas.Requery()
								
								If tbm_Condutas.RecordCount > 0 Then
									EditarUltimoCadastro()
								Else
									Call VariaveisLimpaConduta()
									MsgBox("Não há mais conduta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
									SSTab1.TabPages(5).Enabled = False
								End If
							End If
						End If
					End If
					
					' This runs inside the permission check but outside the LocalizarConduta test,
					' so the count refreshes even when the lookup returns False.
					QtdCon = tbm_Condutas.RecordCount
					Me.SSTab1.TabPages(2).Text = "Condutas (" & tbm_Condutas.RecordCount & ")"
				End If
				
			Case 3
				
				On Error GoTo ErroExcImagem
				
				If vag_ACEPRI < 2 Then
					MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
				Else
					If LocalizarImagem(NumImg) = True Then
						' Images are locked only through DATCRI; with no DATCRI there is no date
						' fallback, so the record is never blocked.
						If vag_BLOQUE > 0 Then
							If Not IsDbNull(tbm_Imagens.Fields("DATCRI").Value) Then
								If DateDiff(DateInterval.Hour, CDate(tbm_Imagens.Fields("DATCRI").Value), Now) > vag_BLOQUE Then
									Bloqueado = True
								End If
							End If
						End If
						
						If Bloqueado = True Then
							MsgBox("Operação não autorizada, conforme CFM esta alteração é proibida !", MsgBoxStyle.Exclamation, "ATENÇÃO")
						Else
							If MsgBox("Atenção: Operação proibida pelo C.F.M. (Conselho Federal de Medicina), sendo de sua total responsabilidade tal exclusão." & Chr(13) & Chr(13) & "Confirma exclusão da imagem ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
								
								' The key is captured before Delete and Requery, because
								' afterwards the recordset's current row is another record.
								NumImg = tbm_Imagens.Fields("NUMIMG").Value
								
								tbm_Imagens.Delete()
								tbm_Imagens.Requery()
								
								' Example: NumImg 42 gives vag_PATHIM & "\I000042.ima"; Dir
								' returns "" when the file is absent, so Kill runs only on an
								' existing file.
								NomImg = vag_PATHIM & "\I" & Format(NumImg, "000000") & ".ima"
								If Dir(NomImg) <> "" Then
									Kill(NomImg)
								End If
								If tbm_Imagens.RecordCount > 0 Then
									EditarUltimoCadastro()
								Else
									Call VariaveisLimpaImagem()
									MsgBox("Não há mais imagem cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
								End If
							End If
						End If
						
						QtdImg = tbm_Imagens.RecordCount
						Me.SSTab1.TabPages(3).Text = "Imagens (" & tbm_Imagens.RecordCount & ")"
					End If
				End If
				
		End Select
		
		' Runs after every case, including refusals and declined confirmations, so the command
		' buttons reflect the new state.
		Call HabilitaObjetosComandos()
		
		' Stops normal flow from falling into the error handlers below.
		Exit Sub
		
ErroExcHistorico: 
		If mdg_TrataErro(Err.Number, Err.Description, "Históricos") Then
			Resume 
		Else
			Resume Next
		End If
		
ErroExcConduta: 
		If mdg_TrataErro(Err.Number, Err.Description, "Condutas") Then
			Resume 
		Else
			Resume Next
		End If
		
ErroExcImagem: 
		If mdg_TrataErro(Err.Number, Err.Description, "Imagens") Then
			Resume 
		Else
			Resume Next
		End If
		
	End Sub
	
	Public Sub EditarLocalizarCadastro()
		Dim OrdPes As Object
		Dim CamPes As Object
		
		Select Case SSTab1.SelectedIndex
			Case 1
				' Each OrdPes row holds, in columns 1 to 3, a label, a field name and a type code;
				' column 0 is not filled here.
				OrdPes = New Object(2, 3) {}
				CamPes = New Object(2) {}
				
				vag_ORDPES = OrdPes
				vag_CAMPES = CamPes
				vag_TABPES = "Historicos"
				' Restricts the search to rows of the current patient.
				vag_FILPES = "NUMPAC=" & NumPac
				vag_ORDPES(0, 1) = "Número do Histórico"
				vag_ORDPES(0, 2) = "NUMHIS"
				vag_ORDPES(0, 3) = "CN"
				vag_ORDPES(1, 1) = "Data do Histórico"
				vag_ORDPES(1, 2) = "DATHIS"
				vag_ORDPES(1, 3) = "D"
				vag_ORDPES(2, 1) = "Texto do Histórico"
				vag_ORDPES(2, 2) = "TXTHIS"
				vag_ORDPES(2, 3) = "M"
				vag_CAMPES(0) = "NUMHIS"
				vag_CAMPES(1) = "DATHIS"
				vag_CAMPES(2) = "TXTHIS"
				vag_MULPES = False
				' -1 marks "nothing chosen"; a result of 0 or more is treated as a key and loaded.
				vag_RETPES(0) = - 1
				
				Call mdg_LerFormulario(frm_Localizar, 1, 9)
				
				If vag_RETPES(0) >= 0 Then
					Call LocalizarHistorico(vag_RETPES(0))
				End If
				
			Case 2
				OrdPes = New Object(2, 3) {}
				' Conduct returns four fields, including TEXCON, which is not offered as a sort
				' order.
				CamPes = New Object(3) {}
				
				vag_ORDPES = OrdPes
				vag_CAMPES = CamPes
				vag_TABPES = "Condutas"
				vag_FILPES = "NUMPAC=" & NumPac
				vag_ORDPES(0, 1) = "Número da Conduta"
				vag_ORDPES(0, 2) = "NUMCON"
				vag_ORDPES(0, 3) = "CN"
				vag_ORDPES(1, 1) = "Data da Conduta"
				vag_ORDPES(1, 2) = "DATCON"
				vag_ORDPES(1, 3) = "D"
				vag_ORDPES(2, 1) = "Tipo da Conduta"
				vag_ORDPES(2, 2) = "TIPCON"
				vag_ORDPES(2, 3) = "A"
				vag_CAMPES(0) = "NUMCON"
				vag_CAMPES(1) = "DATCON"
				vag_CAMPES(2) = "TIPCON"
				vag_CAMPES(3) = "TEXCON"
				vag_MULPES = False
				vag_RETPES(0) = - 1
				
				Call mdg_LerFormulario(frm_Localizar, 1, 9)
				
				If vag_RETPES(0) >= 0 Then
					Call LocalizarConduta(vag_RETPES(0))
				End If
				
			Case 3
				OrdPes = New Object(1, 3) {}
				CamPes = New Object(1) {}
				
				vag_ORDPES = OrdPes
				vag_CAMPES = CamPes
				vag_TABPES = "Imagens"
				vag_FILPES = "NUMPAC=" & NumPac
				vag_ORDPES(0, 1) = "Número da Imagem"
				vag_ORDPES(0, 2) = "NUMIMG"
				vag_ORDPES(0, 3) = "CN"
				vag_ORDPES(1, 1) = "Comentários da Imagem"
				vag_ORDPES(1, 2) = "TEXIMG"
				vag_ORDPES(1, 3) = "M"
				vag_CAMPES(0) = "NUMIMG"
				vag_CAMPES(1) = "TEXIMG"
				vag_MULPES = False
				vag_RETPES(0) = - 1
				
				Call mdg_LerFormulario(frm_Localizar, 1, 9)
				
				If vag_RETPES(0) >= 0 Then
					Call LocalizarImagem(vag_RETPES(0))
				End If
				
		End Select
	End Sub
	
	''' <summary>
	''' Only the history and image tabs are handled. With a pending operation, Yes reloads the
	''' record from its saved key, clears the operation flags and locks the data controls, while No
	''' returns focus to the first field and keeps editing.
	''' </summary>
	Public Sub EditarCancelarCadastro()
		Select Case SSTab1.SelectedIndex
			Case 1
				If ophistoricos <> "" Then
					If MsgBox("Abandona " & ophistoricos & " do cadastro do Histórico ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
						Call LocalizarHistorico(NumHis)
						
						operacao = ""
						ophistoricos = ""
						Call HabilitaObjetosdeDadosHistorico(False)
						
						Call HabilitaObjetosComandos()
						
						Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRH, operacao)
						
					Else
						txt_DATHIS.Focus()
						Exit Sub
					End If
				End If
			Case 3
				
				If opimagens <> "" Then
					If MsgBox("Abandona " & opimagens & " do cadastro de imagem ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
						Call LocalizarImagem(NumImg)
						
						operacao = ""
						opimagens = ""
						Call HabilitaObjetosdeDadosImagem(False)
						
						Call HabilitaObjetosComandos()
						
						Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRI, operacao)
					Else
						txt_TEXIMG.Focus()
						Exit Sub
					End If
				End If
				
		End Select
		
	End Sub
	
	Public Sub EditarFecharCadastro()
		Close()
	End Sub
	
	Public Function VerificaImagem() As Boolean
		' Returns False and warns when no picture is loaded in img_IMAGEM, so callers can stop
		' before saving an image record.
		If IsNothing(img_IMAGEM.Image) Then
			MsgBox("Imagem não selecionada, selecione-a !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			VerificaImagem = False
		Else
			VerificaImagem = True
		End If
	End Function
	
	
	Public Sub PacienteCorrente()
		' Publishes the open patient to shared variables for other forms to use.
		vag_NUMPAC = NumPac
		vag_NOMPAC = txt_NOMPAC.Text
		vag_MEDNUM = GetItemDataCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex)
		' When either the death or the cancellation box is checked, the shared values are reset to
		' 0 and "", so no patient is published.
		If Chk_Obito.CheckState = 1 Or Chk_Cancela.CheckState = 1 Then
			vag_NUMPAC = 0
			vag_NOMPAC = ""
			vag_MEDNUM = 0
		End If
	End Sub
	
	Private Sub cmd_TISS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_TISS.Click
		
		'CHAMA O FORMULÁRIO TISS PASSANDO O NÚMERO DA HISTÓRIA COMO GUIA
		vag_HistoricoGuia = tbm_Historicos.Fields("NUMHIS").Value
		' The history key passed in vag_HistoricoGuia tells the TISS form which history it works
		' on; conducts and guides are reloaded afterwards.
		Call mdg_LerFormulario(frm_TISS, 1, 9)
		
		Call LocalizaCondutas(NumPac)
		Call LocalizaGuias(NumHis)
		
	End Sub
End Class
