' Partial form that totals three procedure-value boxes, controls typing in the return-date box,
' copies consultation text into print forms, builds filter fragments for doctor and specialty, and
' fills combo boxes from global arrays and the Convenios recordset. AtivarFiltros writes
' FiltroMed, which TabelaConveniosHistorico puts into its SQL, so the filters must be set before
' the covenant list is loaded. AtualizaConvenios and AtualizaProcedimentos follow the same steps:
' remember the code of the selected item, rebuild the list, then select that code again through a
' lookup.
Partial Public Class frm_Prontuarios2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Non-numeric boxes count as zero, and CDec parses in the current culture. For example, 1200,
    ''' an empty box and 35.5 give 1235.5, shown as "1,235.50" under en-US separators.
    ''' </summary>
    Private Sub SomaValores()
        Dim SOMA As Decimal

        SOMA = 0
        'Valor procedimento ao lado
        If IsNumeric(txt_VALPRO0.Text) Then
            SOMA = SOMA + CDec(txt_VALPRO0.Text)
        End If
        'Valor procedimento primeira linha
        If IsNumeric(txt_VALPRO1.Text) Then
            SOMA = SOMA + CDec(txt_VALPRO1.Text)
        End If
        'Valor procedimento segunda linha
        If IsNumeric(txt_VALPRO2.Text) Then
            SOMA = SOMA + CDec(txt_VALPRO2.Text)
        End If
        txt_VALTOT.Text = Format(SOMA, "###,###,##0.00")
    End Sub

    Private Sub txt_DATRET_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_DATRET.KeyPress
        Dim tecla As Short

        tecla = Asc(e.KeyChar)
        ' mdg_Data returns the character code to type in place of the pressed key.
        tecla = mdg_Data(tecla)
        e.KeyChar = Chr(tecla)
        ' A returned code of zero means the key is rejected, so marking it handled keeps it out of
        ' the box.
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txt_DATRET_Leave(sender As Object, e As EventArgs) Handles txt_DATRET.Leave
        ' A parseable date is rewritten in the culture's short date text through the implicit
        ' Date-to-String conversion, and invalid text is left as typed.
        If IsDate(txt_DATRET.Text) Then
            txt_DATRET.Text = CDate(txt_DATRET.Text)
        End If
    End Sub
    Private Sub cmd_Replica_Click(sender As Object, e As EventArgs) Handles cmd_Replica.Click
        Dim idx1 As Short
        Dim idx2 As Short
        Dim Nome As String
        Dim Titulo As String

        Titulo = ""
        Nome = ""
        ' The first letter of the consultation type picks the target print form (S, R, D, O or L),
        ' and any other letter does nothing. Each branch loads the current patient and its form,
        ' then copies only into an empty text so an edit in progress is never overwritten.
        Select Case Mid(txt_TIPCON.Text, 1, 1)
            Case "S"
                Call PacienteCorrente()
                Call mdg_LerFormulario(frm_ImpSolExame, 0, vag_ACIEXA)
                If frm_ImpSolExame.txt_TEXTOO.Text = "" Then
                    frm_ImpSolExame.txt_TEXTOO.Text = txt_TEXCON.Text
                Else
                    MsgBox("Solicitação de Exames não replicada, pois no momento existe uma Solicitação de Exames sendo editada, conclu-a primeiro e tente novamente.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                End If
            Case "R"
                Call PacienteCorrente()
                Call mdg_LerFormulario(frm_ImpReceita, 0, vag_ACIRTA)
                If frm_ImpReceita.txt_TEXTOO.Text = "" Then
                    frm_ImpReceita.txt_TEXTOO.Text = txt_TEXCON.Text
                Else
                    MsgBox("Receita não replicada, pois no momento existe uma Receita sendo editada, conclu-a primeiro e tente novamente.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                End If
            Case "D"
                Call PacienteCorrente()
                Call mdg_LerFormulario(frm_ImpDieta, 0, vag_ACIDIE)
                If frm_ImpDieta.txt_TEXTOO.Text = "" Then
                    frm_ImpDieta.txt_TEXTOO.Text = txt_TEXCON.Text
                Else
                    MsgBox("Dieta não replicada, pois no momento existe uma Dieta sendo editada, conclu-a primeiro e tente novamente.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                End If
            Case "O"
                Call PacienteCorrente()
                Call mdg_LerFormulario(frm_ImpOrientacao, 0, vag_ACIORI)
                If frm_ImpOrientacao.txt_TEXTOO.Text = "" Then
                    frm_ImpOrientacao.txt_TEXTOO.Text = txt_TEXCON.Text
                Else
                    MsgBox("Orientação não replicada, pois no momento existe uma Orientação sendo editada, conclu-a primeiro e tente novamente.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                End If
            Case "L"
                Call PacienteCorrente()
                Call mdg_LerFormulario(frm_ImpLaudo, 0, vag_ACILAU)
                ' Parses an optional header of the form "Título: X" CRLF "A/C: Dr Y" CRLF body.
                ' Here "X" sits at position 9 and the CR at 10, so idx1 = 10 and Titulo =
                ' Mid(text, 9, 1) = "X".
                If Mid(txt_TEXCON.Text, 1, 8) = "Título: " Then
                    For idx1 = 9 To Len(txt_TEXCON.Text)
                        ' If no CRLF is found, the loop ends with idx1 = Len + 1, so the title
                        ' takes the rest of the text.
                        If Mid(txt_TEXCON.Text, idx1, 2) = vbCrLf Then
                            Exit For
                        End If
                    Next idx1
                    Titulo = Mid(txt_TEXCON.Text, 9, idx1 - 1 - 8)
                    ' With a title but no "A/C: " line, idx2 stays at the title's line break, so
                    ' the body starts right after the title line.
                    idx2 = idx1
                    If Mid(txt_TEXCON.Text, idx1 + 2, 5) = "A/C: " Then
                        ' In the example above, "A/C: " fills positions 12 to 16 and the scan
                        ' starts at 16, finds the CR at 21, and Nome = Mid(text, 17, 21 - 10 - 7)
                        ' = "Dr Y".
                        For idx2 = idx1 + 2 + 4 To Len(txt_TEXCON.Text)
                            If Mid(txt_TEXCON.Text, idx2, 2) = vbCrLf Then
                                Exit For
                            End If
                        Next idx2
                        Nome = Mid(txt_TEXCON.Text, idx1 + 2 + 5, idx2 - idx1 - 2 - 5)
                    End If
                End If
                ' Nome and Titulo stay empty when their header lines are absent, and those empty
                ' values are then written to the laudo fields.
                If frm_ImpLaudo.txt_TEXTOO.Text = "" Then
                    frm_ImpLaudo.txt_NOMMED.Text = Nome
                    frm_ImpLaudo.txt_TITLAU.Text = Titulo
                    ' idx2 is still 0 only when there is no "Título: " header, and then the whole
                    ' text is copied. Otherwise the body starts two characters after idx2, and
                    ' Math.Max stops the length from going negative when the text ends at the
                    ' header's line break.
                    frm_ImpLaudo.txt_TEXTOO.Text = If(idx2 = 0, txt_TEXCON.Text, Mid(txt_TEXCON.Text, idx2 + 2, Math.Max(0, Len(txt_TEXCON.Text) - idx2 - 2 - 1)))
                Else
                    MsgBox("Laudo/Relatório Médico ou Profissional não replicado, pois no momento existe um Laudo/Relatório Médico ou Profissional sendo editada, conclu-o primeiro e tente novamente.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                End If
        End Select

    End Sub

    Public Sub AtivarFiltros()
        Dim NumMed As Short
        Dim EspMed As Short

        ' Doctor code 0 means no doctor filter. "MEDICO > -1" matches every non-negative code,
        ' while a specific doctor also matches rows with code 0, which are shared by all doctors.
        NumMed = GetItemDataCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex)
        If NumMed = 0 Then
            FiltroMed = "MEDICO > -1 "
        Else
            FiltroMed = "(MEDICO = 0 or MEDICO = " & CStr(NumMed) & ")"
        End If
        ' The specialty comes from vag_ESPMED indexed by doctor number and follows the same 0
        ' means "all" rule.
        EspMed = vag_ESPMED(NumMed)
        If EspMed = 0 Then
            FiltroEsp = "ESPECI > -1 "
        Else
            FiltroEsp = "(ESPECI = 0 or ESPECI = " & CStr(EspMed) & ")"
        End If
    End Sub
    Public Sub TabelaMedicos()
        Dim i As Short

        Call cbo_MEDPAC.Items.Clear()
        ' When vag_MEDUSU is set, the list holds only that doctor. Otherwise it holds every doctor
        ' from 1 to vag_QTDMED that vag_CANMED does not flag, so these arrays are read 1-based
        ' here.
        If Not vag_MEDUSU = 0 Then
            Call cbo_MEDPAC.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        Else
            For i = 0 To vag_QTDMED - 1
                If Not vag_CANMED(i + 1) Then Call cbo_MEDPAC.Items.Add(New MeuItemData(vag_NUMMED(i + 1), vag_SIGMED(i + 1)))
            Next i
        End If
    End Sub
    Public Sub AtualizaConvenios()
        Dim NCodigo As Short

        Cursor.Current = Cursors.WaitCursor
        ' NCodigo stays 0 when nothing is selected, so the reselect looks up code 0.
        If cbo_CONHIS.SelectedIndex <> -1 Then
            NCodigo = GetItemDataCbox(cbo_CONHIS, cbo_CONHIS.SelectedIndex)
        End If
        Call TabelaConveniosHistorico()
        cbo_CONHIS.SelectedIndex = ProcuraConvenioHistorico(NCodigo)
        Cursor.Current = Cursors.Default
    End Sub
    Public Sub TabelaConveniosHistorico()
        Dim i As Short
        Dim qtd As Short

        On Error GoTo msg_Erro
        ' The query depends on FiltroMed, so AtivarFiltros must have run first.
        SelectCon = "select all * from Convenios where " & FiltroMed & " order by SIGCON, PLACON"
        tbc_Convenios = dbg_Sistema.OpenRecordset(SelectCon)
        ' Moving to the last record makes RecordCount cover the whole result, because before that
        ' it counts only the records visited so far. The cursor is then moved back to the first
        ' record.
        If Not tbc_Convenios.EOF Then tbc_Convenios.MoveLast()
        qtd = tbc_Convenios.RecordCount
        Call cbo_CONHIS.Items.Clear()
        If qtd > 0 Then
            tbc_Convenios.MoveFirst()
            For i = 0 To qtd - 1
                ' In inclusion mode only active covenants (STATUS True) are offered. In other
                ' modes inactive ones are added too, marked " (Inativo)", so covenants already
                ' stored on a record still appear.
                If operacao = "inclusão" Then
                    If tbc_Convenios.Fields("STATUS").Value = True Then
                        If IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                            cbo_CONHIS.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value)))
                        Else
                            ' The label is SIGCON, plus "-PLACON" when the plan is neither null
                            ' nor blank after trimming.
                            cbo_CONHIS.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "")))
                        End If
                    End If
                Else
                    If tbc_Convenios.Fields("STATUS").Value = True Then
                        If IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                            cbo_CONHIS.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value)))
                        Else
                            cbo_CONHIS.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "")))
                        End If
                    Else
                        If IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                            cbo_CONHIS.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & " (Inativo)"))
                        Else
                            cbo_CONHIS.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "") & " (Inativo)"))
                        End If
                    End If
                End If
                tbc_Convenios.MoveNext()
            Next i
        End If
        Exit Sub

