''' <summary>
''' Windows form that collects filters for a movement listing and then either prints it through
''' FuncoesImpressao.mdg_ListaMovimentos or shows it on screen through
''' frm_VisListagemMovimentos.MostraMovimentos. The filters are doctor, date range, payment type,
''' procedure type and specific procedure, plus copy count and page break for printing. On load it
''' fills the doctor, convênio and procedure-type combos first, and only then VariaveisLimpa selects
''' their first items, so that order must be kept. Picking a procedure type reloads cbo_NUMPRO from
''' one of three DAO tables, and those recordsets stay open in fields until the next reload or until
''' the form closes. Every combo item is a MeuItemData whose numeric value is read back with
''' GetItemDataCbox to build the listing arguments.
''' </summary>
Friend Class frm_ImpListagemMovimento
    Inherits System.Windows.Forms.Form


    Dim tbc_Convenios As DAO.Recordset
    ''' <summary>
    ''' Procedure-table recordsets are kept between reloads so each Tabela routine can close the
    ''' previous one, and FormClosing closes whichever remain.
    ''' </summary>
    Dim tbc_Exames As DAO.Recordset
    Dim tbc_TratClinicos As DAO.Recordset
    Dim tbc_TratCirurgicos As DAO.Recordset
    Dim tbc_Diagnosticos As DAO.Recordset
    ''' <summary>
    ''' SQL text used by TabelaConvenios to open tbc_Convenios.
    ''' </summary>
    Dim SelCon As String
    ''' <summary>
    ''' Set to "impressão" on load and cleared on cancel or close; passed to
    ''' mdg_ObjetosEdicaoHabilita each time the form is activated.
    ''' </summary>
    Public operacao As String
    ''' <summary>
    ''' Copy count taken from the item value of Cbo_Vias, which VariaveisLimpa fills with 1, 2 and
    ''' 3.
    ''' </summary>
    Dim QtdVia As Short
    Dim SelectExa As String
    Dim SelectCli As String
    Dim SelectCir As String
    Dim SelectDia As String
    Dim FiltroEsp As String
    Dim FiltroTab As String
    Dim TABCON As Short

    Private Sub frm_ImpListagemMovimento_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        mdg_CentralizaFormulario(Me, 0)

        Call TabelaMedicos()

        Call TabelaConvenios()

        Call OpcoesTipoProcedimento()

        ' Must run after the three fill calls because it sets SelectedIndex = 0 on combos that are
        ' only populated by them.
        Call VariaveisLimpa()

        Call ConfiguraToolTipText()

        operacao = "impressão"

        vag_SITFRM = True

    End Sub
    Private Sub frm_ImpListagemMovimento_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Impressão de Listagem do Movimento")

        ' Re-enables the shared editing objects on every activation, and Deactivate disables them
        ' again, so the state follows whichever form has focus.
        mdg_ObjetosEdicaoHabilita("geral", vag_ACIMOV, operacao)

    End Sub

    Private Sub frm_ImpListagemMovimento_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        operacao = ""

        ' Each procedure recordset is closed only if a Tabela routine has opened it, because the
        ' user may never pick that procedure type.
        If tbc_Exames IsNot Nothing Then
            tbc_Exames.Close()
            tbc_Exames = Nothing
        End If
        If tbc_TratClinicos IsNot Nothing Then
            tbc_TratClinicos.Close()
            tbc_TratClinicos = Nothing
        End If
        If tbc_TratCirurgicos IsNot Nothing Then
            tbc_TratCirurgicos.Close()
            tbc_TratCirurgicos = Nothing
        End If

        mdg_ObjetosEdicaoDesabilita()

    End Sub
    Private Sub frm_ImpListagemMovimento_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate

        mdg_ObjetosEdicaoDesabilita()

    End Sub
    Public Sub OpcoesTipoProcedimento()

        Dim CON As Short

        cbo_TIPPRO.Items.Clear()

        cbo_TIPPRO.Items.Insert(0, "Todos")

        For CON = 1 To UBound(vag_TPPROC) Step 1
            cbo_TIPPRO.Items.Insert(CON, vag_TPPROC(CON))
        Next

    End Sub
    Public Sub AtualizaProcedimentos()

        Dim NumPro As Integer

        Cursor.Current = Cursors.WaitCursor

        Select Case cbo_TIPPRO.SelectedIndex

            Case 0 ' Todos
                cbo_NUMPRO.Items.Clear()

            Case 1 ' Atendimentos
                cbo_NUMPRO.Items.Clear()

            Case 2 ' Exames
                NumPro = GetItemDataCbox(Me.cbo_NUMPRO, cbo_NUMPRO.SelectedIndex)
                Call TabelaExames()
                cbo_NUMPRO.SelectedIndex = ProcuraProcedimento(NumPro)

            Case 3 ' Tratamentos Clínicos
                NumPro = GetItemDataCbox(Me.cbo_NUMPRO, cbo_NUMPRO.SelectedIndex)
                Call TabelaTratClinicos()
                cbo_NUMPRO.SelectedIndex = ProcuraProcedimento(NumPro)

            Case 4 ' Tratamentos Cirúrgicos
                NumPro = GetItemDataCbox(Me.cbo_NUMPRO, cbo_NUMPRO.SelectedIndex)
                Call TabelaTratCirurgicos()
                cbo_NUMPRO.SelectedIndex = ProcuraProcedimento(NumPro)


        End Select

        Cursor.Current = Cursors.Default

    End Sub
    Public Sub TabelaExames()

        On Error GoTo TrataErro

        Dim CON As Short

        CON = 0

        If tbc_Exames IsNot Nothing Then
            tbc_Exames.Close()
            tbc_Exames = Nothing
        End If
        ' Opens the Exames table by name and sets the NOMEXA index, so the records are walked in
        ' that index's order.
        tbc_Exames = dbg_Sistema.OpenRecordset("Exames")
        tbc_Exames.Index = "NOMEXA"

        CON = tbc_Exames.RecordCount

        cbo_NUMPRO.Items.Clear()
        cbo_NUMPRO.Items.Add(New MeuItemData(0, "<Todos>"))

        If CON > 0 Then

            tbc_Exames.MoveFirst()

            ' The loop is bounded both by the count and by EOF, so it stops at whichever comes
            ' first.
            For I = 1 To CON

                cbo_NUMPRO.Items.Add(New MeuItemData(tbc_Exames.Fields("NUMEXA").Value, tbc_Exames.Fields("NOMEXA").Value))

                tbc_Exames.MoveNext()

                If tbc_Exames.EOF Then
                    Exit For
                End If

            Next

        End If

        Exit Sub

