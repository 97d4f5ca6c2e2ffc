' Loads the procedure and diagnosis drop-down lists of the patient record form from the DAO
' database, finds list positions by stored item id, and resets the patient and history fields.
' TabelaProcedimentos drives each of the three procedure rows: for table types 2 to 4 it calls the
' matching loader. That loader runs a snapshot query filtered by FiltroEsp plus the current
' TABCON, then refills the row's cbo_NUMPRO combo with a "<Nenhum>" entry of id 0 followed by one
' entry per record. The four diagnosis combos get identical lists from TabelaDiagnosticos, and
' AtualizaDiagnosticos rebuilds them while keeping each selection by id. The Procura functions
' turn an id back into a list index and fall back to index 0, so the lists must be loaded before
' searching. The loaders write form-level fields (filter text, query text, recordsets) that each
' call overwrites.
Imports System.Math
Imports DAO
Imports PF = RaltaZa.FuncoesDiversas
Partial Public Class frm_Prontuarios1
    Inherits Form
    ''' <summary>
    ''' Sets up one procedure row after its type changes: IND picks the row (0 to 2) and TIP the
    ''' procedure type (0 to 5). Any other IND or TIP changes nothing. The code combo and value box
    ''' are only ever enabled when the row's cbo_TIPPRO combo itself is enabled, so a locked row
    ''' stays locked.
    ''' </summary>
    Public Sub TabelaProcedimentos(ByVal IND As Short, ByVal TIP As Short)
        Select Case IND
            Case 0
                Select Case TIP
                    Case 0 'Indice Tipo de Procedimento , Sem tipo
                        ' Types with no code list empty and disable the code combo and force the
                        ' value to 0, so no leftover code or amount stays on the row.
                        cbo_NUMPRO0.Items.Clear()
                        cbo_NUMPRO0.Enabled = False
                        txt_VALPRO0.Text = 0
                        txt_VALPRO0.Enabled = False
                    Case 1 'Caso seja procedimento Particular, Sem tipo
                        cbo_NUMPRO0.Items.Clear()
                        cbo_NUMPRO0.Enabled = False
                        ' The combo is emptied but the value text is left as it was, so a manually
                        ' typed private amount survives the type change.
                        txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
                    Case 2 'Tabela de Exames, na primeira linha de procedimentos
                        ' The loader clears and refills cbo_NUMPRO0 before it is enabled, so the
                        ' combo never shows items from the previous table type.
                        Call TabelaExames(0)
                        cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                        ' Index 0 is the "<Nenhum>" entry with id 0 that every loader adds first,
                        ' so a type change always starts with no procedure chosen.
                        cbo_NUMPRO0.SelectedIndex = 0
                        txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
                    Case 3 'Tabela de Tratamentos clínicos, na primeira linha de procedimentos
                        Call TabelaTratClinicos(0)
                        cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                        cbo_NUMPRO0.SelectedIndex = 0
                        txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
                    Case 4 'Tabela de Tratamentos cirúrgicos, na primeira linha de procedimentos
                        Call TabelaTratCirurgicos(0)
                        cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                        cbo_NUMPRO0.SelectedIndex = 0
                        txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
                    Case 5 'Diagnósticos, Sem tipo
                        cbo_NUMPRO0.Items.Clear()
                        cbo_NUMPRO0.Enabled = False
                        txt_VALPRO0.Text = 0
                        txt_VALPRO0.Enabled = False
                End Select
            ' Rows 1 and 2 repeat the row 0 logic exactly, each with its own cbo_NUMPRO,
            ' txt_VALPRO and cbo_TIPPRO controls and its own loader index.
            Case 1
                Select Case TIP
                    Case 0 'Sem tipo
                        cbo_NUMPRO1.Items.Clear()
                        cbo_NUMPRO1.Enabled = False
                        txt_VALPRO1.Text = 0
                        txt_VALPRO1.Enabled = False
                    Case 1 'Caso seja procedimento Particular, Sem tipo
                        cbo_NUMPRO1.Items.Clear()
                        cbo_NUMPRO1.Enabled = False
                        txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
                    Case 2 'Tabela de Exames, na segunda linha de procedimentos
                        Call TabelaExames(1)
                        cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                        cbo_NUMPRO1.SelectedIndex = 0
                        txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
                    Case 3 'Tabela de Tratamentos clínicos, na segunda linha de procedimentos
                        Call TabelaTratClinicos(1)
                        cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                        cbo_NUMPRO1.SelectedIndex = 0
                        txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
                    Case 4 'Tabela de Tratamentos cirúrgicos, na segunda linha de procedimentos
                        Call TabelaTratCirurgicos(1)
                        cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                        cbo_NUMPRO1.SelectedIndex = 0
                        txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
                    Case 5 'Diagnósticos
                        cbo_NUMPRO1.Items.Clear()
                        cbo_NUMPRO1.Enabled = False
                        txt_VALPRO1.Text = 0
                        txt_VALPRO1.Enabled = False
                End Select
            Case 2
                Select Case TIP
                    Case 0 'Sem tipo 
                        cbo_NUMPRO2.Items.Clear()
                        cbo_NUMPRO2.Enabled = False
                        txt_VALPRO2.Text = 0
                        txt_VALPRO2.Enabled = False
                    Case 1 'Caso seja procedimento Particular, Sem tipo
                        cbo_NUMPRO2.Items.Clear()
                        cbo_NUMPRO2.Enabled = False
                        txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
                    Case 2 'Tabela de Exames
                        Call TabelaExames(2)
                        cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                        cbo_NUMPRO2.SelectedIndex = 0
                        txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
                    Case 3 'Tabela de Tratamentos clínicos
                        Call TabelaTratClinicos(2)
                        cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                        cbo_NUMPRO2.SelectedIndex = 0
                        txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
                    Case 4 'Tabela de Tratamentos cirúrgicos
                        Call TabelaTratCirurgicos(2)
                        cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                        cbo_NUMPRO2.SelectedIndex = 0
                        txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
                    Case 5 'Diagnósticos
                        cbo_NUMPRO2.Items.Clear()
                        cbo_NUMPRO2.Enabled = False
                        txt_VALPRO2.Text = 0
                        txt_VALPRO2.Enabled = False
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Fills the code combo of procedure row IND with exams. An IND outside 0 to 2 still runs the
    ''' query and replaces tbc_Exames, but touches no combo.
    ''' </summary>
    Public Sub TabelaExames(ByVal IND As Short)
        On Error GoTo Erro
        '====================================================================================================
        ' Coloca o filtro para separar os Exames do Particular
        FiltroTab = "(TABEXA = 0 or TABEXA = " & TABCON & ")"
        ' The row filter keeps exams shared by all tables (TABEXA = 0) plus those of the current
        ' table. For example, TABCON = 3 gives "(TABEXA = 0 or TABEXA = 3)", which is then joined
        ' to FiltroEsp with "and".
        SelectExa = "select * from Exames where " & FiltroEsp & " and " & FiltroTab & " order by NOMEXA"
        ' A snapshot is a read-only static copy, so the list reflects the data at this moment. It
        ' is kept in the form-level tbc_Exames for other code to read.
        tbc_Exames = dbg_Sistema.OpenRecordset(SelectExa, RecordsetTypeEnum.dbOpenSnapshot)
        Dim REC = tbc_Exames.RecordCount
        Select Case IND
            Case 0
                cbo_NUMPRO0.Items.Clear()
                ' The id-0 "<Nenhum>" entry always sits at index 0, which is what
                ' TabelaProcedimentos selects and what ProcuraProcedimento falls back to.
                cbo_NUMPRO0.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If REC > 0 Then
                    tbc_Exames.MoveFirst()
                    Dim p As Int32
                    ' Reads REC rows in query order (by NOMEXA), pairing each exam's NUMEXA id
                    ' with its trimmed name as the combo item data and text.
                    For p = 1 To REC
                        cbo_NUMPRO0.Items.Add(New MeuItemData(tbc_Exames("NUMEXA").Value, Trim(tbc_Exames("NOMEXA").Value)))
                        tbc_Exames.MoveNext()
                    Next
                End If
            Case 1
                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If REC > 0 Then
                    tbc_Exames.MoveFirst()
                    Dim p As Int32
                    For p = 1 To REC
                        cbo_NUMPRO1.Items.Add(New MeuItemData(tbc_Exames("NUMEXA").Value, Trim(tbc_Exames("NOMEXA").Value)))
                        tbc_Exames.MoveNext()
                    Next
                End If
            Case 2
                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If REC > 0 Then
                    tbc_Exames.MoveFirst()
                    Dim p As Int32
                    For p = 1 To REC
                        cbo_NUMPRO2.Items.Add(New MeuItemData(tbc_Exames("NUMEXA").Value, Trim(tbc_Exames("NOMEXA").Value)))
                        tbc_Exames.MoveNext()
                    Next
                Else
                    Exit Sub
                End If
        End Select
        Exit Sub
