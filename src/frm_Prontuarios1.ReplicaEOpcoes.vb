' Supports the patient record form by totalling the three procedure values, masking and
' normalizing the return date, and copying the current consultation text into the print form
' picked by the first letter of the consultation type. It also fills the form's combo boxes from
' shared arrays and from a DAO query on Convenios. AtivarFiltros sets FiltroMed and FiltroEsp from
' the selected doctor, and TabelaConveniosHistorico builds its query from FiltroMed, so the
' filters must be set before the insurance list is reloaded. AtualizaConvenios and
' AtualizaProcedimentos refill lists and keep the user's choice by reading the selected item's
' number first and searching for it again afterwards.
Imports DAO

Partial Public Class frm_Prontuarios1
    Inherits System.Windows.Forms.Form

#Disable Warning IDE1006 ' Estilos de Nomenclatura
#Enable Warning IDE1006 ' Estilos de Nomenclatura

    ''' <summary>
    ''' Fields that are empty or not numeric count as zero, so the total never fails on bad input;
    ''' for example 1200, an empty field and 35.5 give 1235.5, shown with two decimals and thousands
    ''' grouping in the current culture's separators.
    ''' </summary>
    Private Sub SomaValores()

        Dim valor As Decimal

        valor = 0

        If IsNumeric(txt_VALPRO0.Text) Then
            valor = valor + CDec(txt_VALPRO0.Text)
        End If

        If IsNumeric(txt_VALPRO1.Text) Then
            valor = valor + CDec(txt_VALPRO1.Text)
        End If

        If IsNumeric(txt_VALPRO2.Text) Then
            valor = valor + CDec(txt_VALPRO2.Text)
        End If

        txt_VALTOT.Text = Format(valor, "###,###,##0.00")

    End Sub

    ''' <summary>
    ''' mdg_Data returns the key code to keep, or 0 to reject it; a 0 sets Handled so the character
    ''' never reaches the text box.
    ''' </summary>
    Private Sub txt_DATRET_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_DATRET.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_Data(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' A valid date is parsed and written back, so the text takes the standard short-date form of
    ''' the current culture; text that is not a date is left as typed.
    ''' </summary>
    Private Sub txt_DATRET_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_DATRET.Leave

        If IsDate(txt_DATRET.Text) Then
            txt_DATRET.Text = CDate(txt_DATRET.Text)
        End If
    End Sub

    ''' <summary>
    ''' Copies the consultation text into the print form that matches the consultation type. Each
    ''' branch calls PacienteCorrente and loads the target form with mdg_LerFormulario first. It
    ''' copies only when the target's text box is empty, so a document already being edited is never
    ''' overwritten; otherwise a warning is shown and nothing changes.
    ''' </summary>
    Private Sub cmd_Replica_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Replica.Click

        Dim f, T As Short

        Dim Medico_do_Laudo As String
        Dim Titulo_do_Laudo As String

        Medico_do_Laudo = ""
        Titulo_do_Laudo = ""
        ' Only the first character of the type decides the target: S, R, D, O or L; any other
        ' letter does nothing.
        Select Case Mid(txt_TIPCON.Text, 1, 1)
            Case "S"

                PacienteCorrente()

                mdg_LerFormulario(frm_ImpSolExame, 0, vag_ACIEXA)

                If frm_ImpSolExame.txt_TEXTOO.Text = "" Then
                    frm_ImpSolExame.txt_TEXTOO.Text = txt_TEXCON.Text
                Else
                    MsgBox("Solicitação de Exames não replicada, pois no momento existe uma Solicitação de Exames sendo editada, conclu-a primeiro e tente novamente.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "ATENÇÃO")
                End If

            Case "R"

                PacienteCorrente()

                mdg_LerFormulario(frm_ImpReceita, 0, vag_ACIRTA)

                If frm_ImpReceita.txt_TEXTOO.Text = "" Then
                    frm_ImpReceita.txt_TEXTOO.Text = txt_TEXCON.Text
                Else
                    MsgBox("Receita não replicada, pois no momento existe uma Receita sendo editada, conclu-a primeiro e tente novamente.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "ATENÇÃO")
                End If

            Case "D"

                PacienteCorrente()

                mdg_LerFormulario(frm_ImpDieta, 0, vag_ACIDIE)

                If frm_ImpDieta.txt_TEXTOO.Text = "" Then
                    frm_ImpDieta.txt_TEXTOO.Text = txt_TEXCON.Text
                Else
                    MsgBox("Dieta não replicada, pois no momento existe uma Dieta sendo editada, conclu-a primeiro e tente novamente.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "ATENÇÃO")
                End If

            Case "O"

                PacienteCorrente()

                mdg_LerFormulario(frm_ImpOrientacao, 0, vag_ACIORI)

                If frm_ImpOrientacao.txt_TEXTOO.Text = "" Then
                    frm_ImpOrientacao.txt_TEXTOO.Text = txt_TEXCON.Text
                Else
                    MsgBox("Orientação não replicada, pois no momento existe uma Orientação sendo editada, conclu-a primeiro e tente novamente.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "ATENÇÃO")
                End If

            Case "L"

                PacienteCorrente()

                mdg_LerFormulario(frm_ImpLaudo, 0, vag_ACILAU)

                ' f = -1 marks a text with no header, so the body copy below starts at character 1
                ' and takes Len - 2 characters.
                f = -1
                ' Header parsing: "Título: " is 8 characters, so the title starts at 9 and runs to
                ' the first CrLf. For "Título: Raio X" + CrLf, the CrLf is at 15, T = 15, and the
                ' title is Mid(text, 9, 6) = "Raio X". With no CrLf the loop ends with T = Len + 1
                ' and the title runs to the end of the text.
                If Mid(txt_TEXCON.Text, 1, 8) = "Título: " Then
                    For T = 9 To Len(txt_TEXCON.Text)
                        If Mid(txt_TEXCON.Text, T, 2) = vbCrLf Then Exit For
                    Next
                    Titulo_do_Laudo = Mid(txt_TEXCON.Text, 9, T - 1 - 8)
                    f = T
                    ' The optional "A/C: " line starts right after the title's CrLf, at T + 2; the
                    ' name begins at T + 7. Continuing the example, with "A/C: Dr X" + CrLf after
                    ' it, the name spans 22 to 25, the CrLf is found at f = 26, and the length 26
                    ' - 15 - 7 = 4 gives "Dr X". Without that line f stays at T.
                    If Mid(txt_TEXCON.Text, T + 2, 5) = "A/C: " Then

                        For f = T + 2 + 4 To Len(txt_TEXCON.Text)
                            If Mid(txt_TEXCON.Text, f, 2) = vbCrLf Then Exit For
                        Next
                        Medico_do_Laudo = Mid(txt_TEXCON.Text, T + 2 + 5, (f - T) - 2 - 5)

                    End If
                End If

                ' Doctor and title are filled from the parsed header, or with empty strings when
                ' the text had none.
                If frm_ImpLaudo.txt_TEXTOO.Text = "" Then
                    frm_ImpLaudo.txt_NOMMED.Text = Medico_do_Laudo
                    frm_ImpLaudo.txt_TITLAU.Text = Titulo_do_Laudo
                    ' The body starts after the last header line's CrLf (at the start when there
                    ' is no header), and the length Len - f - 3
                    ' leaves off the last two characters of the text, which is a trailing CrLf
                    ' when the text ends with one.
                    frm_ImpLaudo.txt_TEXTOO.Text = Mid(txt_TEXCON.Text, f + 2, Math.Max(0, Len(txt_TEXCON.Text) - f - 2 - 1))
                Else
                    MsgBox("Laudo/Relatório Médico ou Profissional não replicado, pois no momento existe um Laudo/Relatório Médico ou Profissional sendo editada, conclu-o primeiro e tente novamente.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "ATENÇÃO")
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Builds SQL filter fragments: a doctor number of 0 matches every record, while doctor 7 gives
    ''' "(MEDICO = 0 or MEDICO = 7)", so records with 0 are included together with that doctor's.
    ''' The specialty filter follows the same rule, using the specialty that vag_ESPMED gives for
    ''' the doctor.
    ''' </summary>
    Sub AtivarFiltros()


        Dim Medico, Especi As Short

        Medico = GetItemDataCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex)

        If Medico = 0 Then
            FiltroMed = "MEDICO > -1 "
        Else
            FiltroMed = "(MEDICO = 0 or MEDICO = " & Medico & ")"
        End If

        Especi = vag_ESPMED(Medico)

        If Especi = 0 Then
            FiltroEsp = "ESPECI > -1 "
        Else
            FiltroEsp = "(ESPECI = 0 or ESPECI = " & Especi & ")"
        End If

    End Sub
    ''' <summary>
    ''' The doctor arrays are read from index 1, hence X + 1. When vag_MEDUSU is 0, every doctor
    ''' whose vag_CANMED entry is False is listed; otherwise the list holds only the doctor at index
    ''' vag_MEDUSU.
    ''' </summary>
    Sub TabelaMedicos()

        Dim X As Short

        cbo_MEDPAC.Items.Clear()

        If vag_MEDUSU = 0 Then
            For X = 0 To vag_QTDMED - 1
                If Not vag_CANMED(X + 1) Then
                    cbo_MEDPAC.Items.Add(New MeuItemData(vag_NUMMED(X + 1), vag_SIGMED(X + 1)))
                End If
            Next
        Else
            cbo_MEDPAC.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        End If

    End Sub
    ''' <summary>
    ''' NumConvenio stays 0 when nothing is selected. It is read before the list is rebuilt because
    ''' the refill clears the selection; ProcuraConvenioHistorico then gives the index to select
    ''' again.
    ''' </summary>
    Sub AtualizaConvenios()

        Dim NumConvenio As Short

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        If cbo_CONHIS.SelectedIndex <> -1 Then
            NumConvenio = GetItemDataCbox(cbo_CONHIS, cbo_CONHIS.SelectedIndex)
        End If

        TabelaConveniosHistorico()
        cbo_CONHIS.SelectedIndex = ProcuraConvenioHistorico(NumConvenio)

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Reads a read-only snapshot of Convenios, restricted by FiltroMed and sorted by SIGCON and
    ''' PLACON, and adds one item per record, keyed by NUMCON.
    ''' </summary>
    Sub TabelaConveniosHistorico()

        Dim TotReg, Reg As Short

        On Error GoTo TrataErr

        SelectCon = "select all * from Convenios " & "where " & FiltroMed & " order by SIGCON, PLACON"

        tbc_Convenios = dbg_Sistema.OpenRecordset(SelectCon, Type:=RecordsetTypeEnum.dbOpenSnapshot, LockEdit:=RecordsetOptionEnum.dbReadOnly)

        TotReg = tbc_Convenios.RecordCount

        cbo_CONHIS.Items.Clear()

        If TotReg > 0 Then

            tbc_Convenios.MoveFirst()

            For Reg = 0 To TotReg - 1

                ' In "inclusão" mode only records with STATUS True are listed; in any other mode
                ' inactive ones are listed too, with " (Inativo)" appended. The label is SIGCON
                ' plus "-PLACON" when PLACON is present and not blank, for example "ABC-Plano 1
                ' (Inativo)".
                If operacao = "inclusão" Then
                    If tbc_Convenios.Fields("STATUS").Value = True Then
                        If IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                            cbo_CONHIS.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, Trim(tbc_Convenios.Fields("SIGCON").Value)))
                        Else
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

            Next

        End If

        Exit Sub

' When mdg_TrataErro returns True, Resume runs the failing statement again; otherwise the sub ends
' with the list as far as it was filled.
TrataErr:

        If mdg_TrataErro(Err.Number, Err.Description, "Convênios") Then
            Resume
        End If

    End Sub

    Sub OpcoesEstadoCivil()


        cbo_ECIPAC.Items.Clear()

        ' Items are inserted at the same index as their array position, so SelectedIndex maps
        ' directly onto vag_ESTCIV; the sex and color lists below follow the same rule.
        For I As Short = 0 To UBound(vag_ESTCIV)
            cbo_ECIPAC.Items.Insert(I, vag_ESTCIV(I))
        Next

    End Sub

    Sub OpcoesSexo()


        cbo_SEXPAC.Items.Clear()

        For I As Short = 0 To UBound(vag_SEXOOO)
            cbo_SEXPAC.Items.Insert(I, vag_SEXOOO(I))
        Next

    End Sub

    Sub OpcoesCor()


        cbo_CORPAC.Items.Clear()

        For I As Short = 0 To UBound(vag_CORRRR)
            cbo_CORPAC.Items.Insert(I, vag_CORRRR(I))
        Next

    End Sub

    Sub OpcoesTipoConsulta()


        cbo_TIPCON.Items.Clear()

        ' Leaves out the first and last array elements, and the same values go to both combos; if
        ' UBound is 5, items 0 to 3 hold elements 1 to 4.
        For I As Short = 0 To UBound(vag_TPCONC) - 2
            cbo_TIPCON.Items.Insert(I, vag_TPCONC(I + 1))
            cbo_TUCPAC.Items.Insert(I, vag_TPCONC(I + 1))
        Next

    End Sub
    Sub OpcoesModoConsulta()

        cbo_Modo.Items.Clear()

        ' Leaves out the last element of vag_MDCONC.
        For I As Short = 0 To UBound(vag_MDCONC) - 1
            cbo_Modo.Items.Insert(I, vag_MDCONC(I))
        Next

    End Sub
    Sub OpcoesTipoProcedimento()

        Dim I As Short

        cbo_TIPPRO0.Items.Clear()

        ' The first procedure combo gets every element of vag_TPPROC; the next two leave out the
        ' last one.
        For I = 0 To UBound(vag_TPPROC)
            cbo_TIPPRO0.Items.Insert(I, vag_TPPROC(I))
        Next

        cbo_TIPPRO1.Items.Clear()

        For I = 0 To UBound(vag_TPPROC) - 1
            cbo_TIPPRO1.Items.Insert(I, vag_TPPROC(I))
        Next

        cbo_TIPPRO2.Items.Clear()

        For I = 0 To UBound(vag_TPPROC) - 1
            cbo_TIPPRO2.Items.Insert(I, vag_TPPROC(I))
        Next

    End Sub
    ''' <summary>
    ''' Refreshes each of the three procedure slots according to its type index. Index 0 clears the
    ''' list and sets the value to 0; index 1 clears the list and uses the consultation value
    ''' VALCON, or 0 when the consultation type index is 2; indexes 2 to 4 reload exams, clinical
    ''' treatments or surgical treatments for that slot and select the same procedure number again.
    ''' With no type selected (-1), the slot is left unchanged.
    ''' </summary>
    Sub AtualizaProcedimentos()

        Dim NumProc As Integer

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Select Case cbo_TIPPRO0.SelectedIndex
            Case 0
                cbo_NUMPRO0.Items.Clear()
                txt_VALPRO0.Text = "0"
            Case 1
                cbo_NUMPRO0.Items.Clear()
                txt_VALPRO0.Text = Format(VALCON, "###,###,##0.00")
                If cbo_TIPCON.SelectedIndex = 2 Then
                    txt_VALPRO0.Text = 0
                End If
            Case 2

                ' The number is read before TabelaExames refills the list, because the refill
                ' loses the current selection.
                NumProc = GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
                TabelaExames(0)
                cbo_NUMPRO0.SelectedIndex = ProcuraProcedimento(0, NumProc)

            Case 3

                NumProc = GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
                TabelaTratClinicos(0)
                cbo_NUMPRO0.SelectedIndex = ProcuraProcedimento(0, NumProc)

            Case 4

                NumProc = GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
                TabelaTratCirurgicos(0)
                cbo_NUMPRO0.SelectedIndex = ProcuraProcedimento(0, NumProc)

        End Select

        Select Case cbo_TIPPRO1.SelectedIndex
            Case 0
                cbo_NUMPRO1.Items.Clear()
                txt_VALPRO1.Text = "0"
            Case 1
                cbo_NUMPRO1.Items.Clear()
                txt_VALPRO1.Text = Format(VALCON, "###,###,##0.00")
                If cbo_TIPCON.SelectedIndex = 2 Then
                    ' Assigning the number 0 to Text converts it to "0".
                    txt_VALPRO1.Text = 0
                End If
            Case 2
                NumProc = GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
                TabelaExames(1)
                cbo_NUMPRO1.SelectedIndex = ProcuraProcedimento(1, NumProc)
            Case 3
                NumProc = GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
                TabelaTratClinicos(1)
                cbo_NUMPRO1.SelectedIndex = ProcuraProcedimento(1, NumProc)
            Case 4
                NumProc = GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
                TabelaTratCirurgicos(1)
                cbo_NUMPRO1.SelectedIndex = ProcuraProcedimento(1, NumProc)
        End Select

        Select Case cbo_TIPPRO2.SelectedIndex
            Case 0
                cbo_NUMPRO2.Items.Clear()
                txt_VALPRO2.Text = "0"
            Case 1
                cbo_NUMPRO2.Items.Clear()
                txt_VALPRO2.Text = Format(VALCON, "###,###,##0.00")
                If cbo_TIPCON.SelectedIndex = 2 Then
                    txt_VALPRO2.Text = 0
                End If
            Case 2
                NumProc = GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
                TabelaExames(2)
                cbo_NUMPRO2.SelectedIndex = ProcuraProcedimento(2, NumProc)
            Case 3
                NumProc = GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
                TabelaTratClinicos(2)
                cbo_NUMPRO2.SelectedIndex = ProcuraProcedimento(2, NumProc)
            Case 4
                NumProc = GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
                TabelaTratCirurgicos(2)
                cbo_NUMPRO2.SelectedIndex = ProcuraProcedimento(2, NumProc)
        End Select

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

End Class