TrataErro:

        ' When mdg_TrataErro returns True, Resume retries the statement that failed; otherwise the
        ' routine ends with the combo as far as it was filled.
        If mdg_TrataErro(Err.Number, Err.Description, "Exames") Then
            Resume
        End If

    End Sub
    Public Sub TabelaTratClinicos()

        On Error GoTo TrataErro

        Dim CON As Short

        CON = 0

        If tbc_TratClinicos IsNot Nothing Then
            tbc_TratClinicos.Close()
            tbc_TratClinicos = Nothing
        End If
        tbc_TratClinicos = dbg_Sistema.OpenRecordset("TratClinicos")
        tbc_TratClinicos.Index = "NOMCLI"

        CON = tbc_TratClinicos.RecordCount

        cbo_NUMPRO.Items.Clear()
        cbo_NUMPRO.Items.Add(New MeuItemData(0, "<Todos>"))

        If CON > 0 Then

            tbc_TratClinicos.MoveFirst()

            ' Same filling pattern as TabelaExames, except that the bound is read from RecordCount
            ' directly instead of from CON.
            For I = 1 To tbc_TratClinicos.RecordCount

                cbo_NUMPRO.Items.Add(New MeuItemData(tbc_TratClinicos.Fields("NUMCLI").Value, tbc_TratClinicos.Fields("NOMCLI").Value))

                tbc_TratClinicos.MoveNext()

                If tbc_TratClinicos.EOF Then
                    Exit For
                End If

            Next

        End If

        Exit Sub

