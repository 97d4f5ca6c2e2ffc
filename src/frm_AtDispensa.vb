' Composes and prints a medical certificate that excuses a patient from work or classes,
' optionally naming a diagnosis code, a procedure, a hospital and a companion. The doctor chosen
' in cbo_MEDICO drives two SQL conditions: FiltroMed restricts patients and FiltroEsp restricts
' diagnoses, exams and treatments to that doctor's specialty, and the combos are reloaded whenever
' the doctor changes. Printing validates the typed patient against the filtered Pacientes table,
' builds the sentence in MontaTexto from the open patient recordset and the selections, and passes
' it to mdg_ImprimirRelatorio with the issue date, doctor key and number of copies. The operacao
' field records whether a certificate is still pending, so that closing the window asks to print
' or abandon it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports RaltaZa.FuncoesDiversas
Imports RaltaZa.FuncoesBancoDeDados
Friend Class frm_AtDispensa
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Recordsets reopened by each lookup; tbc_Pacientes must still hold the patient found by
	''' VerificaPaciente when MontaTexto reads SEXPAC from it.
	''' </summary>
	Dim tbc_Pacientes As DAO.Recordset
	Dim tbc_Diagnosticos As DAO.Recordset
	Dim tbc_Exames As DAO.Recordset
	Dim tbc_TratClinicos As DAO.Recordset
	Dim tbc_TratCirurgicos As DAO.Recordset
	Dim SelectPac As String
	Dim SelectDia As String
	Public SelectExa As String
	Public SelectCli As String
	Public SelectCir As String
	''' <summary>
	''' FiltroMed and FiltroEsp are bare conditions that open a WHERE clause, while FiltroPac and
	''' FiltroDia begin with " and " so they can be appended after them.
	''' </summary>
	Dim FiltroMed As String
	Dim FiltroEsp As String
	Dim FiltroPac As String
	Dim FiltroDia As String
	''' <summary>
	''' Filled by LocalizaDiagnostico and nompro by the Localiza* procedure lookups; MontaTexto
	''' reads both right after the lookup succeeds.
	''' </summary>
	Dim CidDia As String
	Dim nompro As String
	Dim QtdVia As Short
	''' <summary>
	''' "impressão" while a certificate is pending and "" once it has been printed or abandoned;
	''' FormClosing prompts only while it is non-empty.
	''' </summary>
	Public operacao As String
	''' <summary>
	''' Order matters: the doctor and type lists must be filled before VariaveisLimpa selects items
	''' in them, and clearing txt_NOMPAC first keeps the doctor-change handler from validating a
	''' patient while the form loads.
	''' </summary>
	Private Sub frm_AtDispensa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Call mdg_CentralizaFormulario(Me, 0)
		txt_NOMPAC.Text = ""
		Call TabelaMedicos()
		Call OpcoesTipoProcedimento()
		Call VariaveisLimpa()
		Call AtivarFiltros()
		Call ConfiguraToolTipText()
		operacao = "impressão"
	End Sub
	Private Sub frm_AtDispensa_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Atestado de Dispensa")
		Call mdg_ObjetosEdicaoHabilita("geral", vag_ACIATE, operacao)
	End Sub
	Private Sub frm_AtDispensa_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
		Call mdg_ObjetosEdicaoDesabilita()
	End Sub
	''' <summary>
	''' Closing with a pending certificate offers three choices: Cancel keeps the form open, Yes
	''' prints (and keeps it open if printing is refused), No just closes. Printing sets operacao to
	''' "" and calls Close again, so the nested FormClosing takes the first branch.
	''' </summary>
	Private Sub frm_AtDispensa_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		If operacao = "" Then
			Call mdg_ObjetosEdicaoDesabilita()
		Else
			Select Case MsgBox("Imprime Atestado ?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "ATENÇÃO")
				Case MsgBoxResult.Cancel
					vag_JanelasFechadas = False
					e.Cancel = 1
				Case MsgBoxResult.Yes
					If EditarImprimirCadastro() Then
					Else
						vag_JanelasFechadas = False
						e.Cancel = 1
					End If
				Case MsgBoxResult.No
					Call mdg_ObjetosEdicaoDesabilita()
			End Select
		End If
	End Sub
	''' <summary>
	''' Selecting a doctor rebuilds both filters, rechecks any typed patient against the new doctor
	''' and reloads diagnoses and procedures, keeping the previous selections when they still pass
	''' the filter. VariaveisLimpa triggers this during load by setting the doctor index, which is
	''' what fills cbo_NUMDIA before it is selected.
	''' </summary>
	Private Sub cbo_Medico_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_MEDICO.SelectedIndexChanged
		Call AtivarFiltros()
		' Len returns a nonzero count for any non-blank name, which Option Strict Off accepts as
		' True.
		If Len(Trim(txt_NOMPAC.Text)) Then VerificaPaciente(txt_NOMPAC.Text)
		Call AtualizaDiagnosticos()
		Call AtualizaProcedimentos()
	End Sub
	''' <summary>
	''' Forces each typed character to upper case; a null character is swallowed.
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
		Call LocalizarPaciente()
	End Sub
	''' <summary>
	''' The two handlers keep the options mutually exclusive: unchecking one checks the other. The
	''' re-entrant call stops because the second assignment leaves the value unchanged.
	''' </summary>
	Private Sub opt_DispensaTrabalho_CheckedChanged(sender As Object, e As EventArgs) Handles opt_DispensaTrabalho.CheckedChanged
		If opt_DispensaTrabalho.Checked = True Then
			opt_DispensaAula.Checked = False
		Else
			opt_DispensaAula.Checked = True
		End If
	End Sub
	Private Sub opt_DispensaAula_CheckedChanged(sender As Object, e As EventArgs) Handles opt_DispensaAula.CheckedChanged
		If opt_DispensaAula.Checked = True Then
			opt_DispensaTrabalho.Checked = False
		Else
			opt_DispensaTrabalho.Checked = True
		End If
	End Sub
	''' <summary>
	''' Index 0 ("&lt;nenhum&gt;") empties and disables the procedure list and the hospital field; 1
	''' to 3 load exams, clinical or surgical treatments, select "&lt;Nenhum&gt;" and enable the
	''' fields only when the type combo itself is enabled.
	''' </summary>
	Private Sub cbo_TIPPRO_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_TIPPRO.SelectedIndexChanged
		Select Case cbo_TIPPRO.SelectedIndex
			Case 0
				cbo_NUMPRO.Items.Clear()
				cbo_NUMPRO.Enabled = False
				txt_Hospital.Text = ""
				txt_Hospital.Enabled = False
			Case 1
				Call TabelaExames()
				cbo_NUMPRO.Enabled = cbo_TIPPRO.Enabled
				cbo_NUMPRO.SelectedIndex = 0
				txt_Hospital.Enabled = cbo_TIPPRO.Enabled
			Case 2
				Call TabelaTratClinicos()
				cbo_NUMPRO.Enabled = cbo_TIPPRO.Enabled
				cbo_NUMPRO.SelectedIndex = 0
				txt_Hospital.Enabled = cbo_TIPPRO.Enabled
			Case 3
				Call TabelaTratCirurgicos()
				cbo_NUMPRO.Enabled = cbo_TIPPRO.Enabled
				cbo_NUMPRO.SelectedIndex = 0
				txt_Hospital.Enabled = cbo_TIPPRO.Enabled
		End Select
	End Sub
	''' <summary>
	''' Same upper-casing as the patient name field.
	''' </summary>
	Private Sub txt_NOMACO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMACO.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = Asc(UCase(Chr(KeyAscii)))
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub cmd_Imprimir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Imprimir.Click
		Call EditarImprimirCadastro()
	End Sub
	Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
		Call EditarCancelarCadastro()
	End Sub
	''' <summary>
	''' When vag_MEDUSU is nonzero only that doctor is listed; otherwise every doctor not flagged in
	''' vag_CANMED is added. These arrays are read from index 1, hence CON + 1.
	''' </summary>
	Public Sub TabelaMedicos()
		Dim CON As Short
		cbo_MEDICO.Items.Clear()
		If vag_MEDUSU Then
			cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
		Else
			For CON = 0 To vag_QTDMED - 1
				If Not vag_CANMED(CON + 1) Then
					cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(CON + 1), vag_SIGMED(CON + 1)))
				End If
			Next 
		End If
	End Sub
	''' <summary>
	''' Item positions 0 to 3 are the case values tested by every Select Case on
	''' cbo_TIPPRO.SelectedIndex, so the order must not change.
	''' </summary>
	Public Sub OpcoesTipoProcedimento()
		Dim NOM(3) As String
		Dim J, MAX As Short
		NOM(0) = "<nenhum>"
		NOM(1) = "Exame"
		NOM(2) = "Trat.Clínico"
		NOM(3) = "Trat.Cirúrgico"
		Call cbo_TIPPRO.Items.Clear()
		MAX = UBound(NOM)
		For J = 0 To MAX
			Call cbo_TIPPRO.Items.Insert(J, NOM(J))
		Next 
	End Sub
	''' <summary>
	''' Remembers the selected procedure key, reloads the list under the current FiltroEsp and
	''' reselects that key; if the new filter drops it, ProcuraProcedimento returns 0 and
	''' "&lt;Nenhum&gt;" is selected.
	''' </summary>
	Public Sub AtualizaProcedimentos()
		Dim NUM As Integer
		Select Case cbo_TIPPRO.SelectedIndex
			Case 0
				cbo_NUMPRO.Items.Clear()
				txt_Hospital.Text = ""
			Case 1
				NUM = GetItemDataCbox(cbo_NUMPRO, cbo_NUMPRO.SelectedIndex)
				Call TabelaExames()
				cbo_NUMPRO.SelectedIndex = ProcuraProcedimento(NUM)
			Case 2
				NUM = GetItemDataCbox(cbo_NUMPRO, cbo_NUMPRO.SelectedIndex)
				Call TabelaTratClinicos()
				cbo_NUMPRO.SelectedIndex = ProcuraProcedimento(NUM)
			Case 3
				NUM = GetItemDataCbox(cbo_NUMPRO, cbo_NUMPRO.SelectedIndex)
				Call TabelaTratCirurgicos()
				cbo_NUMPRO.SelectedIndex = ProcuraProcedimento(NUM)
		End Select
	End Sub
	''' <summary>
	''' Loads the procedure list for a given type index without touching the hospital field.
	''' </summary>
	Public Sub TabelaProcedimentos(ByRef TIP As Short)
		Select Case TIP
			Case 0
				cbo_NUMPRO.Items.Clear()
				cbo_NUMPRO.Enabled = False
			Case 1
				Call TabelaExames()
				cbo_NUMPRO.Enabled = cbo_TIPPRO.Enabled
				cbo_NUMPRO.SelectedIndex = 0
			Case 2
				Call TabelaTratClinicos()
				cbo_NUMPRO.Enabled = cbo_TIPPRO.Enabled
				cbo_NUMPRO.SelectedIndex = 0
			Case 3
				Call TabelaTratCirurgicos()
				cbo_NUMPRO.Enabled = cbo_TIPPRO.Enabled
				cbo_NUMPRO.SelectedIndex = 0
		End Select
	End Sub
	''' <summary>
	''' Loads exams matching FiltroEsp into cbo_NUMPRO behind a "&lt;Nenhum&gt;" entry with key 0,
	''' the entry the Procura* searches fall back to.
	''' </summary>
	Public Sub TabelaExames()
		On Error GoTo TrataErro
		Dim NR, Max, J As Short
		SelectExa = "select * from Exames where " & FiltroEsp & " order by NOMEXA"
		tbc_Exames = dbg_Sistema.OpenRecordset(SelectExa, DAO.RecordsetTypeEnum.dbOpenDynaset)
		' A DAO dynaset counts only the rows it has visited, so it moves to the last row before
		' reading RecordCount and back to the first before filling.
		If Not tbc_Exames.EOF Then tbc_Exames.MoveLast()
		NR = tbc_Exames.RecordCount
		Call cbo_NUMPRO.Items.Clear()
		cbo_NUMPRO.Items.Add(New MeuItemData(0, "<Nenhum>"))
		If NR > 0 Then
			tbc_Exames.MoveFirst()
			Max = NR
			For J = 1 To Max Step 1
				Call cbo_NUMPRO.Items.Add(New MeuItemData(tbc_Exames.Fields("NUMEXA").Value, tbc_Exames.Fields("NOMEXA").Value))
				tbc_Exames.MoveNext()
			Next 
		End If
		Exit Sub