Erro:
        ' If mdg_TrataErro returns True, Resume reruns the statement that failed. Otherwise the
        ' sub ends, leaving the combo as it was when the error occurred.
        If mdg_TrataErro(Err.Number, Err.Description, "Exames") Then Resume
    End Sub
    ''' <summary>
    ''' Same procedure as TabelaExames, but it reads TratClinicos and uses TABCLI for the table
    ''' filter, NUMCLI as the item id and NOMCLI as the text and sort key.
    ''' </summary>
    Public Sub TabelaTratClinicos(ByVal IND As Short)
        On Error GoTo Erro
        '====================================================================================================
        ' Coloca o filtro para separar os TratClinicos do Particular
        FiltroTab = "(TABCLI = 0 or TABCLI = " & TABCON & ")"
        SelectCli = "select * from TratClinicos where " & FiltroEsp & " and " & FiltroTab & " order by NOMCLI"
        tbc_TratClinicos = dbg_Sistema.OpenRecordset(SelectCli, RecordsetTypeEnum.dbOpenSnapshot)
        Dim REC = tbc_TratClinicos.RecordCount
        Select Case IND
            Case 0
                cbo_NUMPRO0.Items.Clear()
                cbo_NUMPRO0.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If REC > 0 Then
                    tbc_TratClinicos.MoveFirst()
                    Dim p As Int32
                    For p = 1 To REC
                        cbo_NUMPRO0.Items.Add(New MeuItemData(tbc_TratClinicos("NUMCLI").Value, Trim(tbc_TratClinicos("NOMCLI").Value)))
                        tbc_TratClinicos.MoveNext()
                    Next
                End If
            Case 1
                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If REC > 0 Then
                    tbc_TratClinicos.MoveFirst()
                    Dim p As Int32
                    For p = 1 To REC
                        cbo_NUMPRO1.Items.Add(New MeuItemData(tbc_TratClinicos("NUMCLI").Value, Trim(tbc_TratClinicos("NOMCLI").Value)))
                        tbc_TratClinicos.MoveNext()
                    Next
                End If
            Case 2
                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If REC > 0 Then
                    tbc_TratClinicos.MoveFirst()
                    Dim p As Int32
                    For p = 1 To REC
                        cbo_NUMPRO2.Items.Add(New MeuItemData(tbc_TratClinicos("NUMCLI").Value, Trim(tbc_TratClinicos("NOMCLI").Value)))
                        tbc_TratClinicos.MoveNext()
                    Next
                Else
                    Exit Sub
                End If
        End Select
        Exit Sub
