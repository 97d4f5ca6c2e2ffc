' Builds and prints an attendance certificate for a patient seen by a chosen doctor. Loading fills
' the doctor list and default fields, and changing the doctor rebuilds the SQL filters that the
' patient checks, the patient search and the diagnosis list all share. Printing re-checks the
' patient first, because that query leaves the patient record that MontaTexto reads for the form
' of address, then assembles the certificate text and sends it to the report routine with the
' date, doctor and number of copies. The operacao field stays non-empty until the certificate is
' printed or abandoned, and closing the form asks about printing while it is set.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frm_AtComparecimento
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the result of the last patient query; MontaTexto reads SEXPAC from its current record,
    ''' so it must come from a successful VerificaPaciente.
    ''' </summary>
    Dim tbc_Pacientes As DAO.Recordset
    Dim tbc_Diagnosticos As DAO.Recordset
    Dim SelectPac, SelectDia As String
    ''' <summary>
    ''' FiltroMed and FiltroEsp are set by AtivarFiltros and start the WHERE clauses; FiltroPac and
    ''' FiltroDia are the " and ..." tails added to them; CidDia is filled by LocalizaDiagnostico.
    ''' </summary>
    Dim FiltroMed, FiltroEsp, FiltroPac, FiltroDia, CidDia As String
    Dim QtdVia As Short
    ''' <summary>
    ''' Non-empty while a certificate is pending; EditarImprimirCadastro and EditarCancelarCadastro
    ''' clear it before closing so FormClosing does not prompt a second time.
    ''' </summary>
    Public operacao As String
    Private Sub frm_AtComparecimento_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'CARREGA O FORMULÁRIO
        Call mdg_CentralizaFormulario(Me, 0)
        txt_NOMPAC.Text = "" 'Limpa nome do paciente
        ' Setting the doctor's SelectedIndex inside VariaveisLimpa raises
        ' cbo_MEDICO.SelectedIndexChanged, so filters and the diagnosis list are first built from
        ' there; the patient name is still empty at that moment, so no patient check runs.
        Call TabelaMedicos() 'Carrega o combobox de Médicos
        Call VariaveisLimpa() 'Limpa as variáveis
        Call AtivarFiltros() 'Ativa a rotina de Filtro
        Call ConfiguraToolTipText()
        'INICIA A VARIÁVEL OPERAÇÃO
        operacao = "impressão"
    End Sub
    Private Sub frm_AtComparecimento_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Atestado de Comparecimento")
        'ATIVA OS ITENS DE MENU APROPRIADOS
        Call mdg_ObjetosEdicaoHabilita("geral", vag_ACIATE, operacao)
    End Sub
    Private Sub frm_AtComparecimento_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        'DESATIVA OS ITENS DE MENU APROPRIADOS
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub
	Private Sub frm_AtComparecimento_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Yes prints, and the form closes only if printing succeeded; Cancel or a failed patient
        ' check keeps the form open and sets vag_JanelasFechadas to False.
        If operacao <> "" Then
            Select Case MsgBox("Imprime Atestado ?", vbQuestion + vbYesNoCancel, "ATENÇÃO")
                Case MsgBoxResult.Cancel
                    vag_JanelasFechadas = False
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    If EditarImprimirCadastro() Then
                    Else
                        vag_JanelasFechadas = False
                        e.Cancel = True
                    End If
                Case MsgBoxResult.No
                    Call mdg_ObjetosEdicaoDesabilita()
            End Select
        Else
            Call mdg_ObjetosEdicaoDesabilita()
        End If
    End Sub
    Private Sub cbo_Medico_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_MEDICO.SelectedIndexChanged
        'QUANDO MUDA A SELEÇÃO DO MÉDICO
        Call AtivarFiltros() 'Ativa os filtros de Médico/Especialidade
        ' Len returns a number, so any non-blank name counts as True.
        If Len(Trim(txt_NOMPAC.Text)) Then 'Se existe paciente
            Call VerificaPaciente(txt_NOMPAC.Text) 'Verifica se paciente existe, se pertence ao médico
        End If
        ' Called after AtivarFiltros because the diagnosis list depends on the new specialty
        ' filter.
        Call AtualizaDiagnosticos() 'Lista os diagnósticos da especialidade
    End Sub
    Private Sub txt_NOMPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMPAC.KeyPress
        ' Forces typed letters to upper case, matching the patient name as it is stored in
        ' uppercase comparisons against NOMPAC.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub cmd_Paciente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Paciente.Click
        Call LocalizarPaciente() 'Localiza paciente
    End Sub
    Private Sub txt_NOMACO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMACO.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub cmd_Imprimir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Imprimir.Click
        Call EditarImprimirCadastro() 'Imprimi Atestado
    End Sub
    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        Call EditarCancelarCadastro() 'Cancela redação do Atestado
    End Sub
    Sub TabelaMedicos()
        Dim y As Short
        cbo_MEDICO.Items.Clear()
        ' A non-zero vag_MEDUSU limits the list to that one doctor; otherwise every doctor from 1
        ' to vag_QTDMED whose vag_CANMED flag is False is listed, each item carrying the doctor
        ' number as its data.
        If vag_MEDUSU Then
            cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        Else
            y = 0
            For x As Short = 0 To vag_QTDMED - 1
                If (Not vag_CANMED(x + 1)) Then
                    cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(x + 1), vag_SIGMED(x + 1)))
                    y = y + 1
                End If
            Next x
        End If
    End Sub
    Sub VariaveisLimpa()
        txt_DATATE.Value = Today 'Carrega data
        ' A non-zero vag_NUMPAC preloads the doctor vag_MEDNUM and the patient vag_NOMPAC;
        ' ProcuraMedico falls back to the first entry when that doctor is not listed.
        If vag_NUMPAC Then 'Início
            cbo_MEDICO.SelectedIndex = ProcuraMedico(vag_MEDNUM)
            txt_NOMPAC.Text = vag_NOMPAC
        Else
            txt_NOMPAC.Text = ""
            cbo_MEDICO.SelectedIndex = 0
        End If
        'Período
        Select Case TimeOfDay
            ' TimeOfDay and the CDate times share the same date part, so only the time is
            ' compared: before 11:59:59 is morning, before 18:00 is afternoon, before 23:59:59 is
            ' night; at exactly 23:59:59 none of the three options is set here.
            Case Is < CDate("11:59:59 AM")
                opt_PeriodoManha.Checked = True
            Case Is < CDate("06:00:00 PM")
                opt_PeriodoTarde.Checked = True
            Case Is < CDate("11:59:59 PM")
                opt_PeriodoNoite.Checked = True
        End Select
        ' Builds a date-time string that Option Strict Off converts to a Date; at 14:37 the start
        ' becomes 14:00 and the end 15:00 of today.
        txt_HoraInicio.Value = Today & " " & Hour(TimeOfDay) & ":00:00"
        If Hour(TimeOfDay()) < 23 Then
            txt_HoraFim.Value = Today & " " & Hour(TimeOfDay()) + 1 & ":00:00"
        Else
            ' Hour 24 is not valid, so after 23h the end wraps to 00:00 of the next date.
            txt_HoraFim.Value = Today.AddDays(1)
        End If
        'Acompanhante
        txt_NOMACO.Text = ""
        'Carrega Combobox de Quantidades de Vias
        Cbo_Vias.Items.Clear()
        ' The item data is the number of copies later read into QtdVia.
        Cbo_Vias.Items.Add(New MeuItemData(1, "1 via"))
        Cbo_Vias.Items.Add(New MeuItemData(2, "2 vias"))
        Cbo_Vias.Items.Add(New MeuItemData(3, "3 vias"))
        Cbo_Vias.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Returns True only when a patient with exactly this name passes the doctor filter and
    ''' vag_FilPacExcObtCan; an empty name shows a message and leaves the result False.
    ''' </summary>
    Function VerificaPaciente(ByRef NOM As String) As Boolean
        If Trim(NOM) <> "" Then
            ' Single quotes in the name are doubled so the SQL literal stays intact, e.g. D'AVILA
            ' becomes D''AVILA.
            FiltroPac = " and NOMPAC = '" & Replace(Trim$(NOM), "'", "''") & "'"
            SelectPac = "select * from Pacientes where " & FiltroMed & vag_FilPacExcObtCan & FiltroPac
            tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectPac)
            ' Only a count above zero is tested, so the partial count DAO gives before MoveLast is
            ' enough.
            If tbc_Pacientes.RecordCount > 0 Then
                VerificaPaciente = True
            Else
                ' A second lookup by name alone tells the two failures apart: no record at all, or
                ' a record that the doctor or status filter leaves out.
                If mdg_LocalizaBDNome("Pacientes", NOM).RecordCount = 0 Then
                    MsgBox("Paciente inexistente !" & Chr(13) & "Digite parcialmente o nome paciente e clique" & Chr(13) & "na Lupa ao lado para localizá-lo", vbExclamation, "ATENÇÃO")
                Else
                    MsgBox("Paciente excluído, óbito ou cancelado !" & Chr(13) & "Emissão de atestado bloqueada para este paciente," & Chr(13) & "escolha outro paciente ou modifique o cadastro deste" & Chr(13) & "paciente.", vbExclamation, "ATENÇÃO")
                End If
                VerificaPaciente = False
            End If
        Else
            MsgBox("Digite nome do Paciente !", vbExclamation, "ATENÇÃO")
        End If
    End Function
    Function EditarImprimirCadastro() As Boolean
        Cursor.Current = Cursors.WaitCursor
        EditarImprimirCadastro = False
        ' Read before the check so the copy count is taken from the combo even when the function
        ' exits early.
        QtdVia = GetItemDataCbox(Cbo_Vias, Cbo_Vias.SelectedIndex)
        ' Must run before MontaTexto, since it reloads tbc_Pacientes with the record whose SEXPAC
        ' the text uses.
        If VerificaPaciente(txt_NOMPAC.Text) = False Then
            txt_NOMPAC.Focus()
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        Cursor.Current = Cursors.Default
        Call mdg_ImprimirRelatorio("CERTIFICADO DE COMPARECIMENTO", MontaTexto(), txt_DATATE.Value(), GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex()), QtdVia)
        EditarImprimirCadastro = True
        ' Clearing operacao before Me.Close makes the resulting FormClosing take its Else branch
        ' instead of asking again.
        operacao = ""
        Me.Close()
    End Function
    Sub EditarCancelarCadastro()
        If operacao <> "" Then
            ' vbDefaultButton2 makes No the default answer, so pressing Enter keeps the
            ' certificate open and returns focus to the date.
            If MsgBox("Abandona emissão do Atestado ?", vbQuestion + vbYesNo + vbDefaultButton2, "ATENÇÃO") = vbYes Then
                operacao = ""
                Me.Close()
            Else
                txt_DATATE.Focus()
            End If
        Else
            Me.Close()
        End If
    End Sub
    Sub AtivarFiltros()
        Dim intMEDICO, intESPECI As Short
        'FILTRO DE MÉDICO
        intMEDICO = GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)
        ' Doctor number 0 matches every row; otherwise rows with MEDICO 0 or that doctor match,
        ' e.g. doctor 5 gives "(MEDICO = 0 or MEDICO = 5)".
        If intMEDICO = 0 Then
            FiltroMed = "MEDICO > -1 "
        Else
            FiltroMed = "(MEDICO = 0 or MEDICO = " & intMEDICO & ")"
        End If
        'FILTRO DE ESPECIALIDADE
        intESPECI = vag_ESPMED(intMEDICO)
        If intESPECI = 0 Then
            FiltroEsp = "ESPECI > -1 "
        Else
            FiltroEsp = "(ESPECI = 0 or ESPECI = " & intESPECI & ")"
        End If
    End Sub
    Function ProcuraMedico(ByRef CON As Short) As Short
        'PROCURA REFERÊNCIA COD DE MÉDICO -> LISTA
        Dim nit As Short
        Dim Achou As Boolean
        Achou = False
        For nit = 0 To Me.cbo_MEDICO.Items.Count - 1
            If GetItemDataCbox(cbo_MEDICO, nit) = CON Then
                Achou = True
                Exit For
            End If
        Next
        ' After Exit For, nit still holds the matching index; with no match the first entry, index
        ' 0, is returned.
        ProcuraMedico = IIf(Achou, nit, 0)
    End Function
    Sub LocalizarPaciente()
        Dim Ind As Object
        ' Fills the shared search parameters read by frm_Localizar: each vag_ORDPES row holds a
        ' label, a field name and an order code, and vag_CAMPES lists the fields to return.
        ReDim vag_ORDPES(2, 3)
        ReDim vag_CAMPES(2)
        vag_TABPES = "Pacientes" 'TABELA DE PACIENTES
        ' Only the doctor filter is passed, so the search can list patients that VerificaPaciente
        ' later rejects at print time.
        vag_FILPES = FiltroMed 'FILTRO DE MÉDICO
        vag_TXTPES = Trim$(txt_NOMPAC.Text) 'NOME DA PESQUISA 
        'ORDEM DE PESQUISA
        vag_ORDPES(0, 1) = "Código do Paciente"
        vag_ORDPES(0, 2) = "NUMPAC"
        vag_ORDPES(0, 3) = "CN"
        vag_ORDPES(1, 1) = "Nome do Paciente"
        vag_ORDPES(1, 2) = "NOMPAC"
        vag_ORDPES(1, 3) = "A"
        vag_ORDPES(2, 1) = "Sobrenome do Paciente"
        vag_ORDPES(2, 2) = "NOMPAC"
        vag_ORDPES(2, 3) = "S"
        'CAMPOS RETORNADOS PELO FORMULÁRIO DE PESQUISA
        vag_CAMPES(0) = "NUMPAC"
        vag_CAMPES(1) = "NOMPAC"
        vag_CAMPES(2) = "DTNPAC"
        vag_MULPES = False 'PESQUISA SIMPLES
        'ABRE O FORMULÁRIO DE PESQUISA
        vag_RETPES(0) = -1
        mdg_LerFormulario(frm_Localizar, 1, 9)
        If vag_RETPES(0) >= 0 Then
            Ind = vag_RETPES(0)
            Call LocalizaPaciente(Ind)
        End If
    End Sub
    Sub LocalizaPaciente(ByRef Num As Object)
        ' Looks up by patient number under the doctor filter and copies the stored name into the
        ' text box; printing still re-checks that name through VerificaPaciente.
        FiltroPac = " and NUMPAC = " & Trim$(Num)
        SelectPac = "select * from Pacientes where " & FiltroMed & FiltroPac
        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectPac)
        If tbc_Pacientes.RecordCount > 0 Then
            txt_NOMPAC.Text = tbc_Pacientes.Fields("NOMPAC").Value
        Else
            MsgBox("Paciente excluído por outro usuário !", vbExclamation, "ATENÇÃO")
        End If
    End Sub
    Sub AtualizaDiagnosticos()
        Dim Cod As Integer
        ' Not on an Integer is bitwise: index -1 gives 0 (skip), while 0 gives -1 and 3 gives -4
        ' (read), so the code is kept for every real selection.
        If Not cbo_NUMDIA.SelectedIndex Then
            Cod = GetItemDataCbox(cbo_NUMDIA, cbo_NUMDIA.SelectedIndex) 'ÚLTIMO DIAGNÓSTICO LOCALIZADO
        End If
        ' After the list is rebuilt the previous diagnosis is selected again if the new specialty
        ' still offers it; otherwise index 0, "<Nenhum>", is selected.
        Call TabelaDiagnosticos()
        cbo_NUMDIA.SelectedIndex = ProcuraDiagnostico(Cod)
    End Sub
    Sub TabelaDiagnosticos()
        On Error GoTo TrataErro
        Dim I, QDia As Short
        SelectDia = "select * from Diagnosticos where " & FiltroEsp & " order by NOMDIA"
        tbc_Diagnosticos = dbg_Sistema.OpenRecordset(SelectDia, DAO.RecordsetTypeEnum.dbOpenDynaset)
        ' MoveLast is needed so RecordCount reflects every row of the dynaset before the loop,
        ' which then starts again from MoveFirst.
        If Not tbc_Diagnosticos.EOF Then tbc_Diagnosticos.MoveLast()
        QDia = tbc_Diagnosticos.RecordCount
        cbo_NUMDIA.Items.Clear()
        ' Entry 0 always means no diagnosis, with data 0, which is what ProcuraDiagnostico falls
        ' back to.
        cbo_NUMDIA.Items.Add(New MeuItemData(0, "<Nenhum>"))
        If QDia > 0 Then
            tbc_Diagnosticos.MoveFirst()
            For I = 1 To QDia
                cbo_NUMDIA.Items.Add(New MeuItemData(tbc_Diagnosticos.Fields("NUMDIA").Value, tbc_Diagnosticos.Fields("NOMDIA").Value))
                tbc_Diagnosticos.MoveNext()
            Next I
        End If
        Exit Sub
