' This partial form class moves receipt data between the form's controls and a DAO recordset,
' switches which buttons and inputs are enabled, and runs lookups against the receipt, patient,
' insurance plan, exam, treatment and diagnosis tables. Form-level fields carry the state between
' these methods. tbm_Recibos is the current receipt recordset: VariaveisSalva writes into it, and
' the locate and navigation methods replace it. NumPac, VALCON, VALCHS and QTDCHS are filled by
' the lookups. Each query is built by joining the shared filter strings with a numeric key.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DAO


Partial Friend Class frm_Recibos
	Inherits System.Windows.Forms.Form

#Region "Validadoes dos objetos"

	''' <summary>
	''' Copies each control into the current row of tbm_Recibos and returns True. It never calls
	''' Edit, AddNew or Update, so the caller must position the row and commit it. On any error,
	''' mdg_TrataErro decides the outcome: if it returns True the failing statement runs again;
	''' otherwise the function returns False and warns that the receipt was not saved.
	''' </summary>
	Public Function VariaveisSalva() As Boolean

		On Error GoTo TrataErro

		tbm_Recibos.Fields("NUMREC").Value = txt_NUMREC.Text
		tbm_Recibos.Fields("DATREC").Value = txt_DATREC.Value
		' Stores the value GetItemDataCbox returns for the selected entry, not the list position.
		tbm_Recibos.Fields("MEDICO").Value = GetItemDataCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex)
		tbm_Recibos.Fields("NUMPAC").Value = NumPac
		tbm_Recibos.Fields("NUMCON").Value = GetItemDataCbox(cbo_CONREC, cbo_CONREC.SelectedIndex)
		' TERCEI keeps the raw list position; HabilitaObjetosdeDados treats position 0 as "no
		' third party" and disables the name and CPF inputs.
		tbm_Recibos.Fields("TERCEI").Value = cbo_SNTERC.SelectedIndex
		tbm_Recibos.Fields("NOMTER").Value = txt_NOMTER.Text
		tbm_Recibos.Fields("CPFTER").Value = txt_CPFTER.Text
		' The type fields keep the list position. Positions 0 and 1 carry no procedure number, so
		' below the number is saved as 0 unless the position is above 1. For example, type 1 saves
		' NU1PRO = 0, and type 2 saves the number combo's item data.
		tbm_Recibos.Fields("TI1PRO").Value = cbo_TIPPRO0.SelectedIndex
		tbm_Recibos.Fields("TI2PRO").Value = cbo_TIPPRO1.SelectedIndex
		tbm_Recibos.Fields("TI3PRO").Value = cbo_TIPPRO2.SelectedIndex
		If cbo_TIPPRO0.SelectedIndex > 1 Then
            tbm_Recibos.Fields("NU1PRO").Value = GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
        Else
			tbm_Recibos.Fields("NU1PRO").Value = 0
		End If
		If cbo_TIPPRO1.SelectedIndex > 1 Then
            tbm_Recibos.Fields("NU2PRO").Value = GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
        Else
			tbm_Recibos.Fields("NU2PRO").Value = 0
		End If
		If cbo_TIPPRO2.SelectedIndex > 1 Then
            tbm_Recibos.Fields("NU3PRO").Value = GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
        Else
			tbm_Recibos.Fields("NU3PRO").Value = 0
		End If
		' Blank or non-numeric text is saved as 0 instead of raising an error. For example, "abc"
		' gives 0 and "150" gives 150.
		If Trim(txt_VALPRO0.Text) <> "" And IsNumeric(txt_VALPRO0.Text) Then
			tbm_Recibos.Fields("VL1PRO").Value = CSng(txt_VALPRO0.Text)
        Else
			tbm_Recibos.Fields("VL1PRO").Value = 0
		End If
		If Trim(txt_VALPRO1.Text) <> "" And IsNumeric(txt_VALPRO1.Text) Then
			tbm_Recibos.Fields("VL2PRO").Value = CSng(txt_VALPRO1.Text)
        Else
			tbm_Recibos.Fields("VL2PRO").Value = 0
		End If
		If Trim(txt_VALPRO2.Text) <> "" And IsNumeric(txt_VALPRO2.Text) Then
			tbm_Recibos.Fields("VL3PRO").Value = CSng(txt_VALPRO2.Text)
        Else
			tbm_Recibos.Fields("VL3PRO").Value = 0
		End If
        ' Position 0 means no diagnosis and is saved as DBNull. IIf evaluates both branches, so
        ' GetItemDataCbox is still called when position 0 is selected.
        tbm_Recibos.Fields("NU1DIA").Value = IIf(cbo_NUMDIA0.SelectedIndex = 0, DBNull.Value, GetItemDataCbox(cbo_NUMDIA0, cbo_NUMDIA0.SelectedIndex))
		tbm_Recibos.Fields("NU2DIA").Value = IIf(cbo_NUMDIA1.SelectedIndex = 0, DBNull.Value, GetItemDataCbox(cbo_NUMDIA1, cbo_NUMDIA1.SelectedIndex))
		tbm_Recibos.Fields("NU3DIA").Value = IIf(cbo_NUMDIA2.SelectedIndex = 0, DBNull.Value, GetItemDataCbox(cbo_NUMDIA2, cbo_NUMDIA2.SelectedIndex))
		tbm_Recibos.Fields("NU4DIA").Value = IIf(cbo_NUMDIA3.SelectedIndex = 0, DBNull.Value, GetItemDataCbox(cbo_NUMDIA3, cbo_NUMDIA3.SelectedIndex))


		' The flag is inverted: a checked doctor box saves 0 and anything else saves 1. Only
		' chk_AutRecMedico is read; the consultório box does not affect the saved value.
		If chk_AutRecMedico.CheckState = System.Windows.Forms.CheckState.Checked Then
			tbm_Recibos.Fields("AUTREC").Value = 0
		Else
			tbm_Recibos.Fields("AUTREC").Value = 1
		End If

		' SIMREC depends only on chk_SimRecSim; chk_SimRecNao is not consulted.
		If chk_SimRecSim.CheckState = System.Windows.Forms.CheckState.Checked Then
			tbm_Recibos.Fields("SIMREC").Value = True
		Else
			tbm_Recibos.Fields("SIMREC").Value = False
		End If

		Return True