Erro:
        If mdg_TrataErro(Err.Number, Err.Description, "TratClínicos") Then Resume
    End Sub
    ''' <summary>
    ''' Same procedure as TabelaExames, but it reads TratCirurgicos and uses TABCIR for the table
    ''' filter, NUMCIR as the item id and NOMCIR as the text and sort key.
    ''' </summary>
    Public Sub TabelaTratCirurgicos(ByVal IND As Short)
        On Error GoTo Erro
        '====================================================================================================
        ' Coloca o filtro para separar os TratCirurgicos do Particular
        FiltroTab = "(TABCIR = 0 or TABCIR = " & TABCON & ")"
        SelectCir = "select * from TratCirurgicos where " & FiltroEsp & " and " & FiltroTab & " order by NOMCIR"
        tbc_TratCirurgicos = dbg_Sistema.OpenRecordset(SelectCir, RecordsetTypeEnum.dbOpenSnapshot)
        Dim REC = tbc_TratCirurgicos.RecordCount
        Select Case IND
            Case 0
                cbo_NUMPRO0.Items.Clear()
                cbo_NUMPRO0.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If REC > 0 Then
                    tbc_TratCirurgicos.MoveFirst()
                    Dim p As Int32
                    For p = 1 To REC
                        cbo_NUMPRO0.Items.Add(New MeuItemData(tbc_TratCirurgicos("NUMCIR").Value, Trim(tbc_TratCirurgicos("NOMCIR").Value)))
                        tbc_TratCirurgicos.MoveNext()
                    Next
                End If
            Case 1
                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If REC > 0 Then
                    tbc_TratCirurgicos.MoveFirst()
                    Dim p As Int32
                    For p = 1 To REC
                        cbo_NUMPRO1.Items.Add(New MeuItemData(tbc_TratCirurgicos("NUMCIR").Value, Trim(tbc_TratCirurgicos("NOMCIR").Value)))
                        tbc_TratCirurgicos.MoveNext()
                    Next
                End If
            Case 2
                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If REC > 0 Then
                    tbc_TratCirurgicos.MoveFirst()
                    Dim p As Int32
                    For p = 1 To REC
                        cbo_NUMPRO2.Items.Add(New MeuItemData(tbc_TratCirurgicos("NUMCIR").Value, Trim(tbc_TratCirurgicos("NOMCIR").Value)))
                        tbc_TratCirurgicos.MoveNext()
                    Next
                Else
                    Exit Sub
                End If
        End Select
        Exit Sub