TrataErro:
        Dim VarErr As Short = Err.Number
        Dim GerenteErro As Boolean = mdg_TrataErro(VarErr, Err.Description, "Diagnósticos")
        Err.Number = VarErr
        ' mdg_TrataErro decides the outcome: True retries the failing statement with Resume, False
        ' leaves the sub with the list as far as it was filled.
        If GerenteErro Then
            Resume
        End If
    End Sub
    Function ProcuraDiagnostico(ByRef CON As Integer) As Short
        'PROCURA REFERÊNCIA COD DE DIAGNÓSTICO -> LISTA
        Dim nit As Short
        Dim Achou As Boolean
        Achou = False
        For nit = 0 To Me.cbo_NUMDIA.Items.Count - 1
            If GetItemDataCbox(cbo_NUMDIA, nit) = CON Then
                Achou = True
                Exit For
            End If
        Next
        ProcuraDiagnostico = IIf(Achou, nit, 0)
    End Function
    Function LocalizaDiagnostico(ByRef Num As Object) As Boolean
        ' Re-reads the chosen diagnosis under the current specialty filter and keeps its CIDDIA
        ' value in CidDia for MontaTexto.
        FiltroDia = " and NUMDIA = " & Trim$(Num)
        SelectDia = "select * from Diagnosticos where " & FiltroEsp & FiltroDia
        tbc_Diagnosticos = dbg_Sistema.OpenRecordset(SelectDia)
        If tbc_Diagnosticos.RecordCount > 0 Then
            CidDia = Trim$(tbc_Diagnosticos.Fields("CIDDIA").Value)
            LocalizaDiagnostico = True
        Else
            LocalizaDiagnostico = False
            MsgBox("Diagnóstico excluído por outro usuário !", vbExclamation, "ATENÇÃO")
        End If
    End Function
    Function MontaTexto() As String
        Dim SexPac As Object
        Dim Cod As Integer
        ' Reads the record left by the last VerificaPaciente: 1 selects "Sr.", 2 selects "Sra.",
        ' any other value the neutral form.
        SexPac = tbc_Pacientes.Fields("SEXPAC").Value
        If SexPac = 1 Then
            MontaTexto = "Certifico que o Sr. " & Trim$(txt_NOMPAC.Text) & " foi por mim consultado "
        ElseIf SexPac = 2 Then
            MontaTexto = "Certifico que a Sra. " & Trim$(txt_NOMPAC.Text) & " foi por mim consultada "
        Else
            MontaTexto = "Certifico que o(a) Sr(a). " & Trim$(txt_NOMPAC.Text) & " foi por mim consultado(a) "
        End If
        ' Periodo
        If opt_PeriodoManha.Checked = True Then
            MontaTexto = MontaTexto & "no dia de hoje no período da manhã"
        ElseIf opt_PeriodoTarde.Checked = True Then
            MontaTexto = MontaTexto & "no dia de hoje no período da tarde"
        ElseIf opt_PeriodoNoite.Checked = True Then
            MontaTexto = MontaTexto & "no dia de hoje no período da noite"
        Else
            'Se a hora inicial não for maior que a hora final
            If txt_HoraInicio.Value <= txt_HoraFim.Value Then
                MontaTexto = MontaTexto & "no dia de hoje das " & Format(txt_HoraInicio.Value.Hour, "00") & ":" & Format(txt_HoraInicio.Value.Minute, "00") & " às " & Format(txt_HoraFim.Value.Hour, "00") & ":" & Format(txt_HoraFim.Value.Minute, "00") & " horas"
            Else
                MontaTexto = MontaTexto & "no dia de ontem das " & Format(txt_HoraInicio.Value.Hour, "00") & ":" & Format(txt_HoraInicio.Value.Minute, "00") & " às " & Format(txt_HoraFim.Value.Hour, "00") & ":" & Format(txt_HoraFim.Value.Minute, "00") & " horas de hoje"
            End If
        End If
        'Diagnóstico
        If Me.cbo_NUMDIA.SelectedIndex Then
            Cod = GetItemDataCbox(cbo_NUMDIA, cbo_NUMDIA.SelectedIndex)
            If LocalizaDiagnostico(Cod) Then
                If Trim(CidDia) <> "" Then
                    ' Mid drops the last character of CidDia; a one-character value yields an
                    ' empty code.
                    MontaTexto = MontaTexto & ", por CID " & Mid(CidDia, 1, Len(CidDia) - 1) 'Apaga ponto que está na variável
                End If
            End If
        End If
        MontaTexto = MontaTexto & "."
        ' A companion name adds a second paragraph after a blank line.
        If Trim(txt_NOMACO.Text) <> "" Then
            MontaTexto = MontaTexto & vbNewLine & vbNewLine
            MontaTexto = MontaTexto & "Certifico também que o(a) Sr(a). " & Trim$(txt_NOMACO.Text) & " esteve acompanhando o paciente acima."
        End If
    End Function
    ''' <summary>
    ''' Each tooltip describes the input its control expects when the certificate is filled in.
    ''' </summary>
    Sub ConfiguraToolTipText()
		ToolTip1.SetToolTip(txt_DATATE, "Digite a data de emissão do atestado")
        ToolTip1.SetToolTip(cbo_MEDICO, "Escolha o Médico ou Profissional que está emitindo o atestado")
        ToolTip1.SetToolTip(txt_NOMPAC, "Digite o nome do Paciente para o qual será emitido o atestado")
        ToolTip1.SetToolTip(cmd_Paciente, "Localiza Paciente cadastrado, para agilizar consulta digite parte do nome ao lado")
        ToolTip1.SetToolTip(fra_Periodo, "Escolha o período do atestado")
        ToolTip1.SetToolTip(opt_PeriodoManha, "Define o período da manhã para o atestado")
        ToolTip1.SetToolTip(opt_PeriodoTarde, "Define o período da tarde para o atestado")
        ToolTip1.SetToolTip(opt_PeriodoNoite, "Define o período da noite para o atestado")
        ToolTip1.SetToolTip(opt_PeriodoADefinir, "Define o período a sua escolha para o atestado")
        ToolTip1.SetToolTip(txt_HoraInicio, "Digite a hora de início do atestado")
        ToolTip1.SetToolTip(txt_HoraFim, "Digite a hora de término do atestado")
        ToolTip1.SetToolTip(cbo_NUMDIA, "Escolha o diagnóstico principal do paciente (qdo for o caso)")
        ToolTip1.SetToolTip(txt_NOMACO, "Digite o nome do Acompanhante a ser incluído no atestado (qdo for o caso)")
        ToolTip1.SetToolTip(fra_QuantidadeVias, "Escolha a quantidade de vias a ser impressa do atestado")
        ToolTip1.SetToolTip(Cbo_Vias, "Selecione a quantidade de vias para impressão do atestado")
        ToolTip1.SetToolTip(cmd_Imprimir, "Imprime atestado")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela a emissão do atestado")
    End Sub
    Private Sub opt_PeriodoManha_CheckedChanged(sender As Object, e As EventArgs) Handles opt_PeriodoManha.CheckedChanged
        ' Clearing the other options raises their handlers too; every fixed period disables the
        ' custom hour fields whether it is being checked or cleared.
        If opt_PeriodoManha.Checked = True Then
            opt_PeriodoTarde.Checked = False
            opt_PeriodoNoite.Checked = False
            opt_PeriodoADefinir.Checked = False
        Else

        End If
        txt_HoraInicio.Enabled = False
        txt_HoraFim.Enabled = False
    End Sub
    Private Sub opt_PeriodoTarde_CheckedChanged(sender As Object, e As EventArgs) Handles opt_PeriodoTarde.CheckedChanged
        If opt_PeriodoTarde.Checked = True Then
            opt_PeriodoManha.Checked = False
            opt_PeriodoNoite.Checked = False
            opt_PeriodoADefinir.Checked = False
        Else

        End If
        txt_HoraInicio.Enabled = False
        txt_HoraFim.Enabled = False
    End Sub
    Private Sub opt_PeriodoNoite_CheckedChanged(sender As Object, e As EventArgs) Handles opt_PeriodoNoite.CheckedChanged
        If opt_PeriodoNoite.Checked = True Then
            opt_PeriodoManha.Checked = False
            opt_PeriodoTarde.Checked = False
            opt_PeriodoADefinir.Checked = False
        Else

        End If
        txt_HoraInicio.Enabled = False
        txt_HoraFim.Enabled = False
    End Sub
    Private Sub opt_PeriodoADefinir_CheckedChanged(sender As Object, e As EventArgs) Handles opt_PeriodoADefinir.CheckedChanged
        ' The hour fields are enabled only after the other options are cleared, because those
        ' nested handlers disable them; enabling first would be undone.
        If opt_PeriodoADefinir.Checked = True Then
            opt_PeriodoManha.Checked = False
            opt_PeriodoTarde.Checked = False
            opt_PeriodoNoite.Checked = False
            txt_HoraInicio.Enabled = True
            txt_HoraFim.Enabled = True
        Else
            txt_HoraInicio.Enabled = False
            txt_HoraFim.Enabled = False
        End If
    End Sub
End Class