TrataErro:

		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			' Resume re-executes the statement that failed, so a handler that keeps returning True
			' repeats that statement indefinitely.
			Resume
		End If

		VariaveisSalva = False
		MsgBox("Recibo não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")

	End Function

#End Region

#Region "Habilita e Desabilita objetos"

    ''' <summary>
    ''' While operacao is "inclusão" or "alteração", only Salvar and Cancelar stay enabled, which
    ''' keeps the user from moving off an unsaved row. Any other value, including an empty string,
    ''' restores navigation and disables both. The strings must match exactly, accents included.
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

	''' <summary>
	''' CON is a String assigned to Boolean properties, so VB converts it and it must be "True" or
	''' "False". Controls that do not apply stay disabled whatever CON says: the third-party fields
	''' when the third-party list is at position 0, the procedure number when its type is below 2,
	''' and the value when its type is 0.
	''' </summary>
	Public Sub HabilitaObjetosdeDados(ByVal CON As String)

		txt_DATREC.Enabled = CON
		txt_NUMREC.Enabled = CON

		cbo_MEDPAC.Enabled = CON
		txt_NOMPAC.Enabled = CON
		cmd_Paciente.Enabled = CON
		cbo_CONREC.Enabled = CON

		cbo_SNTERC.Enabled = CON
		If cbo_SNTERC.SelectedIndex = 0 Then
			txt_NOMTER.Enabled = False
			txt_CPFTER.Enabled = False
		Else
			txt_NOMTER.Enabled = CON
            txt_CPFTER.Enabled = CON
        End If

		cbo_TIPPRO0.Enabled = CON
		cbo_TIPPRO1.Enabled = CON
		cbo_TIPPRO2.Enabled = CON

		If cbo_TIPPRO0.SelectedIndex < 2 Then cbo_NUMPRO0.Enabled = False Else cbo_NUMPRO0.Enabled = CON
		If cbo_TIPPRO1.SelectedIndex < 2 Then cbo_NUMPRO1.Enabled = False Else cbo_NUMPRO1.Enabled = CON
		If cbo_TIPPRO2.SelectedIndex < 2 Then cbo_NUMPRO2.Enabled = False Else cbo_NUMPRO2.Enabled = CON

		If cbo_TIPPRO0.SelectedIndex = 0 Then txt_VALPRO0.Enabled = False Else txt_VALPRO0.Enabled = CON
		If cbo_TIPPRO1.SelectedIndex = 0 Then txt_VALPRO1.Enabled = False Else txt_VALPRO1.Enabled = CON
		If cbo_TIPPRO2.SelectedIndex = 0 Then txt_VALPRO2.Enabled = False Else txt_VALPRO2.Enabled = CON

		cbo_NUMDIA0.Enabled = CON
		cbo_NUMDIA1.Enabled = CON
		cbo_NUMDIA2.Enabled = CON
		cbo_NUMDIA3.Enabled = CON

		chk_AutRecMedico.Enabled = CON
		chk_AutRecConsultorio.Enabled = CON

		chk_SimRecSim.Enabled = CON
		chk_SimRecNao.Enabled = CON

		Cbo_Vias.Enabled = CON
		txt_VALTOT.Enabled = CON

	End Sub