' When mdg_TrataErro returns True execution resumes after the failing statement; otherwise the
' routine ends with the list as far as it got.
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, "Exames") Then Resume Next
	End Sub
	''' <summary>
	''' Same load as TabelaExames for clinical treatments, keyed by NUMCLI and sorted by NOMCLI.
	''' </summary>
	Public Sub TabelaTratClinicos()
		On Error GoTo TrataErro
		Dim NR, Max, J As Short
		SelectCli = "select * from TratClinicos where " & FiltroEsp & " order by NOMCLI"
		tbc_TratClinicos = dbg_Sistema.OpenRecordset(SelectCli, DAO.RecordsetTypeEnum.dbOpenDynaset)
		If Not tbc_TratClinicos.EOF Then tbc_TratClinicos.MoveLast()
		NR = tbc_TratClinicos.RecordCount
		Call cbo_NUMPRO.Items.Clear()
		cbo_NUMPRO.Items.Add(New MeuItemData(0, "<Nenhum>"))
		If NR > 0 Then
			tbc_TratClinicos.MoveFirst()
			Max = NR
			For J = 1 To Max Step 1
				Call cbo_NUMPRO.Items.Add(New MeuItemData(tbc_TratClinicos.Fields("NUMCLI").Value, tbc_TratClinicos.Fields("NOMCLI").Value))
				tbc_TratClinicos.MoveNext()
			Next 
		End If
		Exit Sub
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, "TratClínicos") Then Resume Next
	End Sub
	''' <summary>
	''' Same load as TabelaExames for surgical treatments, keyed by NUMCIR and sorted by NOMCIR.
	''' </summary>
	Public Sub TabelaTratCirurgicos()
		On Error GoTo TrataErro
		Dim NR, Max, J As Short
		SelectCir = "select * from TratCirurgicos where " & FiltroEsp & " order by NOMCIR"
		tbc_TratCirurgicos = dbg_Sistema.OpenRecordset(SelectCir, DAO.RecordsetTypeEnum.dbOpenDynaset)
		If Not tbc_TratCirurgicos.EOF Then tbc_TratCirurgicos.MoveLast()
		NR = tbc_TratCirurgicos.RecordCount
		Call cbo_NUMPRO.Items.Clear()
		cbo_NUMPRO.Items.Add(New MeuItemData(0, "<Nenhum>"))
		If NR > 0 Then
			tbc_TratCirurgicos.MoveFirst()
			Max = NR
			For J = 1 To Max Step 1
				Call cbo_NUMPRO.Items.Add(New MeuItemData(tbc_TratCirurgicos.Fields("NUMCIR").Value, tbc_TratCirurgicos.Fields("NOMCIR").Value))
				tbc_TratCirurgicos.MoveNext()
			Next 
		End If
		Exit Sub
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, "TratCirurgicos") Then Resume Next
	End Sub
	''' <summary>
	''' Linear search of cbo_NUMPRO for the item whose key equals CON. A missing key returns 0,
	''' which is indistinguishable from a match on the "&lt;Nenhum&gt;" entry.
	''' </summary>
	Public Function ProcuraProcedimento(ByRef CON As Integer) As Short
		Dim J, Max As Short
		Dim Achou As Boolean
		Max = cbo_NUMPRO.Items.Count - 1
		J = 0
		Achou = False
		Do While J <= Max
			If GetItemDataCbox(cbo_NUMPRO, J) = CON Then
				Achou = True
				Exit Do
			Else
				J = J + 1
			End If
		Loop 
		ProcuraProcedimento = IIf(Achou, J, 0)
	End Function
	''' <summary>
	''' Resets the form for a new certificate: today's issue date, a three-day period (start today,
	''' end today plus 3), work dispensation, no diagnosis or procedure and one copy. When
	''' vag_NUMPAC is set it preloads the doctor from vag_MEDNUM and the patient name from
	''' vag_NOMPAC.
	''' </summary>
	Public Sub VariaveisLimpa()
		txt_DATATE.Value = VB.DateAndTime.Today
		If vag_NUMPAC Then
			cbo_MEDICO.SelectedIndex = ProcuraMedico(vag_MEDNUM)
			txt_NOMPAC.Text = vag_NOMPAC
		Else
			txt_NOMPAC.Text = ""
			cbo_MEDICO.SelectedIndex = 0
		End If
		txt_DataInicio.Value = VB.DateAndTime.Today
		txt_DataFim.Value = DateAdd("d", 3, VB.DateAndTime.Today)
		opt_DispensaTrabalho.Checked = True
		opt_DispensaAula.Checked = False
		cbo_NUMDIA.SelectedIndex = 0
		cbo_TIPPRO.SelectedIndex = 0
		txt_Hospital.Text = ""
		txt_NOMACO.Text = ""
		Call Cbo_Vias.Items.Clear()
		Call Cbo_Vias.Items.Add(New MeuItemData(1, "1 via"))
		Call Cbo_Vias.Items.Add(New MeuItemData(2, "2 vias"))
		Call Cbo_Vias.Items.Add(New MeuItemData(3, "3 vias"))
		Cbo_Vias.SelectedIndex = 0
	End Sub
	''' <summary>
	''' Returns True only when a patient with exactly this name passes FiltroMed plus the
	''' vag_FilPacExcObtCan condition, leaving tbc_Pacientes open on that row. An empty name shows a
	''' prompt and returns the default False.
	''' </summary>
	Public Function VerificaPaciente(ByRef NOM As String) As Boolean
		If Trim(NOM) <> "" Then
			' Apostrophes are doubled so that a name containing one stays inside the SQL string
			' literal.
			FiltroPac = " and NOMPAC = '" & Replace(Trim(NOM), "'", "''") & "'"
			SelectPac = "select * from Pacientes where " & FiltroMed & vag_FilPacExcObtCan & FiltroPac
			tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectPac)
			If tbc_Pacientes.RecordCount > 0 Then
				VerificaPaciente = True
			Else
				' Picks the message: no row by name means the patient does not exist, while a row
				' that exists but failed the filtered query gets the blocked-patient message.
				If mdg_LocalizaBDNome("Pacientes", NOM).RecordCount = 0 Then
					MsgBox("Paciente inexistente !" & Chr(13) & "Digite parcialmente o nome paciente e clique" & Chr(13) & "na Lupa ao lado para localizá-lo", MsgBoxStyle.Exclamation, "ATENÇÃO")
				Else
					MsgBox("Paciente excluído, óbito ou cancelado !" & Chr(13) & "Emissão de atestado bloqueada para este paciente," & Chr(13) & "escolha outro paciente ou modifique o cadastro deste" & Chr(13) & "paciente.", MsgBoxStyle.Exclamation, "ATENÇÃO")
				End If
				VerificaPaciente = False
			End If
		Else
			MsgBox("Digite nome do Paciente !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Function
	''' <summary>
	''' Returns False and refocuses the name field when the patient is rejected. Otherwise it
	''' prints, clears operacao before closing so FormClosing does not ask again, and returns True.
	''' </summary>
	Public Function EditarImprimirCadastro() As Boolean
		Dim TEX, NOM As String
		Dim TRA As String
		System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
		EditarImprimirCadastro = False
		' The copy count is the key of the Cbo_Vias item, 1 to 3, as loaded by VariaveisLimpa.
		QtdVia = GetItemDataCbox(Cbo_Vias, Cbo_Vias.SelectedIndex)
		NOM = txt_NOMPAC.Text
		If Not VerificaPaciente(NOM) Then
			txt_NOMPAC.Focus()
			System.Windows.Forms.Cursor.Current = Cursors.Default
			Exit Function
		End If
		System.Windows.Forms.Cursor.Current = Cursors.Default
		TRA = "ATESTADO MÉDICO"
		TEX = MontaTexto()
		Call mdg_ImprimirRelatorio(TRA, TEX, txt_DATATE.Value, GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex), QtdVia)
		EditarImprimirCadastro = True
		operacao = ""
		Me.Close()
	End Function
	''' <summary>
	''' With a certificate pending it asks for confirmation (defaulting to No) and returns focus to
	''' the issue date when declined.
	''' </summary>
	Public Sub EditarCancelarCadastro()

		If operacao <> "" Then
			If MsgBox("Abandona emissão do Atestado ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "ATENÇÃO") = MsgBoxResult.Yes Then
				operacao = ""
				Me.Close()
			Else
				txt_DATATE.Focus()
			End If
		Else
			Me.Close()
		End If
	End Sub
	''' <summary>
	''' A zero doctor key yields "MEDICO &gt; -1 ", which matches every row; key 5 yields "(MEDICO =
	''' 0 or MEDICO = 5)", rows tied to no doctor or to that one. The specialty filter is built the
	''' same way from vag_ESPMED of that doctor, e.g. 2 gives "(ESPECI = 0 or ESPECI = 2)".
	''' </summary>
	Public Sub AtivarFiltros()
		Dim MED As Short
		MED = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
		If MED = 0 Then
			FiltroMed = "MEDICO > -1 "
		Else
			FiltroMed = "(MEDICO = 0 or MEDICO = " & MED & ")"
		End If
		Dim ESP As Short
		ESP = vag_ESPMED(MED)
		If ESP = 0 Then
			FiltroEsp = "ESPECI > -1 "
		Else
			FiltroEsp = "(ESPECI = 0 or ESPECI = " & ESP & ")"
		End If
	End Sub
	''' <summary>
	''' Same search as ProcuraProcedimento over cbo_MEDICO; an unknown doctor falls back to the
	''' first item.
	''' </summary>
	Public Function ProcuraMedico(ByRef CON As Short) As Short
		Dim J, Max As Short
		Dim Achou As Boolean
		Max = cbo_MEDICO.Items.Count - 1
		J = 0
		Achou = False
		Do While J <= Max
			If GetItemDataCbox(cbo_MEDICO, J) = CON Then
				Achou = True
				Exit Do
			Else
				J = J + 1
			End If
		Loop 
		ProcuraMedico = IIf(Achou, J, 0)
	End Function
	''' <summary>
	''' Fills the shared search globals read by frm_Localizar: table, doctor filter, the text typed
	''' so far, three ordering choices (label, field, code) and the result columns. vag_RETPES(0) is
	''' preset to -1 so that a value of 0 or more afterwards means a patient was chosen.
	''' </summary>
	Public Sub LocalizarPaciente()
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
		vag_RETPES(0) = -1
		Call mdg_LerFormulario(frm_Localizar, 1, 9)
		If vag_RETPES(0) >= 0 Then
			Call LocalizaPaciente(vag_RETPES(0))
		End If
	End Sub
	''' <summary>
	''' Copies the chosen patient's name into the field. Only FiltroMed applies here; the extra
	''' condition in VerificaPaciente is still checked when printing.
	''' </summary>
	Public Sub LocalizaPaciente(ByRef Num As Object)
		FiltroPac = " and NUMPAC = " & Trim(CStr(Num))
		SelectPac = "select * from Pacientes where " & FiltroMed & FiltroPac
		tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectPac)
		If tbc_Pacientes.RecordCount > 0 Then
			txt_NOMPAC.Text = tbc_Pacientes.Fields("NOMPAC").Value
		Else
			MsgBox("Paciente excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Sub
	''' <summary>
	''' The local CidDia, a number, hides the string field of the same name; it stays 0 when nothing
	''' is selected, so ProcuraDiagnostico then selects "&lt;Nenhum&gt;".
	''' </summary>
	Public Sub AtualizaDiagnosticos()
		Dim CidDia As Integer
		If cbo_NUMDIA.SelectedIndex <> -1 Then CidDia = GetItemDataCbox(cbo_NUMDIA, cbo_NUMDIA.SelectedIndex)
		Call TabelaDiagnosticos()
		cbo_NUMDIA.SelectedIndex = ProcuraDiagnostico(CidDia)
	End Sub
	''' <summary>
	''' Same load pattern as TabelaExames for diagnoses, feeding cbo_NUMDIA.
	''' </summary>
	Public Sub TabelaDiagnosticos()
		On Error GoTo TrataErro
		Dim J, NR, Max As Short
		SelectDia = "select * from Diagnosticos where " & FiltroEsp & " order by NOMDIA"
		tbc_Diagnosticos = dbg_Sistema.OpenRecordset(SelectDia, DAO.RecordsetTypeEnum.dbOpenDynaset)
		If Not tbc_Diagnosticos.EOF Then tbc_Diagnosticos.MoveLast()
		NR = tbc_Diagnosticos.RecordCount
		Call cbo_NUMDIA.Items.Clear()
		cbo_NUMDIA.Items.Add(New MeuItemData(0, "<Nenhum>"))
		If NR > 0 Then
			tbc_Diagnosticos.MoveFirst()
			Max = NR
			For J = 1 To Max Step 1
				Call cbo_NUMDIA.Items.Add(New MeuItemData(tbc_Diagnosticos.Fields("NUMDIA").Value, tbc_Diagnosticos.Fields("NOMDIA").Value))
				tbc_Diagnosticos.MoveNext()
			Next 
		End If
		Exit Sub
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, "Diagnósticos") Then Resume Next
	End Sub
	''' <summary>
	''' Same search as ProcuraProcedimento over cbo_NUMDIA.
	''' </summary>
	Public Function ProcuraDiagnostico(ByRef CON As Integer) As Short
		Dim J, Max As Short
		Dim Achou As Boolean
		Max = cbo_NUMDIA.Items.Count - 1
		J = 0
		Achou = False
		Do While J <= Max
			If GetItemDataCbox(cbo_NUMDIA, J) = CON Then
				Achou = True
				Exit Do
			Else
				J = J + 1
			End If
		Loop 
		ProcuraDiagnostico = IIf(Achou, J, 0)
	End Function
	''' <summary>
	''' Dispatches on the procedure type; type 0 matches no case and returns the default False. A
	''' True result leaves the procedure name in nompro.
	''' </summary>
	Public Function LocalizaProcedimento(ByRef Num As Integer) As Boolean
		Select Case cbo_TIPPRO.SelectedIndex
			Case 1
				LocalizaProcedimento = LocalizaExame(Num)
			Case 2
				LocalizaProcedimento = LocalizaTratClinico(Num)
			Case 3
				LocalizaProcedimento = LocalizaTratCirurgico(Num)
		End Select
	End Function
	''' <summary>
	''' Re-reads the exam by key under the current FiltroEsp, so a row removed since the list was
	''' loaded is reported instead of printed.
	''' </summary>
	Public Function LocalizaExame(ByRef Num As Integer) As Boolean
		SelectExa = "select * from Exames where " & FiltroEsp & " and NUMEXA = " & Trim(CStr(Num))
		tbc_Exames = dbg_Sistema.OpenRecordset(SelectExa)
		If tbc_Exames.RecordCount > 0 Then
			LocalizaExame = True
			nompro = Trim(tbc_Exames.Fields("NOMEXA").Value)
		Else
			LocalizaExame = False
			MsgBox("Exame excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Function
	Public Function LocalizaTratClinico(ByRef Num As Integer) As Boolean
		SelectCli = "select * from TratClinicos where " & FiltroEsp & " and NUMCLI = " & Trim(CStr(Num))
		tbc_TratClinicos = dbg_Sistema.OpenRecordset(SelectCli)
		If tbc_TratClinicos.RecordCount > 0 Then
			LocalizaTratClinico = True
			nompro = Trim(tbc_TratClinicos.Fields("NOMCLI").Value)
		Else
			LocalizaTratClinico = False
			MsgBox("Tratamento Clínico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Function
	Public Function LocalizaTratCirurgico(ByRef Num As Integer) As Boolean
		SelectCir = "select * from TratCirurgicos where " & FiltroEsp & " and NUMCIR = " & Trim(CStr(Num))
		tbc_TratCirurgicos = dbg_Sistema.OpenRecordset(SelectCir)
		If tbc_TratCirurgicos.RecordCount > 0 Then
			LocalizaTratCirurgico = True
			nompro = Trim(tbc_TratCirurgicos.Fields("NOMCIR").Value)
		Else
			LocalizaTratCirurgico = False
			MsgBox("Tratamento Cirúrgico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Function
	''' <summary>
	''' On success stores the trimmed CIDDIA of the diagnosis in the CidDia field for MontaTexto.
	''' </summary>
	Public Function LocalizaDiagnostico(ByRef Num As Object) As Boolean
		FiltroDia = " and NUMDIA = " & Trim(CStr(Num))
		SelectDia = "select * from Diagnosticos where " & FiltroEsp & FiltroDia
		tbc_Diagnosticos = dbg_Sistema.OpenRecordset(SelectDia)
		If tbc_Diagnosticos.RecordCount > 0 Then
			CidDia = Trim(tbc_Diagnosticos.Fields("CIDDIA").Value)
			LocalizaDiagnostico = True
		Else
			LocalizaDiagnostico = False
			MsgBox("Diagnóstico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Function
	''' <summary>
	''' Builds the certificate sentence. SEXPAC 1 gives "Sr." and the ending "o", 2 gives "Sra." and
	''' "a", any other value "Sr(a)." and "o(a)". With no procedure a female patient excused from
	''' work reads "...que a Sra. &lt;nome&gt; esta sob meus cuidados profissionais e esteve
	''' impossibilitada de comparecer ao trabalho no período de &lt;início&gt; à &lt;fim&gt;.".
	''' </summary>
	Public Function MontaTexto() As String
		Dim TEX, GEN As String
		Dim MOT As Object
		Select Case tbc_Pacientes.Fields("SEXPAC").Value
			Case 1
				GEN = "o"
				TEX = "Atesto para os devidos fins que o Sr. " & Trim(txt_NOMPAC.Text)
			Case 2
				GEN = "a"
				TEX = "Atesto para os devidos fins que a Sra. " & Trim(txt_NOMPAC.Text)
			Case Else
				GEN = "o(a)"
				TEX = "Atesto para os devidos fins que o Sr(a). " & Trim(txt_NOMPAC.Text)
		End Select
		Select Case cbo_TIPPRO.SelectedIndex
			Case 0
				TEX = TEX & " esta sob meus cuidados profissionais"
				' A nonzero index means an entry past "<Nenhum>" is selected.
				If cbo_NUMDIA.SelectedIndex Then
					MOT = GetItemDataCbox(cbo_NUMDIA, cbo_NUMDIA.SelectedIndex)
					If LocalizaDiagnostico(MOT) Then
						If Trim(CidDia) <> "" Then
							' Drops the last character of the code: "ABC1" prints as "ABC", and a
							' one-character code prints nothing after "por CID".
							TEX = TEX & " por CID " & Mid(CidDia, 1, Len(CidDia) - 1)
						End If
					End If
				End If
				TEX = TEX & " e esteve impossibilitad" & GEN & " de comparecer"

				If opt_DispensaTrabalho.Checked = True Then
					TEX = TEX & " ao trabalho"
				Else
					TEX = TEX & " às aulas"
				End If
				' Dates are concatenated in their default string form.
				TEX = TEX & " no período de " & txt_DataInicio.Value & " à " & txt_DataFim.Value

			' A procedure adds the past participle for its type plus the optional procedure name,
			' code and hospital, e.g. type 3 for a male patient: "...foi por mim operado de
			' <procedimento> no Hospital <nome> e deve permanecer sem trabalhar no período de
			' ...".
			Case 1, 2, 3
				TEX = TEX & " foi por mim"
				Select Case cbo_TIPPRO.SelectedIndex
					Case 1 : TEX = TEX & " examinad" & GEN
					Case 2 : TEX = TEX & " tratad" & GEN
					Case 3 : TEX = TEX & " operad" & GEN
				End Select
				If cbo_NUMPRO.SelectedIndex Then
					If LocalizaProcedimento(GetItemDataCbox(cbo_NUMPRO, cbo_NUMPRO.SelectedIndex)) Then
						If Trim(nompro) <> "" Then
							TEX = TEX & " de " & nompro
						End If
					End If
				End If
				If cbo_NUMDIA.SelectedIndex Then
					MOT = GetItemDataCbox(cbo_NUMDIA, cbo_NUMDIA.SelectedIndex)
					If LocalizaDiagnostico(MOT) Then
						If Trim(CidDia) <> "" Then
							TEX = TEX & " por CID " & Mid(CidDia, 1, Len(CidDia) - 1)
						End If
					End If
				End If
				If txt_Hospital.Text <> "" Then
					TEX = TEX & " no Hospital " & txt_Hospital.Text
				End If
				TEX = TEX & " e deve permanecer"
				If opt_DispensaTrabalho.Checked = True Then
					TEX = TEX & " sem trabalhar"
				Else
					TEX = TEX & " sem ir às aulas"
				End If
				TEX = TEX & " no período de " & txt_DataInicio.Value & " à " & txt_DataFim.Value
		End Select
		TEX = TEX & "."
		' A companion name adds a second paragraph after a blank line, following the final period
		' of the main sentence.
		If Trim(txt_NOMACO.Text) <> "" Then
			TEX = TEX & vbCrLf & vbCrLf
			TEX = TEX & "Atesto também que o(a) Sr(a). " & Trim(txt_NOMACO.Text) & " esteve acompanhando o paciente acima."
		End If
		MontaTexto = TEX
	End Function
	''' <summary>
	''' Sets the hover help shown for each input and button.
	''' </summary>
	Public Sub ConfiguraToolTipText()
		ToolTip1.SetToolTip(txt_DATATE, "Digite a data de emissão do atestado")
		ToolTip1.SetToolTip(cbo_MEDICO, "Escolha o Médico ou Profissional que está emitindo o atestado")
		ToolTip1.SetToolTip(txt_NOMPAC, "Digite o nome do Paciente para o qual será emitido o atestado")
		ToolTip1.SetToolTip(cmd_Paciente, "Localiza Paciente cadastrado, para agilizar consulta digite parte do nome ao lado")
		ToolTip1.SetToolTip(fra_Periodo, "Escolha o período do atestado")
		ToolTip1.SetToolTip(txt_DataInicio, "Digite a data de início da dispensa")
		ToolTip1.SetToolTip(txt_DataFim, "Digite a data de término da dispensa")
		ToolTip1.SetToolTip(fra_Dispensa, "Escolha o tipo de dispensa")
		ToolTip1.SetToolTip(opt_DispensaTrabalho, "Define o atestado para dispensa do trabalho")
		ToolTip1.SetToolTip(opt_DispensaAula, "Define o atestado para dispensa da aula")
		ToolTip1.SetToolTip(cbo_NUMDIA, "Escolha o diagnóstico principal do paciente (qdo for o caso)")
		ToolTip1.SetToolTip(cbo_TIPPRO, "Escolha o motivo da dispensa (qdo for o caso)")
		ToolTip1.SetToolTip(cbo_NUMPRO, "Escolha o procedimento realizado (qdo for o caso)")
		ToolTip1.SetToolTip(txt_Hospital, "Digite o nome do Hospital/Clínica realizado o procedimento (qdo for o caso)")
		ToolTip1.SetToolTip(txt_NOMACO, "Digite o nome do Acompanhante a ser incluído no atestado (qdo for o caso)")
		ToolTip1.SetToolTip(fra_QuantidadeVias, "Escolha a quantidade de vias a ser impressa do atestado")
		ToolTip1.SetToolTip(Cbo_Vias, "Selecione a quantidade de vias para impressão do atestado")
		ToolTip1.SetToolTip(cmd_Imprimir, "Imprime atestado")
		ToolTip1.SetToolTip(cmd_Cancelar, "Cancela a emissão do atestado")
	End Sub
End Class
