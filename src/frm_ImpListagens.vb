Option Strict Off
Option Explicit On
''' <summary>
''' Listing printout of the specialty tables. The user picks which tables to list, a specialty and
''' the order. One query is built per chosen table and passed to that table's listing routine in
''' FuncoesImpressao (mdg_ListaEspecialidades, mdg_ListaDiagnosticos, mdg_ListaTratClinicos,
''' mdg_ListaTratCirurgicos, mdg_ListaExames and mdg_ListaRemedios).
''' </summary>
Friend Class frm_ImpListagens
	Inherits System.Windows.Forms.Form
	Dim tbc_Especialidades As DAO.Recordset
	Public operacao As String

	Private Sub frm_ImpListagens_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		Call mdg_CentralizaFormulario(Me, 0)

		If AbrirTabelas() Then
			' The combo must be filled before VariaveisLimpa selects its first item.
			Call TabelaEspecialidades()
			Call VariaveisLimpa()
			Call ConfiguraToolTipText()
			operacao = "impressão"
			vag_SITFRM = True
		Else
			vag_SITFRM = False
		End If

	End Sub

	Private Sub frm_ImpListagens_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Impressão de Listagens")
		Call mdg_ObjetosEdicaoHabilita("geral", vag_ACILIS, operacao)

	End Sub

	Private Sub frm_ImpListagens_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		Call mdg_ObjetosEdicaoDesabilita()
	End Sub

	Private Sub frm_ImpListagens_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Call mdg_ObjetosEdicaoDesabilita()
	End Sub

	Private Sub cmd_Imprimir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Imprimir.Click
		Call EditarImprimirCadastro()
	End Sub

	Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
		Call EditarCancelarCadastro()
	End Sub

	Function AbrirTabelas() As Boolean
		On Error GoTo TrataErro

		tbc_Especialidades = dbg_Sistema.OpenRecordset("Especialidades", , DAO.RecordsetOptionEnum.dbReadOnly)
		AbrirTabelas = True

		Exit Function
TrataErro:
		If mdg_TrataErro(Err.Number, Err.Description, "Especialidades") Then Resume
		AbrirTabelas = False
	End Function

	''' <summary>
	''' Item 0, with data -1, lists every specialty. The others carry NUMESP and are listed in
	''' name order.
	''' </summary>
	Sub TabelaEspecialidades()
		Dim POS As Short

		On Error GoTo TrataErro

		cbo_Especialidades.Items.Clear()
		cbo_Especialidades.Items.Add(New MeuItemData(-1, "<Todas>"))

		tbc_Especialidades.Index = "NOMESP"
		If tbc_Especialidades.RecordCount > 0 Then
			tbc_Especialidades.MoveFirst()
			For POS = 1 To tbc_Especialidades.RecordCount
				cbo_Especialidades.Items.Add(New MeuItemData(tbc_Especialidades.Fields("NUMESP").Value, tbc_Especialidades.Fields("NOMESP").Value))
				tbc_Especialidades.MoveNext()
			Next
		End If

		Exit Sub
TrataErro:
		If mdg_TrataErro(Err.Number, Err.Description, "Especialidades") Then Resume
	End Sub

	Sub VariaveisLimpa()

		cbo_Especialidades.SelectedIndex = 0
		opt_OrdemCodigo.Checked = True
		opt_OrdemNome.Checked = False

	End Sub

	''' <summary>
	''' Each checked table gets its own query and listing call, in a fixed order. The specialty
	''' filter follows the rest of the program: a chosen specialty also takes the entries of
	''' specialty 0, common to all. The specialties list itself is not filtered. The form closes at
	''' the end.
	''' </summary>
	Sub EditarImprimirCadastro()

		Dim CodEsp As Integer
		Dim NomEsp As String
		Dim FilEsp As String
		Dim Ordem As String
		Dim CmdSql As String
		Dim ContadorListagem As Int16 = 0

		ContadorListagem = ContadorListagem + chk_ListagensEspecialidades.CheckState
		ContadorListagem = ContadorListagem + chk_ListagensDiagnosticos.CheckState
		ContadorListagem = ContadorListagem + chk_ListagensTratClinicos.CheckState
		ContadorListagem = ContadorListagem + chk_ListagensTratCirurgicos.CheckState
		ContadorListagem = ContadorListagem + chk_ListagensExames.CheckState
		ContadorListagem = ContadorListagem + chk_ListagensRemedios.CheckState
		If ContadorListagem = 0 Then
			MsgBox("Não há nenhuma listagem selecionada para impressão !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			Exit Sub
		End If

		' The specialty code comes from the combo's item data, never from typed text.
		CodEsp = GetItemDataCbox(cbo_Especialidades, cbo_Especialidades.SelectedIndex)
		If CodEsp = -1 Then
			FilEsp = "ESPECI > -1"
			NomEsp = "Todas"
		Else
			FilEsp = "(ESPECI = 0 or ESPECI = " & CodEsp & ")"
			NomEsp = Trim(GetItemStringCbox(cbo_Especialidades, cbo_Especialidades.SelectedIndex))
		End If

		If chk_ListagensEspecialidades.CheckState = CheckState.Checked Then
			Ordem = IIf(opt_OrdemCodigo.Checked, "NUMESP", "NOMESP")
			CmdSql = "select * from Especialidades order by " & Ordem & " asc"
			Call mdg_ListaEspecialidades(CmdSql)
		End If

		If chk_ListagensDiagnosticos.CheckState = CheckState.Checked Then
			Ordem = IIf(opt_OrdemCodigo.Checked, "CIDDIA", "NOMDIA")
			CmdSql = "select * from Diagnosticos where " & FilEsp & " order by " & Ordem & " asc"
			Call mdg_ListaDiagnosticos(CmdSql, NomEsp)
		End If

		If chk_ListagensTratClinicos.CheckState = CheckState.Checked Then
			Ordem = IIf(opt_OrdemCodigo.Checked, "AMBCLI", "NOMCLI")
			CmdSql = "select * from TratClinicos where " & FilEsp & " order by " & Ordem & " asc"
			Call mdg_ListaTratClinicos(CmdSql, NomEsp)
		End If

		If chk_ListagensTratCirurgicos.CheckState = CheckState.Checked Then
			Ordem = IIf(opt_OrdemCodigo.Checked, "AMBCIR", "NOMCIR")
			CmdSql = "select * from TratCirurgicos where " & FilEsp & " order by " & Ordem & " asc"
			Call mdg_ListaTratCirurgicos(CmdSql, NomEsp)
		End If

		If chk_ListagensExames.CheckState = CheckState.Checked Then
			Ordem = IIf(opt_OrdemCodigo.Checked, "AMBEXA", "NOMEXA")
			CmdSql = "select * from Exames where " & FilEsp & " order by " & Ordem & " asc"
			Call mdg_ListaExames(CmdSql, NomEsp)
		End If

		If chk_ListagensRemedios.CheckState = CheckState.Checked Then
			' The listing prints NUMREM first and the commercial name next, so those are the
			' two orders.
			Ordem = IIf(opt_OrdemCodigo.Checked, "NUMREM", "NOCREM")
			CmdSql = "select * from Remedios where " & FilEsp & " order by " & Ordem & " asc"
			Call mdg_ListaRemedios(CmdSql, NomEsp)
		End If

		' Clearing operacao means a later cancel closes without asking.
		operacao = ""
		Me.Close()

	End Sub

	Sub EditarCancelarCadastro()

		' Load sets operacao to "impressão", so cancelling asks for confirmation until a print run
		' has finished.
		If operacao <> "" Then
			If MsgBox("Abandona impressão das listagens ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
				operacao = ""
				Me.Close()
			End If
		Else
			Me.Close()
		End If

	End Sub

	Sub ConfiguraToolTipText()

		ToolTip1.SetToolTip(fra_Tabelas, "Defina quais tabelas deseja listar")
		ToolTip1.SetToolTip(chk_ListagensEspecialidades, "Escolha esta opção para imprimir a listagem das Especialidades")
		ToolTip1.SetToolTip(chk_ListagensDiagnosticos, "Escolha esta opção para imprimir a listagem dos Diagnósticos (CID)")
		ToolTip1.SetToolTip(chk_ListagensTratClinicos, "Escolha esta opção para imprimir a listagem dos Tratamentos Clínicos")
		ToolTip1.SetToolTip(chk_ListagensTratCirurgicos, "Escolha esta opção para imprimir a listagem dos Tratamentos Cirúrgicos")
		ToolTip1.SetToolTip(chk_ListagensExames, "Escolha esta opção para imprimir a listagem dos Exames")
		ToolTip1.SetToolTip(chk_ListagensRemedios, "Escolha esta opção para imprimir a listagem dos Remédios")
		ToolTip1.SetToolTip(fra_Filtro, "Defina de qual especialidade as tabelas ao lado serão listadas")
		ToolTip1.SetToolTip(cbo_Especialidades, "Escolha a especialidade das tabelas ao lado que se deseja listar")
		ToolTip1.SetToolTip(fra_Ordem, "Defina a ordem das listagens")
		ToolTip1.SetToolTip(opt_OrdemCodigo, "Escolha esta opção para imprimir as listagens em ordem de código")
		ToolTip1.SetToolTip(opt_OrdemNome, "Escolha esta opção para imprimir as listagens em ordem alfabética (nome)")
		ToolTip1.SetToolTip(cmd_Imprimir, "Imprime listagens")
		ToolTip1.SetToolTip(cmd_Cancelar, "Cancela impressão das listagens")

	End Sub

End Class
