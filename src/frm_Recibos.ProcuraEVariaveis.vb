' Loads the receipt form's lookup lists and field values from the shared database connection
' `dbg_Sistema`. Surgical-treatment and diagnosis combos are rebuilt from recordsets filtered by
' `FiltroEsp`. Stored codes are then matched to list positions by scanning each item's data with
' `GetItemDataCbox`. A list must be filled before its Procura lookup runs, because the lookup
' returns a position in whatever the combo currently holds. Fields are filled either as a blank
' new receipt, optionally prefilled once from the `vag_` globals, or from the current
' `tbm_Recibos` row. Load errors go to `mdg_TrataErro`, whose True answer retries the failing
' statement with `Resume`.
Imports Microsoft.Office.Interop
Imports Microsoft.Reporting.WinForms
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports Microsoft.VisualBasic.FileIO.FileSystem
Partial Friend Class frm_Recibos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds only the `cbo_NUMPRO` combo picked by `IND` (0 to 2) from `TratCirurgicos`, ordered
    ''' by `NOMCIR`. Any other `IND` still opens the recordset but leaves every combo untouched.
    ''' </summary>
    Sub TabelaTratCirurgicos(ByVal IND As Short)

        On Error GoTo trata_erro
        Dim item As Short

        'Declaração de variáveis

        'Atribuição de valores à uma string SQL
        SelectCir = "select * from TratCirurgicos where " & FiltroEsp & " order by NOMCIR"

        'Atribuição dos valores do Banco de dados pelas variáveis
        tbc_TratCirurgicos = dbg_Sistema.OpenRecordset(SelectCir, , 16, )

        ' `RecordCount` is read only after `MoveLast` so it counts every row rather than just
        ' those visited. The guard avoids calling `MoveLast` on an empty set.
        If tbc_TratCirurgicos.RecordCount > 0 Then
            tbc_TratCirurgicos.MoveLast()
        End If

        ' `item` is a Short, so a count above 32767 overflows and sends control to `trata_erro`.
        item = tbc_TratCirurgicos.RecordCount

        Select Case IND
            Case 0
                cbo_NUMPRO0.Items.Clear()
                ' Position 0 is always `<Nenhum>` with item data 0, which is where the Procura
                ' functions land when a code is not found.
                cbo_NUMPRO0.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If item > 0 Then
                    tbc_TratCirurgicos.MoveFirst()
                    ' The loop runs exactly `item` times with `MoveNext` instead of testing for
                    ' end of file. It relies on the count taken after `MoveLast` and on
                    ' `MoveFirst` just before it.
                    For index As Short = 1 To item
                        cbo_NUMPRO0.Items.Add(New MeuItemData(tbc_TratCirurgicos.Fields("NUMCIR").Value, tbc_TratCirurgicos.Fields("NOMCIR").Value))
                        tbc_TratCirurgicos.MoveNext()
                    Next index
                End If
            Case 1
                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If item > 0 Then
                    tbc_TratCirurgicos.MoveFirst()
                    For index As Short = 1 To item
                        cbo_NUMPRO1.Items.Add(New MeuItemData(tbc_TratCirurgicos.Fields("NUMCIR").Value, tbc_TratCirurgicos.Fields("NOMCIR").Value))
                        tbc_TratCirurgicos.MoveNext()
                    Next index
                End If
            Case 2
                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Items.Add(New MeuItemData(0, "<Nenhum>"))
                If item > 0 Then
                    tbc_TratCirurgicos.MoveFirst()
                    For index As Short = 1 To item
                        cbo_NUMPRO2.Items.Add(New MeuItemData(tbc_TratCirurgicos.Fields("NUMCIR").Value, tbc_TratCirurgicos.Fields("NOMCIR").Value))
                        tbc_TratCirurgicos.MoveNext()
                    Next index
                Else

                End If

        End Select

        Exit Sub