Erro:
        If mdg_TrataErro(Err.Number, Err.Description, "TratCirurgicos") Then Resume
    End Sub
    ''' <summary>
    ''' Reloads the diagnosis lists without losing what the user picked: it saves the selected ids,
    ''' rebuilds the lists, then reselects by id rather than by position, because positions shift
    ''' when records are added or renamed.
    ''' </summary>
    Public Sub AtualizaDiagnosticos()
        Cursor.Current = Cursors.WaitCursor
        ' SAV(3) holds indices 0 to 3, one per diagnosis combo. A combo with no selection keeps 0,
        ' which later maps to "<Nenhum>".
        Dim SAV(3) As Integer
        If cbo_NUMDIA0.SelectedIndex <> -1 Then SAV(0) = RaltaZa.FuncoesDiversas.GetItemDataCbox(cbo_NUMDIA0, cbo_NUMDIA0.SelectedIndex)
        If cbo_NUMDIA1.SelectedIndex <> -1 Then SAV(1) = RaltaZa.FuncoesDiversas.GetItemDataCbox(cbo_NUMDIA1, cbo_NUMDIA1.SelectedIndex)
        If cbo_NUMDIA2.SelectedIndex <> -1 Then SAV(2) = RaltaZa.FuncoesDiversas.GetItemDataCbox(cbo_NUMDIA2, cbo_NUMDIA2.SelectedIndex)
        If cbo_NUMDIA3.SelectedIndex <> -1 Then SAV(3) = RaltaZa.FuncoesDiversas.GetItemDataCbox(cbo_NUMDIA3, cbo_NUMDIA3.SelectedIndex)
        ' Saving must come first, because TabelaDiagnosticos clears all four combos and their
        ' selections.
        Call TabelaDiagnosticos()
        ' An id that no longer exists in the new list yields index 0, so that combo falls back to
        ' "<Nenhum>".
        cbo_NUMDIA0.SelectedIndex = ProcuraDiagnostico(0, SAV(0))
        cbo_NUMDIA1.SelectedIndex = ProcuraDiagnostico(1, SAV(1))
        cbo_NUMDIA2.SelectedIndex = ProcuraDiagnostico(2, SAV(2))
        cbo_NUMDIA3.SelectedIndex = ProcuraDiagnostico(3, SAV(3))
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Builds the four diagnosis combos from one query filtered only by FiltroEsp; no table filter
    ''' like TABCON applies here.
    ''' </summary>
    Public Sub TabelaDiagnosticos()
        On Error GoTo Erro
        SelectDia = "select * from Diagnosticos where " & FiltroEsp & " order by NOMDIA"
        tbc_Diagnosticos = dbg_Sistema.OpenRecordset(SelectDia, RecordsetTypeEnum.dbOpenSnapshot)
        Dim REC As Short = tbc_Diagnosticos.RecordCount
        cbo_NUMDIA0.Items.Clear()
        cbo_NUMDIA1.Items.Clear()
        cbo_NUMDIA2.Items.Clear()
        cbo_NUMDIA3.Items.Clear()
        cbo_NUMDIA0.Items.Add(New MeuItemData(0, "<Nenhum>"))
        cbo_NUMDIA1.Items.Add(New MeuItemData(0, "<Nenhum>"))
        cbo_NUMDIA2.Items.Add(New MeuItemData(0, "<Nenhum>"))
        cbo_NUMDIA3.Items.Add(New MeuItemData(0, "<Nenhum>"))
        Dim i As Short
        If REC > 0 Then
            tbc_Diagnosticos.MoveFirst()
            For i = 1 To REC
                ' Each entry shows the trimmed name, two spaces and the trimmed CIDDIA code in
                ' brackets. For example, NOMDIA "Asma " and CIDDIA " J45" become "Asma  [J45]",
                ' with NUMDIA as the item id.
                cbo_NUMDIA0.Items.Add(New MeuItemData(tbc_Diagnosticos("NUMDIA").Value, _
                Trim(tbc_Diagnosticos("NOMDIA").Value) & "  [" & Trim(tbc_Diagnosticos("CIDDIA").Value) & "]"))
                cbo_NUMDIA1.Items.Add(New MeuItemData(tbc_Diagnosticos("NUMDIA").Value, _
                Trim(tbc_Diagnosticos("NOMDIA").Value) & "  [" & Trim(tbc_Diagnosticos("CIDDIA").Value) & "]"))
                cbo_NUMDIA2.Items.Add(New MeuItemData(tbc_Diagnosticos("NUMDIA").Value, _
                Trim(tbc_Diagnosticos("NOMDIA").Value) & "  [" & Trim(tbc_Diagnosticos("CIDDIA").Value) & "]"))
                cbo_NUMDIA3.Items.Add(New MeuItemData(tbc_Diagnosticos("NUMDIA").Value, _
                Trim(tbc_Diagnosticos("NOMDIA").Value) & "  [" & Trim(tbc_Diagnosticos("CIDDIA").Value) & "]"))
                tbc_Diagnosticos.MoveNext()
            Next
        End If
        Exit Sub
Erro:
        If mdg_TrataErro(Err.Number, Err.Description, "Diagnósticos") Then Resume
    End Sub
    ''' <summary>
    ''' Linear search of cbo_MEDPAC for the first item whose item data equals CON, returning its
    ''' index. When nothing matches it returns 0, so a miss cannot be told apart from a match at
    ''' index 0.
    ''' </summary>
    Public Function ProcuraMedico(ByVal CON As Short) As Short
        Dim ACHOU As Boolean = False
        Dim i As Short
        For i = 0 To cbo_MEDPAC.Items.Count - 1
            If PF.GetItemDataCbox(cbo_MEDPAC, i) = CON Then
                ACHOU = True
                Exit For
            End If
        Next
        ' On a miss, i has run past the last index, so IIf substitutes 0 rather than returning
        ' that out-of-range value.
        ProcuraMedico = IIf(ACHOU, i, 0)
    End Function
    ''' <summary>
    ''' Same search as ProcuraMedico, over cbo_CONHIS.
    ''' </summary>
    Public Function ProcuraConvenioHistorico(ByVal CON As Short) As Short
        Dim ACHOU As Boolean = False
        Dim i As Short
        For i = 0 To cbo_CONHIS.Items.Count - 1
            If PF.GetItemDataCbox(cbo_CONHIS, i) = CON Then
                ACHOU = True
                Exit For
            End If
        Next
        ProcuraConvenioHistorico = IIf(ACHOU, i, 0)
    End Function
    ''' <summary>
    ''' Finds the index of the procedure id CON in the code combo of row IND. The result is 0 on a
    ''' miss, and also for an IND outside 0 to 2, since the function value is then never assigned.
    ''' </summary>
    Public Function ProcuraProcedimento(ByVal IND As Short, ByVal CON As Integer) As Short
        Dim ACHOU As Boolean = False
        Dim i As Short
        Select Case IND
            Case 0
                For i = 0 To cbo_NUMPRO0.Items.Count - 1
                    If PF.GetItemDataCbox(cbo_NUMPRO0, i) = CON Then
                        ACHOU = True
                        Exit For
                    End If
                Next
                ProcuraProcedimento = IIf(ACHOU, i, 0)
            Case 1
                For i = 0 To cbo_NUMPRO1.Items.Count - 1
                    If PF.GetItemDataCbox(cbo_NUMPRO1, i) = CON Then
                        ACHOU = True
                        Exit For
                    End If
                Next
                ProcuraProcedimento = IIf(ACHOU, i, 0)
            Case 2
                For i = 0 To cbo_NUMPRO2.Items.Count - 1
                    If PF.GetItemDataCbox(cbo_NUMPRO2, i) = CON Then
                        ACHOU = True
                        Exit For
                    End If
                Next
                ProcuraProcedimento = IIf(ACHOU, i, 0)
        End Select
    End Function
    ''' <summary>
    ''' Finds the index of diagnosis id CON in diagnosis combo IND (0 to 3). The result is 0, the
    ''' "&lt;Nenhum&gt;" entry, on a miss or for any other IND.
    ''' </summary>
    Public Function ProcuraDiagnostico(ByVal IND As Short, ByVal CON As Integer) As Short
        Dim ACHOU As Boolean = False
        Dim i As Short
        Select Case IND
            Case 0
                For i = 0 To cbo_NUMDIA0.Items.Count - 1
                    If PF.GetItemDataCbox(cbo_NUMDIA0, i) = CON Then
                        ACHOU = True
                        Exit For
                    End If
                Next
                ProcuraDiagnostico = IIf(ACHOU, i, 0)
            Case 1
                For i = 0 To cbo_NUMDIA1.Items.Count - 1
                    If PF.GetItemDataCbox(cbo_NUMDIA1, i) = CON Then
                        ACHOU = True
                        Exit For
                    End If
                Next
                ProcuraDiagnostico = IIf(ACHOU, i, 0)
            Case 2
                For i = 0 To cbo_NUMDIA2.Items.Count - 1
                    If PF.GetItemDataCbox(cbo_NUMDIA2, i) = CON Then
                        ACHOU = True
                        Exit For
                    End If
                Next
                ProcuraDiagnostico = IIf(ACHOU, i, 0)
            Case 3
                For i = 0 To cbo_NUMDIA3.Items.Count - 1
                    If PF.GetItemDataCbox(cbo_NUMDIA3, i) = CON Then
                        ACHOU = True
                        Exit For
                    End If
                Next
                ProcuraDiagnostico = IIf(ACHOU, i, 0)
        End Select
    End Function
    ''' <summary>
    ''' Returns the patient fields to a blank state ready for a new record.
    ''' </summary>
    Public Sub VariaveisLimpaPaciente()
        '====================================================================================================
        ' Canecela o Número do prontuário, para não gravar mais dados daqui após limpo
        NumPac = 0
        ' These combos are set to their first entry. Setting index 0 on an empty ComboBox throws,
        ' so they must already be filled.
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
        ' The TUCPAC combo is left with no selection at all (-1), unlike the other combos, which
        ' go to their first entry.
        cbo_TUCPAC.SelectedIndex = -1
        txt_MUCPAC.Text = 0
        txt_DTRPAC.Text = ""
        Chk_Obito.CheckState = 0
        Chk_Cancela.CheckState = 0
        img_FOTPAC.Image = Nothing
        lbl_Idade.Text = ""
    End Sub
    ''' <summary>
    ''' Prepares the history fields for a new entry, taking defaults from the vag_ settings and from
    ''' the patient data already on the form.
    ''' </summary>
    Public Sub VariaveisLimpaHistorico()
        '====================================================================================================
        ' Canecela o Número do HIstórico, para não gravar mais dados daqui após limpo
        NumHis = -1
        txt_DATHIS.Value = Today
        ' With a configured type (vag_TIPCON not 0), a patient with no history rows starts at
        ' index 0. Otherwise, a setting of 1 or 2 maps to index 1, and any higher setting maps to
        ' one less. For example, vag_TIPCON = 4 selects index 3.
        If vag_TIPCON <> 0 Then
            If tbm_Historicos.RecordCount = 0 Then
                cbo_TIPCON.SelectedIndex = 0 ' Particular
            Else
                If vag_TIPCON = 1 Then
                    cbo_TIPCON.SelectedIndex = 1  ' Inicial
                Else
                    cbo_TIPCON.SelectedIndex = vag_TIPCON - 1 ' Demais 2,3,4
                End If
            End If
            cbo_Modo.SelectedIndex = vag_MODCON
        Else
            ' With no configured type, the choice depends only on whether tbm_Historicos has rows
            ' (index 1) or none (index 0), and the mode resets to 0.
            cbo_TIPCON.SelectedIndex = IIf(tbm_Historicos.RecordCount = 0, 0, 1)
            cbo_Modo.SelectedIndex = 0
        End If
        ' The doctor's code is looked up in vag_SIGMED using the item data of the doctor currently
        ' selected in cbo_MEDPAC as the index.
        txt_MEDHIS.Text = vag_SIGMED(PF.GetItemDataCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex))
        ' The patient's CONPAC is preselected in cbo_CONHIS. If it is not in the list, index 0 is
        ' used.
        cbo_CONHIS.SelectedIndex = ProcuraConvenioHistorico(CONPAC)
        ' Each procedure row is reset to its first type, and its value text is cleared afterwards.
        cbo_TIPPRO0.SelectedIndex = 0
        txt_VALPRO0.Text = ""
        cbo_TIPPRO1.SelectedIndex = 0
        txt_VALPRO1.Text = ""
        cbo_TIPPRO2.SelectedIndex = 0
        txt_VALPRO2.Text = ""
        txt_TEXHIS.Text = ""
        ' Index 0 is the "<Nenhum>" entry when the lists were built by TabelaDiagnosticos.
        cbo_NUMDIA0.SelectedIndex = 0
        cbo_NUMDIA1.SelectedIndex = 0
        cbo_NUMDIA2.SelectedIndex = 0
        cbo_NUMDIA3.SelectedIndex = 0
        ' The mask is removed while the return date is emptied and then put back, so the field is
        ' cleared with no pattern applied and the 99/99/9999 digit pattern is ready for the next
        ' entry.
        txt_DATRET.Mask = ""
        txt_DATRET.Text = ""
        txt_DATRET.Mask = "99/99/9999"
        ' The receipt number and total are reset to 0, not left blank.
        txt_NUMREC.Text = 0
        txt_VALTOT.Text = 0
        lbl_Guias.Text = ""
    End Sub
End Class
