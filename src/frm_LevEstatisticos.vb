' Builds a statistical survey of patient histories: on load it fills the filter combos from global
' arrays and DAO tables, and on Processar it turns the chosen filters into one Jet SQL WHERE
' clause over Historicos joined to Pacientes. The filter combos begin with an entry meaning all at
' index 0. Combo or text filters left at index 0 or blank add no condition, while the date range
' is always applied, and the age range is applied unless chk_Idade is checked. The procedure-type
' combo decides which lookup table refills the procedure combo, and the recordsets behind it are
' closed and reopened on each change. Processing leaves the filtered result in tbc_Levantamento
' and a plain period query in tbc_HistoricosPer, then opens the result form only when the period
' query has rows.
Option Strict Off
Option Explicit On
Friend Class frm_LevEstatisticos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lookup recordsets that feed the filter combos; only the exam, clinical and surgical ones are
    ''' closed in FormClosed and reopened on each procedure-type change.
    ''' </summary>
    Dim tbc_Convenios As DAO.Recordset
    Dim tbc_Diagnosticos As DAO.Recordset
    Dim tbc_Exames As DAO.Recordset
    Dim tbc_TratClinicos As DAO.Recordset
    Dim tbc_TratCirurgicos As DAO.Recordset

    ''' <summary>
    ''' Public recordsets; cmd_Processar_Click assigns tbc_Levantamento and tbc_HistoricosPer and
    ''' leaves them open when it opens the result form.
    ''' </summary>
    Public tbc_Pacientes As DAO.Recordset
    Public tbc_HistoricosGer As DAO.Recordset
    Public tbc_HistoricosPer As DAO.Recordset
    Public tbc_Levantamento As DAO.Recordset

    ''' <summary>
    ''' SQL text last used to open each lookup recordset, set by the matching Tabela routine.
    ''' </summary>
    Dim SelectCon As String
    Dim SelectExa As String
    Dim SelectDia As String
    Dim SelectCli As String
    Dim SelectCir As String

    Private Sub frm_LevEstatisticos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        FuncoesDiversas.mdg_CentralizaFormulario(Me, 0)

        ' The fill routines must run before the SelectedIndex = 0 assignments below, because index
        ' 0 is the first entry each routine adds.
        TabelaMedicos()
        TabelaConvenios()
        OpcoesSexo()
        OpcoesEstadoCivil()
        OpcoesCor()
        OpcoesTipoProcedimento()
        TabelaDiagnosticos()

        cbo_MEDICO.SelectedIndex = 0                        'Define padrão do médico inicial

        txt_PeriodoInicio.Value = CDate("01/01/1980")      'Define periodo inicial ano de 1980
        txt_PeriodoFim.Value = Today                        'Define periodo final com data de hoje 

        ' With these defaults the age clause covers 0 up to, but not including, 120 years.
        txt_IdadeMinima.Text = 0            'Define idade mínima em 0 (zero) anos
        txt_IdadeMaxima.Text = 120          'Define idade máxima em 120 anos

        txt_Dia.Text = "" 			            'Data de nascimento (dia)
        txt_Mes.Text = "" 			            'Data de nascimento (mês)

        cbo_NUMCON.SelectedIndex = 0        'Define padrão do convênio/plano em <Todos>
        cbo_ECIPAC.SelectedIndex = 0        'Define padrão do estado civil em <Todos>
        cbo_SEXPAC.SelectedIndex = 0        'Define padrão do sexo em <Todos>
        cbo_CORPAC.SelectedIndex = 0        'Define padrão da cor em <Todos>
        txt_Profisao.Text = ""     		'Define padrão da profissão em nenhum

        ' Selecting index 0 raises SelectedIndexChanged when the index changes, and that handler
        ' clears and disables cbo_NUMPRO.
        cbo_TIPPRO.SelectedIndex = 0        'Define tipo de procedimento em "<Todos>"
        txt_Historico.Text = ""		        'Define histórico (expressão) em nenhum
        cbo_NUMDIA.SelectedIndex = 0        'Define padrão número de diagnóstico em <Todos>

        ConfiguraToolTipText()

    End Sub

  Private Sub frm_LevEstatisticos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Sets the parent's help topic each time this form becomes active, so help follows the
        ' active child.
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Levantamentos Estatísticos")
    End Sub

    Private Sub frm_LevEstatisticos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closes the three procedure lookup recordsets, which are the ones the Tabela routines
        ' close and reopen on demand.
        If Not tbc_Exames Is Nothing Then
            tbc_Exames.Close()
            tbc_Exames = Nothing
        End If
        If Not tbc_TratClinicos Is Nothing Then
            tbc_TratClinicos.Close()
            tbc_TratClinicos = Nothing
        End If
        If Not tbc_TratCirurgicos Is Nothing Then
            tbc_TratCirurgicos.Close()
            tbc_TratCirurgicos = Nothing
        End If
    End Sub

    Private Sub txt_IdadeMinima_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_IdadeMinima.KeyPress
        ' Passes the key code through mdg_NumeroInteiro, and the returned code replaces the typed
        ' character. A returned 0 marks the key handled so it is discarded. The other three
        ' numeric boxes use the same pattern.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = FuncoesControle.mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_IdadeMaxima_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_IdadeMaxima.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = FuncoesControle.mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub chk_Idade_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Idade.CheckedChanged
        ' Desconsidera idade
        If chk_Idade.CheckState Then
            txt_IdadeMinima.Enabled = False
            txt_IdadeMaxima.Enabled = False
        Else
            txt_IdadeMinima.Enabled = True
            txt_IdadeMaxima.Enabled = True
        End If
    End Sub

    Private Sub txt_Dia_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Dia.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = FuncoesControle.mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_Mes_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Mes.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = FuncoesControle.mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cbo_TIPPRO_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_TIPPRO.SelectedIndexChanged
        Select Case cbo_TIPPRO.SelectedIndex
            Case 0
                cbo_NUMPRO.Items.Clear()
                cbo_NUMPRO.Enabled = False
            Case 1
                cbo_NUMPRO.Items.Clear()
                cbo_NUMPRO.Enabled = False
            Case 2
                TabelaExames()
                ' Follows the type combo's enabled state instead of forcing True.
                cbo_NUMPRO.Enabled = cbo_TIPPRO.Enabled
                cbo_NUMPRO.SelectedIndex = 0
            Case 3
                TabelaTratClinicos()
                cbo_NUMPRO.Enabled = cbo_TIPPRO.Enabled
                cbo_NUMPRO.SelectedIndex = 0
            Case 4
                TabelaTratCirurgicos()
                cbo_NUMPRO.Enabled = cbo_TIPPRO.Enabled
                cbo_NUMPRO.SelectedIndex = 0
        End Select
    End Sub

    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        ' Closes only on Yes; DefaultButton2 makes No the default.
        If MsgBox("Finaliza processamento do levantamento ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then Me.Close()
    End Sub

    Private Sub cmd_Processar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Processar.Click
        ' Validates the birth day and month, then appends one condition per active filter to
        ' Where, each ending in " and ". The last " and " is trimmed before the query opens.
        Dim Where As String   'Processa todos os prontuários (históricos) de acordo com as seleções
        Dim Mes_Ano_Inicio, Mes_Ano_Nasc As Object
        Dim Mes_Ano_Fim As String
        Dim txt_Texto As String
        Dim txt_Auxiliar As String
        Dim mvar_Auxiliar As String
        Dim x As Short
        Dim DiaDoMes As Integer

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        FuncoesDiversas.mdg_MostraMensagem(" Processando BD")

        Where = "" 'Define a string principal da query

        If Trim(txt_Mes.Text) <> "" Then
            'Verifica o mês
            If CShort(txt_Mes.Text) < 1 Or CShort(txt_Mes.Text) > 12 Then
                MsgBox("Mês inválido, digite valor de 1 à 12 !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                txt_Mes.Focus()
                Exit Sub
            End If
        End If

        ' Picks the largest allowed day for the chosen month. February allows 29 because no year
        ' is involved.
        Select Case Trim(txt_Mes.Text)
            Case 1, 3, 5, 7, 8, 10, 12 : DiaDoMes = 31
            Case 2 : DiaDoMes = 29
            Case 4, 6, 9, 11 : DiaDoMes = 30
            Case Else : DiaDoMes = 31
        End Select

        If Trim(txt_Dia.Text) <> "" Then
            'Verifica o dia
            If CShort(txt_Dia.Text) < 1 Or CShort(txt_Dia.Text) > DiaDoMes Then
                MsgBox("Dia inválido para o mês selecionado, digite valor de 1 à " & DiaDoMes & " !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                txt_Dia.Focus()
                Exit Sub
            End If
        End If

        If cbo_MEDICO.SelectedIndex <> 0 Then   ' Se todos está marcado não entra no loop
            ' GetItemDataCbox yields the value stored with the selected item, here the doctor
            ' number passed to MeuItemData.
            Where = "Historicos.MEDICO = " & FuncoesDiversas.GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex) & " and "
        End If

        ' A Jet expression that turns each row's DATHIS into a yyyymmdd number, so the range test
        ' compares integers. The form's dates are encoded the same way; for example, the default
        ' start becomes 19800101. Both bounds are inclusive.
        Mes_Ano_Inicio = "(Clng(Year(Historicos.DATHIS) & Format(Month(Historicos.DATHIS), '00') & Format(Day(Historicos.DATHIS), '00')))"  'Define mês inicial
        Mes_Ano_Nasc = CInt(Year(txt_PeriodoInicio.Value) & Format(Month(txt_PeriodoInicio.Value), "00") & Format(txt_PeriodoInicio.Value.Day, "00"))

        Mes_Ano_Fim = CInt(Year(txt_PeriodoFim.Value) & Format(Month(txt_PeriodoFim.Value), "00") & Format(txt_PeriodoFim.Value.Day, "00"))
        ' The date range clause is always appended, so Where always ends in " and " when it is
        ' trimmed further down.
        Where = Where & Mes_Ano_Inicio & " >= " & Mes_Ano_Nasc & " and " & Mes_Ano_Inicio & " <= " & Mes_Ano_Fim & " and "

        If cbo_NUMCON.SelectedIndex <> 0 Then   ' Se todos está marcado não entra no loop
            Where = Where & "Historicos.NUMCON = " & FuncoesDiversas.GetItemDataCbox(cbo_NUMCON, cbo_NUMCON.SelectedIndex) & " and "
        End If

        If chk_Idade.CheckState = 0 Then
            ' Age is measured in days at the visit date, using 365.25 days per year truncated by
            ' Int; the minimum is inclusive and the maximum exclusive. Example: 18 to 65 gives >=
            ' 6574 (from 6574.5) and < 23741 (from 23741.25).
            Where = Where & "(DateDiff('d', Pacientes.DTNPAC, Historicos.DATHIS) >= " & Str(Int(CDbl(txt_IdadeMinima.Text) * 365.25)) & " and " & "DateDiff('d', Pacientes.DTNPAC, Historicos.DATHIS) <  " & Str(Int(CDbl(txt_IdadeMaxima.Text) * 365.25)) & ") and "
        End If

        ' Birth day and month filter DTNPAC independently, so a month alone selects everyone born
        ' in that month of any year.
        If txt_Dia.Text <> "" Then Where = Where & " Day(DTNPAC) = " & CShort(txt_Dia.Text) & " and "
        If txt_Mes.Text <> "" Then Where = Where & " Month(DTNPAC) = " & CShort(txt_Mes.Text) & " and "
        ' Prefix match with the Jet "*" wildcard. Single quotes are doubled so the text stays
        ' inside the SQL literal.
        If txt_Profisao.Text <> "" Then Where = Where & " PROPAC LIKE '" & Replace(txt_Profisao.Text, "'", "''") & "*' and "

        If cbo_ECIPAC.SelectedIndex <> 0 Then
            ' The selected index itself is used as the stored code. This depends on the combo
            ' order matching the global arrays loaded by the Opcoes routines.
            Where = Where & "Pacientes.ECIPAC = " & CStr(cbo_ECIPAC.SelectedIndex) & " and "
        End If

        If cbo_SEXPAC.SelectedIndex <> 0 Then
            Where = Where & "Pacientes.SEXPAC = " & CStr(cbo_SEXPAC.SelectedIndex) & " and "
        End If

        If cbo_CORPAC.SelectedIndex <> 0 Then
            Where = Where & "Pacientes.CORPAC = " & CStr(cbo_CORPAC.SelectedIndex) & " and "
        End If

        If cbo_TIPPRO.SelectedIndex <> 0 Then
            ' The type matches if any of TI1PRO, TI2PRO or TI3PRO equals the combo index.
            Where = Where & "(Historicos.TI1PRO = " & CStr(cbo_TIPPRO.SelectedIndex) & " or "
            Where = Where & "Historicos.TI2PRO = " & CStr(cbo_TIPPRO.SelectedIndex) & " or "
            Where = Where & "Historicos.TI3PRO = " & CStr(cbo_TIPPRO.SelectedIndex) & ") and "
        End If

        If cbo_NUMPRO.SelectedIndex <> 0 And cbo_TIPPRO.SelectedIndex > 1 Then
            Where = Where & "(Historicos.NU1PRO = " & FuncoesDiversas.GetItemDataCbox(cbo_NUMPRO, cbo_NUMPRO.SelectedIndex) & " or "
            Where = Where & "Historicos.NU2PRO = " & FuncoesDiversas.GetItemDataCbox(cbo_NUMPRO, cbo_NUMPRO.SelectedIndex) & " or "
            Where = Where & "Historicos.NU3PRO = " & FuncoesDiversas.GetItemDataCbox(cbo_NUMPRO, cbo_NUMPRO.SelectedIndex) & ") and "
        End If

        If cbo_NUMDIA.SelectedIndex <> 0 Then
            ' The same three-column match, applied to the diagnosis code.
            Where = Where & "(Historicos.NU1DIA = " & FuncoesDiversas.GetItemDataCbox(cbo_NUMDIA, cbo_NUMDIA.SelectedIndex) & " or "
            Where = Where & "Historicos.NU2DIA = " & FuncoesDiversas.GetItemDataCbox(cbo_NUMDIA, cbo_NUMDIA.SelectedIndex) & " or "
            Where = Where & "Historicos.NU3DIA = " & FuncoesDiversas.GetItemDataCbox(cbo_NUMDIA, cbo_NUMDIA.SelectedIndex) & ") and "
        End If

        ' Splits the text on ";" into terms, and each term becomes a contains-match on TXTHIS.
        ' Terms are ANDed, so "a;b" needs both. An empty term, as in "a;;b", yields Like '**'. The
        ' last term, which has no trailing ";", is added after the loop.
        If Len(Trim(txt_Historico.Text)) <> 0 Then
            txt_Texto = Trim(txt_Historico.Text)
            txt_Auxiliar = ""
            mvar_Auxiliar = ""
            For x = 1 To Len(txt_Texto)
                If Mid(txt_Texto, x, 1) = ";" Then
                    mvar_Auxiliar = mvar_Auxiliar & "Historicos.TXTHIS Like '*" & Replace(txt_Auxiliar, "'", "''") & "*' and "
                    txt_Auxiliar = ""
                Else
                    txt_Auxiliar = txt_Auxiliar & Mid(txt_Texto, x, 1)
                End If
            Next
            If Len(txt_Auxiliar) > 0 Then
                mvar_Auxiliar = mvar_Auxiliar & "Historicos.TXTHIS Like '*" & Replace(txt_Auxiliar, "'", "''") & "*' and "
                txt_Auxiliar = ""
            End If
            Where = Where & mvar_Auxiliar

        End If

        ' Drops the final " and ", which is 5 characters.
        Where = Mid(Where, 1, (Len(Where) - 5))

        'Faz a query dos prontuários (históricos)
        tbc_Levantamento = dbg_Sistema.OpenRecordset("SELECT * FROM Historicos INNER JOIN Pacientes ON Historicos.numpac  =  Pacientes.numpac WHERE " & Where & " order by Pacientes.nompac, Pacientes.numpac")

        'define where em históricos no período correto
        Mes_Ano_Inicio = "(Clng(Year(DATHIS) & Format(Month(DATHIS), '00') & Format(Day(DATHIS), '00')))"  'Define mês inicial
        ' Second query: the same period on Historicos alone, with DATHIS unqualified because no
        ' join is present. Where is rebuilt from scratch, so none of the other filters carry over.
        Mes_Ano_Nasc = CInt(Year(txt_PeriodoInicio.Value) & Format(Month(txt_PeriodoInicio.Value), "00") & Format(txt_PeriodoInicio.Value.Day, "00"))
        Mes_Ano_Fim = CInt(Year(txt_PeriodoFim.Value) & Format(Month(txt_PeriodoFim.Value), "00") & Format(txt_PeriodoFim.Value.Day, "00"))

        Where = Mes_Ano_Inicio & " >= " & Mes_Ano_Nasc & " and " & Mes_Ano_Inicio & " <= " & Mes_Ano_Fim


        'Query dos históricos dentro período
        tbc_HistoricosPer = dbg_Sistema.OpenRecordset("SELECT ALL * FROM Historicos WHERE " & Where)

        ' Clears the status message shown at the start.
        FuncoesDiversas.mdg_MostraMensagem(" ")

        Cursor.Current = System.Windows.Forms.Cursors.Default
        'Mostra os resultados do processamento
        If tbc_HistoricosPer.RecordCount Then
            ' Only the period query's row count decides whether the result form opens. An empty
            ' tbc_Levantamento still opens it when the period has histories.
            FuncoesDiversas.mdg_LerFormulario(My.Forms.frm_ResultadoLevantamento, 0, 9) ' abre tela de resultado do levantamento
        Else
            MsgBox("Não há nenhum prontuário(histórico) cadastrado no período.")
        End If

    End Sub

    Sub TabelaMedicos()
        ' Item 0 carries value 0 for all doctors. When vag_MEDUSU is nonzero, only the doctor at
        ' that position in the global arrays is offered; otherwise entries 1 to vag_QTDMED are
        ' listed.
        cbo_MEDICO.Items.Clear()
        cbo_MEDICO.Items.Add(New MeuItemData(0, "Consultório (todos)"))
        If vag_MEDUSU Then
            cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        Else
            Dim n As Short
            For n = 1 To vag_QTDMED
                cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(n), vag_SIGMED(n)))
            Next
        End If
    End Sub

    '  Preenche as opções de Sexo
    Sub OpcoesSexo()
        Dim n As Short

        cbo_SEXPAC.Items.Clear()
        cbo_SEXPAC.Items.Insert(n, "<Todos>")
        For n = 1 To UBound(vag_SEXOOO)
            cbo_SEXPAC.Items.Insert(n, vag_SEXOOO(n))
        Next
    End Sub

    '  Preenche as opções de Estado Civil
    Sub OpcoesEstadoCivil()
        ' Same layout as OpcoesSexo: the combo index equals the array index.
        Dim n As Short

        cbo_ECIPAC.Items.Clear()
        cbo_ECIPAC.Items.Insert(n, "<Todos>")
        For n = 1 To UBound(vag_ESTCIV)
            cbo_ECIPAC.Items.Insert(n, vag_ESTCIV(n))
        Next
    End Sub

    '  Preenche as opções de Cor
    Sub OpcoesCor()
        ' Same layout as OpcoesSexo: the combo index equals the array index.
        Dim n As Short

        cbo_CORPAC.Items.Clear()
        cbo_CORPAC.Items.Insert(n, "<Todos>")
        For n = 1 To UBound(vag_CORRRR)
            cbo_CORPAC.Items.Insert(n, vag_CORRRR(n))
        Next
    End Sub

    '  Preenche as opções do combo dos convenios
    Sub TabelaConvenios()
        Dim x, j As Short

        On Error GoTo TrataErro

        ' Lists NUMCON values above -1, sorted by abbreviation and then by plan.
        SelectCon = "select all NUMCON, SIGCON, PLACON, STATUS from Convenios where NUMCON > -1 order by SIGCON, PLACON"
        tbc_Convenios = dbg_Sistema.OpenRecordset(SelectCon, , DAO.RecordsetOptionEnum.dbReadOnly)
        ' MoveLast makes the DAO RecordCount reflect every row. It is skipped on an empty set,
        ' where MoveLast would raise an error.
        If Not tbc_Convenios.EOF Then tbc_Convenios.MoveLast()
        x = tbc_Convenios.RecordCount
        cbo_NUMCON.Items.Clear()
        cbo_NUMCON.Items.Add(New MeuItemData(0, "<Todos>"))

        If x > 0 Then
            ' MoveFirst runs only when x > 0, since it also fails on an empty recordset.
            tbc_Convenios.MoveFirst()
            For j = 1 To x
                ' The label is the trimmed abbreviation, plus "-plan" when the plan is non-null
                ' and non-blank, plus " (Inativo)" when STATUS is not True.
                If tbc_Convenios.Fields("STATUS").Value = True Then
                    If IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                        cbo_NUMCON.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value)))
                    Else
                        cbo_NUMCON.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "")))
                    End If
                Else
                    If IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                        cbo_NUMCON.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & " (Inativo)"))
                    Else
                        cbo_NUMCON.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "") & " (Inativo)"))
                    End If
                End If
                tbc_Convenios.MoveNext()
            Next
        End If
        Exit Sub

' Hands the error to mdg_TrataErro with a table label. True retries the failing statement through
' Resume; any other result ends the routine.
TrataErro:
        Dim ErrorNumber As Short
        With Err()
            ErrorNumber = .Number
            If mdg_TrataErro(ErrorNumber, .Description, "Convênios") = True Then Resume
        End With
    End Sub

    Sub OpcoesTipoProcedimento()
        Dim n As Short
        Dim Itens(4) As String

        ' Index order matters: cmd_Processar_Click compares this index with TI1PRO to TI3PRO, and
        ' cbo_TIPPRO_SelectedIndexChanged maps 2, 3 and 4 to the exam, clinical and surgical
        ' lists.
        Itens(0) = "<Todos>"
        Itens(1) = "Consulta"
        Itens(2) = "Exame"
        Itens(3) = "Trat.Clínico"
        Itens(4) = "Trat.Cirúrgico"

        cbo_TIPPRO.Items.Clear()
        For n = 0 To UBound(Itens)
            cbo_TIPPRO.Items.Insert(n, Itens(n))
        Next
    End Sub

    '  Preenche as opções do combo dos exames
    Sub TabelaExames()
        Dim x, j As Short

        On Error GoTo TrataErro

        SelectExa = "select all * from Exames where NUMEXA > 0 order by NOMEXA"
        ' Closes the previous exam recordset before reopening, since each type change calls this
        ' routine again.
        If Not tbc_Exames Is Nothing Then
            tbc_Exames.Close()
            tbc_Exames = Nothing
        End If
        tbc_Exames = dbg_Sistema.OpenRecordset(SelectExa, , DAO.RecordsetOptionEnum.dbReadOnly)
        If Not tbc_Exames.EOF Then tbc_Exames.MoveLast()
        x = tbc_Exames.RecordCount
        cbo_NUMPRO.Items.Clear()
        cbo_NUMPRO.Items.Add(New MeuItemData(0, "<Todos>"))

        If x > 0 Then
            tbc_Exames.MoveFirst()

            For j = 1 To x
                cbo_NUMPRO.Items.Add(New MeuItemData(tbc_Exames.Fields("NUMEXA").Value, tbc_Exames.Fields("NOMEXA").Value))
                tbc_Exames.MoveNext()
            Next
        End If
        Exit Sub

TrataErro:
        Dim ErrorNumber As Short
        With Err()
            ErrorNumber = .Number
            If mdg_TrataErro(ErrorNumber, .Description, "Exames") = True Then Resume
        End With
    End Sub

    '  Preenche as opções do combo dos tratamentos clínicos
    Sub TabelaTratClinicos()
        Dim x, j As Short

        On Error GoTo TrataErro

        ' Same close, reopen and fill pattern as TabelaExames, using TratClinicos.
        SelectCli = "select * from TratClinicos where NUMCLI > 0 order by NOMCLI"
        If Not tbc_TratClinicos Is Nothing Then
            tbc_TratClinicos.Close()
            tbc_TratClinicos = Nothing
        End If
        tbc_TratClinicos = dbg_Sistema.OpenRecordset(SelectCli, , DAO.RecordsetOptionEnum.dbReadOnly)
        If Not tbc_TratClinicos.EOF Then tbc_TratClinicos.MoveLast()
        x = tbc_TratClinicos.RecordCount
        cbo_NUMPRO.Items.Clear()
        cbo_NUMPRO.Items.Add(New MeuItemData(0, "<Todos>"))

        If x > 0 Then
            tbc_TratClinicos.MoveFirst()
            For j = 1 To x
                cbo_NUMPRO.Items.Add(New MeuItemData(tbc_TratClinicos.Fields("NUMCLI").Value, tbc_TratClinicos.Fields("NOMCLI").Value))
                tbc_TratClinicos.MoveNext()
            Next
        End If
        Exit Sub

TrataErro:
        Dim ErrorNumber As Short
        With Err()
            ErrorNumber = .Number
            If mdg_TrataErro(ErrorNumber, .Description, "TratClínicos") = True Then Resume
        End With
    End Sub

    '  Preenche as opções do combo dos tratamentos cirúrgicos
    Sub TabelaTratCirurgicos()
        Dim x, j As Short

        On Error GoTo TrataErro

        ' Same close, reopen and fill pattern as TabelaExames, using TratCirurgicos.
        SelectCir = "select all * from TratCirurgicos where NUMCIR > 0 order by NOMCIR"
        If Not tbc_TratCirurgicos Is Nothing Then
            tbc_TratCirurgicos.Close()
            tbc_TratCirurgicos = Nothing
        End If
        tbc_TratCirurgicos = dbg_Sistema.OpenRecordset(SelectCir, , DAO.RecordsetOptionEnum.dbReadOnly)
        If Not tbc_TratCirurgicos.EOF Then tbc_TratCirurgicos.MoveLast()
        x = tbc_TratCirurgicos.RecordCount
        cbo_NUMPRO.Items.Clear()
        cbo_NUMPRO.Items.Add(New MeuItemData(0, "<Todos>"))

        If x > 0 Then
            tbc_TratCirurgicos.MoveFirst()
            For j = 1 To x
                cbo_NUMPRO.Items.Add(New MeuItemData(tbc_TratCirurgicos.Fields("NUMCIR").Value, tbc_TratCirurgicos.Fields("NOMCIR").Value))
                tbc_TratCirurgicos.MoveNext()
            Next
        End If
        Exit Sub

TrataErro:
        Dim ErrorNumber As Short
        With Err()
            ErrorNumber = .Number
            If mdg_TrataErro(ErrorNumber, .Description, "TratCirurgicos") = True Then Resume
        End With
    End Sub

    '  Preenche as opções do combo dos diagnósticos
    Sub TabelaDiagnosticos()
        Dim x, j As Short

        On Error GoTo TrataErro

        ' Opened once at load and not reopened; otherwise the same fill pattern as the other
        ' lookup routines.
        SelectDia = "select * from Diagnosticos where NUMDIA > 0 order by NOMDIA"
        tbc_Diagnosticos = dbg_Sistema.OpenRecordset(SelectDia, , DAO.RecordsetOptionEnum.dbReadOnly)
        If Not tbc_Diagnosticos.EOF Then tbc_Diagnosticos.MoveLast()
        x = tbc_Diagnosticos.RecordCount
        cbo_NUMDIA.Items.Clear()
        cbo_NUMDIA.Items.Add(New MeuItemData(0, "<Todos>"))

        If x > 0 Then
            tbc_Diagnosticos.MoveFirst()
            For j = 1 To x
                cbo_NUMDIA.Items.Add(New MeuItemData(tbc_Diagnosticos.Fields("NUMDIA").Value, tbc_Diagnosticos.Fields("NOMDIA").Value))
                tbc_Diagnosticos.MoveNext()
            Next
        End If
        Exit Sub

TrataErro:
        Dim ErrorNumber As Short
        With Err()
            ErrorNumber = .Number
            If mdg_TrataErro(ErrorNumber, .Description, "Diagnósticos") = True Then Resume
        End With
    End Sub

    Sub ConfiguraToolTipText()
        ' Attaches hover hints to each filter control and to both buttons.
        ToolTip1.SetToolTip(Me.cbo_MEDICO, "Escolha o Médico(a) ou Profissional a ser considerado no levantamento")
        ToolTip1.SetToolTip(Me.txt_PeriodoInicio, "Digite o início do período a ser considerado no levantamento")
        ToolTip1.SetToolTip(Me.txt_PeriodoFim, "Digite o termino do período a ser considerado no levantamento")
        ToolTip1.SetToolTip(Me.cbo_NUMCON, "Escolha o convênio/plano a ser considerado no levantamento")
        ToolTip1.SetToolTip(Me.txt_Dia, "Digite o dia de nascimento a ser considerada no levantamento")
        ToolTip1.SetToolTip(Me.txt_Mes, "Digite o mês de nascimento a ser considerada no levantamento")
        ToolTip1.SetToolTip(Me.txt_IdadeMinima, "Digite a idade mínima a ser considerada no levantamento (OBS: idade na data do atendimento)")
        ToolTip1.SetToolTip(Me.txt_IdadeMaxima, "Digite a idade máxima a ser considerada no levantamento (OBS: idade na data do atendimento)")
        ToolTip1.SetToolTip(Me.chk_Idade, "Marque esta opção caso não queira desconsiderar a faixa etária (idade) no levantamento")
        ToolTip1.SetToolTip(Me.cbo_ECIPAC, "Escolha o estado civil a ser considerado no levantamento")
        ToolTip1.SetToolTip(Me.cbo_SEXPAC, "Escolha o sexo a ser considerado no levantamento")
        ToolTip1.SetToolTip(Me.cbo_CORPAC, "Escolha a cor a ser considerado no levantamento")
        ToolTip1.SetToolTip(Me.txt_Profisao, "Digite a profissão a ser considerada no levantamento")
        ToolTip1.SetToolTip(Me.cbo_TIPPRO, "Escolha o tipo de procedimento a ser considerado no levantamento")
        ToolTip1.SetToolTip(Me.cbo_NUMPRO, "Escolha o procedimento a ser considerado no levantamento")
        ToolTip1.SetToolTip(Me.txt_Historico, "Digite as expressões descritas no histórico a serem consideradas no levantamento (digite-as entre ponto e virgula)")
        ToolTip1.SetToolTip(Me.cbo_NUMDIA, "Escolha o diagnóstico a ser considerado no levantamento")
        ToolTip1.SetToolTip(Me.cmd_Processar, "Processa levantamento")
        ToolTip1.SetToolTip(Me.cmd_Fechar, "Finaliza levantamento")

    End Sub

End Class