msg_Erro:
        ' When mdg_TrataErro returns True, Resume runs the failing statement again. Otherwise the
        ' sub ends with the list partly filled.
        If mdg_TrataErro(Err.Number, Err.Description, "Convênios") Then
            Resume
        End If
    End Sub
    Public Sub OpcoesEstadoCivil()
        Dim idx1 As Short

        Call cbo_ECIPAC.Items.Clear()
        ' Combo index equals array index, so a stored index maps straight back to vag_ESTCIV.
        For idx1 = 0 To UBound(vag_ESTCIV)
            Call cbo_ECIPAC.Items.Insert(idx1, vag_ESTCIV(idx1))
        Next idx1
    End Sub
    Public Sub OpcoesSexo()
        Dim idx1 As Short

        Call cbo_SEXPAC.Items.Clear()
        For idx1 = 0 To UBound(vag_SEXOOO)
            Call cbo_SEXPAC.Items.Insert(idx1, vag_SEXOOO(idx1))
        Next idx1
    End Sub
    Public Sub OpcoesCor()
        Dim idx1 As Short

        Call cbo_CORPAC.Items.Clear()
        For idx1 = 0 To UBound(vag_CORRRR)
            cbo_CORPAC.Items.Insert(idx1, vag_CORRRR(idx1))
        Next idx1
    End Sub
    Public Sub OpcoesTipoConsulta()
        Dim idx1 As Short

        cbo_TIPCON.Items.Clear()
        ' Element 0 and the last element of vag_TPCONC are left out, so combo index i stands for
        ' array element i + 1. cbo_TIPCON and cbo_TUCPAC receive the same items.
        For idx1 = 0 To UBound(vag_TPCONC) - 2
            Call cbo_TIPCON.Items.Insert(idx1, vag_TPCONC(idx1 + 1))
            Call cbo_TUCPAC.Items.Insert(idx1, vag_TPCONC(idx1 + 1))
        Next idx1
    End Sub
    Public Sub OpcoesModoConsulta()
        Dim idx1 As Short

        cbo_Modo.Items.Clear()
        ' The last element of vag_MDCONC is not offered.
        For idx1 = 0 To UBound(vag_MDCONC) - 1
            Call cbo_Modo.Items.Insert(idx1, vag_MDCONC(idx1))
        Next idx1
    End Sub
    Public Sub OpcoesTipoProcedimento()
        Dim idx1 As Short

        Call cbo_TIPPRO0.Items.Clear()
        ' Row 0 gets every procedure type, while rows 1 and 2 get all but the last.
        For idx1 = 0 To UBound(vag_TPPROC)
            Call cbo_TIPPRO0.Items.Insert(idx1, vag_TPPROC(idx1))
        Next idx1
        Call cbo_TIPPRO1.Items.Clear()
        For idx1 = 0 To UBound(vag_TPPROC) - 1
            Call cbo_TIPPRO1.Items.Insert(idx1, vag_TPPROC(idx1))
        Next idx1
        Call cbo_TIPPRO2.Items.Clear()
        For idx1 = 0 To UBound(vag_TPPROC) - 1
            Call cbo_TIPPRO2.Items.Insert(idx1, vag_TPPROC(idx1))
        Next idx1
    End Sub
    Public Sub AtualizaProcedimentos()
        Dim NCodigo As Integer

        Cursor.Current = Cursors.WaitCursor
        ' Type index 0 clears the row and zeroes its value. Index 1 uses the consultation value
        ' VALCON, or 0 when the consultation type index is 2. Indexes 2 to 4 reload the exam,
        ' clinical or surgical list for this row and reselect the previous code. Index -1 leaves
        ' the row unchanged.
        Select Case cbo_TIPPRO0.SelectedIndex
            Case 0
                Call cbo_NUMPRO0.Items.Clear()
                txt_VALPRO0.Text = "0"
            Case 1
                Call cbo_NUMPRO0.Items.Clear()
                txt_VALPRO0.Text = Format(VALCON, "###,###,##0.00")
                If cbo_TIPCON.SelectedIndex = 2 Then
                    txt_VALPRO0.Text = 0
                End If
            Case 2
                NCodigo = GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
                Call TabelaExames(0)
                cbo_NUMPRO0.SelectedIndex = ProcuraProcedimento(0, NCodigo)
            Case 3
                NCodigo = GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
                Call TabelaTratClinicos(0)
                cbo_NUMPRO0.SelectedIndex = ProcuraProcedimento(0, NCodigo)
            Case 4
                NCodigo = GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
                Call TabelaTratCirurgicos(0)
                cbo_NUMPRO0.SelectedIndex = ProcuraProcedimento(0, NCodigo)
        End Select
        ' Second row, same rules as row 0, using row number 1 for the list loaders and the lookup.
        Select Case cbo_TIPPRO1.SelectedIndex
            Case 0
                Call cbo_NUMPRO1.Items.Clear()
                txt_VALPRO1.Text = "0"
            Case 1
                Call cbo_NUMPRO1.Items.Clear()
                txt_VALPRO1.Text = Format(VALCON, "###,###,##0.00")
                If cbo_TIPCON.SelectedIndex = 2 Then
                    txt_VALPRO1.Text = 0
                End If
            Case 2
                NCodigo = GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
                Call TabelaExames(1)
                cbo_NUMPRO1.SelectedIndex = ProcuraProcedimento(1, NCodigo)
            Case 3
                NCodigo = GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
                Call TabelaTratClinicos(1)
                cbo_NUMPRO1.SelectedIndex = ProcuraProcedimento(1, NCodigo)
            Case 4
                NCodigo = GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
                Call TabelaTratCirurgicos(1)
                cbo_NUMPRO1.SelectedIndex = ProcuraProcedimento(1, NCodigo)
        End Select
        ' Third row, same rules, using row number 2.
        Select Case cbo_TIPPRO2.SelectedIndex
            Case 0
                Call cbo_NUMPRO2.Items.Clear()
                txt_VALPRO2.Text = "0"
            Case 1
                Call cbo_NUMPRO2.Items.Clear()
                txt_VALPRO2.Text = Format(VALCON, "###,###,##0.00")
                If cbo_TIPCON.SelectedIndex = 2 Then
                    txt_VALPRO2.Text = 0
                End If
            Case 2
                NCodigo = GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
                Call TabelaExames(2)
                cbo_NUMPRO2.SelectedIndex = ProcuraProcedimento(2, NCodigo)
            Case 3
                NCodigo = GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
                Call TabelaTratClinicos(2)
                cbo_NUMPRO2.SelectedIndex = ProcuraProcedimento(2, NCodigo)
            Case 4
                NCodigo = GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
                Call TabelaTratCirurgicos(2)
                cbo_NUMPRO2.SelectedIndex = ProcuraProcedimento(2, NCodigo)
        End Select
        Cursor.Current = Cursors.Default
    End Sub
End Class
