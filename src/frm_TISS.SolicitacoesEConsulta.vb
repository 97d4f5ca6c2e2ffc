' Resets the request tabs, fills each procedure list from the type chosen beside it, and loads the
' current consultation-guide record into the consultation tab. Setting a type combo to index 0
' during the reset raises the shared handler only when that combo's index changes. The handler
' then empties and locks the matching list. Procedure lists are read through dbg_Sistema, filtered
' by the specialty of the doctor on the current tbc_Historicos record. VariaveisRecuperaConsulta
' needs tbm_GuiaConsulta already positioned on the guide to show.
Partial Friend Class frm_TISS
    Inherits System.Windows.Forms.Form

    Public Sub VariaveisLimpaSolicitacoes()

        cbo_CaraterSolicitacao.SelectedIndex = 0
        txt_IndicacaoClinicaSE.Text = ""
        cbo_TipoAtendimento.SelectedIndex = 0
        txt_ObservacaoSE.Text = ""

        cbo_CaraterInternacao.SelectedIndex = 0
        cbo_TipoInternacao.SelectedIndex = 0
        cbo_RegimeInternacao.SelectedIndex = 0
        txt_IndicacaoClinicaSI.Text = ""
        txt_QtdDiarias.Text = ""
        ' The mask is dropped while the text is emptied and then set again, so the date box ends
        ' blank but keeps its date pattern.
        txt_DataAdmissao.Mask = ""
        txt_DataAdmissao.Text = ""
        txt_DataAdmissao.Mask = "99/99/9999"
        txt_ObservacaoSI.Text = ""

        ' Rows 0 to 9 share one handler below; each type is reset before its list so the list can
        ' be selected at its "<Nenhum>" entry.
        cbo_TIPPRO0.SelectedIndex = 0
        cbo_NUMPRO0.SelectedIndex = 0
        cbo_TIPPRO1.SelectedIndex = 0
        cbo_NUMPRO1.SelectedIndex = 0
        cbo_TIPPRO2.SelectedIndex = 0
        cbo_NUMPRO2.SelectedIndex = 0
        cbo_TIPPRO3.SelectedIndex = 0
        cbo_NUMPRO3.SelectedIndex = 0
        cbo_TIPPRO4.SelectedIndex = 0
        cbo_NUMPRO4.SelectedIndex = 0
        cbo_TIPPRO5.SelectedIndex = 0
        cbo_NUMPRO5.SelectedIndex = 0
        cbo_TIPPRO6.SelectedIndex = 0
        cbo_NUMPRO6.SelectedIndex = 0
        cbo_TIPPRO7.SelectedIndex = 0
        cbo_NUMPRO7.SelectedIndex = 0
        cbo_TIPPRO8.SelectedIndex = 0
        cbo_NUMPRO8.SelectedIndex = 0
        cbo_TIPPRO9.SelectedIndex = 0
        cbo_NUMPRO9.SelectedIndex = 0


    End Sub

    ''' <summary>
    ''' Procedure type of request rows 0 to 9 (0 to 4 on the exam request, 5 to 9 on the admission
    ''' request). Type 1, 2 or 3 fills the row's list with the exams, clinical or surgical
    ''' treatments of the doctor's specialty and the general ones, as frm_Prontuarios1 does. Type 0
    ''' leaves only "<Nenhum>" and locks the list.
    ''' </summary>
    Private Sub cbo_TIPPRO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_TIPPRO0.SelectedIndexChanged,
        cbo_TIPPRO1.SelectedIndexChanged, cbo_TIPPRO2.SelectedIndexChanged, cbo_TIPPRO3.SelectedIndexChanged, cbo_TIPPRO4.SelectedIndexChanged,
        cbo_TIPPRO5.SelectedIndexChanged, cbo_TIPPRO6.SelectedIndexChanged, cbo_TIPPRO7.SelectedIndexChanged, cbo_TIPPRO8.SelectedIndexChanged, cbo_TIPPRO9.SelectedIndexChanged
        ' A True answer from mdg_TrataErro retries the failing statement; any other answer leaves
        ' the list as far as it was filled.
        On Error GoTo Trata_Erro
        Dim Tip() As System.Windows.Forms.ComboBox = {cbo_TIPPRO0, cbo_TIPPRO1, cbo_TIPPRO2, cbo_TIPPRO3, cbo_TIPPRO4, cbo_TIPPRO5, cbo_TIPPRO6, cbo_TIPPRO7, cbo_TIPPRO8, cbo_TIPPRO9}
        Dim Num() As System.Windows.Forms.ComboBox = {cbo_NUMPRO0, cbo_NUMPRO1, cbo_NUMPRO2, cbo_NUMPRO3, cbo_NUMPRO4, cbo_NUMPRO5, cbo_NUMPRO6, cbo_NUMPRO7, cbo_NUMPRO8, cbo_NUMPRO9}
        ' Tip and Num list the rows in the same order, so for example cbo_TIPPRO7 gives I = 7 and
        ' its list cbo_NUMPRO7.
        Dim I As Integer = Array.IndexOf(Tip, sender)
        Dim Tabela As String = ""
        Dim Sufixo As String = ""
        ' Index 0, or any index above 3, leaves Tabela empty, so no query runs and the list keeps
        ' only "<Nenhum>".
        Select Case Tip(I).SelectedIndex
            Case 1 : Tabela = "Exames" : Sufixo = "EXA"
            Case 2 : Tabela = "TratClinicos" : Sufixo = "CLI"
            Case 3 : Tabela = "TratCirurgicos" : Sufixo = "CIR"
        End Select

        Num(I).Items.Clear()
        ' Id 0 is the "no procedure" entry and stays first, as VariaveisPreenche built it.
        Num(I).Items.Add(New MeuItemData(0, "<Nenhum>"))
        If Tabela <> "" Then
            ' Specialty 0 lists every row; any other lists its own rows and the general ones.
            Dim Especi As Short = vag_ESPMED(tbc_Historicos.Fields("MEDICO").Value)
            ' For type 2 and specialty 5 this builds "select * from TratClinicos where (ESPECI = 0
            ' or ESPECI = [pEsp]) order by NOMCLI", with pEsp set to 5 on the next line.
            Dim qdf As DAO.QueryDef = dbg_Sistema.CreateQueryDef("", "select * from " & Tabela & " where " & IIf(Especi = 0, "ESPECI > -1", "(ESPECI = 0 or ESPECI = [pEsp])") & " order by NOM" & Sufixo)
            ' Only the filtered query has the pEsp parameter, so it is set only then.
            If Especi <> 0 Then qdf.Parameters("pEsp").Value = Especi
            Dim rst As DAO.Recordset = qdf.OpenRecordset(, DAO.RecordsetOptionEnum.dbReadOnly)
            Do While Not rst.EOF
                ' Each item keeps the NUM column as its id and the trimmed NOM column as its text.
                Num(I).Items.Add(New MeuItemData(rst.Fields("NUM" & Sufixo).Value, Trim(rst.Fields("NOM" & Sufixo).Value)))
                rst.MoveNext()
            Loop
        End If
        Num(I).SelectedIndex = 0
        ' The list can be used only when a type with a table is chosen.
        Num(I).Enabled = (Tabela <> "")
        Exit Sub

Trata_Erro:
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Procedimentos") = True Then Resume
    End Sub

    Public Function VariaveisRecuperaConsulta() As Boolean

        On Error GoTo Trata_Erro

        tab_Guias.SelectedIndex = 0

        ' The tab text gains the guide number. A non-null, non-zero lot adds it in parentheses, as
        ' in "123 (4)" for guide 123 in lot 4.
        tab_Guias.Text = tab_Guias.Text & " " & tbm_GuiaConsulta.Fields("NumeroGuia").Value

        If Not IsDBNull(tbm_GuiaConsulta.Fields("NumeroLote").Value) Then
            tab_Guias.Text = IIf(tbm_GuiaConsulta.Fields("NumeroLote").Value <> 0, tab_Guias.Text & " (" & tbm_GuiaConsulta.Fields("NumeroLote").Value & ")", tab_Guias.Text)
        End If

        cbo_NomeContratadoConsulta.SelectedIndex = tbm_GuiaConsulta.Fields("Contratado").Value
        ' "A" selects index 0; any other stored value selects index 1.
        cbo_TipoDoenca.SelectedIndex = IIf(tbm_GuiaConsulta.Fields("TipoDoenca").Value = "A", 0, 1)
        txt_TempoDoenca.Text = tbm_GuiaConsulta.Fields("TempoDoenca").Value

        ' A, M and D map to indexes 0, 1 and 2; any other value falls back to 0.
        Select Case tbm_GuiaConsulta.Fields("EscalaTempo").Value
            Case "A"
                cbo_EscalaTempo.SelectedIndex = 0
            Case "M"
                cbo_EscalaTempo.SelectedIndex = 1
            Case "D"
                cbo_EscalaTempo.SelectedIndex = 2
            Case Else
                cbo_EscalaTempo.SelectedIndex = 0
        End Select

        cbo_IndicacaoAcidente.SelectedIndex = tbm_GuiaConsulta.Fields("IndicacaoAcidente").Value
        ' TipoSaida is stored counting from 1, so a stored 1 selects index 0, while
        ' IndicacaoAcidente is used as the index directly.
        cbo_TipoSaida.SelectedIndex = tbm_GuiaConsulta.Fields("TipoSaida").Value - 1
        txt_ObservacaoConsulta.Text = Trim(tbm_GuiaConsulta.Fields("Observacao").Value)

        VariaveisRecuperaConsulta = True
        Exit Function

Trata_Erro:

        ' A True answer retries the failing statement; otherwise the function returns False and
        ' warns that the guide was not loaded.
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Guia Consulta TISS") = True Then Resume

        VariaveisRecuperaConsulta = False

        MsgBox("Guia de Consulta não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function

End Class
