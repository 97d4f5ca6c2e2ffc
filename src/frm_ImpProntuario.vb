' A Windows form that picks a patient and prints that patient's record, optionally limited to a
' date period, in chronological or reverse order. The chosen doctor in cbo_MEDICO drives
' FiltroMed, and every patient query is built as SelectGerPac plus " where " plus FiltroMed plus
' an optional patient condition in FiltroManPac. A patient is fixed either by typing an exact
' name, checked by VerificaPaciente, or by picking from the shared search form, handled by
' LocalizarPaciente and LocalizaPaciente. Both paths store the patient number in NumPac, which
' EditarImprimirCadastro passes to FuncoesImpressao.mdg_ImprimirProntuario. The field operacao
' works as a flag: while it is non-empty, closing the form asks whether to print, and it is
' cleared before every deliberate Close.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frm_ImpProntuario
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Recordset reopened by each patient query; after a successful lookup it holds the matched
	''' patient row.
	''' </summary>
	Dim tbc_Pacientes As DAO.Recordset
	
	'String que irá separar os pacientes
	Dim SelectGerPac As String '(para gerencia)
	Dim SelectManPac As String '(para manipulacao)
	''' <summary>
	''' Doctor condition built by AtivarFiltros; it must be set before AbrirTabelas or any lookup
	''' builds a query.
	''' </summary>
	Dim FiltroMed As String
	''' <summary>
	''' Extra condition appended after FiltroMed: " and NOMPAC = ..." or " and NUMPAC = ...".
	''' </summary>
	Dim FiltroManPac As String
	''' <summary>
	''' Number of the selected patient. It is 0 until a lookup succeeds or a current patient is
	''' preloaded.
	''' </summary>
	Dim NumPac As Integer
	
	''' <summary>
	''' Set to "impressão" only when AbrirTabelas succeeds, and cleared to "" just before the form
	''' closes itself so that FormClosing skips the print prompt.
	''' </summary>
	Public operacao As String ' Tipo de operação: atual, inclusão ou alteração, ou impressão
	
	Private Sub frm_ImpProntuario_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The name is blanked before the combo is filled, so index changes during setup do not
		' trigger VerificaPaciente. AtivarFiltros runs before AbrirTabelas because the opening
		' query embeds FiltroMed.
		FuncoesDiversas.mdg_CentralizaFormulario(Me, 0)
		'inicia a privada
		txt_NOMPAC.Text = ""  'iniciar com o nome do paciente em branco
		TabelaMedicos() 'atualizar o combo de medicos
		VariaveisLimpa() 'limpar as variaveis de paciente
		AtivarFiltros() 'coloca o filtro de medicos de acordo com o usuario que passou
		
		If AbrirTabelas = True Then
			ConfiguraToolTipText()
			operacao = "impressão"
			DeclaraVariaveisGlobais.vag_SITFRM = True
		Else
			DeclaraVariaveisGlobais.vag_SITFRM = False
		End If
	End Sub
	
	Private Sub frm_ImpProntuario_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Impressão de Prontuário")
		' Enables the shared editing controls according to the current operacao; Deactivate
		' disables them again.
		FuncoesInicializacao.mdg_ObjetosEdicaoHabilita("geral", DeclaraVariaveisGlobais.vag_ACIPRO, operacao)
	End Sub
	
	Private Sub frm_ImpProntuario_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		Call FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
	End Sub
	
	Private Sub frm_ImpProntuario_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		' An empty operacao means the form is closing after printing or abandoning, so no prompt
		' is shown.
		Select Case operacao
			Case "" 
				FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
			Case Else
				' ====================================================================================
				' Verificar se Imprime prontuário quando sair da tela
				' ====================================================================================
				Select Case VB.MsgBox("Imprime Prontuário ?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "ATENÇÃO")
					' Cancel keeps the form open and clears vag_JanelasFechadas. Yes closes only
					' if printing succeeds. No closes without printing.
					Case MsgBoxResult.Cancel
						DeclaraVariaveisGlobais.vag_JanelasFechadas = False
						e.Cancel = True
					Case MsgBoxResult.Yes
						If EditarImprimirCadastro() = True Then
						Else
							DeclaraVariaveisGlobais.vag_JanelasFechadas = False
                            e.Cancel = True
						End If
					Case MsgBoxResult.No
						FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
				End Select
        End Select
    End Sub
	
	Private Sub cbo_Medico_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_MEDICO.SelectedIndexChanged
		' Rebuilds the doctor filter, then re-checks any typed name against the new filter, since
		' the patient may not belong to the newly selected doctor.
		Call AtivarFiltros()
		If Len(Trim(txt_NOMPAC.Text)) <> 0 Then
			VerificaPaciente(Me.txt_NOMPAC.Text)
			txt_NOMPAC.Focus()
		End If
	End Sub
	
	Private Sub cmd_Paciente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Paciente.Click
		Call LocalizarPaciente() 
	End Sub
	
	Private Sub txt_NOMPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMPAC.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Forces each typed character to upper case before the text box receives it.
		KeyAscii = Asc(UCase(Chr(KeyAscii)))
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub chk_Periodo_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Periodo.CheckStateChanged
		If chk_Periodo.CheckState = 0 Then 
			txt_PeriodoInicio.Enabled = False
			txt_PeriodoFim.Enabled = False
		Else
			txt_PeriodoInicio.Enabled = True
			txt_PeriodoFim.Enabled = True
			' Enabling the period defaults it to the last two years: the start is Now as an OLE
			' date minus 731 days, and the end is today.
			txt_PeriodoInicio.Value = Date.FromOADate(Now.ToOADate - 730 - 1)
			txt_PeriodoFim.Value = Today
		End If
	End Sub
	
	Private Sub txt_PeriodoInicio_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_PeriodoInicio.ValueChanged
		' Each picker bounds the other, so the start can never pass the end and the end can never
		' precede the start.
		txt_PeriodoFim.MinDate = Me.txt_PeriodoInicio.Value
	End Sub
	
	Private Sub txt_PeriodoFim_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_PeriodoFim.ValueChanged
		txt_PeriodoInicio.MaxDate = Me.txt_PeriodoFim.Value
	End Sub
	
	Private Sub rad_ordem_anti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_ordem_anti.CheckedChanged
		' The two order options are kept mutually exclusive by hand; rad_ordem_anti.Checked is
		' passed to printing as the reverse-order flag.
		If rad_ordem_anti.Checked = True Then
			rad_ordem_crono.Checked = False
		End If
	End Sub
	
	Private Sub rad_ordem_crono_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_ordem_crono.CheckedChanged
		If rad_ordem_crono.Checked = True Then
			rad_ordem_anti.Checked = False
		End If
		
	End Sub
	
	Private Sub cmd_Imprimir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Imprimir.Click
		Call EditarImprimirCadastro
	End Sub
	
	Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
		Call EditarCancelarCadastro()
	End Sub
	
	Public Sub TabelaMedicos()
		'preenche médicos ou profissinais atendentes
		Dim NumTab As Short
		
		' A user tied to a doctor (vag_MEDUSU <> 0) sees only that doctor. Otherwise all
		' vag_QTDMED doctors are listed, reading the 1-based global arrays at NumTab + 1.
		cbo_MEDICO.Items.Clear()
		If DeclaraVariaveisGlobais.vag_MEDUSU <> 0 Then 
			cbo_MEDICO.Items.Add(New MeuItemData(DeclaraVariaveisGlobais.vag_NUMMED(DeclaraVariaveisGlobais.vag_MEDUSU), DeclaraVariaveisGlobais.vag_SIGMED(DeclaraVariaveisGlobais.vag_MEDUSU)))
		Else
			For NumTab = 0 To DeclaraVariaveisGlobais.vag_QTDMED - 1
                cbo_MEDICO.Items.Add(New MeuItemData(DeclaraVariaveisGlobais.vag_NUMMED(NumTab + 1), DeclaraVariaveisGlobais.vag_SIGMED(NumTab + 1)))
            Next 
		End If
	End Sub
	
	Public Function AbrirTabelas() As Boolean
		On Error GoTo L0

        ' Base query reused by every later lookup; TOP 1 means at most one patient row is fetched.
        SelectGerPac = "select top 1 * from Pacientes"

        SelectManPac = SelectGerPac & " where " & FiltroMed

        ' Opens the initial recordset in append-only mode, so it does not load existing patient
        ' rows.
        tbc_Pacientes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectManPac, , DAO.RecordsetOptionEnum.dbAppendOnly)
        
		AbrirTabelas = True
		Exit Function
		
L0: 
        ' If the shared error handler returns True, Resume retries the failing statement;
        ' otherwise the function reports False and Load leaves the form marked as not opened.
        If mdg_TrataErro(Err.Number, Err.Description, "Pacientes") = True Then
			Resume
		End If
		AbrirTabelas = False
	End Function
	
	Public Sub VariaveisLimpa()
		'limpar as variaveis do paciente
		If DeclaraVariaveisGlobais.vag_NUMPAC <> 0 Then
			NumPac = DeclaraVariaveisGlobais.vag_NUMPAC
            ' The doctor is selected before the name is filled in, so the SelectedIndexChanged
            ' handler sees an empty name and does not run a lookup before SelectGerPac exists.
            cbo_MEDICO.SelectedIndex = ProcuraMedico(DeclaraVariaveisGlobais.vag_MEDNUM)
            txt_NOMPAC.Text = DeclaraVariaveisGlobais.vag_NOMPAC
        Else
			NumPac = 0
			cbo_MEDICO.SelectedIndex = 0
			txt_NOMPAC.Text = ""
		End If
		chk_Periodo.CheckState = System.Windows.Forms.CheckState.Unchecked
		txt_PeriodoInicio.Enabled = False
		txt_PeriodoFim.Enabled = False
        ' Default period from 01/01/1950 to today. These values are passed to printing even when
        ' chk_Periodo stays unchecked.
        txt_PeriodoInicio.Value = "01/01/1950"
        txt_PeriodoFim.Value = Today
        txt_PeriodoInicio.MaxDate = Today
        txt_PeriodoFim.MaxDate = Today

    End Sub
	
	Public Function VerificaPaciente(ByRef NOM As String) As Boolean
		If Trim(NOM) <> "" Then
            ' Exact name match within the doctor filter; single quotes are doubled for the SQL
            ' literal, so D'ANA becomes 'D''ANA'.
            FiltroManPac = " and NOMPAC = '" & Replace(Trim(NOM), "'", "''") & "'"
            SelectManPac = SelectGerPac & " where " & FiltroMed & FiltroManPac

            tbc_Pacientes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectManPac, DAO.RecordsetTypeEnum.dbOpenSnapshot)
            If tbc_Pacientes.RecordCount > 0 Then
				' A match stores the patient number in NumPac for EditarImprimirCadastro.
				NumPac = tbc_Pacientes.Fields("NUMPAC").Value
				VerificaPaciente = True
			Else
				VB.MsgBox("Paciente inexistente !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
				VerificaPaciente = False
                ' When no patient matches, the recordset is reset to the base doctor query.
                SelectManPac = SelectGerPac & " where " & FiltroMed
                tbc_Pacientes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectManPac, , DAO.RecordsetOptionEnum.dbAppendOnly)
            End If
		Else
			' A blank name shows a message and returns the default False, which callers treat as a
			' failed check.
			VB.MsgBox("Digite nome do Paciente !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
		End If
	End Function
	
	Public Function ProcuraMedico(ByRef CON As Short) As Short
        'acha o medico correto do combo. Entra com (CON) e retorna a posição
        'dele dentro do combo(procura)
        Dim LacoItens As Short
        Dim AchouItem As Boolean

        'inicia a privada
        AchouItem = False
        ' Linear scan of the combo items by their item data. Given data 5, 8, 12 and CON = 8, the
        ' loop exits at index 1.
        For LacoItens = 0 To cbo_MEDICO.Items.Count - 1
            If FuncoesDiversas.GetItemDataCbox(cbo_MEDICO, LacoItens) = CON Then
                AchouItem = True
                Exit For
            End If
        Next
        ' When no item matches, the result is 0, the first item; for example, CON = 3 on the list
        ' above selects the doctor with data 5.
        ProcuraMedico = IIf(AchouItem = True, LacoItens, 0)
    End Function


    Public Function EditarImprimirCadastro() As Boolean
        'salvar as alterações ou inclusões nas tabelas
        Dim Obj As String
        EditarImprimirCadastro = False

        'verificar se tem campo não preenchido
        Obj = txt_NOMPAC.Text
        ' Re-checking the name also refreshes NumPac, so a name edited after a search result is
        ' honoured.
        If VerificaPaciente(Obj) = False Then
            txt_NOMPAC.Focus()
            Exit Function
        End If

        ' CheckState is 0 when unchecked, so any checked box makes the sum positive.
        If chk_Historico.CheckState + chk_Condutas.CheckState + chk_Imagens.CheckState > 0 Then

            If FuncoesImpressao.mdg_ImprimirProntuario(NumPac, chk_Historico.CheckState, chk_Condutas.CheckState, chk_Imagens.CheckState,
                      FuncoesDiversas.GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex), txt_PeriodoInicio.Value,
                      txt_PeriodoFim.Value, rad_ordem_anti.Checked) Then
                EditarImprimirCadastro = True
                ' operacao is cleared before Close so that FormClosing does not ask to print
                ' again.
                operacao = ""
                Me.Close()
            Else
                VB.MsgBox("Prontuário não impresso corretamente !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        Else
            ' With no sections chosen, the user can still print a blank record; both dates are
            ' Date.MinValue and the order flag is True.
            If VB.MsgBox("Não há nenhum prontuário selecionado para impressão, imprime prontuário em branco ?",
                         MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATENÇÃO") = MsgBoxResult.Yes Then
                If FuncoesImpressao.mdg_ImprimirProntuario(NumPac, chk_Historico.CheckState, chk_Condutas.CheckState, chk_Imagens.CheckState,
                  FuncoesDiversas.GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex), Date.MinValue, Date.MinValue, True) Then
                    EditarImprimirCadastro = True
                    operacao = ""
                    Me.Close()
                Else
                    VB.MsgBox("Prontuário não impresso corretamente !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If
            Else
                ' Declining the blank record still closes the form, and the function returns
                ' False.
                operacao = ""
                Me.Close()
            End If
        End If
    End Function

    Public Sub EditarCancelarCadastro()

        If operacao <> "" Then
            ' DefaultButton2 makes No the default, so pressing Enter keeps the form open.
            If VB.MsgBox("Abandona impressão do Prontuário ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                operacao = ""
                Me.Close()
            Else
                txt_NOMPAC.Focus()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Public Sub AtivarFiltros()
        Dim MED As Short

        MED = FuncoesDiversas.GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
        If MED = 0 Then
            ' Doctor 0 means no restriction, and the filter matches every row whose MEDICO is
            ' above -1. Any other doctor, for example 7, gives "(MEDICO = 0 or MEDICO = 7)", which
            ' also includes patients with doctor 0.
            FiltroMed = "MEDICO > -1 "
        Else
            FiltroMed = "(MEDICO = 0 or MEDICO = " & CStr(MED) & ")"
        End If
    End Sub

    Public Sub LocalizarPaciente()
        ' Fills the global search parameters read by frm_Localizar: the table, the doctor filter,
        ' the typed text as the starting search, and three orderings given as label, field and
        ' code in columns 1 to 3.
        ReDim DeclaraVariaveisGlobais.vag_ORDPES(2, 3)
        ReDim DeclaraVariaveisGlobais.vag_CAMPES(2)
        DeclaraVariaveisGlobais.vag_TABPES = "Pacientes"
        DeclaraVariaveisGlobais.vag_FILPES = FiltroMed
        DeclaraVariaveisGlobais.vag_TXTPES = Trim(txt_NOMPAC.Text)

        DeclaraVariaveisGlobais.vag_ORDPES(0, 1) = "Código do Paciente"
        DeclaraVariaveisGlobais.vag_ORDPES(0, 2) = "NUMPAC"
        DeclaraVariaveisGlobais.vag_ORDPES(0, 3) = "CN"
        DeclaraVariaveisGlobais.vag_ORDPES(1, 1) = "Nome do Paciente"
        DeclaraVariaveisGlobais.vag_ORDPES(1, 2) = "NOMPAC"
        DeclaraVariaveisGlobais.vag_ORDPES(1, 3) = "A"
        DeclaraVariaveisGlobais.vag_ORDPES(2, 1) = "Sobrenome do Paciente"
        DeclaraVariaveisGlobais.vag_ORDPES(2, 2) = "NOMPAC"
        DeclaraVariaveisGlobais.vag_ORDPES(2, 3) = "S"

        DeclaraVariaveisGlobais.vag_CAMPES(0) = "NUMPAC"
        DeclaraVariaveisGlobais.vag_CAMPES(1) = "NOMPAC"
        DeclaraVariaveisGlobais.vag_CAMPES(2) = "DTNPAC"

        DeclaraVariaveisGlobais.vag_MULPES = False
        ' -1 marks "nothing chosen"; a value of 0 or more after the search form returns is the
        ' selected NUMPAC.
        DeclaraVariaveisGlobais.vag_RETPES(0) = -1
        FuncoesDiversas.mdg_LerFormulario(frm_Localizar, 1, 9)
        If DeclaraVariaveisGlobais.vag_RETPES(0) >= 0 Then
            Call LocalizaPaciente(DeclaraVariaveisGlobais.vag_RETPES(0))
        End If
    End Sub

    Public Sub LocalizaPaciente(ByRef Num As Object)
        ' verificar se encontra o paciente no array passado
        FiltroManPac = " and NUMPAC = " & Trim(CStr(Num))

        SelectManPac = SelectGerPac & " where " & FiltroMed & FiltroManPac

        tbc_Pacientes = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset(SelectManPac, DAO.RecordsetTypeEnum.dbOpenSnapshot)
        If tbc_Pacientes.RecordCount > 0 Then
            ' Copies the found name into the text box, keeping it in step with the later
            ' VerificaPaciente call made when printing.
            txt_NOMPAC.Text = tbc_Pacientes.Fields("NOMPAC").Value
            NumPac = tbc_Pacientes.Fields("NUMPAC").Value
        Else
            VB.MsgBox("Paciente excluído por outro usuário !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If
    End Sub
    ''' <summary>
    ''' Sets the hover help text for each input and button; it is called from Load only after the
    ''' tables open.
    ''' </summary>
    Public Sub ConfiguraToolTipText()
		ToolTip1.SetToolTip(cbo_MEDICO, "Escolha o Médico ou Profissional do Paciente")
		ToolTip1.SetToolTip(txt_NOMPAC, "Digite o nome do Paciente o qual se deseja imprimir o prontuário")
		ToolTip1.SetToolTip(cmd_Paciente, "Localiza Paciente cadastrado, para agilizar consulta digite parte do nome ao lado")
		ToolTip1.SetToolTip(fra_Periodo, "Escolha o período do prontuario o qual se deseja imprimir, caso queira definir um filtro e/ou a ordem da impressão")
		ToolTip1.SetToolTip(chk_Periodo, "Selecione esta opção caso queira definir ao lado um período a ser impresso do prontuário")
		ToolTip1.SetToolTip(txt_PeriodoInicio, "Escolha a data de início do período que se deseja imprimir o prontuário")
		ToolTip1.SetToolTip(txt_PeriodoFim, "Escolha a data de término do período que se deseja imprimir o prontuário")
		ToolTip1.SetToolTip(rad_ordem_anti, "Escolha esta opção para imprimir o prontuário em ordem cronológica inversa, ou seja, da ultima para a primeira")
		ToolTip1.SetToolTip(rad_ordem_crono, "Escolha esta opção para imprimir o prontuário em ordem cronológica, ou seja, da primeira para a ultima")
		ToolTip1.SetToolTip(fra_Prontuario, "Escolha o que se deseja imprimir (históricos, condutas e/ou imagens)")
		ToolTip1.SetToolTip(chk_Historico, "Selecione esta opção para imprimir os históricos do paciente selecionado acima")
		ToolTip1.SetToolTip(chk_Condutas, "Selecione esta opção para imprimir as condutas do paciente selecionado acima")
		ToolTip1.SetToolTip(chk_Imagens, "Selecione esta opção para imprimir as imagens do paciente selecionado acima")
		ToolTip1.SetToolTip(cmd_Imprimir, "Imprime prontuário")
		ToolTip1.SetToolTip(cmd_Cancelar, "Cancela impressão do prontuário")
	End Sub
End Class