trata_erro:
        ' If `mdg_TrataErro` returns True, `Resume` re-executes the statement that failed.
        ' Otherwise the sub ends with the combo possibly only partly filled.
        Dim RESP As Boolean = mdg_TrataErro(Err.Number, Err.Description, "TratCirurgicos")
        If RESP = True Then Resume

    End Sub

    ''' <summary>
    ''' Keeps the user's four diagnosis choices across a reload. Their codes are saved, the lists
    ''' are rebuilt and each code is located again. For example, code 57 chosen in `cbo_NUMDIA1` is
    ''' reselected at its new position, or falls back to `&lt;Nenhum&gt;` if the new filter no
    ''' longer returns it.
    ''' </summary>
    Sub AtualizaDiagnosticos()
        Dim IT(3) As Integer
        Cursor.Current = Cursors.WaitCursor

        ' With nothing selected (-1) the slot stays 0, which after the reload selects `<Nenhum>`.
        If cbo_NUMDIA0.SelectedIndex <> -1 Then
            IT(0) = GetItemDataCbox(cbo_NUMDIA0, cbo_NUMDIA0.SelectedIndex)
        End If
        If cbo_NUMDIA1.SelectedIndex <> -1 Then
            IT(1) = GetItemDataCbox(cbo_NUMDIA1, cbo_NUMDIA1.SelectedIndex)
        End If
        If cbo_NUMDIA2.SelectedIndex <> -1 Then
            IT(2) = GetItemDataCbox(cbo_NUMDIA2, cbo_NUMDIA2.SelectedIndex)
        End If
        If cbo_NUMDIA3.SelectedIndex <> -1 Then
            IT(3) = GetItemDataCbox(cbo_NUMDIA3, cbo_NUMDIA3.SelectedIndex)
        End If
        ' The codes must be captured before this call, because it clears all four combos.
        TabelaDiagnosticos()

        cbo_NUMDIA0.SelectedIndex = ProcuraDiagnostico(0, IT(0))
        cbo_NUMDIA1.SelectedIndex = ProcuraDiagnostico(1, IT(1))
        cbo_NUMDIA2.SelectedIndex = ProcuraDiagnostico(2, IT(2))
        cbo_NUMDIA3.SelectedIndex = ProcuraDiagnostico(3, IT(3))

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills all four diagnosis combos in a single pass over `Diagnosticos`. Each entry shows the
    ''' name followed by `CIDDIA` in brackets and carries `NUMDIA` as its item data.
    ''' </summary>
    Sub TabelaDiagnosticos()
        On Error GoTo trata_erro
        Dim item As Short

        'Atribuição de valores à uma string SQL
        SelectDia = "select * from Diagnosticos where " & FiltroEsp & " order by NOMDIA"

        'Atribuição dos valores do Banco de dados pelas variáveis
        tbc_Diagnosticos = dbg_Sistema.OpenRecordset(SelectDia, , 4, )

        If tbc_Diagnosticos.RecordCount > 0 Then
            tbc_Diagnosticos.MoveLast()
        End If

        item = tbc_Diagnosticos.RecordCount
        cbo_NUMDIA0.Items.Clear()
        cbo_NUMDIA0.Items.Add(New MeuItemData(0, "<Nenhum>"))
        cbo_NUMDIA1.Items.Clear()
        cbo_NUMDIA1.Items.Add(New MeuItemData(0, "<Nenhum>"))
        cbo_NUMDIA2.Items.Clear()
        cbo_NUMDIA2.Items.Add(New MeuItemData(0, "<Nenhum>"))
        cbo_NUMDIA3.Items.Clear()
        cbo_NUMDIA3.Items.Add(New MeuItemData(0, "<Nenhum>"))
        ' An empty result leaves each combo holding only `<Nenhum>`.
        If item > 0 Then
            tbc_Diagnosticos.MoveFirst()
            For index As Short = 1 To item
                cbo_NUMDIA0.Items.Add(New MeuItemData(tbc_Diagnosticos.Fields("NUMDIA").Value, Trim(tbc_Diagnosticos.Fields("NOMDIA").Value) & "  [" & Trim(tbc_Diagnosticos.Fields("CIDDIA").Value) & "]"))
                cbo_NUMDIA1.Items.Add(New MeuItemData(tbc_Diagnosticos.Fields("NUMDIA").Value, Trim(tbc_Diagnosticos.Fields("NOMDIA").Value) & "  [" & Trim(tbc_Diagnosticos.Fields("CIDDIA").Value) & "]"))
                cbo_NUMDIA2.Items.Add(New MeuItemData(tbc_Diagnosticos.Fields("NUMDIA").Value, Trim(tbc_Diagnosticos.Fields("NOMDIA").Value) & "  [" & Trim(tbc_Diagnosticos.Fields("CIDDIA").Value) & "]"))
                cbo_NUMDIA3.Items.Add(New MeuItemData(tbc_Diagnosticos.Fields("NUMDIA").Value, Trim(tbc_Diagnosticos.Fields("NOMDIA").Value) & "  [" & Trim(tbc_Diagnosticos.Fields("CIDDIA").Value) & "]"))
                tbc_Diagnosticos.MoveNext()
            Next index

        End If

        Exit Sub
