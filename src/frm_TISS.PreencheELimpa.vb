' Fills this form's pick lists, copies the procedures chosen in frm_Prontuarios1 into the fee
' rows, and puts the form's fields back to their starting values. VariaveisPreenche empties and
' refills every list, so it can run again on the same form. It also works out the consultation
' value and the fee totals in the shared fields ValorConsulta, ValorHonorariosTotal and
' ValorHonorariosParticipantes, and shows them formatted. The three VariaveisLimpa methods set
' many selections to index 0. Setting SelectedIndex on an empty ComboBox throws
' ArgumentOutOfRangeException, so each list they touch must already have at least one item, and
' for the lists filled here that means VariaveisPreenche must run first.
Partial Friend Class frm_TISS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every list is cleared before it is filled, so a second call gives the same contents and does
    ''' not add duplicates. Items go in with Insert at the next free index (0, 1, 2, and so on),
    ''' which works the same as adding them in order. An index above the current count would throw,
    ''' so the order of the Insert lines inside each block matters.
    ''' </summary>
    Public Sub VariaveisPreenche()
        cbo_NomeContratadoConsulta.Items.Clear()
        cbo_NomeContratadoConsulta.Items.Insert(0, "Consultório")
        cbo_NomeContratadoConsulta.Items.Insert(1, "Médico")

        cbo_NomeContratadoHonorario.Items.Clear()
        cbo_NomeContratadoHonorario.Items.Insert(0, "Consultório")
        cbo_NomeContratadoHonorario.Items.Insert(1, "Médico")

        cbo_NomeContratadoDespesas.Items.Clear()
        cbo_NomeContratadoDespesas.Items.Insert(0, "Consultório")
        cbo_NomeContratadoDespesas.Items.Insert(1, "Médico")

        cbo_TipoDoenca.Items.Clear()
        cbo_TipoDoenca.Items.Insert(0, "Aguda")
        cbo_TipoDoenca.Items.Insert(1, "Crônica")

        cbo_EscalaTempo.Items.Clear()
        cbo_EscalaTempo.Items.Insert(0, "Anos")
        cbo_EscalaTempo.Items.Insert(1, "Meses")
        cbo_EscalaTempo.Items.Insert(2, "Dias")

        cbo_IndicacaoAcidente.Items.Clear()
        cbo_IndicacaoAcidente.Items.Insert(0, "Acidente ou doença relacionada ao trabalho")
        cbo_IndicacaoAcidente.Items.Insert(1, "Trânsito")
        cbo_IndicacaoAcidente.Items.Insert(2, "Outros")

        cbo_TipoSaida.Items.Clear()
        cbo_TipoSaida.Items.Insert(0, "Retorno")
        cbo_TipoSaida.Items.Insert(1, "Retorno SADT")
        cbo_TipoSaida.Items.Insert(2, "Referência")
        cbo_TipoSaida.Items.Insert(3, "Internação")
        cbo_TipoSaida.Items.Insert(4, "Alta")

        cbo_NATDES0.Items.Clear()
        cbo_NATDES0.Items.Insert(0, "Nenhuma")
        cbo_NATDES0.Items.Insert(1, "Gases Medicinais")
        cbo_NATDES0.Items.Insert(2, "Medicamento")
        cbo_NATDES0.Items.Insert(3, "Material")
        cbo_NATDES0.Items.Insert(4, "Taxas Diversas")
        cbo_NATDES0.Items.Insert(5, "Diárias")
        cbo_NATDES0.Items.Insert(6, "Aluguéis")

        cbo_NATDES1.Items.Clear()
        cbo_NATDES1.Items.Insert(0, "Nenhuma")
        cbo_NATDES1.Items.Insert(1, "Gases Medicinais")
        cbo_NATDES1.Items.Insert(2, "Medicamento")
        cbo_NATDES1.Items.Insert(3, "Material")
        cbo_NATDES1.Items.Insert(4, "Taxas Diversas")
        cbo_NATDES1.Items.Insert(5, "Diárias")
        cbo_NATDES1.Items.Insert(6, "Aluguéis")

        cbo_NATDES2.Items.Clear()
        cbo_NATDES2.Items.Insert(0, "Nenhuma")
        cbo_NATDES2.Items.Insert(1, "Gases Medicinais")
        cbo_NATDES2.Items.Insert(2, "Medicamento")
        cbo_NATDES2.Items.Insert(3, "Material")
        cbo_NATDES2.Items.Insert(4, "Taxas Diversas")
        cbo_NATDES2.Items.Insert(5, "Diárias")
        cbo_NATDES2.Items.Insert(6, "Aluguéis")

        cbo_NATDES3.Items.Clear()
        cbo_NATDES3.Items.Insert(0, "Nenhuma")
        cbo_NATDES3.Items.Insert(1, "Gases Medicinais")
        cbo_NATDES3.Items.Insert(2, "Medicamento")
        cbo_NATDES3.Items.Insert(3, "Material")
        cbo_NATDES3.Items.Insert(4, "Taxas Diversas")
        cbo_NATDES3.Items.Insert(5, "Diárias")
        cbo_NATDES3.Items.Insert(6, "Aluguéis")

        cbo_NATDES4.Items.Clear()
        cbo_NATDES4.Items.Insert(0, "Nenhuma")
        cbo_NATDES4.Items.Insert(1, "Gases Medicinais")
        cbo_NATDES4.Items.Insert(2, "Medicamento")
        cbo_NATDES4.Items.Insert(3, "Material")
        cbo_NATDES4.Items.Insert(4, "Taxas Diversas")
        cbo_NATDES4.Items.Insert(5, "Diárias")
        cbo_NATDES4.Items.Insert(6, "Aluguéis")

        cbo_NATDES5.Items.Clear()
        cbo_NATDES5.Items.Insert(0, "Nenhuma")
        cbo_NATDES5.Items.Insert(1, "Gases Medicinais")
        cbo_NATDES5.Items.Insert(2, "Medicamento")
        cbo_NATDES5.Items.Insert(3, "Material")
        cbo_NATDES5.Items.Insert(4, "Taxas Diversas")
        cbo_NATDES5.Items.Insert(5, "Diárias")
        cbo_NATDES5.Items.Insert(6, "Aluguéis")

        cbo_CaraterSolicitacao.Items.Clear()
        cbo_CaraterSolicitacao.Items.Insert(0, "Eletiva")
        cbo_CaraterSolicitacao.Items.Insert(1, "Urgência/Emergência")

        cbo_TipoAtendimento.Items.Clear()
        cbo_TipoAtendimento.Items.Insert(0, "Remoção")
        cbo_TipoAtendimento.Items.Insert(1, "Pequena Cirurgia")
        cbo_TipoAtendimento.Items.Insert(2, "Terapia")
        cbo_TipoAtendimento.Items.Insert(3, "Consulta")
        cbo_TipoAtendimento.Items.Insert(4, "Exame")
        cbo_TipoAtendimento.Items.Insert(5, "Atendimento Domiciliar")
        cbo_TipoAtendimento.Items.Insert(6, "SADT Internado")
        cbo_TipoAtendimento.Items.Insert(7, "Quimioterapia")
        cbo_TipoAtendimento.Items.Insert(8, "Radioterapia")
        cbo_TipoAtendimento.Items.Insert(9, "TRS-Terapia Renal Substitutiva")

        cbo_CaraterInternacao.Items.Clear()
        cbo_CaraterInternacao.Items.Insert(0, "Eletiva")
        cbo_CaraterInternacao.Items.Insert(1, "Urgência/Emergência")


        cbo_TipoInternacao.Items.Clear()
        cbo_TipoInternacao.Items.Insert(0, "Clínica")
        cbo_TipoInternacao.Items.Insert(1, "Cirúrgica")
        cbo_TipoInternacao.Items.Insert(2, "Obstétrica")
        cbo_TipoInternacao.Items.Insert(3, "Pediatrica")
        cbo_TipoInternacao.Items.Insert(4, "Psiquiátrica")

        cbo_RegimeInternacao.Items.Clear()
        cbo_RegimeInternacao.Items.Insert(0, "Hospitalar")
        cbo_RegimeInternacao.Items.Insert(1, "Hospitalal-Dia")
        cbo_RegimeInternacao.Items.Insert(2, "Domiciliar")

        cbo_TIPPRO0.Items.Clear()
        cbo_TIPPRO0.Items.Insert(0, "Nenhum")
        cbo_TIPPRO0.Items.Insert(1, "Exame")
        cbo_TIPPRO0.Items.Insert(2, "Clínico")
        cbo_TIPPRO0.Items.Insert(3, "Cirúrgico")

        cbo_NUMPRO0.Items.Clear()
        ' Each number list starts with a single placeholder item. The variable is reused, but a
        ' New object is built for every list, so each list holds its own item.
        Dim item As New MeuItemData(0, "<Nenhum>")
        cbo_NUMPRO0.Items.Add(item)

        cbo_TIPPRO1.Items.Clear()
        cbo_TIPPRO1.Items.Insert(0, "Nenhum")
        cbo_TIPPRO1.Items.Insert(1, "Exame")
        cbo_TIPPRO1.Items.Insert(2, "Clínico")
        cbo_TIPPRO1.Items.Insert(3, "Cirúrgico")

        cbo_NUMPRO1.Items.Clear()
        item = New MeuItemData(0, "<Nenhum>")
        cbo_NUMPRO1.Items.Add(item)

        cbo_TIPPRO2.Items.Clear()
        cbo_TIPPRO2.Items.Insert(0, "Nenhum")
        cbo_TIPPRO2.Items.Insert(1, "Exame")
        cbo_TIPPRO2.Items.Insert(2, "Clínico")
        cbo_TIPPRO2.Items.Insert(3, "Cirúrgico")

        cbo_NUMPRO2.Items.Clear()
        item = New MeuItemData(0, "<Nenhum>")
        cbo_NUMPRO2.Items.Add(item)

        cbo_TIPPRO3.Items.Clear()
        cbo_TIPPRO3.Items.Insert(0, "Nenhum")
        cbo_TIPPRO3.Items.Insert(1, "Exame")
        cbo_TIPPRO3.Items.Insert(2, "Clínico")
        cbo_TIPPRO3.Items.Insert(3, "Cirúrgico")

        cbo_NUMPRO3.Items.Clear()
        item = New MeuItemData(0, "<Nenhum>")
        cbo_NUMPRO3.Items.Add(item)


        cbo_TIPPRO4.Items.Clear()
        cbo_TIPPRO4.Items.Insert(0, "Nenhum")
        cbo_TIPPRO4.Items.Insert(1, "Exame")
        cbo_TIPPRO4.Items.Insert(2, "Clínico")
        cbo_TIPPRO4.Items.Insert(3, "Cirúrgico")

        cbo_NUMPRO4.Items.Clear()
        item = New MeuItemData(0, "<Nenhum>")
        cbo_NUMPRO4.Items.Add(item)

        cbo_TIPPRO5.Items.Clear()
        cbo_TIPPRO5.Items.Insert(0, "Nenhum")
        cbo_TIPPRO5.Items.Insert(1, "Exame")
        cbo_TIPPRO5.Items.Insert(2, "Clínico")
        cbo_TIPPRO5.Items.Insert(3, "Cirúrgico")

        cbo_NUMPRO5.Items.Clear()
        item = New MeuItemData(0, "<Nenhum>")
        cbo_NUMPRO5.Items.Add(item)

        cbo_TIPPRO6.Items.Clear()
        cbo_TIPPRO6.Items.Insert(0, "Nenhum")
        cbo_TIPPRO6.Items.Insert(1, "Exame")
        cbo_TIPPRO6.Items.Insert(2, "Clínico")
        cbo_TIPPRO6.Items.Insert(3, "Cirúrgico")

        cbo_NUMPRO6.Items.Clear()
        item = New MeuItemData(0, "<Nenhum>")
        cbo_NUMPRO6.Items.Add(item)

        cbo_TIPPRO7.Items.Clear()
        cbo_TIPPRO7.Items.Insert(0, "Nenhum")
        cbo_TIPPRO7.Items.Insert(1, "Exame")
        cbo_TIPPRO7.Items.Insert(2, "Clínico")
        cbo_TIPPRO7.Items.Insert(3, "Cirúrgico")

        cbo_NUMPRO7.Items.Clear()
        item = New MeuItemData(0, "<Nenhum>")
        cbo_NUMPRO7.Items.Add(item)

        cbo_TIPPRO8.Items.Clear()
        cbo_TIPPRO8.Items.Insert(0, "Nenhum")
        cbo_TIPPRO8.Items.Insert(1, "Exame")
        cbo_TIPPRO8.Items.Insert(2, "Clínico")
        cbo_TIPPRO8.Items.Insert(3, "Cirúrgico")

        cbo_NUMPRO8.Items.Clear()
        item = New MeuItemData(0, "<Nenhum>")
        cbo_NUMPRO8.Items.Add(item)

        cbo_TIPPRO9.Items.Clear()
        cbo_TIPPRO9.Items.Insert(0, "Nenhum")
        cbo_TIPPRO9.Items.Insert(1, "Exame")
        cbo_TIPPRO9.Items.Insert(2, "Clínico")
        cbo_TIPPRO9.Items.Insert(3, "Cirúrgico")

        cbo_NUMPRO9.Items.Clear()
        item = New MeuItemData(0, "<Nenhum>")
        cbo_NUMPRO9.Items.Add(item)

        cbo_GuiaSEno0.Items.Clear()
        cbo_GuiaSEno1.Items.Clear()
        cbo_GuiaSEno2.Items.Clear()
        cbo_GuiaSEno3.Items.Clear()
        cbo_GuiaSEno4.Items.Clear()
        ' List k gets the strings "1" to "k+1" at indices 0 to k, so cbo_GuiaSEno0 holds only "1"
        ' and cbo_GuiaSEno4 holds "1" to "5".
        For i As Int16 = 1 To 1
            cbo_GuiaSEno0.Items.Insert(i - 1, CStr(i))
        Next
        For i As Int16 = 1 To 2
            cbo_GuiaSEno1.Items.Insert(i - 1, CStr(i))
        Next i
        For i As Int16 = 1 To 3
            cbo_GuiaSEno2.Items.Insert(i - 1, CStr(i))
        Next i
        For i As Int16 = 1 To 4
            cbo_GuiaSEno3.Items.Insert(i - 1, CStr(i))
        Next i
        For i As Int16 = 1 To 5
            cbo_GuiaSEno4.Items.Insert(i - 1, CStr(i))
        Next i

        ' Each list has at least one entry by this point, so index 0, the string "1", can be
        ' selected without an exception.
        cbo_GuiaSEno0.SelectedIndex = 0
        cbo_GuiaSEno1.SelectedIndex = 0
        cbo_GuiaSEno2.SelectedIndex = 0
        cbo_GuiaSEno3.SelectedIndex = 0
        cbo_GuiaSEno4.SelectedIndex = 0

        cbo_ViaAcesso0.Items.Clear()
        cbo_ViaAcesso0.Items.Insert(0, "U")
        cbo_ViaAcesso0.Items.Insert(1, "M")
        cbo_ViaAcesso0.Items.Insert(2, "D")

        cbo_ViaAcesso1.Items.Clear()
        cbo_ViaAcesso1.Items.Insert(0, "U")
        cbo_ViaAcesso1.Items.Insert(1, "M")
        cbo_ViaAcesso1.Items.Insert(2, "D")

        cbo_ViaAcesso2.Items.Clear()
        cbo_ViaAcesso2.Items.Insert(0, "U")
        cbo_ViaAcesso2.Items.Insert(1, "M")
        cbo_ViaAcesso2.Items.Insert(2, "D")

        cbo_TecnicaUtilizada0.Items.Clear()
        cbo_TecnicaUtilizada0.Items.Insert(0, "C")
        cbo_TecnicaUtilizada0.Items.Insert(1, "V")

        cbo_TecnicaUtilizada1.Items.Clear()
        cbo_TecnicaUtilizada1.Items.Insert(0, "C")
        cbo_TecnicaUtilizada1.Items.Insert(1, "V")

        cbo_TecnicaUtilizada2.Items.Clear()
        cbo_TecnicaUtilizada2.Items.Insert(0, "C")
        cbo_TecnicaUtilizada2.Items.Insert(1, "V")

        cbo_TIPPAR0.Items.Clear()
        cbo_TIPPAR0.Items.Insert(0, "Nenhum")
        ' "Nenhum" takes index 0, then entry i of vag_GrauParticipacao goes in at index i, so
        ' entry 5 ends up at index 5. The array must have entries 1 to 13, and any entry 0 is not
        ' used.
        For i As Int16 = 1 To 13
            cbo_TIPPAR0.Items.Insert(i, vag_GrauParticipacao(i))
        Next i

        cbo_TIPPAR1.Items.Clear()
        cbo_TIPPAR1.Items.Insert(0, "Nenhum")
        For i As Int16 = 1 To 13
            cbo_TIPPAR1.Items.Insert(i, vag_GrauParticipacao(i))
        Next i

        cbo_TIPPAR2.Items.Clear()
        cbo_TIPPAR2.Items.Insert(0, "Nenhum")
        For i As Int16 = 1 To 13
            cbo_TIPPAR2.Items.Insert(i, vag_GrauParticipacao(i))
        Next i

        cbo_TIPPAR3.Items.Clear()
        cbo_TIPPAR3.Items.Insert(0, "Nenhum")
        For i As Int16 = 1 To 13
            cbo_TIPPAR3.Items.Insert(i, vag_GrauParticipacao(i))
        Next i

        cbo_TIPPAR4.Items.Clear()
        cbo_TIPPAR4.Items.Insert(0, "Nenhum")
        For i As Int16 = 1 To 13
            cbo_TIPPAR4.Items.Insert(i, vag_GrauParticipacao(i))
        Next i

        cbo_TIPPAR5.Items.Clear()
        cbo_TIPPAR5.Items.Insert(0, "Nenhum")
        For i As Int16 = 1 To 13
            cbo_TIPPAR5.Items.Insert(i, vag_GrauParticipacao(i))
        Next i

        cbo_ViasConsulta.Items.Clear()
        ' These three lists hold "0", "1" and "2", and each starts on "0".
        cbo_ViasConsulta.Items.Insert(0, "0")
        cbo_ViasConsulta.Items.Insert(1, "1")
        cbo_ViasConsulta.Items.Insert(2, "2")
        cbo_ViasConsulta.SelectedIndex = 0

        cbo_ViasHonorario.Items.Clear()
        cbo_ViasHonorario.Items.Insert(0, "0")
        cbo_ViasHonorario.Items.Insert(1, "1")
        cbo_ViasHonorario.Items.Insert(2, "2")
        cbo_ViasHonorario.SelectedIndex = 0

        cbo_ViasDespesas.Items.Clear()
        cbo_ViasDespesas.Items.Insert(0, "0")
        cbo_ViasDespesas.Items.Insert(1, "1")
        cbo_ViasDespesas.Items.Insert(2, "2")
        cbo_ViasDespesas.SelectedIndex = 0


        '===========    Tração nos valores   =============
        ValorConsulta = 0
        ' The totals are reset on every call. ValorConsulta is only reassigned when some row has
        ' type index 1, so without this reset a value from an earlier call would carry over.
        ValorHonorariosTotal = 0
        ValorHonorariosParticipantes = 0
        ' The type index in frm_Prontuarios1 decides what happens to the row. Above 1, the row is
        ' copied into the fee guide. Exactly 1, only its value feeds the consultation. 0 or -1
        ' (nothing chosen), the row is neither. Each row's type and number lists are emptied first,
        ' so the row shows only this history's procedure, none when it is not copied.
        cbo_TIPPROH0.Items.Clear() : cbo_NUMPROH0.Items.Clear()
        If frm_Prontuarios1.cbo_TIPPRO0.SelectedIndex > 1 Then
            ' The item object that is selected in frm_Prontuarios1 is put in as the only entry of
            ' this row's type list and then selected. The index read here is known to be 2 or
            ' more.
            cbo_TIPPROH0.Items.Insert(0, frm_Prontuarios1.cbo_TIPPRO0.Items(frm_Prontuarios1.cbo_TIPPRO0.SelectedIndex))
            cbo_TIPPROH0.SelectedIndex = 0
            ' This line reads the number list's SelectedIndex without checking it. A row with a
            ' type but no selected number gives Items(-1), which throws, so frm_Prontuarios1 must
            ' have a number chosen on every row whose type index is above 1.
            cbo_NUMPROH0.Items.Insert(0, frm_Prontuarios1.cbo_NUMPRO0.Items(frm_Prontuarios1.cbo_NUMPRO0.SelectedIndex))
            cbo_NUMPROH0.SelectedIndex = 0

            ' Via and técnica were filled higher up in this method, so index 0 ("U" and "C") can
            ' be selected here. Moving these lines above the fill would throw on empty lists.
            cbo_ViaAcesso0.Enabled = True
            cbo_ViaAcesso0.SelectedIndex = 0
            cbo_TecnicaUtilizada0.Enabled = True
            cbo_TecnicaUtilizada0.SelectedIndex = 0
            ' The value text is copied as it stands, with no parsing. The CDbl sum further down is
            ' what rejects text that is not numeric.
            txt_VALPROH0.Text = frm_Prontuarios1.txt_VALPRO0.Text
            chk_Participantes0.Enabled = True
            chk_Participantes0.CheckState = CheckState.Checked
        Else
            cbo_ViaAcesso0.Enabled = False
            ' A row that is not copied loses the via and técnica entries added above, so its
            ' disabled lists show nothing. The next call to VariaveisPreenche fills them again
            ' before this test runs.
            cbo_ViaAcesso0.Items.Clear()
            cbo_TecnicaUtilizada0.Enabled = False
            cbo_TecnicaUtilizada0.Items.Clear()
            ' "0" is written instead of an empty string so that the CDbl sum below still works for
            ' rows that are not copied.
            txt_VALPROH0.Text = "0"
            chk_Participantes0.Enabled = False
            chk_Participantes0.CheckState = CheckState.Unchecked
            If frm_Prontuarios1.cbo_TIPPRO0.SelectedIndex = 1 Then
                ' CDbl follows the current culture and throws on empty or non-numeric text. If
                ' more than one row has type index 1, the later row overwrites the value. For
                ' example, row 0 at "50" and row 2 at "80" leave ValorConsulta at 80.
                ValorConsulta = CDbl(frm_Prontuarios1.txt_VALPRO0.Text)
            End If
        End If

        ' Row 1 follows the same rules as row 0, using the row-1 controls of both forms.
        cbo_TIPPROH1.Items.Clear() : cbo_NUMPROH1.Items.Clear()
        If frm_Prontuarios1.cbo_TIPPRO1.SelectedIndex > 1 Then
            cbo_TIPPROH1.Items.Insert(0, frm_Prontuarios1.cbo_TIPPRO1.Items(frm_Prontuarios1.cbo_TIPPRO1.SelectedIndex))
            cbo_TIPPROH1.SelectedIndex = 0
            cbo_NUMPROH1.Items.Insert(0, frm_Prontuarios1.cbo_NUMPRO1.Items(frm_Prontuarios1.cbo_NUMPRO1.SelectedIndex))
            cbo_NUMPROH1.SelectedIndex = 0

            cbo_ViaAcesso1.Enabled = True
            cbo_ViaAcesso1.SelectedIndex = 0
            cbo_TecnicaUtilizada1.Enabled = True
            cbo_TecnicaUtilizada1.SelectedIndex = 0
            txt_VALPROH1.Text = frm_Prontuarios1.txt_VALPRO1.Text
            chk_Participantes1.Enabled = True
            chk_Participantes1.CheckState = CheckState.Checked
        Else
            cbo_ViaAcesso1.Enabled = False
            cbo_ViaAcesso1.Items.Clear()
            cbo_TecnicaUtilizada1.Enabled = False
            cbo_TecnicaUtilizada1.Items.Clear()
            txt_VALPROH1.Text = "0"
            chk_Participantes1.Enabled = False
            chk_Participantes1.CheckState = CheckState.Unchecked
            If frm_Prontuarios1.cbo_TIPPRO1.SelectedIndex = 1 Then
                ValorConsulta = CDbl(frm_Prontuarios1.txt_VALPRO1.Text)
            End If
        End If

        ' Row 2 follows the same rules. Only rows 0 to 2 of frm_Prontuarios1 are read for the fee
        ' guide and for the consultation value.
        cbo_TIPPROH2.Items.Clear() : cbo_NUMPROH2.Items.Clear()
        If frm_Prontuarios1.cbo_TIPPRO2.SelectedIndex > 1 Then
            cbo_TIPPROH2.Items.Insert(0, frm_Prontuarios1.cbo_TIPPRO2.Items(frm_Prontuarios1.cbo_TIPPRO2.SelectedIndex))
            cbo_TIPPROH2.SelectedIndex = 0
            cbo_NUMPROH2.Items.Insert(0, frm_Prontuarios1.cbo_NUMPRO2.Items(frm_Prontuarios1.cbo_NUMPRO2.SelectedIndex))
            cbo_NUMPROH2.SelectedIndex = 0
            cbo_ViaAcesso2.Enabled = True
            cbo_ViaAcesso2.SelectedIndex = 0
            cbo_TecnicaUtilizada2.Enabled = True
            cbo_TecnicaUtilizada2.SelectedIndex = 0
            txt_VALPROH2.Text = frm_Prontuarios1.txt_VALPRO2.Text
            chk_Participantes2.Enabled = True
            chk_Participantes2.CheckState = CheckState.Checked
        Else
            cbo_ViaAcesso2.Enabled = False
            cbo_ViaAcesso2.Items.Clear()
            cbo_TecnicaUtilizada2.Enabled = False
            cbo_TecnicaUtilizada2.Items.Clear()
            txt_VALPROH2.Text = "0"
            chk_Participantes2.Enabled = False
            chk_Participantes2.CheckState = CheckState.Unchecked
            If frm_Prontuarios1.cbo_TIPPRO2.SelectedIndex = 1 Then
                ValorConsulta = CDbl(frm_Prontuarios1.txt_VALPRO2.Text)
            End If
        End If

        ' The participant total starts equal to the fee total.
        ValorHonorariosTotal = CDbl(txt_VALPROH0.Text) + CDbl(txt_VALPROH1.Text) + CDbl(txt_VALPROH2.Text)
        ' Example: row 0 copied with "150", row 1 with type index 1 and "80", row 2 with nothing
        ' chosen. The fee fields then hold "150", "0" and "0", so the total and the participant
        ' value are both 150 and ValorConsulta is 80.
        ValorHonorariosParticipantes = ValorHonorariosTotal
        ' Format uses the current culture's separators. 1234.5 shows as "1,234.50" under a culture
        ' that uses a point for decimals and a comma for groups, and 0 shows as "0.00" because of
        ' the trailing "0.00" in the pattern.
        txt_ValConsulta.Text = Format(ValorConsulta, "###,###,##0.00")
        txt_ValTotal.Text = Format(ValorHonorariosTotal, "###,###,##0.00")
        txt_ValParticipantes.Text = Format(ValorHonorariosParticipantes, "###,###,##0.00")
    End Sub

    ''' <summary>
    ''' Puts the consultation fields back to the first entry of each list, for example
    ''' "Consultório", "Aguda", "Anos" and "Retorno", and empties the free-text boxes. Every list
    ''' here must already have items.
    ''' </summary>
    Public Sub VariaveisLimpaConsulta()
        cbo_NomeContratadoConsulta.SelectedIndex = 0
        cbo_TipoDoenca.SelectedIndex = 0
        txt_TempoDoenca.Text = ""
        cbo_EscalaTempo.SelectedIndex = 0
        cbo_IndicacaoAcidente.SelectedIndex = 0
        cbo_TipoSaida.SelectedIndex = 0
        txt_ObservacaoConsulta.Text = ""
    End Sub

    ''' <summary>
    ''' Resets the fee-guide header and the six participant rows, 0 to 5. The TIPPAR lists go back
    ''' to "Nenhum". The CRGPAR lists and cbo_TipoAcomodacao are not filled in this file, but they
    ''' too must have at least one item or setting index 0 throws.
    ''' </summary>
    Public Sub VariaveisLimpaHonorarios()
        cbo_NomeContratadoHonorario.SelectedIndex = 0
        txt_Senha.Text = ""
        ' The mask is removed while the text is emptied and then put back, so the date box ends up
        ' with no typed digits under the 99/99/9999 pattern, where each 9 accepts an optional
        ' digit.
        txt_SenhaData.Mask = ""
        txt_SenhaData.Text = ""
        txt_SenhaData.Mask = "99/99/9999"
        txt_LocalNome.Text = ""
        txt_LocalCNPJ.Text = ""
        txt_LocalCNES.Text = ""

        ' Each participant row is reset the same way: index 0 in both lists and empty name, state,
        ' registry, percentage and value boxes.
        cbo_TIPPAR0.SelectedIndex = 0
        txt_NOMPAR0.Text = ""
        cbo_CRGPAR0.SelectedIndex = 0
        txt_CUFPAR0.Text = ""
        txt_CRMPAR0.Text = ""
        txt_PERPAR0.Text = ""
        txt_VALPAR0.Text = ""

        cbo_TIPPAR1.SelectedIndex = 0
        txt_NOMPAR1.Text = ""
        cbo_CRGPAR1.SelectedIndex = 0
        txt_CUFPAR1.Text = ""
        txt_CRMPAR1.Text = ""
        txt_PERPAR1.Text = ""
        txt_VALPAR1.Text = ""

        cbo_TIPPAR2.SelectedIndex = 0
        txt_NOMPAR2.Text = ""
        cbo_CRGPAR2.SelectedIndex = 0
        txt_CUFPAR2.Text = ""
        txt_CRMPAR2.Text = ""
        txt_PERPAR2.Text = ""
        txt_VALPAR2.Text = ""

        cbo_TIPPAR3.SelectedIndex = 0
        txt_NOMPAR3.Text = ""
        cbo_CRGPAR3.SelectedIndex = 0
        txt_CUFPAR3.Text = ""
        txt_CRMPAR3.Text = ""
        txt_PERPAR3.Text = ""
        txt_VALPAR3.Text = ""

        cbo_TIPPAR4.SelectedIndex = 0
        txt_NOMPAR4.Text = ""
        cbo_CRGPAR4.SelectedIndex = 0
        txt_CUFPAR4.Text = ""
        txt_CRMPAR4.Text = ""
        txt_PERPAR4.Text = ""
        txt_VALPAR4.Text = ""

        cbo_TIPPAR5.SelectedIndex = 0
        txt_NOMPAR5.Text = ""
        cbo_CRGPAR5.SelectedIndex = 0
        txt_CUFPAR5.Text = ""
        txt_CRMPAR5.Text = ""
        txt_PERPAR5.Text = ""
        txt_VALPAR5.Text = ""

        cbo_TipoAcomodacao.SelectedIndex = 0
        txt_ObservacaoHonorario.Text = ""
    End Sub

    ''' <summary>
    ''' Puts the six expense rows back to "Nenhuma" and empties their description, quantity,
    ''' percentage, unit-value and total boxes. The NATDES lists and the contractor list must have
    ''' been filled by VariaveisPreenche before this runs.
    ''' </summary>
    Public Sub VariaveisLimpaDespesas()
        cbo_NomeContratadoDespesas.SelectedIndex = 0
        cbo_NATDES0.SelectedIndex = 0
        txt_DESDES0.Text = ""
        txt_QTDDES0.Text = ""
        txt_PERDES0.Text = ""
        txt_VLUDES0.Text = ""
        txt_VLTDES0.Text = ""
        cbo_NATDES1.SelectedIndex = 0
        txt_DESDES1.Text = ""
        txt_QTDDES1.Text = ""
        txt_PERDES1.Text = ""
        txt_VLUDES1.Text = ""
        txt_VLTDES1.Text = ""
        cbo_NATDES2.SelectedIndex = 0
        txt_DESDES2.Text = ""
        txt_QTDDES2.Text = ""
        txt_PERDES2.Text = ""
        txt_VLUDES2.Text = ""
        txt_VLTDES2.Text = ""
        cbo_NATDES3.SelectedIndex = 0
        txt_DESDES3.Text = ""
        txt_QTDDES3.Text = ""
        txt_PERDES3.Text = ""
        txt_VLUDES3.Text = ""
        txt_VLTDES3.Text = ""
        cbo_NATDES4.SelectedIndex = 0
        txt_DESDES4.Text = ""
        txt_QTDDES4.Text = ""
        txt_PERDES4.Text = ""
        txt_VLUDES4.Text = ""
        txt_VLTDES4.Text = ""
        cbo_NATDES5.SelectedIndex = 0
        txt_DESDES5.Text = ""
        txt_QTDDES5.Text = ""
        txt_PERDES5.Text = ""
        txt_VLUDES5.Text = ""
        txt_VLTDES5.Text = ""
    End Sub

End Class
