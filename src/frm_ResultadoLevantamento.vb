' Lists the patients found by the survey recordset held on frm_LevEstatisticos and charts three
' counts from it. The list is filled on first activation, one entry per run of consecutive records
' with the same patient number. Selecting an entry enables two buttons. Each button looks up that
' patient, stores the main doctor in the shared vag_MEDNUM and opens the patient record or chart
' form, with vag_NUMPAC carrying the patient number.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frm_ResultadoLevantamento
	Inherits System.Windows.Forms.Form
	
	Private Sub frm_ResultadoLevantamento_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		mdg_CentralizaFormulario(Me, 0)
		
        ConfiguraToolTipText()
		
		' Both buttons stay disabled until an entry is picked, because their handlers read
		' SelectedIndex.
		cmd_Cadastro.Enabled = False
		cmd_Prontuario.Enabled = False
		
		lst_Procura.Items.Clear()
		
	End Sub
	
	Private Sub frm_ResultadoLevantamento_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Resultado do Levantamento")
		Me.Refresh()
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' Activated fires each time the form regains focus, so the empty-list check stops the list
		' from being refilled with duplicates.
		If lst_Procura.Items.Count = 0 Then
			mdg_MostraMensagem(" Listando resultado ")
			PreencheLista()
			mdg_MostraMensagem("")
		End If 
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	Private Sub lst_Procura_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lst_Procura.SelectedIndexChanged
		
		cmd_Cadastro.Enabled = True
		cmd_Prontuario.Enabled = True
		
	End Sub
	
	Private Sub cmd_Cadastro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cadastro.Click
		
		Dim rst_Resp As DAO.Recordset
		
		' The item data is the patient number that PreencheLista stored with each entry.
		vag_NUMPAC = GetItemDataLbox(lst_Procura, lst_Procura.SelectedIndex)
		rst_Resp = mdg_LocalizaBDNumero("Pacientes", vag_NUMPAC)
		
		'busca médico principal
		vag_MEDNUM = rst_Resp.Fields("MEDICO").Value
		
		mdg_LerFormulario(frm_Pacientes, 0, vag_ACEPAC)
		
	End Sub
	
	Private Sub cmd_Prontuario_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Prontuario.Click
		
		Dim rst_Resp As DAO.Recordset
		
		vag_NUMPAC = GetItemDataLbox(lst_Procura, lst_Procura.SelectedIndex)
		rst_Resp = mdg_LocalizaBDNumero("Pacientes", vag_NUMPAC)
		
		'busca médico principal
		vag_MEDNUM = rst_Resp.Fields("MEDICO").Value
		
		mdg_LerFormulario(frm_Prontuarios1, 0, vag_ACEPAC)
		
	End Sub
	
	Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
		
		Me.Close()
	End Sub
	Public Sub PreencheLista()

		Dim QTD_createls As Integer
		Dim QTD_atendidos As Integer
		Dim QTD_ProntuAtendidos As Integer
		Dim TEMP_alfa As Integer
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		lst_Procura.Visible = False
		
		' MoveLast makes RecordCount cover every history in the period, and MoveFirst then
		' rewinds. tbc_Levantamento is read from its current position without a rewind.
		frm_LevEstatisticos.tbc_HistoricosPer.MoveLast(0)
		QTD_createls = frm_LevEstatisticos.tbc_HistoricosPer.RecordCount
		frm_LevEstatisticos.tbc_HistoricosPer.MoveFirst()

		' -1 makes the first record always count as a new patient.
		TEMP_alfa = -1
		Do While frm_LevEstatisticos.tbc_Levantamento.EOF = False
			
			' Only a change from the previous record's number counts as a new patient, so the
			' counts rely on records being grouped by patient. For example, numbers 5, 5, 7 give 3
			' matching histories and 2 patients.
			If TEMP_alfa <> frm_LevEstatisticos.tbc_Levantamento.Fields("PACIENTES.NUMPAC").Value Then
				' The progress bar is only updated when the position is above zero.
				If frm_LevEstatisticos.tbc_Levantamento.PercentPosition > 0 Then
					BarraProgresso.Value = CInt(frm_LevEstatisticos.tbc_Levantamento.PercentPosition)
				End If 
				lst_Procura.Items.Add(New MeuItemData(CInt(frm_LevEstatisticos.tbc_Levantamento.Fields("PACIENTES.NUMPAC").Value), Trim(CStr(frm_LevEstatisticos.tbc_Levantamento.Fields("NOMPAC").Value)) & " [" & frm_LevEstatisticos.tbc_Levantamento.Fields("PACIENTES.NUMPAC").Value & "]"))
				
				QTD_ProntuAtendidos = QTD_ProntuAtendidos + 1
			End If 
			
			TEMP_alfa = CInt(frm_LevEstatisticos.tbc_Levantamento.Fields("PACIENTES.NUMPAC").Value)
			QTD_atendidos = QTD_atendidos + 1
			
			frm_LevEstatisticos.tbc_Levantamento.MoveNext()
		
		Loop 
		
		' Old points are cleared first, so the series always holds exactly these three points.
		MSChart1.Series("Valores").Points.Clear()
		MSChart1.Series("Valores").Points.Add(QTD_createls).LegendText = "Históricos no Período (" & QTD_createls & ")"
        MSChart1.Series("Valores").Points.Add(QTD_atendidos).LegendText = "Históricos que atenderam (" & QTD_atendidos & ")"
        MSChart1.Series("Valores").Points.Add(QTD_ProntuAtendidos).LegendText = "Pacientes que atenderam (" & QTD_ProntuAtendidos & ")"
		fra_Progresso.Visible = False
		lst_Procura.Visible = True
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

	End Sub
	
	Public Sub ConfiguraToolTipText()
		
		ToolTip1.SetToolTip(lst_Procura, "Selecione o paciente que deseja acessar seu cadastro ou prontuário")
		ToolTip1.SetToolTip(cmd_Cadastro, "Acessa o cadastro do Paciente selecionado acima")
		ToolTip1.SetToolTip(cmd_Prontuario, "Acessa o prontuário do Paciente selecionado acima")
		ToolTip1.SetToolTip(cmd_Fechar, "Fecha resulado do levantamento")
		
	End Sub
End Class