TrataErro:

        ' Same retry-or-stop handling as TabelaExames, labelled for the clinical treatments table.
        If mdg_TrataErro(Err.Number, Err.Description, "TratClínicos") Then
            Resume
        End If

    End Sub
    Public Sub TabelaTratCirurgicos()

        On Error GoTo TrataErro

        Dim CON As Short

        CON = 0

        If tbc_TratCirurgicos IsNot Nothing Then
            tbc_TratCirurgicos.Close()
            tbc_TratCirurgicos = Nothing
        End If
        tbc_TratCirurgicos = dbg_Sistema.OpenRecordset("TratCirurgicos")
        tbc_TratCirurgicos.Index = "NOMCIR"

        CON = tbc_TratCirurgicos.RecordCount

        cbo_NUMPRO.Items.Clear()
        cbo_NUMPRO.Items.Add(New MeuItemData(0, "<Todos>"))

        If CON > 0 Then

            tbc_TratCirurgicos.MoveFirst()

            For I = 1 To CON

                ' Items carry NUMCIR as the value and NOMCIR as the text, the pair that
                ' ProcuraProcedimento and the listing calls read back.
                cbo_NUMPRO.Items.Add(New MeuItemData(tbc_TratCirurgicos.Fields("NUMCIR").Value, tbc_TratCirurgicos.Fields("NOMCIR").Value))

                tbc_TratCirurgicos.MoveNext()

                If tbc_TratCirurgicos.EOF Then
                    Exit For
                End If

            Next

        End If

        Exit Sub

TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, "TratCirurgicos") Then
            Resume
        End If

    End Sub

    Public Function ProcuraProcedimento(ByVal CON As Integer) As Short

        Dim TAB As Short
        Dim ACHOU As Boolean = False

        For TAB = 0 To cbo_NUMPRO.Items.Count - 1 Step 1
            If GetItemDataCbox(Me.cbo_NUMPRO, TAB) = CON Then
                ACHOU = True
                Exit For
            End If
        Next

        ' After Exit For, TAB still holds the matching index; without a match the loop ran to the
        ' end and the fallback 0 is used.
        ProcuraProcedimento = IIf(ACHOU, TAB, 0)

    End Function

    Private Sub cbo_TIPPRO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_TIPPRO.SelectedIndexChanged

        Select Case cbo_TIPPRO.SelectedIndex

            Case 0 ' Todos
                cbo_NUMPRO.Items.Clear()
                cbo_NUMPRO.Enabled = False

            Case 1 ' Atendimentos
                cbo_NUMPRO.Items.Clear()
                cbo_NUMPRO.Enabled = False

            Case 2 ' Exames
                Call TabelaExames()
                ' Copies the Enabled state of cbo_TIPPRO, so when the type combo is disabled the
                ' procedure combo stays disabled too.
                cbo_NUMPRO.Enabled = cbo_TIPPRO.Enabled
                cbo_NUMPRO.SelectedIndex = 0

            Case 3 ' Tratamentos Clínicos
                Call TabelaTratClinicos()
                cbo_NUMPRO.Enabled = cbo_TIPPRO.Enabled
                cbo_NUMPRO.SelectedIndex = 0

            Case 4 ' Tratamentos Cirúrgicos
                Call TabelaTratCirurgicos()
                cbo_NUMPRO.Enabled = cbo_TIPPRO.Enabled
                cbo_NUMPRO.SelectedIndex = 0

        End Select

    End Sub
    Private Sub opt_NaoPagante_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opt_NaoPagante.CheckedChanged

        ' CheckedChanged fires for both the option losing the check and the one gaining it; acting
        ' only on the checked one means each of the four handlers enables cbo_Convenios only when
        ' the Convênio option is selected.
        If eventSender.Checked Then
            cbo_Convenios.Enabled = opt_Convenio.Checked
        End If
    End Sub

    Private Sub opt_Particular_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opt_Particular.CheckedChanged

        If eventSender.Checked Then
            cbo_Convenios.Enabled = opt_Convenio.Checked
        End If

    End Sub

    Private Sub opt_Convenio_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opt_Convenio.CheckedChanged

        If eventSender.Checked Then
            cbo_Convenios.Enabled = opt_Convenio.Checked
        End If

    End Sub

    Private Sub opt_Geral_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opt_Geral.CheckedChanged

        If eventSender.Checked Then
            cbo_Convenios.Enabled = opt_Convenio.Checked
        End If

    End Sub

    Private Sub cmd_Imprimir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Imprimir.Click

        Call EditarImprimirCadastro()

    End Sub
    Private Sub cmd_Visualizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Visualizar.Click

        Call VisualizaListagem()

    End Sub
    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click

        Call EditarCancelarCadastro()

    End Sub

    Public Sub TabelaMedicos()

        cbo_Medicos.Items.Clear()

        If vag_MEDUSU <> 0 Then

            cbo_Medicos.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))

        Else

            cbo_Medicos.Items.Add(New MeuItemData(0, "<Todos>"))

            For i = 1 To vag_QTDMED Step 1

                ' The arrays are read from 1 to vag_QTDMED, and entries whose vag_CANMED flag is
                ' True are left out.
                If Not vag_CANMED(i) Then ' Médico ativo
                    cbo_Medicos.Items.Add(New MeuItemData(vag_NUMMED(i), vag_SIGMED(i)))
                End If

            Next i

        End If

    End Sub

    Public Sub TabelaConvenios()
        'Tabela referente ao arquivo de Convênios - somente os conveniados
        On Error GoTo TrataErro

        Dim I As Short

        ' Only rows with NUMCON above 1 are read, sorted by acronym and then plan.
        SelCon = "select all NUMCON, SIGCON, PLACON, STATUS from Convenios " & "where NUMCON > 1 " & "order by SIGCON, PLACON"

        'Abertura do recordset para alimentação do combo de Convênios
        tbc_Convenios = dbg_Sistema.OpenRecordset(SelCon)

        Dim qtdcon As Short

        ' MoveLast fills the DAO dynaset, so RecordCount gives the full number of rows rather than
        ' only those visited so far; it is skipped on an empty result.
        If Not tbc_Convenios.EOF Then tbc_Convenios.MoveLast()
        qtdcon = tbc_Convenios.RecordCount

        cbo_Convenios.Items.Clear()

        If qtdcon > 0 Then

            tbc_Convenios.MoveFirst()

            For I = 0 To qtdcon - 1

                ' The label is the trimmed SIGCON, followed by "-" and the plan when PLACON is
                ' non-null and not blank, and by " (Inativo)" when STATUS is not True. Example:
                ' "ABC " with plan " Ouro" and inactive becomes "ABC-Ouro (Inativo)".
                If tbc_Convenios.Fields("STATUS").Value = True Then
                    ' Null plans are handled in their own branch so that only non-null PLACON
                    ' values reach Trim.
                    If IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                        cbo_Convenios.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value)))
                    Else
                        cbo_Convenios.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "")))
                    End If
                Else
                    If IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                        cbo_Convenios.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & " (Inativo)"))
                    Else
                        cbo_Convenios.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "") & " (Inativo)"))
                    End If
                End If

                tbc_Convenios.MoveNext()

            Next

        End If

        Exit Sub

