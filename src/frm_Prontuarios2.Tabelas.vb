' Fills and searches the lookup combo boxes of the patient form, and resets its patient and
' history fields. Procedure lists for three slots are read from Exames, TratClinicos or
' TratCirurgicos, and diagnosis lists for four slots from Diagnosticos. Each list is read through
' the shared DAO database dbg_Sistema, always with the shared filter FiltroEsp, plus a filter on
' TABCON for procedures. Every loaded list starts with a "<Nenhum>" entry whose item data is 0.
' The Procura functions map a stored id back to a list position, falling back to position 0 when
' the id is absent. TabelaProcedimentos sends a slot and a procedure type to the matching loader,
' AtualizaDiagnosticos reloads the diagnosis lists while keeping the current choices, and the two
' Limpa routines prepare the form for a new patient or history entry.
Imports VB = Microsoft.VisualBasic
Imports System.IO.Compression
Imports System.Net.Http
Imports System.Data.Common
Imports System.Runtime.InteropServices.ComTypes
Partial Public Class frm_Prontuarios2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' IND picks the slot (0, 1 or 2) and TIP picks the action. Any other IND or TIP value changes
    ''' nothing. In every loading branch, the slot's number combo and value box are enabled only as
    ''' far as that slot's type combo cbo_TIPPROn is enabled, so a locked type also keeps its
    ''' procedure locked.
    ''' </summary>
    Public Sub TabelaProcedimentos(IND As Short, TIP As Short)
        '====================================================================================
        ' Carrega Tabela dos Procedimentos do Ciclo IND
        '
        ' TIP = 0 - Limpa Tabela anterior
        ' TIP = 1 - Limpa e Descarrega Tabela anterior
        ' TIP = 2 - Carrega Exames
        ' TIP = 3 - Carrega Tratamentos Clínicos
        ' TIP = 4 - Carrega Tratamentos Cirúrgicos
        ' TIP = 5 - Sem Procedimento
        '====================================================================================
            Select Case IND
                Case 0    'Determina se Ciclo é do Botão 1
                    Select Case TIP
                        ' TIP 0 and TIP 5 do the same thing: the list is emptied and locked, and
                        ' the value is forced to "0" and locked.
                        Case 0
                            cbo_NUMPRO0.Items.Clear()
                            cbo_NUMPRO0.Enabled = False
                            txt_VALPRO0.Text = "0"
                            txt_VALPRO0.Enabled = False
                        ' TIP 1 empties and locks the list but keeps whatever value is typed,
                        ' leaving the value box editable when the type combo is.
                        Case 1
                            cbo_NUMPRO0.Items.Clear()
                            cbo_NUMPRO0.Enabled = False
                            txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
                        Case 2
                            ' The loader puts "<Nenhum>" first, so selecting index 0 leaves the
                            ' slot with no procedure chosen until the user picks one.
                            TabelaExames(0)
                            cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                            cbo_NUMPRO0.SelectedIndex = 0
                            txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
                        Case 3
                            TabelaTratClinicos(0)
                            cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                            cbo_NUMPRO0.SelectedIndex = 0
                            txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
                        Case 4
                            TabelaTratCirurgicos(0)
                            cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                            cbo_NUMPRO0.SelectedIndex = 0
                            txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
                        Case 5
                            cbo_NUMPRO0.Items.Clear()
                            cbo_NUMPRO0.Enabled = False
                            txt_VALPRO0.Text = "0"
                            txt_VALPRO0.Enabled = False
                    End Select
                ' Slot 1 repeats the slot 0 logic on cbo_NUMPRO1, txt_VALPRO1 and cbo_TIPPRO1.
                Case 1   'Determina se Ciclo é do Botão 2
                    Select Case TIP
                        Case 0
                            cbo_NUMPRO1.Items.Clear()
                            cbo_NUMPRO1.Enabled = False
                            txt_VALPRO1.Text = "0"
                            txt_VALPRO1.Enabled = False
                        Case 1
                            cbo_NUMPRO1.Items.Clear()
                            cbo_NUMPRO1.Enabled = False
                            txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
                        Case 2
                            TabelaExames(1)
                            cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                            cbo_NUMPRO1.SelectedIndex = 0
                            txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
                        Case 3
                            TabelaTratClinicos(1)
                            cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                            cbo_NUMPRO1.SelectedIndex = 0
                            txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
                        Case 4
                            TabelaTratCirurgicos(1)
                            cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                            cbo_NUMPRO1.SelectedIndex = 0
                            txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
                        Case 5
                            cbo_NUMPRO1.Items.Clear()
                            cbo_NUMPRO1.Enabled = False
                            txt_VALPRO1.Text = "0"
                            txt_VALPRO1.Enabled = False
                    End Select
                ' Slot 2 repeats the same logic on cbo_NUMPRO2, txt_VALPRO2 and cbo_TIPPRO2.
                Case 2   'Determina se Ciclo é do Botão 3
                    Select Case TIP
                        Case 0
                            cbo_NUMPRO2.Items.Clear()
                            cbo_NUMPRO2.Enabled = False
                            txt_VALPRO2.Text = "0"
                            txt_VALPRO2.Enabled = False
                        Case 1
                            cbo_NUMPRO2.Items.Clear()
                            cbo_NUMPRO2.Enabled = False
                            txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
                        Case 2
                            TabelaExames(2)
                            cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                            cbo_NUMPRO2.SelectedIndex = 0
                            txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
                        Case 3
                            TabelaTratClinicos(2)
                            cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                            cbo_NUMPRO2.SelectedIndex = 0
                            txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
                        Case 4
                            TabelaTratCirurgicos(2)
                            cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                            cbo_NUMPRO2.SelectedIndex = 0
                            txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
                        Case 5
                            cbo_NUMPRO2.Items.Clear()
                            cbo_NUMPRO2.Enabled = False
                            txt_VALPRO2.Text = "0"
                            txt_VALPRO2.Enabled = False
                    End Select
            End Select

    End Sub
    ''' <summary>
    ''' Rebuilds one procedure slot's combo from the Exames rows allowed by FiltroEsp and the
    ''' current TABCON. Each item carries NUMEXA as item data and NOMEXA as text. The query and
    ''' recordset are kept in the shared SelectExa and tbc_Exames.
    ''' </summary>
    Public Sub TabelaExames(IND As Short)
        '====================================================================================
        ' Carrega Tabela de Exames quando estiver coerente com a Tabela de Convênio 
        '====================================================================================
        On Error GoTo TrataErro

        ' Keeps rows whose TABEXA is 0 or equals TABCON; for example, TABCON = 3 gives "(TABEXA =
        ' 0 or TABEXA = 3)".
        FiltroTab = "(TABEXA = 0 or TABEXA = " & TABCON & ")"
        SelectExa = "select * from Exames where " & FiltroEsp & " and " & FiltroTab & " order by NOMEXA"
        ' Opened read-only because the rows are only listed, never edited here.
        tbc_Exames = dbg_Sistema.OpenRecordset(SelectExa, , DAO.RecordsetOptionEnum.dbReadOnly)
        ' DAO reports in RecordCount only the rows visited so far, so the cursor is moved to the
        ' end first. This is skipped on an empty result, where there is no last row to move to.
        If tbc_Exames.RecordCount > 0 Then tbc_Exames.MoveLast()
        Dim QtdReg As Short = tbc_Exames.RecordCount
        Select Case IND
            Case 0
                cbo_NUMPRO0.Items.Clear()
                cbo_NUMPRO0.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If QtdReg > 0 Then
                    ' Returns to the first row after MoveLast so the loop reads every row in
                    ' NOMEXA order.
                    tbc_Exames.MoveFirst()
                    For I = 1 To QtdReg
                        ' The item data (NUMEXA) is what ProcuraProcedimento later matches
                        ' against.
                        cbo_NUMPRO0.Items.Add(New MeuItemData(tbc_Exames.Fields("NUMEXA").Value, tbc_Exames.Fields("NOMEXA").Value))
                        tbc_Exames.MoveNext()
                    Next
                End If
            Case 1
                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If QtdReg > 0 Then
                    tbc_Exames.MoveFirst()
                    For I = 1 To QtdReg
                        cbo_NUMPRO1.Items.Add(New MeuItemData(tbc_Exames.Fields("NUMEXA").Value, tbc_Exames.Fields("NOMEXA").Value))
                        tbc_Exames.MoveNext()
                    Next
                End If
            Case 2
                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If QtdReg > 0 Then
                    tbc_Exames.MoveFirst()
                    For I = 1 To QtdReg
                        cbo_NUMPRO2.Items.Add(New MeuItemData(tbc_Exames.Fields("NUMEXA").Value, tbc_Exames.Fields("NOMEXA").Value))
                        tbc_Exames.MoveNext()
                    Next
                Else
                    MsgBox(" TABELA VAZIA ")
                End If
        End Select
        ' Keeps the normal path from running into the error handler.
        Exit Sub
TrataErro:
        ' When mdg_TrataErro returns True, Resume runs the failing statement again. Otherwise the
        ' routine ends, leaving the combo in whatever state it had reached.
        If mdg_TrataErro(Err.Number, Err.Description, "Exames") Then
            Resume
        End If
    End Sub
    ''' <summary>
    ''' Same flow as TabelaExames, but over TratClinicos with TABCLI, NUMCLI and NOMCLI, keeping its
    ''' query and recordset in SelectCli and tbc_TratClinicos.
    ''' </summary>
    Public Sub TabelaTratClinicos(IND As Short)
        '====================================================================================
        ' Carrega Tabela de Tratamentos Clínicos quando estiver coerente com a Tabela de Convênio 
        '====================================================================================
        On Error GoTo TrataErro

        ' Admits treatments with TABCLI 0 or TABCLI equal to TABCON.
        FiltroTab = "(TABCLI = 0 or TABCLI = " & TABCON & ")"
        SelectCli = "select * from TratClinicos where " & FiltroEsp & " and " & FiltroTab & " order by NOMCLI"
        tbc_TratClinicos = dbg_Sistema.OpenRecordset(SelectCli, , DAO.RecordsetOptionEnum.dbReadOnly)
        ' Moves to the end first so RecordCount covers every row before the loop count is taken.
        If tbc_TratClinicos.RecordCount > 0 Then tbc_TratClinicos.MoveLast()
        Dim QtdReg As Short = tbc_TratClinicos.RecordCount
        Select Case IND
            Case 0
                cbo_NUMPRO0.Items.Clear()
                cbo_NUMPRO0.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If QtdReg > 0 Then
                    tbc_TratClinicos.MoveFirst()
                    For I = 1 To QtdReg
                        cbo_NUMPRO0.Items.Add(New MeuItemData(tbc_TratClinicos.Fields("NUMCLI").Value, tbc_TratClinicos.Fields("NOMCLI").Value))
                        tbc_TratClinicos.MoveNext()
                    Next
                End If
            Case 1
                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If QtdReg > 0 Then
                    tbc_TratClinicos.MoveFirst()
                    For I = 1 To QtdReg
                        cbo_NUMPRO1.Items.Add(New MeuItemData(tbc_TratClinicos.Fields("NUMCLI").Value, tbc_TratClinicos.Fields("NOMCLI").Value))
                        tbc_TratClinicos.MoveNext()
                    Next
                End If
            Case 2
                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If QtdReg > 0 Then
                    tbc_TratClinicos.MoveFirst()
                    For I = 1 To QtdReg
                        cbo_NUMPRO2.Items.Add(New MeuItemData(tbc_TratClinicos.Fields("NUMCLI").Value, tbc_TratClinicos.Fields("NOMCLI").Value))
                        tbc_TratClinicos.MoveNext()
                    Next
                Else
                    MsgBox(" TABELA VAZIA ")
                End If
        End Select
        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "TratClínicos") Then
            Resume
        End If
    End Sub
    ''' <summary>
    ''' Same flow as TabelaExames, but over TratCirurgicos with TABCIR, NUMCIR and NOMCIR, keeping
    ''' its query and recordset in SelectCir and tbc_TratCirurgicos.
    ''' </summary>
    Public Sub TabelaTratCirurgicos(IND As Short)
        '====================================================================================
        ' Carrega Tabela de Cirurgias quando estiver coerente com a Tabela de Convênio 
        '===================================================================================
        On Error GoTo TrataErro

        ' Admits surgeries with TABCIR 0 or TABCIR equal to TABCON.
        FiltroTab = "(TABCIR = 0 or TABCIR = " & TABCON & ")"
        SelectCir = "select * from TratCirurgicos where " & FiltroEsp & " and " & FiltroTab & " order by NOMCIR"
        tbc_TratCirurgicos = dbg_Sistema.OpenRecordset(SelectCir, , DAO.RecordsetOptionEnum.dbReadOnly)
        ' Moves to the end first so RecordCount covers every row before the loop count is taken.
        If tbc_TratCirurgicos.RecordCount > 0 Then tbc_TratCirurgicos.MoveLast()
        Dim QtdReg As Short = tbc_TratCirurgicos.RecordCount
        Select Case IND
            Case 0
                cbo_NUMPRO0.Items.Clear()
                cbo_NUMPRO0.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If QtdReg > 0 Then
                    tbc_TratCirurgicos.MoveFirst()
                    For I = 1 To QtdReg
                        cbo_NUMPRO0.Items.Add(New MeuItemData(tbc_TratCirurgicos.Fields("NUMCIR").Value, tbc_TratCirurgicos.Fields("NOMCIR").Value))
                        tbc_TratCirurgicos.MoveNext()
                    Next
                End If
            Case 1
                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If QtdReg > 0 Then
                    tbc_TratCirurgicos.MoveFirst()
                    For I = 1 To QtdReg
                        cbo_NUMPRO1.Items.Add(New MeuItemData(tbc_TratCirurgicos.Fields("NUMCIR").Value, tbc_TratCirurgicos.Fields("NOMCIR").Value))
                        tbc_TratCirurgicos.MoveNext()
                    Next
                End If
            Case 2
                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If QtdReg > 0 Then
                    tbc_TratCirurgicos.MoveFirst()
                    For I = 1 To QtdReg
                        cbo_NUMPRO2.Items.Add(New MeuItemData(tbc_TratCirurgicos.Fields("NUMCIR").Value, tbc_TratCirurgicos.Fields("NOMCIR").Value))
                        tbc_TratCirurgicos.MoveNext()
                    Next
                Else
                    MsgBox(" TABELA VAZIA ")
                End If
        End Select
        Exit Sub
TrataErro:
        ' A True answer from mdg_TrataErro retries the failing statement; otherwise the routine
        ' just ends.
        If mdg_TrataErro(Err.Number, Err.Description, "TratCirurgicos") Then
            Resume
        End If
    End Sub
    ''' <summary>
    ''' Reloads the four diagnosis combos and then reselects, by id, what each one showed before. A
    ''' chosen diagnosis therefore survives the reload as long as it still passes FiltroEsp.
    ''' </summary>
    Public Sub AtualizaDiagnosticos()
        '====================================================================================
        ' Carrega Tabela de Diagnosticos quando estiver coerente com a Tabela de Convênio 
        '===================================================================================
        Cursor.Current = Cursors.WaitCursor
        ' Four elements, indices 0 to 3, one saved diagnosis id per combo. Each defaults to 0, the
        ' "<Nenhum>" item data.
        Dim VetDia(3) As Integer
        ' Not acts bitwise on the index, so the test is False only for -1. For example, index 3
        ' gives Not 3 = -4, which is True and reads the id; index -1 gives 0, which skips the read
        ' and leaves 0. Index 0 reads the "<Nenhum>" item data.
        If Not cbo_NUMDIA0.SelectedIndex Then VetDia(0) = GetItemDataCbox(cbo_NUMDIA0, cbo_NUMDIA0.SelectedIndex)
        If Not cbo_NUMDIA1.SelectedIndex Then VetDia(1) = GetItemDataCbox(cbo_NUMDIA1, cbo_NUMDIA1.SelectedIndex)
        If Not cbo_NUMDIA2.SelectedIndex Then VetDia(2) = GetItemDataCbox(cbo_NUMDIA2, cbo_NUMDIA2.SelectedIndex)
        If Not cbo_NUMDIA3.SelectedIndex Then VetDia(3) = GetItemDataCbox(cbo_NUMDIA3, cbo_NUMDIA3.SelectedIndex)
        ' Reloading clears every combo, so the ids must be captured before this call.
        TabelaDiagnosticos()
        ' An id no longer in the list makes ProcuraDiagnostico return 0, selecting "<Nenhum>".
        cbo_NUMDIA0.SelectedIndex = ProcuraDiagnostico(0, VetDia(0))
        cbo_NUMDIA1.SelectedIndex = ProcuraDiagnostico(1, VetDia(1))
        cbo_NUMDIA2.SelectedIndex = ProcuraDiagnostico(2, VetDia(2))
        cbo_NUMDIA3.SelectedIndex = ProcuraDiagnostico(3, VetDia(3))
        ' Restores the pointer set at the start once the reselection is done.
        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Fills all four diagnosis combos with the same list, filtered only by FiltroEsp. No TABCON
    ''' filter is applied here, unlike the procedure loaders.
    ''' </summary>
    Public Sub TabelaDiagnosticos()
        '====================================================================================
        ' Carrega Tabela de Diagnosticos
        '===================================================================================
        On Error GoTo TrataErro
        SelectDia = "select * from Diagnosticos where " & FiltroEsp & " order by NOMDIA"
        tbc_Diagnosticos = dbg_Sistema.OpenRecordset(SelectDia, , DAO.RecordsetOptionEnum.dbReadOnly)
        ' Moves to the end first so RecordCount counts every row before the loop.
        If tbc_Diagnosticos.RecordCount > 0 Then tbc_Diagnosticos.MoveLast()
        Dim QtdReg As Short = tbc_Diagnosticos.RecordCount
        cbo_NUMDIA0.Items.Clear()
        cbo_NUMDIA1.Items.Clear()
        cbo_NUMDIA2.Items.Clear()
        cbo_NUMDIA3.Items.Clear()
        ' Each combo gets its own "<Nenhum>" entry at index 0, matching the fallback used by
        ' ProcuraDiagnostico.
        cbo_NUMDIA0.Items.Add(New MeuItemData(0, "<Nenhum>"))
        cbo_NUMDIA1.Items.Add(New MeuItemData(0, "<Nenhum>"))
        cbo_NUMDIA2.Items.Add(New MeuItemData(0, "<Nenhum>"))
        cbo_NUMDIA3.Items.Add(New MeuItemData(0, "<Nenhum>"))
        If QtdReg > 0 Then
            tbc_Diagnosticos.MoveFirst()
            For I = 1 To QtdReg
                ' The text is the trimmed NOMDIA, two spaces, then the trimmed CIDDIA in brackets;
                ' names "A " and " B" show as "A  [B]". The item data is NUMDIA.
                cbo_NUMDIA0.Items.Add(New MeuItemData(tbc_Diagnosticos.Fields("NUMDIA").Value, Trim(tbc_Diagnosticos.Fields("NOMDIA").Value) & "  [" & Trim(tbc_Diagnosticos.Fields("CIDDIA").Value) & "]"))
                cbo_NUMDIA1.Items.Add(New MeuItemData(tbc_Diagnosticos.Fields("NUMDIA").Value, Trim(tbc_Diagnosticos.Fields("NOMDIA").Value) & "  [" & Trim(tbc_Diagnosticos.Fields("CIDDIA").Value) & "]"))
                cbo_NUMDIA2.Items.Add(New MeuItemData(tbc_Diagnosticos.Fields("NUMDIA").Value, Trim(tbc_Diagnosticos.Fields("NOMDIA").Value) & "  [" & Trim(tbc_Diagnosticos.Fields("CIDDIA").Value) & "]"))
                cbo_NUMDIA3.Items.Add(New MeuItemData(tbc_Diagnosticos.Fields("NUMDIA").Value, Trim(tbc_Diagnosticos.Fields("NOMDIA").Value) & "  [" & Trim(tbc_Diagnosticos.Fields("CIDDIA").Value) & "]"))
                tbc_Diagnosticos.MoveNext()
            Next
        End If
        Exit Sub
TrataErro:
        ' A True answer from mdg_TrataErro retries the failing statement; otherwise the routine
        ' ends, possibly with partly filled combos.
        If mdg_TrataErro(Err.Number, Err.Description, "Diagnósticos") Then
            Resume
        End If
    End Sub
    ''' <summary>
    ''' Linear search of cbo_MEDPAC for the first item whose item data equals CON. Returns that
    ''' index, or 0 when nothing matches or the combo is empty.
    ''' </summary>
    Public Function ProcuraMedico(CON As Short) As Short
        '====================================================================================
        ' Procura posição do Médico na Combo
        '===================================================================================
        Dim IND As Short
        Dim Achou As Boolean = False
        For IND = 0 To cbo_MEDPAC.Items.Count - 1
            If GetItemDataCbox(cbo_MEDPAC, IND) = CON Then
                Achou = True
                Exit For
            End If
        Next
        ' The Achou flag is needed because a loop that finishes without a match leaves IND at
        ' Items.Count, not at a valid index.
        ProcuraMedico = IIf(Achou, IND, 0)
        Exit Function
    End Function
    ''' <summary>
    ''' Linear search of cbo_CONHIS for the first item whose item data equals CON. Returns that
    ''' index, or 0 when there is no match.
    ''' </summary>
    Public Function ProcuraConvenioHistorico(CON As Short) As Short
        '====================================================================================
        ' Procura posição da Convênio do Histórico na Combo
        '===================================================================================
        Dim IND As Short
        Dim Achou As Boolean = False
        For IND = 0 To cbo_CONHIS.Items.Count - 1
            If GetItemDataCbox(cbo_CONHIS, IND) = CON Then
                Achou = True
                Exit For
            End If
        Next
        ProcuraConvenioHistorico = IIf(Achou, IND, 0)
        Exit Function
    End Function
    ''' <summary>
    ''' Searches the procedure combo of slot IND (0 to 2) for item data CON and returns its index,
    ''' or 0, the "&lt;Nenhum&gt;" entry, when absent. Any other IND leaves the Short result at its
    ''' default of 0.
    ''' </summary>
    Public Function ProcuraProcedimento(IND As Short, CON As Integer) As Short
        '====================================================================================
        ' Procura posição do Procedimento na Combo
        '===================================================================================
        Dim L_Pos As Short
        Dim Achou As Boolean = False
        Select Case IND
            Case 0
                For L_Pos = 0 To cbo_NUMPRO0.Items.Count - 1
                    If GetItemDataCbox(cbo_NUMPRO0, L_Pos) = CON Then
                        Achou = True
                        Exit For
                    End If
                Next
                ' Without the Achou flag, a miss would return Items.Count, one past the last
                ' index.
                ProcuraProcedimento = IIf(Achou, L_Pos, 0)
            Case 1
                For L_Pos = 0 To cbo_NUMPRO1.Items.Count - 1
                    If GetItemDataCbox(cbo_NUMPRO1, L_Pos) = CON Then
                        Achou = True
                        Exit For
                    End If
                Next
                ProcuraProcedimento = IIf(Achou, L_Pos, 0)
            Case 2
                For L_Pos = 0 To cbo_NUMPRO2.Items.Count - 1
                    If GetItemDataCbox(cbo_NUMPRO2, L_Pos) = CON Then
                        Achou = True
                        Exit For
                    End If
                Next
                ProcuraProcedimento = IIf(Achou, L_Pos, 0)
        End Select

    End Function
    ''' <summary>
    ''' Searches diagnosis combo IND (0 to 3) for item data CON and returns its index, or 0 when
    ''' absent. AtualizaDiagnosticos relies on this to restore selections after a reload. Any other
    ''' IND returns the default 0.
    ''' </summary>
    Public Function ProcuraDiagnostico(IND As Short, CON As Integer) As Short
        '====================================================================================
        ' Procura posição do Diagnóstico na Combo
        '===================================================================================
        Dim LPos As Short
        Dim Achou As Boolean = False
        Select Case IND
            Case 0
                For LPos = 0 To cbo_NUMDIA0.Items.Count - 1
                    If GetItemDataCbox(cbo_NUMDIA0, LPos) = CON Then
                        Achou = True
                        Exit For
                    End If
                Next
                ProcuraDiagnostico = IIf(Achou, LPos, 0)
            Case 1
                For LPos = 0 To cbo_NUMDIA1.Items.Count - 1
                    If GetItemDataCbox(cbo_NUMDIA1, LPos) = CON Then
                        Achou = True
                        Exit For
                    End If
                Next
                ProcuraDiagnostico = IIf(Achou, LPos, 0)
            Case 2
                For LPos = 0 To cbo_NUMDIA2.Items.Count - 1
                    If GetItemDataCbox(cbo_NUMDIA2, LPos) = CON Then
                        Achou = True
                        Exit For
                    End If
                Next
                ProcuraDiagnostico = IIf(Achou, LPos, 0)
            Case 3
                For LPos = 0 To cbo_NUMDIA3.Items.Count - 1
                    If GetItemDataCbox(cbo_NUMDIA3, LPos) = CON Then
                        Achou = True
                        Exit For
                    End If
                Next
                ProcuraDiagnostico = IIf(Achou, LPos, 0)
        End Select

    End Function
    ''' <summary>
    ''' Resets the patient fields for a new entry, with NumPac back to 0. Each combo except
    ''' cbo_TUCPAC goes to its first item, so each must already hold at least one item.
    ''' </summary>
    Public Sub VariaveisLimpaPaciente()
        '====================================================================================
        ' Limpa Variáveis da Tela de Prontuários
        '===================================================================================
        NumPac = 0
        cbo_MEDPAC.SelectedIndex = 0
        cbo_ECIPAC.SelectedIndex = 0
        cbo_SEXPAC.SelectedIndex = 0
        cbo_CORPAC.SelectedIndex = 0
        txt_DTNPAC.Text = ""
        txt_PROPAC.Text = ""
        txt_PAIPAC.Text = ""
        txt_NACPAC.Text = ""
        txt_CPFPAC.Text = ""
        txt_RGGPAC.Text = ""
        txt_ENDPAC.Text = ""
        txt_BAIPAC.Text = ""
        txt_CIDPAC.Text = ""
        txt_ESTPAC.Text = ""
        txt_CEPPAC.Text = ""
        txt_TE1PAC.Text = ""
        txt_TE2PAC.Text = ""
        txt_FAXPAC.Text = ""
        txt_EMAPAC.Text = ""
        txt_NOMIND.Text = ""
        txt_SIGCON.Text = ""
        txt_OBSPAC.Text = ""
        txt_DUCPAC.Text = ""
        ' Set to -1 rather than 0, so this combo ends with no item selected at all.
        cbo_TUCPAC.SelectedIndex = -1
        ' The numeric 0 is converted to the text "0".
        txt_MUCPAC.Text = 0
        txt_DTRPAC.Text = ""
        Chk_Obito.CheckState = CheckState.Unchecked
        Chk_Cancela.CheckState = CheckState.Unchecked
        img_FOTPAC.Image = Nothing
        lbl_Idade.Text = ""

    End Sub
    ''' <summary>
    ''' Resets the history entry fields to their defaults for a new entry. NumHis becomes -1, the
    ''' date becomes today, and every procedure and diagnosis slot returns to index 0. It reads
    ''' tbm_Historicos, vag_TIPCON, vag_MODCON, CONPAC and the current doctor selection, so these
    ''' must be set before it runs.
    ''' </summary>
    Public Sub VariaveisLimpaHistorico()
        '====================================================================================
        ' Limpa Variáveis do Histórico
        '===================================================================================
        NumHis = -1
        txt_DATHIS.Value = Today()
        ' With vag_TIPCON 0, the type depends only on whether any history exists: index 0 when
        ' tbm_Historicos is empty, index 1 otherwise.
        If vag_TIPCON = 0 Then
            cbo_TIPCON.SelectedIndex = IIf(tbm_Historicos.RecordCount = 0, 0, 1)
            cbo_Modo.SelectedIndex = 0
        Else
            ' A patient with no history always starts at index 0, whatever vag_TIPCON says.
            If tbm_Historicos.RecordCount = 0 Then
                cbo_TIPCON.SelectedIndex = 0
            ElseIf vag_TIPCON = 1 Then
                cbo_TIPCON.SelectedIndex = 1
            Else
                ' Maps vag_TIPCON down by one, so 3 selects index 2; values 1 and 2 both end at
                ' index 1.
                cbo_TIPCON.SelectedIndex = vag_TIPCON - 1
            End If
            ' vag_MODCON is used directly as the mode index, and must be within cbo_Modo's range.
            cbo_Modo.SelectedIndex = vag_MODCON
        End If
        ' Looks up vag_SIGMED by the item data of the selected doctor, so cbo_MEDPAC needs a valid
        ' selection at this point.
        txt_MEDHIS.Text = vag_SIGMED(GetItemDataCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex))
        ' Falls back to index 0 when the patient's CONPAC is not in cbo_CONHIS.
        cbo_CONHIS.SelectedIndex = ProcuraConvenioHistorico(CONPAC)
        cbo_TIPPRO0.SelectedIndex = 0
        ' Left blank here, whereas TabelaProcedimentos writes "0" when it locks a value.
        txt_VALPRO0.Text = ""
        cbo_TIPPRO1.SelectedIndex = 0
        txt_VALPRO1.Text = ""
        cbo_TIPPRO2.SelectedIndex = 0
        txt_VALPRO2.Text = ""
        txt_TEXHIS.Text = ""
        cbo_NUMDIA0.SelectedIndex = 0
        cbo_NUMDIA1.SelectedIndex = 0
        cbo_NUMDIA2.SelectedIndex = 0
        cbo_NUMDIA3.SelectedIndex = 0
        ' The mask is removed before the text is blanked, so the assignment is not checked against
        ' the mask, and the date mask is then put back for the next entry.
        txt_DATRET.Mask = ""
        txt_DATRET.Text = ""
        txt_DATRET.Mask = "99/99/9999"
        ' The numeric 0 is converted to the text "0", as for txt_VALTOT below.
        txt_NUMREC.Text = 0
        txt_VALTOT.Text = 0
        lbl_Guias.Text = ""

    End Sub

End Class