#End Region

#Region "Localizações"

	''' <summary>
	''' Rebuilds SelectMan as the general select plus the doctor filter and Val(Num); text that is
	''' not numeric becomes 0. The result replaces tbm_Recibos as an optimistic-locking dynaset that
	''' sees other users' changes. If no row is found, the receipt is treated as deleted by another
	''' user and the form moves to the last receipt.
	''' </summary>
	Public Function LocalizaRecibo(ByVal Num As String) As Boolean

		'Cria o filtro da Localiza‡Æo
		SelectMan = SelectGer & " where " & FiltroMedRec & " And NUMREC = " & Val(Num)

		tbm_Recibos = dbg_Sistema.OpenRecordset(SelectMan, RecordsetTypeEnum.dbOpenDynaset, RecordsetOptionEnum.dbSeeChanges, LockTypeEnum.dbOptimistic)
		' On a DAO dynaset, RecordCount counts only the rows accessed so far, but it is above zero
		' whenever any row exists, which is all this test needs.
		If tbm_Recibos.RecordCount > 0 Then
			LocalizaRecibo = True
			VariaveisRecupera()
		Else
			LocalizaRecibo = False
			MsgBox("Recibo excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			EditarUltimoCadastro()
		End If

	End Function

	''' <summary>
	''' Sets the shared vag_ globals that frm_Localizar reads: the table, filter, starting text,
	''' three search orders (label, column, code in second indexes 1 to 3) and the columns to list.
	''' When the search closes, a non-negative vag_RETPES(0) is the chosen NUMPAC and is passed on.
	''' Otherwise the function keeps its default of False.
	''' </summary>
	Public Function LocalizarPaciente() As Boolean

		ReDim vag_ORDPES(2, 3)
		ReDim vag_CAMPES(2)
		vag_TABPES = "Pacientes"
		vag_FILPES = FiltroMedTab
		vag_TXTPES = Trim(txt_NOMPAC.Text)

		vag_ORDPES(0, 1) = "Código Do Paciente" : vag_ORDPES(0, 2) = "NUMPAC" : vag_ORDPES(0, 3) = "CN"
		vag_ORDPES(1, 1) = "Nome Do Paciente" : vag_ORDPES(1, 2) = "NOMPAC" : vag_ORDPES(1, 3) = "A"
		vag_ORDPES(2, 1) = "Sobrenome Do Paciente" : vag_ORDPES(2, 2) = "NOMPAC" : vag_ORDPES(2, 3) = "S"

		vag_CAMPES(0) = "NUMPAC" : vag_CAMPES(1) = "NOMPAC" : vag_CAMPES(2) = "DTNPAC"
		' Single selection only. The -1 sentinel is reset before the search opens so that a
		' cancelled search can be detected afterwards.
		vag_MULPES = False : vag_RETPES(0) = -1
		mdg_LerFormulario(frm_Localizar, 1, 9)

		If vag_RETPES(0) >= 0 Then LocalizarPaciente = LocalizaPaciente(vag_RETPES(0))

	End Function

	''' <summary>
	''' Loads NumPac and the patient name, then selects the patient's insurance plan in cbo_CONREC
	''' through ProcuraConvenio. Trim(Num) turns the Integer into text for the SQL.
	''' </summary>
	Public Function LocalizaPaciente(ByVal Num As Integer) As Boolean

		'Cria o filtro da Localiza‡Æo
		SelectPac = "Select * from Pacientes where " & FiltroMedTab & " And NUMPAC = " & Trim(Num)

		tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectPac)
		If tbc_Pacientes.RecordCount > 0 Then
			LocalizaPaciente = True
			NumPac = tbc_Pacientes.Fields("NUMPAC").Value
			txt_NOMPAC.Text = tbc_Pacientes.Fields("NOMPAC").Value
			cbo_CONREC.SelectedIndex = ProcuraConvenio(tbc_Pacientes.Fields("NUMCON").Value)
		Else
			LocalizaPaciente = False
			MsgBox("Paciente excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If

	End Function

	''' <summary>
	''' Fills VALCON and VALCHS from the plan. When no plan is found, both are zeroed, and the
	''' warning is skipped when Num is -1, so callers can pass -1 to mean "no plan" without a
	''' message.
	''' </summary>
	Public Function LocalizaConvenio(ByVal Num As Integer) As Boolean

		'Cria o filtro da Localiza‡Æo
		SelectCon = "Select * from Convenios where " & FiltroMedTab & " And NUMCON = " & Trim(Num)

		tbc_Convenios = dbg_Sistema.OpenRecordset(SelectCon)
		If tbc_Convenios.RecordCount > 0 Then
			LocalizaConvenio = True
			VALCON = tbc_Convenios.Fields("VCOCON").Value
			VALCHS = tbc_Convenios.Fields("VCHCON").Value
		Else
			LocalizaConvenio = False
			VALCON = 0 : VALCHS = 0
			If Num <> -1 Then MsgBox("Convênio excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If

	End Function

	''' <summary>
	''' Sets QTDCHS from the exam limited by FiltroEsp; a missing exam leaves QTDCHS at 0 so that
	''' later arithmetic still has a number.
	''' </summary>
	Public Function LocalizaExame(ByVal Num As Integer) As Boolean

		SelectExa = "Select * from Exames where " & FiltroEsp & " And NUMEXA = " & Trim(Num)

		tbc_Exames = dbg_Sistema.OpenRecordset(SelectExa)
		If tbc_Exames.RecordCount > 0 Then
			LocalizaExame = True
			QTDCHS = tbc_Exames.Fields("QCHEXA").Value
		Else
			LocalizaExame = False
			QTDCHS = 0
			MsgBox("Exame excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If

	End Function

	''' <summary>
	''' Display-only lookup with no FiltroEsp. It returns the trimmed name, or "Inexistente" when
	''' the number has no row.
	''' </summary>
	Public Function LocalizarExame(ByVal Num As Integer) As String

		SelectExa = "Select * from Exames where NUMEXA = " & Trim(Num)

		tbc_Exames = dbg_Sistema.OpenRecordset(SelectExa)
        If tbc_Exames.RecordCount > 0 Then
            Return Trim(tbc_Exames.Fields("NOMEXA").Value)
        Else
            Return "Inexistente"
        End If

	End Function

	''' <summary>
	''' Works like LocalizaExame for clinical treatments: QTDCHS comes from QCHCLI, or is 0 when
	''' nothing is found.
	''' </summary>
	Public Function LocalizaTratClinico(ByVal Num As Integer) As Boolean

		SelectCli = "Select * from TratClinicos where " & FiltroEsp & " And NUMCLI = " & Trim(Num)

		tbc_TratClinicos = dbg_Sistema.OpenRecordset(SelectCli)
		If tbc_TratClinicos.RecordCount > 0 Then
			LocalizaTratClinico = True
			QTDCHS = tbc_TratClinicos.Fields("QCHCLI").Value
		Else
			LocalizaTratClinico = False
			QTDCHS = 0
			MsgBox("Tratamento Clínico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

	End Function

	''' <summary>
	''' Name-only lookup with no filter; it returns "Inexistente" when no row exists.
	''' </summary>
	Public Function LocalizarTratClinico(ByVal Num As Integer) As String

		SelectCli = "Select * from TratClinicos where NUMCLI = " & Trim(Num)

		tbc_TratClinicos = dbg_Sistema.OpenRecordset(SelectCli)
        If tbc_TratClinicos.RecordCount > 0 Then
            Return Trim(tbc_TratClinicos.Fields("NOMCLI").Value)
        Else
            Return "Inexistente"
        End If

	End Function

	''' <summary>
	''' Works like LocalizaExame for surgical treatments: QTDCHS comes from QCHCIR, or is 0 when
	''' nothing is found.
	''' </summary>
	Public Function LocalizaTratCirurgico(ByVal Num As Integer) As Boolean

		SelectCir = "Select * from TratCirurgicos where " & FiltroEsp & " And NUMCIR = " & Trim(Num)

		tbc_TratCirurgicos = dbg_Sistema.OpenRecordset(SelectCir)
		If tbc_TratCirurgicos.RecordCount > 0 Then
			LocalizaTratCirurgico = True
			QTDCHS = tbc_TratCirurgicos.Fields("QCHCIR").Value
		Else
			LocalizaTratCirurgico = False
			QTDCHS = 0
			MsgBox("Tratamento Cirúrgico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If

	End Function

	Public Function LocalizarTratCirurgico(ByVal Num As Integer) As String

		SelectCir = "Select * from TratCirurgicos where NUMCIR = " & Trim(Num)

		tbc_TratCirurgicos = dbg_Sistema.OpenRecordset(SelectCir)
        If tbc_TratCirurgicos.RecordCount > 0 Then
            Return Trim(tbc_TratCirurgicos.Fields("NOMCIR").Value)
        Else
            Return "Inexistente"
        End If

	End Function

    ''' <summary>
    ''' Unlike the other name lookups, the name is returned without Trim.
    ''' </summary>
    Public Function LocalizarDiagnostico(ByVal Num As Integer) As String

        SelectDia = "Select * from Diagnosticos where NUMDIA = " & Trim(Num)

        tbc_Diagnosticos = dbg_Sistema.OpenRecordset(SelectDia)
        If tbc_Diagnosticos.RecordCount > 0 Then
            Return tbc_Diagnosticos.Fields("NOMDIA").Value
        Else
            Return "Inexistente"
        End If

    End Function

#End Region

#Region "Manipulação de cadastros"

    ''' <summary>
    ''' Opens the receipts numbered below the current one, in descending order, so the first row is
    ''' the nearest earlier receipt. For example, with receipts 10, 12 and 15 and 15 on screen, 12
    ''' is shown. If nothing is lower, it reopens with NUMREC &gt;= current so the user stays where
    ''' they were.
    ''' </summary>
    Public Sub EditarAnteriorCadastro()

        If tbm_Recibos.RecordCount > 0 Then
            'Primeiro Cria o filtro para a Manipulação Anterior
            FiltroManRec = FiltroMedRec & " And NUMREC < " & Val(txt_NUMREC.Text)
            SelectMan = SelectGer & " where " & FiltroManRec & " order by NUMREC desc"

            'Abre novamente o recordset para edição anterior
            tbm_Recibos = dbg_Sistema.OpenRecordset(SelectMan, RecordsetTypeEnum.dbOpenDynaset, RecordsetOptionEnum.dbSeeChanges, LockTypeEnum.dbOptimistic)

            'Não havendo registro anterior, volta para o filtro imediato
            If tbm_Recibos.RecordCount = 0 Then
                MsgBox("Não existe recibo anterior ao atual !", MsgBoxStyle.Exclamation, "ATENÇÃO")

                'Cria o filtro para a manipulação Imediata
                FiltroManRec = FiltroMedRec & " And NUMREC >= " & Val(txt_NUMREC.Text)
                SelectMan = SelectGer & " where " & FiltroManRec

                tbm_Recibos = dbg_Sistema.OpenRecordset(SelectMan, RecordsetTypeEnum.dbOpenDynaset, RecordsetOptionEnum.dbSeeChanges, LockTypeEnum.dbOptimistic)
            End If

            'Mostra os dados na tela, caso contrário mostra mensagem
            If tbm_Recibos.RecordCount > 0 Then
                VariaveisRecupera()
            Else
                VariaveisLimpa()
                MsgBox("Não há mais recibo cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum recibo cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' Opens the receipts numbered above the current one. If there are none, it falls back to
    ''' NUMREC &lt;= current in descending order, so the current receipt (or the nearest lower one,
    ''' if it was removed) is shown. For example, with 15 on screen and no higher receipt, the query
    ''' returns 15 first.
    ''' </summary>
    Public Sub EditarProximoCadastro()

        If tbm_Recibos.RecordCount > 0 Then
            'Primeiro Cria o filtro para a Manipulação Próxima
            FiltroManRec = FiltroMedRec & " And NUMREC > " & Val(txt_NUMREC.Text)
            SelectMan = SelectGer & " where " & FiltroManRec

            'Abre novamente o recordset para edição posterior
            tbm_Recibos = dbg_Sistema.OpenRecordset(SelectMan, RecordsetTypeEnum.dbOpenDynaset, RecordsetOptionEnum.dbSeeChanges, LockTypeEnum.dbOptimistic)

            'Não havendo próximo registro, volta para o filtro imediato
            If tbm_Recibos.RecordCount = 0 Then
                MsgBox("Não existe recibo próximo ao atual !", MsgBoxStyle.Exclamation, "ATENÇÃO")

                'Cria o filtro para a manipulação Imediata
                FiltroManRec = FiltroMedRec & " And NUMREC <= " & Val(txt_NUMREC.Text)
                SelectMan = SelectGer & " where " & FiltroManRec & " order by NUMREC desc"

                tbm_Recibos = dbg_Sistema.OpenRecordset(SelectMan, RecordsetTypeEnum.dbOpenDynaset, RecordsetOptionEnum.dbSeeChanges, LockTypeEnum.dbOptimistic)
            End If

            'Mostra os dados na tela, caso contrário mostra mensagem
            If tbm_Recibos.RecordCount > 0 Then
                VariaveisRecupera()
            Else
                VariaveisLimpa()
                MsgBox("Não há mais recibo cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum recibo cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub

#End Region

End Class