TrataErro:

        ' Same retry-or-stop handling through mdg_TrataErro as the procedure tables.
        If mdg_TrataErro(Err.Number, Err.Description, "Convênios") Then
            Resume
        End If


    End Sub

    Public Sub VariaveisLimpa()

        cbo_Medicos.SelectedIndex = 0
        ' The string is day/month/year, so CDate reads it as the first of the current month under
        ' a day-first culture; the range defaults to month start through today.
        txt_DataInicio.Value = CDate("01/" & Month(Today) & "/" & Year(Today))
        txt_DataFim.Value = Today()

        ' With no convênios, the Convênio option is disabled and its combo hidden, so TIPO can
        ' never be read from an empty combo.
        If cbo_Convenios.Items.Count <> 0 Then
            cbo_Convenios.SelectedIndex = 0
        Else
            opt_Convenio.Enabled = False
            cbo_Convenios.Visible = False
        End If

        cbo_TIPPRO.SelectedIndex = 0

        ' Checking this option runs its handler, which disables cbo_Convenios.
        opt_Geral.Checked = True

        Cbo_Vias.Items.Clear()
        ' The item value is the number of copies that EditarImprimirCadastro copies into QtdVia.
        Cbo_Vias.Items.Add(New MeuItemData(1, "1 via"))
        Cbo_Vias.Items.Add(New MeuItemData(2, "2 vias"))
        Cbo_Vias.Items.Add(New MeuItemData(3, "3 vias"))
        Cbo_Vias.SelectedIndex = 0

        chk_QuebraPagina.CheckState = CheckState.Checked

    End Sub

    Public Sub EditarImprimirCadastro()
        ' Objetivo desta rotina é imprimir a listagem dos movimentos
        Dim TIPO As Short
        Dim PROCEDIMENTO As Short
        QtdVia = GetItemDataCbox(Me.Cbo_Vias, Cbo_Vias.SelectedIndex)

        ' The range check happens before any argument is built, and focus goes back to the start
        ' date.
        If txt_DataFim.Value < txt_DataInicio.Value Then
            MsgBox("Período inválido, data de início maior que data de término !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            txt_DataInicio.Focus()
            Exit Sub
        End If

        ' TIPO coding: 0 private, 1 non-paying, -1 general, otherwise the selected convênio's
        ' NUMCON. Example: a convênio with NUMCON 7 gives TIPO 7.
        If opt_Particular.Checked Then
            TIPO = 0
        ElseIf opt_NaoPagante.Checked Then
            TIPO = 1
        ElseIf opt_Geral.Checked Then
            TIPO = -1
        Else
            TIPO = GetItemDataCbox(cbo_Convenios, cbo_Convenios.SelectedIndex)
        End If

        Select Case cbo_TIPPRO.SelectedIndex

            Case 1 ' Atendimentos
                PROCEDIMENTO = 0

            Case 2, 3, 4, 7 ' Exames, Tratamentos Clínicos, Tratamentos Cirúrgicos, Afastamentos
                PROCEDIMENTO = GetItemDataCbox(Me.cbo_NUMPRO, cbo_NUMPRO.SelectedIndex)

        End Select


        If Not FuncoesImpressao.mdg_ListaMovimentos(GetItemDataCbox(Me.cbo_Medicos, cbo_Medicos.SelectedIndex), txt_DataInicio.Value, txt_DataFim.Value, TIPO, cbo_TIPPRO.SelectedIndex, PROCEDIMENTO, QtdVia, IIf(chk_QuebraPagina.CheckState = CheckState.Unchecked, False, True)) Then
            MsgBox("Listagem não impressa corretamente !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub
    Public Sub VisualizaListagem()

        Dim TIPO As Short
        Dim PROCEDIMENTO As Short

        ' Same date check and filter coding as printing, but the on-screen view takes no copy
        ' count or page-break flag.
        If txt_DataFim.Value < txt_DataInicio.Value Then
            MsgBox("Perído inválido, data de início maior que data de término !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            txt_DataInicio.Focus()
            Exit Sub
        End If


        If opt_Particular.Checked Then
            TIPO = 0
        ElseIf opt_NaoPagante.Checked Then
            TIPO = 1
        ElseIf opt_Geral.Checked Then
            TIPO = -1
        Else
            TIPO = GetItemDataCbox(cbo_Convenios, cbo_Convenios.SelectedIndex)
        End If

        Select Case cbo_TIPPRO.SelectedIndex

            Case 1 ' Atendimentos
                PROCEDIMENTO = 0

            Case 2, 3, 4, 7 ' Exames, Tratamentos Clínicos, Tratamentos Cirúrgicos, Afastamentos
                PROCEDIMENTO = GetItemDataCbox(Me.cbo_NUMPRO, cbo_NUMPRO.SelectedIndex)

        End Select


        ' MostraMovimentos gets the same first six arguments as mdg_ListaMovimentos, so both
        ' outputs use identical filters.
        If Not frm_VisListagemMovimentos.MostraMovimentos(GetItemDataCbox(Me.cbo_Medicos, cbo_Medicos.SelectedIndex), txt_DataInicio.Value, txt_DataFim.Value, TIPO, cbo_TIPPRO.SelectedIndex, PROCEDIMENTO) Then
            MsgBox("Listagem não mostrada corretamente !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If


    End Sub

    Public Sub EditarCancelarCadastro()
        ' operacao is cleared before Close; FormClosing also clears it and releases the procedure
        ' recordsets.
        Me.operacao = ""
        Me.Close()
    End Sub

    Public Sub ConfiguraToolTipText()

        ' Help text for every filter, frame and button on the form, set once during load.
        ToolTip1.SetToolTip(Me.cbo_Medicos, "Escolha o Médico ou Profissional o qual deseja listar os movimentos")
        ToolTip1.SetToolTip(Me.txt_DataInicio, "Digite a data de início do período o qual deseja a listagem dos movimentos")
        ToolTip1.SetToolTip(Me.txt_DataFim, "Digite a data de termino do período o qual deseja a listagem dos movimentos")
        ToolTip1.SetToolTip(Me.fra_TipoMovimento, "Escolha qual tipo de atendimento deseja listar")
        ToolTip1.SetToolTip(Me.opt_Particular, "Selecione esta opção para listar os movimentos particulares")
        ToolTip1.SetToolTip(Me.opt_NaoPagante, "Selecione esta opção para listar os movimentos não pagantes")
        ToolTip1.SetToolTip(Me.opt_Convenio, "Selecione esta opção para listar os movimentos conveniados")
        ToolTip1.SetToolTip(Me.opt_Geral, "Selecione esta opção para listar os movimentos particulares, não pagantes e conveniados")
        ToolTip1.SetToolTip(Me.cbo_Convenios, "Escolha o convênio/plano o qual deseja listar os movimentos")
        ToolTip1.SetToolTip(Me.fra_Procedimento, "Escolha o tipo de procedimento que deseja listar")
        ToolTip1.SetToolTip(Me.cbo_TIPPRO, "Escolha o tipo de procedimento que deseja listar")
        ToolTip1.SetToolTip(Me.cbo_NUMPRO, "Escolha o procedimento que deseja listar")
        ToolTip1.SetToolTip(Me.fra_QuantidadeVias, "Escolha a quantidade de vias a ser impressa da listagem dos movimentos")
        ToolTip1.SetToolTip(Me.Cbo_Vias, "Selecione a quantidade de vias que deseja imprimir a listagem dos movimentos")
        ToolTip1.SetToolTip(Me.chk_QuebraPagina, "Selecione esta opção para relatório com quebra de página para cada médico/profissional e para o resumo")
        ToolTip1.SetToolTip(Me.cmd_Imprimir, "Imprime listagem")
        ToolTip1.SetToolTip(Me.cmd_Visualizar, "Visualiza listagem simplificada em vídeo ")
        ToolTip1.SetToolTip(Me.cmd_Cancelar, "Finaliza impressão da listagem")

    End Sub

End Class