trata_erro:
        ' Same retry rule as in `TabelaTratCirurgicos`. Without a retry the four combos may differ
        ' in how many rows they received.
        Dim RESP As Boolean = mdg_TrataErro(Err.Number, Err.Description, "Diagnósticos")
        If RESP = True Then Resume

    End Sub

    ''' <summary>
    ''' Linear scan of `cbo_MEDPAC` for the item whose data equals `CON`, returning its index or 0.
    ''' For data [0, 12, 40], `CON` 40 gives 2. `CON` 7 finishes the loop with `item` = 3, and
    ''' `Achou` turns that into 0.
    ''' </summary>
    Function ProcuraMedico(CON As Short) As Short
        Dim item As Short
        Dim Achou As Boolean = False

        For item = 0 To cbo_MEDPAC.Items.Count - 1
            If GetItemDataCbox(cbo_MEDPAC, item) = CON Then
                Achou = True
                Exit For
            End If
        Next item
        ' `Achou` is needed because a loop that finishes without a match leaves `item` equal to
        ' `Items.Count`, one past the last valid index.
        ProcuraMedico = IIf(Achou, item, 0)

    End Function

    ''' <summary>
    ''' Same scan as `ProcuraMedico`, over `cbo_CONREC`. A code that is not found returns index 0
    ''' rather than -1.
    ''' </summary>
    Function ProcuraConvenio(CON As Short) As Short
        Dim item As Short
        Dim Achou As Boolean = False

        For item = 0 To cbo_CONREC.Items.Count - 1
            If GetItemDataCbox(cbo_CONREC, item) = CON Then
                Achou = True
                Exit For
            End If
        Next item
        ProcuraConvenio = IIf(Achou, item, 0)

    End Function

    ''' <summary>
    ''' `IND` chooses which of the three procedure combos to scan. Any `IND` outside 0 to 2 returns
    ''' the Short default of 0.
    ''' </summary>
    Function ProcuraProcedimento(IND As Short, CON As Integer) As Short
        Dim item As Short
        Dim Achou As Boolean = False

        Select Case IND
            Case 0

                For item = 0 To cbo_NUMPRO0.Items.Count - 1
                    If GetItemDataCbox(cbo_NUMPRO0, item) = CON Then
                        Achou = True
                        Exit For
                    End If
                Next item
                ProcuraProcedimento = IIf(Achou, item, 0)

            Case 1
                For item = 0 To cbo_NUMPRO1.Items.Count - 1
                    If GetItemDataCbox(cbo_NUMPRO1, item) = CON Then
                        Achou = True
                        Exit For
                    End If
                Next item
                ProcuraProcedimento = IIf(Achou, item, 0)
            Case 2
                For item = 0 To cbo_NUMPRO2.Items.Count - 1
                    If GetItemDataCbox(cbo_NUMPRO2, item) = CON Then
                        Achou = True
                        Exit For
                    End If
                Next item
                ProcuraProcedimento = IIf(Achou, item, 0)
        End Select

    End Function

    ''' <summary>
    ''' Scans one of the four diagnosis combos chosen by `IND` (0 to 3). After `TabelaDiagnosticos`,
    ''' a miss returns 0, which is the `&lt;Nenhum&gt;` entry.
    ''' </summary>
    Function ProcuraDiagnostico(IND As Short, CON As Integer) As Short
        Dim item As Short
        Dim Achou As Boolean = False

        Select Case IND
            Case 0
                For item = 0 To cbo_NUMDIA0.Items.Count - 1
                    If GetItemDataCbox(cbo_NUMDIA0, item) = CON Then
                        Achou = True
                        Exit For
                    End If
                Next item
                ProcuraDiagnostico = IIf(Achou, item, 0)

            Case 1
                For item = 0 To cbo_NUMDIA1.Items.Count - 1
                    If GetItemDataCbox(cbo_NUMDIA1, item) = CON Then
                        Achou = True
                        Exit For
                    End If
                Next item
                ProcuraDiagnostico = IIf(Achou, item, 0)
            Case 2
                For item = 0 To cbo_NUMDIA2.Items.Count - 1
                    If GetItemDataCbox(cbo_NUMDIA2, item) = CON Then
                        Achou = True
                        Exit For
                    End If
                Next item
                ProcuraDiagnostico = IIf(Achou, item, 0)
            Case 3
                For item = 0 To cbo_NUMDIA3.Items.Count - 1
                    If GetItemDataCbox(cbo_NUMDIA3, item) = CON Then
                        Achou = True
                        Exit For
                    End If
                Next item
                ProcuraDiagnostico = IIf(Achou, item, 0)
        End Select

    End Function

    ''' <summary>
    ''' Prepares the form for a new receipt with the next number and today's date. When `vag_NUMPAC`
    ''' is non-zero, patient, doctor, plan, procedures and diagnoses are prefilled from the `vag_`
    ''' globals. The procedure and diagnosis globals are zeroed after use so they apply to one
    ''' receipt only; the patient, doctor and plan globals are left as they are.
    ''' </summary>
    Sub VariaveisLimpa()

        txt_NUMREC.Text = ProximoNumero()
        txt_DATREC.Value = Today
        If vag_NUMPAC <> 0 Then
            NumPac = vag_NUMPAC
            txt_NOMPAC.Text = vag_NOMPAC
            cbo_MEDPAC.SelectedIndex = ProcuraMedico(vag_MEDNUM)
            cbo_CONREC.SelectedIndex = ProcuraConvenio(vag_NUMCON)

            cbo_TIPPRO0.SelectedIndex = vag_TIPPRO(0)
            ' The procedure list is rebuilt for the selected type before `ProcuraProcedimento`
            ' searches it. Searching first would scan a list belonging to another type.
            TabelaProcedimentos(0, cbo_TIPPRO0.SelectedIndex)
            ' Type 0 means no procedure, with value 0. Type 1 keeps the value but selects no
            ' procedure. Types above 1 look the procedure up by code. For example, type 2 with
            ' code 15 and value 150 selects the entry whose data is 15 and shows 150.00 with the
            ' current culture's separators.
            If cbo_TIPPRO0.SelectedIndex > 0 Then
                If cbo_TIPPRO0.SelectedIndex > 1 Then
                    cbo_NUMPRO0.SelectedIndex = ProcuraProcedimento(0, vag_NUMPRO(0))
                Else
                    cbo_NUMPRO0.SelectedIndex = -1
                End If
                txt_VALPRO0.Text = Format(CSng(vag_VALPRO(0)), "###,###,##0.00")
            Else
                cbo_NUMPRO0.SelectedIndex = -1
                txt_VALPRO0.Text = "0"
            End If
            ' Clearing here stops a later call from prefilling this slot again.
            vag_TIPPRO(0) = 0
            vag_NUMPRO(0) = 0
            vag_VALPRO(0) = 0.00

            cbo_TIPPRO1.SelectedIndex = vag_TIPPRO(1)
            TabelaProcedimentos(1, cbo_TIPPRO1.SelectedIndex)
            If cbo_TIPPRO1.SelectedIndex > 0 Then
                If cbo_TIPPRO1.SelectedIndex > 1 Then
                    cbo_NUMPRO1.SelectedIndex = ProcuraProcedimento(1, vag_NUMPRO(1))
                Else
                    cbo_NUMPRO1.SelectedIndex = -1
                End If
                txt_VALPRO1.Text = Format(CSng(vag_VALPRO(1)), "###,###,##0.00")
            Else
                cbo_NUMPRO1.SelectedIndex = -1
                txt_VALPRO1.Text = "0"
            End If
            vag_TIPPRO(1) = 0
            vag_NUMPRO(1) = 0
            vag_VALPRO(1) = 0.00

            cbo_TIPPRO2.SelectedIndex = vag_TIPPRO(2)
            TabelaProcedimentos(2, cbo_TIPPRO2.SelectedIndex)
            If cbo_TIPPRO2.SelectedIndex > 0 Then
                If cbo_TIPPRO2.SelectedIndex > 1 Then
                    cbo_NUMPRO2.SelectedIndex = ProcuraProcedimento(2, vag_NUMPRO(2))
                Else
                    cbo_NUMPRO2.SelectedIndex = -1
                End If
                txt_VALPRO2.Text = Format(CSng(vag_VALPRO(2)), "###,###,##0.00")
            Else
                cbo_NUMPRO2.SelectedIndex = -1
                txt_VALPRO2.Text = "0"
            End If
            vag_TIPPRO(2) = 0
            vag_NUMPRO(2) = 0
            vag_VALPRO(2) = 0.00

            ' Each diagnosis code is consumed and zeroed in the same way; a code that is not found
            ' selects position 0.
            cbo_NUMDIA0.SelectedIndex = ProcuraDiagnostico(0, vag_NUMDIA(0))
            vag_NUMDIA(0) = 0
            cbo_NUMDIA1.SelectedIndex = ProcuraDiagnostico(1, vag_NUMDIA(1))
            vag_NUMDIA(1) = 0
            cbo_NUMDIA2.SelectedIndex = ProcuraDiagnostico(2, vag_NUMDIA(2))
            vag_NUMDIA(2) = 0
            cbo_NUMDIA3.SelectedIndex = ProcuraDiagnostico(3, vag_NUMDIA(3))
            vag_NUMDIA(3) = 0
        Else
            ' Blank form. The convenio combo selects the entry whose data is 0, or position 0 if
            ' there is none.
            NumPac = 0
            txt_NOMPAC.Text = ""
            cbo_MEDPAC.SelectedIndex = 0
            cbo_CONREC.SelectedIndex = ProcuraConvenio(0)

            cbo_TIPPRO0.SelectedIndex = 0

            txt_VALPRO0.Text = "0"

            cbo_TIPPRO1.SelectedIndex = 0
            txt_VALPRO1.Text = "0"

            cbo_TIPPRO2.SelectedIndex = 0
            txt_VALPRO2.Text = "0"

            cbo_NUMDIA0.SelectedIndex = 0
            cbo_NUMDIA1.SelectedIndex = 0
            cbo_NUMDIA2.SelectedIndex = 0
            cbo_NUMDIA3.SelectedIndex = 0

        End If

        cbo_SNTERC.SelectedIndex = 0
        txt_NOMTER.Text = ""
        txt_CPFTER.Text = ""
        chk_AutRecMedico.Checked = True
        chk_AutRecConsultorio.Checked = False
        chk_SimRecSim.Checked = True
        chk_SimRecNao.Checked = False
        lbl_Anulado.Visible = False
        Cbo_Vias.SelectedIndex = 1
        ' The total is parsed back from the three text boxes. This works because they were just
        ' set either to "0" or to values formatted under the same culture that `CSng` uses to read
        ' them. For example, 100 + 50.5 + 0 gives 150.50.
        txt_VALTOT.Text = Format((CSng(txt_VALPRO0.Text) + CSng(txt_VALPRO1.Text) + CSng(txt_VALPRO2.Text)), "###,###,##0.00")
    End Sub

    ''' <summary>
    ''' Copies the current `tbm_Recibos` row into the controls. Returns True on success, and False
    ''' with a warning when the error handler declines a retry.
    ''' </summary>
    Function VariaveisRecupera() As Boolean
        On Error GoTo trata_erro

        'Atribuição dos valores do Banco de dados para as variáveis locais

        txt_NUMREC.Text = tbm_Recibos.Fields("NUMREC").Value
        txt_DATREC.Value = tbm_Recibos.Fields("DATREC").Value
        cbo_MEDPAC.SelectedIndex = ProcuraMedico(tbm_Recibos.Fields("MEDICO").Value)

        'Função que localiza o cnome do paciente através do número de cadastro
        LocalizaPaciente(tbm_Recibos.Fields("NUMPAC").Value)
        ' This read depends on the `LocalizaPaciente` call just above it, which is passed the
        ' record's `NUMPAC`.
        txt_NOMPAC.Text = Trim(tbc_Pacientes.Fields("NOMPAC").Value)
        cbo_CONREC.SelectedIndex = ProcuraConvenio(tbm_Recibos.Fields("NUMCON").Value)
        cbo_SNTERC.SelectedIndex = tbm_Recibos.Fields("TERCEI").Value
        txt_NOMTER.Text = tbm_Recibos.Fields("NOMTER").Value
        If Not IsDBNull(tbm_Recibos.Fields("CPFTER").Value) Then
            txt_CPFTER.Text = Trim(tbm_Recibos.Fields("CPFTER").Value)
        Else
            txt_CPFTER.Text = ""
        End If

        ' The stored types are assigned first because the three `TabelaProcedimentos` calls below
        ' build each list from the combo's current type index.
        cbo_TIPPRO0.SelectedIndex = tbm_Recibos.Fields("TI1PRO").Value
        cbo_TIPPRO1.SelectedIndex = tbm_Recibos.Fields("TI2PRO").Value
        cbo_TIPPRO2.SelectedIndex = tbm_Recibos.Fields("TI3PRO").Value

        TabelaProcedimentos(0, cbo_TIPPRO0.SelectedIndex)
        TabelaProcedimentos(1, cbo_TIPPRO1.SelectedIndex)
        TabelaProcedimentos(2, cbo_TIPPRO2.SelectedIndex)
        ' Only types above 1 store a procedure code, matching the rule used in `VariaveisLimpa`.
        If cbo_TIPPRO0.SelectedIndex > 1 Then cbo_NUMPRO0.SelectedIndex = ProcuraProcedimento(0, tbm_Recibos.Fields("NU1PRO").Value)
        If cbo_TIPPRO1.SelectedIndex > 1 Then cbo_NUMPRO1.SelectedIndex = ProcuraProcedimento(1, tbm_Recibos.Fields("NU2PRO").Value)
        If cbo_TIPPRO2.SelectedIndex > 1 Then cbo_NUMPRO2.SelectedIndex = ProcuraProcedimento(2, tbm_Recibos.Fields("NU3PRO").Value)
        ' A zero value is shown as a bare 0, not as 0.00.
        If tbm_Recibos.Fields("VL1PRO").Value <> 0 Then
            txt_VALPRO0.Text = Format(tbm_Recibos.Fields("VL1PRO").Value, "###,###,##0.00")
        Else
            txt_VALPRO0.Text = 0
        End If
        If tbm_Recibos.Fields("VL2PRO").Value <> 0 Then
            txt_VALPRO1.Text = Format(tbm_Recibos.Fields("VL2PRO").Value, "###,###,##0.00")
        Else
            txt_VALPRO1.Text = 0
        End If
        If tbm_Recibos.Fields("VL3PRO").Value <> 0 Then
            txt_VALPRO2.Text = Format(tbm_Recibos.Fields("VL3PRO").Value, "###,###,##0.00")
        Else
            txt_VALPRO2.Text = 0
        End If

        ' A null diagnosis column selects `<Nenhum>` at position 0 instead of being looked up.
        If Not IsDBNull(tbm_Recibos.Fields("NU1DIA").Value) Then
            cbo_NUMDIA0.SelectedIndex = ProcuraDiagnostico(0, tbm_Recibos.Fields("NU1DIA").Value)
        Else
            cbo_NUMDIA0.SelectedIndex = 0
        End If
        If Not IsDBNull(tbm_Recibos.Fields("NU2DIA").Value) Then
            cbo_NUMDIA1.SelectedIndex = ProcuraDiagnostico(1, tbm_Recibos.Fields("NU2DIA").Value)
        Else
            cbo_NUMDIA1.SelectedIndex = 0
        End If
        If Not IsDBNull(tbm_Recibos.Fields("NU3DIA").Value) Then
            cbo_NUMDIA2.SelectedIndex = ProcuraDiagnostico(2, tbm_Recibos.Fields("NU3DIA").Value)
        Else
            cbo_NUMDIA2.SelectedIndex = 0
        End If
        If Not IsDBNull(tbm_Recibos.Fields("NU4DIA").Value) Then
            cbo_NUMDIA3.SelectedIndex = ProcuraDiagnostico(3, tbm_Recibos.Fields("NU4DIA").Value)
        Else
            cbo_NUMDIA3.SelectedIndex = 0
        End If
        ' `AUTREC` 0 marks the doctor, and any other value marks the office. The two check boxes
        ' are always set as opposites.
        If tbm_Recibos.Fields("AUTREC").Value = 0 Then
            chk_AutRecMedico.Checked = True
            chk_AutRecConsultorio.Checked = False
        Else
            chk_AutRecMedico.Checked = False
            chk_AutRecConsultorio.Checked = True
        End If
        ' `SIMREC` is used directly as a Boolean, and the Sim/Não pair is set as opposites.
        If tbm_Recibos.Fields("SIMREC").Value Then
            chk_SimRecSim.Checked = True
            chk_SimRecNao.Checked = False
        Else
            chk_SimRecSim.Checked = False
            chk_SimRecNao.Checked = True
        End If
        ' The total is summed from the record's three value columns as a Decimal, not from the
        ' formatted text boxes.
        txt_VALTOT.Text = Format(CDec(tbm_Recibos.Fields("VL1PRO").Value + tbm_Recibos.Fields("VL2PRO").Value + tbm_Recibos.Fields("VL3PRO").Value), "###,###,##0.00")
        Cbo_Vias.SelectedIndex = 1

        ' `ANULAD` decides whether the annulled label shows.
        lbl_Anulado.Visible = tbm_Recibos.Fields("ANULAD").Value

        VariaveisRecupera = True
        Exit Function
trata_erro:
        ' The error is reported under the name held in `Tabela`. Reaching the lines below means no
        ' retry was requested, so the record is treated as not loaded.
        Dim RESP As Boolean = mdg_TrataErro(Err.Number, Err.Description, Tabela)
        If RESP = True Then Resume
        VariaveisRecupera = False
        MsgBox("Recibo não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function
End Class
