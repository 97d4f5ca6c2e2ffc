Partial Friend Class frm_TISS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints each guide of the form, as many copies as its Vias box says (none at 0), as a report
    ''' of the history's doctor (mdg_ImprimirRelatorio, as an atestado is printed): the guide's
    ''' title, the patient, then its fields and rows as lines, the values as the form shows them.
    ''' </summary>
    Private Sub ImprimeGuias()
        ' The doctor is read once from the history record and passed to every report below, so all
        ' printed guides go out under that history's doctor.
        Dim Medico As Short = tbc_Historicos.Fields("MEDICO").Value
        ' This header is shared by all three guides. The database fields are trimmed, while the
        ' form fields used below are printed exactly as typed.
        Dim Paciente As String = "Paciente: " & Trim(tbc_Pacientes.Fields("NOMPAC").Value) & " - Carteira: " & Trim(tbc_Pacientes.Fields("RGCPAC").Value) &
            vbCrLf & "Convênio: " & Trim(tbc_Convenios.Fields("NOMCON").Value) & " - Plano: " & Trim(tbc_Convenios.Fields("PLACON").Value)
        Dim Texto As String
        Dim I As Integer
        ' A guide prints only when its flag is set and its Vias index is above zero. The index
        ' itself is passed as the copy count, so index 2 prints two copies.
        If GuiaConsultas And cbo_ViasConsulta.SelectedIndex > 0 Then
            Texto = Paciente & vbCrLf & "Contratado: " & cbo_NomeContratadoConsulta.Text & vbCrLf & "Tipo de Doença: " & cbo_TipoDoenca.Text &
                vbCrLf & "Tempo de Doença: " & txt_TempoDoenca.Text & " " & cbo_EscalaTempo.Text & vbCrLf & "Indicação de Acidente: " & cbo_IndicacaoAcidente.Text &
                vbCrLf & "Tipo de Saída: " & cbo_TipoSaida.Text & vbCrLf & "Valor da Consulta: R$ " & txt_ValConsulta.Text & vbCrLf & "Observação: " & txt_ObservacaoConsulta.Text
            ' The report title comes from the tab caption, so renaming the tab changes the printed
            ' title.
            mdg_ImprimirRelatorio("Guia TISS - " & _tab_Guias_TabPage0.Text, Texto, (Today), Medico, CShort(cbo_ViasConsulta.SelectedIndex))
        End If
        If GuiaHonorarios And cbo_ViasHonorario.SelectedIndex > 0 Then
            Texto = Paciente & vbCrLf & "Contratado: " & cbo_NomeContratadoHonorario.Text & vbCrLf & "Guia Solicitante/Senha: " & txt_Senha.Text & " - Data: " & txt_SenhaData.Text &
                vbCrLf & "Local: " & txt_LocalNome.Text & " - CNPJ: " & txt_LocalCNPJ.Text & " - CNES: " & txt_LocalCNES.Text & vbCrLf & "Tipo de Acomodação: " & cbo_TipoAcomodacao.Text &
                vbCrLf & "Procedimentos (Tipo / Descrição / Via / Técnica / Valor R$):"
            Dim Tip() As ComboBox = {cbo_TIPPROH0, cbo_TIPPROH1, cbo_TIPPROH2}, Num() As ComboBox = {cbo_NUMPROH0, cbo_NUMPROH1, cbo_NUMPROH2}
            Dim Via() As ComboBox = {cbo_ViaAcesso0, cbo_ViaAcesso1, cbo_ViaAcesso2}, Tec() As ComboBox = {cbo_TecnicaUtilizada0, cbo_TecnicaUtilizada1, cbo_TecnicaUtilizada2}
            Dim Vpr() As TextBox = {txt_VALPROH0, txt_VALPROH1, txt_VALPROH2}
            For I = 0 To 2
                ' A procedure row prints once any type is selected, including the first item.
                ' Participant and expense rows below skip index 0, the empty choice.
                If Tip(I).SelectedIndex >= 0 Then Texto = Texto & vbCrLf & Tip(I).Text & " / " & Num(I).Text & " / " & Via(I).Text & " / " & Tec(I).Text & " / " & Vpr(I).Text
            Next
            ' The participant reference value printed here is the running total kept by
            ' Participantes, as shown in its text box.
            Texto = Texto & vbCrLf & "Total: R$ " & txt_ValTotal.Text & " - Referência para os Participantes: R$ " & txt_ValParticipantes.Text &
                vbCrLf & "Participantes (Grau / Nome / Conselho / % / Valor R$):"
            Dim Gra() As ComboBox = {cbo_TIPPAR0, cbo_TIPPAR1, cbo_TIPPAR2, cbo_TIPPAR3, cbo_TIPPAR4, cbo_TIPPAR5}, Con() As ComboBox = {cbo_CRGPAR0, cbo_CRGPAR1, cbo_CRGPAR2, cbo_CRGPAR3, cbo_CRGPAR4, cbo_CRGPAR5}
            Dim Nom() As TextBox = {txt_NOMPAR0, txt_NOMPAR1, txt_NOMPAR2, txt_NOMPAR3, txt_NOMPAR4, txt_NOMPAR5}, Cuf() As TextBox = {txt_CUFPAR0, txt_CUFPAR1, txt_CUFPAR2, txt_CUFPAR3, txt_CUFPAR4, txt_CUFPAR5}
            Dim Crm() As TextBox = {txt_CRMPAR0, txt_CRMPAR1, txt_CRMPAR2, txt_CRMPAR3, txt_CRMPAR4, txt_CRMPAR5}, Per() As TextBox = {txt_PERPAR0, txt_PERPAR1, txt_PERPAR2, txt_PERPAR3, txt_PERPAR4, txt_PERPAR5}
            Dim Vlp() As TextBox = {txt_VALPAR0, txt_VALPAR1, txt_VALPAR2, txt_VALPAR3, txt_VALPAR4, txt_VALPAR5}
            For I = 0 To 5
                ' Council, state and number are joined by spaces into one column, so an empty part
                ' leaves a double space.
                If Gra(I).SelectedIndex > 0 Then Texto = Texto & vbCrLf & Gra(I).Text & " / " & Nom(I).Text & " / " & Con(I).Text & " " & Cuf(I).Text & " " & Crm(I).Text & " / " & Per(I).Text & " / " & Vlp(I).Text
            Next
            Texto = Texto & vbCrLf & "Observação: " & txt_ObservacaoHonorario.Text
            mdg_ImprimirRelatorio("Guia TISS - " & _tab_Guias_TabPage1.Text, Texto, (Today), Medico, CShort(cbo_ViasHonorario.SelectedIndex))
        End If
        If GuiaDespesas And cbo_ViasDespesas.SelectedIndex > 0 Then
            Texto = Paciente & vbCrLf & "Contratado: " & cbo_NomeContratadoDespesas.Text & vbCrLf & "Despesas (Natureza / Descrição / Qtd / % / Valor Unitário / Valor Total R$):"
            Dim Nat() As ComboBox = {cbo_NATDES0, cbo_NATDES1, cbo_NATDES2, cbo_NATDES3, cbo_NATDES4, cbo_NATDES5}
            Dim Des() As TextBox = {txt_DESDES0, txt_DESDES1, txt_DESDES2, txt_DESDES3, txt_DESDES4, txt_DESDES5}, Qtd() As TextBox = {txt_QTDDES0, txt_QTDDES1, txt_QTDDES2, txt_QTDDES3, txt_QTDDES4, txt_QTDDES5}
            Dim Pde() As TextBox = {txt_PERDES0, txt_PERDES1, txt_PERDES2, txt_PERDES3, txt_PERDES4, txt_PERDES5}, Vlu() As TextBox = {txt_VLUDES0, txt_VLUDES1, txt_VLUDES2, txt_VLUDES3, txt_VLUDES4, txt_VLUDES5}
            Dim Vlt() As TextBox = {txt_VLTDES0, txt_VLTDES1, txt_VLTDES2, txt_VLTDES3, txt_VLTDES4, txt_VLTDES5}
            For I = 0 To 5
                ' Only the unit value is reformatted, through CDbl and the current culture. For
                ' example, "1234.5" prints as 1,234.50 with a comma group separator. The other
                ' columns print as typed.
                If Nat(I).SelectedIndex > 0 Then Texto = Texto & vbCrLf & Nat(I).Text & " / " & Des(I).Text & " / " & Qtd(I).Text & " / " & Pde(I).Text & " / " & Format(CDbl(Vlu(I).Text), "###,###,##0.00") & " / " & Vlt(I).Text
            Next
            ' The expense guide ends with its rows and has no observation line, unlike the other
            ' two guides.
            mdg_ImprimirRelatorio("Guia TISS - " & _tab_Guias_TabPage2.Text, Texto, (Today), Medico, CShort(cbo_ViasDespesas.SelectedIndex))
        End If
    End Sub

End Class
