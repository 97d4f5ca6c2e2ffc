' Loads the guide-of-fees record at the current row of tbm_GuiaHonorarios into the fees tab of
' this form, one field at a time, and returns True on success or False after an error. The caption
' of tab_Guias is extended from the record's guide number, its filled participant slots and its
' lot number. The procedure rows are filled only for those rows that the procedure-type combos on
' frm_Prontuarios1 mark as active. The participant value boxes use ValorHonorariosParticipantes,
' so that field and frm_Prontuarios1 must already hold this guide's data before the call.
Partial Friend Class frm_TISS
    Inherits System.Windows.Forms.Form

    Function VariaveisRecuperaHonorarios() As Boolean
        ' Any run-time error jumps to ERRO_FUNCAO, so a bad field value stops filling the form at
        ' that point rather than raising to the caller.
        On Error GoTo ERRO_FUNCAO
        ' The fees tab (index 1) is selected first, so the rest of the loading happens with that
        ' page showing.
        tab_Guias.SelectedIndex = 1
        ' The caption grows from its current text, not from a fixed base. Example: caption
        ' "Honorários", NumeroGuia 123, TipoParticipacao1 = 2, TipoParticipacao3 = 1, NumeroLote 7
        ' gives "Honorários 123,1,3 (7)".
        tab_Guias.Text = tab_Guias.Text & " " & tbm_GuiaHonorarios.Fields("NumeroGuia").Value
        Dim I As Short
        ' Only slots whose TipoParticipacao is non-null and non-zero add their slot number to the
        ' caption, so empty slots leave no trace.
        For I = 1 To 6
            If Not IsDBNull(tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value) Then
                If tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value <> 0 Then tab_Guias.Text = tab_Guias.Text & "," & I
            End If
        Next
        ' A null or zero NumeroLote leaves the caption as it is, and any other value is appended
        ' in parentheses.
        If Not IsDBNull(tbm_GuiaHonorarios.Fields("NumeroLote").Value) Then tab_Guias.Text = IIf(tbm_GuiaHonorarios.Fields("NumeroLote").Value <> 0, tab_Guias.Text & " (" & tbm_GuiaHonorarios.Fields("NumeroLote").Value & ")", tab_Guias.Text)
        ' The stored Contratado value is used directly as the list position, so it has to match
        ' the order of the items in cbo_NomeContratadoHonorario.
        cbo_NomeContratadoHonorario.SelectedIndex = tbm_GuiaHonorarios.Fields("Contratado").Value
        ' Trim takes a String, and a DBNull value cannot convert to one, so a null in Senha or in
        ' the other Trim-only fields below ends in the error handler.
        txt_Senha.Text = Trim(tbm_GuiaHonorarios.Fields("Senha").Value)
        ' A value that is not a valid date is not copied. Instead, the masked box is blanked by
        ' dropping its mask, clearing the text and then putting the date mask back.
        If IsDate(tbm_GuiaHonorarios.Fields("SenhaData").Value) Then
            txt_SenhaData.Text = tbm_GuiaHonorarios.Fields("SenhaData").Value
        Else
            txt_SenhaData.Mask = ""
            txt_SenhaData.Text = ""
            txt_SenhaData.Mask = "99/99/9999"
        End If
        txt_LocalNome.Text = Trim(tbm_GuiaHonorarios.Fields("ContratanteLocalNome").Value)
        txt_LocalCNPJ.Text = Trim(tbm_GuiaHonorarios.Fields("ContratanteLocalCNPJ").Value)
        txt_LocalCNES.Text = Trim(tbm_GuiaHonorarios.Fields("ContratanteLocalCNES").Value)
        ' A procedure row is loaded only when the matching procedure-type combo on
        ' frm_Prontuarios1 has an index above 1. Rows 0 to 2 read fields with suffixes 1 to 3.
        If frm_Prontuarios1.cbo_TIPPRO0.SelectedIndex > 1 Then
            ' The access route code maps U to 0, M to 1 and D to 2. Any other code, including
            ' null, falls back to index 0.
            Select Case tbm_GuiaHonorarios.Fields("ViaAcesso1").Value
                Case "U" : cbo_ViaAcesso0.SelectedIndex = 0
                Case "M" : cbo_ViaAcesso0.SelectedIndex = 1
                Case "D" : cbo_ViaAcesso0.SelectedIndex = 2
                Case Else : cbo_ViaAcesso0.SelectedIndex = 0
            End Select
            ' The technique code maps C to 0 and V to 1, with everything else falling back to 0.
            Select Case tbm_GuiaHonorarios.Fields("TecnicaUtilizada1").Value
                Case "C" : cbo_TecnicaUtilizada0.SelectedIndex = 0
                Case "V" : cbo_TecnicaUtilizada0.SelectedIndex = 1
                Case Else : cbo_TecnicaUtilizada0.SelectedIndex = 0
            End Select
            ' The Participacao flag is turned into Checked or Unchecked by IIf. The result is then
            ' converted with CInt for the CheckState property.
            chk_Participantes0.CheckState = CInt(IIf(tbm_GuiaHonorarios.Fields("Participacao1").Value, CheckState.Checked, CheckState.Unchecked))
        End If
        If frm_Prontuarios1.cbo_TIPPRO1.SelectedIndex > 1 Then
            Select Case tbm_GuiaHonorarios.Fields("ViaAcesso2").Value
                Case "U" : cbo_ViaAcesso1.SelectedIndex = 0
                Case "M" : cbo_ViaAcesso1.SelectedIndex = 1
                Case "D" : cbo_ViaAcesso1.SelectedIndex = 2
                Case Else : cbo_ViaAcesso1.SelectedIndex = 0
            End Select
            Select Case tbm_GuiaHonorarios.Fields("TecnicaUtilizada2").Value
                Case "C" : cbo_TecnicaUtilizada1.SelectedIndex = 0
                Case "V" : cbo_TecnicaUtilizada1.SelectedIndex = 1
                Case Else : cbo_TecnicaUtilizada1.SelectedIndex = 0
            End Select
            chk_Participantes1.CheckState = CInt(IIf(tbm_GuiaHonorarios.Fields("Participacao2").Value, CheckState.Checked, CheckState.Unchecked))
        End If
        If frm_Prontuarios1.cbo_TIPPRO2.SelectedIndex > 1 Then
            Select Case tbm_GuiaHonorarios.Fields("ViaAcesso3").Value
                Case "U" : cbo_ViaAcesso2.SelectedIndex = 0
                Case "M" : cbo_ViaAcesso2.SelectedIndex = 1
                Case "D" : cbo_ViaAcesso2.SelectedIndex = 2
                Case Else : cbo_ViaAcesso2.SelectedIndex = 0
            End Select
            Select Case tbm_GuiaHonorarios.Fields("TecnicaUtilizada3").Value
                Case "C" : cbo_TecnicaUtilizada2.SelectedIndex = 0
                Case "V" : cbo_TecnicaUtilizada2.SelectedIndex = 1
                Case Else : cbo_TecnicaUtilizada2.SelectedIndex = 0
            End Select
            chk_Participantes2.CheckState = CInt(IIf(tbm_GuiaHonorarios.Fields("Participacao3").Value, CheckState.Checked, CheckState.Unchecked))
        End If
        I = 1
        If Not IsDBNull(tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value) Then
            If tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value <> 0 Then
                ' The stored participation type is used as the combo index. Zero never reaches
                ' this line, because zero means the slot is empty.
                cbo_TIPPAR0.SelectedIndex = tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value
                txt_NOMPAR0.Text = Trim(tbm_GuiaHonorarios.Fields("NomeParticipacao" & I).Value)
                ' A non-numeric regional council value selects index 0. A numeric one is used as
                ' the index.
                cbo_CRGPAR0.SelectedIndex = CInt(IIf(IsNumeric(tbm_GuiaHonorarios.Fields("ConselhoRegional" & I).Value), tbm_GuiaHonorarios.Fields("ConselhoRegional" & I).Value, 0))
                ' If short-circuits, so Trim is skipped for nulls and the box gets an empty string
                ' instead of raising an error.
                txt_CUFPAR0.Text = If(IsDBNull(tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & I).Value), "", Trim(tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & I).Value))
                txt_CRMPAR0.Text = If(IsDBNull(tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & I).Value), "", Trim(tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & I).Value))
                ' Types with an index below 6 show the stored percentage as is. Higher types show
                ' a money value instead: ValorHonorariosParticipantes × percentage / 100. Example:
                ' 1500 and 20 give 300, shown as 300.00 with the current culture's separators.
                If cbo_TIPPAR0.SelectedIndex < 6 Then txt_PERPAR0.Text = tbm_GuiaHonorarios.Fields("PercentualParticipacao" & I).Value Else txt_VALPAR0.Text = Format(ValorHonorariosParticipantes * CDbl(tbm_GuiaHonorarios.Fields("PercentualParticipacao" & I).Value) / 100, "#,###,##0.00")
            Else
                ' A zero type clears the row back to index 0 and empty text boxes.
                cbo_TIPPAR0.SelectedIndex = 0 : txt_NOMPAR0.Text = "" : cbo_CRGPAR0.SelectedIndex = 0 : txt_CUFPAR0.Text = "" : txt_CRMPAR0.Text = "" : txt_PERPAR0.Text = ""
            End If
        Else
            ' A null type clears the row the same way as a zero type.
            cbo_TIPPAR0.SelectedIndex = 0 : txt_NOMPAR0.Text = "" : cbo_CRGPAR0.SelectedIndex = 0 : txt_CUFPAR0.Text = "" : txt_CRMPAR0.Text = "" : txt_PERPAR0.Text = ""
        End If
        I = 2
        If Not IsDBNull(tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value) Then
            If tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value <> 0 Then
                cbo_TIPPAR1.SelectedIndex = tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value
                txt_NOMPAR1.Text = Trim(tbm_GuiaHonorarios.Fields("NomeParticipacao" & I).Value)
                cbo_CRGPAR1.SelectedIndex = CInt(IIf(IsNumeric(tbm_GuiaHonorarios.Fields("ConselhoRegional" & I).Value), tbm_GuiaHonorarios.Fields("ConselhoRegional" & I).Value, 0))
                txt_CUFPAR1.Text = If(IsDBNull(tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & I).Value), "", Trim(tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & I).Value))
                txt_CRMPAR1.Text = If(IsDBNull(tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & I).Value), "", Trim(tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & I).Value))
                If cbo_TIPPAR1.SelectedIndex < 6 Then txt_PERPAR1.Text = tbm_GuiaHonorarios.Fields("PercentualParticipacao" & I).Value Else txt_VALPAR1.Text = Format(ValorHonorariosParticipantes * CDbl(tbm_GuiaHonorarios.Fields("PercentualParticipacao" & I).Value) / 100, "#,###,##0.00")
            Else
                cbo_TIPPAR1.SelectedIndex = 0 : txt_NOMPAR1.Text = "" : cbo_CRGPAR1.SelectedIndex = 0 : txt_CUFPAR1.Text = "" : txt_CRMPAR1.Text = "" : txt_PERPAR1.Text = ""
            End If
        Else
            cbo_TIPPAR1.SelectedIndex = 0 : txt_NOMPAR1.Text = "" : cbo_CRGPAR1.SelectedIndex = 0 : txt_CUFPAR1.Text = "" : txt_CRMPAR1.Text = "" : txt_PERPAR1.Text = ""
        End If
        I = 3
        If Not IsDBNull(tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value) Then
            If tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value <> 0 Then
                cbo_TIPPAR2.SelectedIndex = tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value
                txt_NOMPAR2.Text = Trim(tbm_GuiaHonorarios.Fields("NomeParticipacao" & I).Value)
                cbo_CRGPAR2.SelectedIndex = CInt(IIf(IsNumeric(tbm_GuiaHonorarios.Fields("ConselhoRegional" & I).Value), tbm_GuiaHonorarios.Fields("ConselhoRegional" & I).Value, 0))
                txt_CUFPAR2.Text = If(IsDBNull(tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & I).Value), "", Trim(tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & I).Value))
                txt_CRMPAR2.Text = If(IsDBNull(tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & I).Value), "", Trim(tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & I).Value))
                If cbo_TIPPAR2.SelectedIndex < 6 Then txt_PERPAR2.Text = tbm_GuiaHonorarios.Fields("PercentualParticipacao" & I).Value Else txt_VALPAR2.Text = Format(ValorHonorariosParticipantes * CDbl(tbm_GuiaHonorarios.Fields("PercentualParticipacao" & I).Value) / 100, "#,###,##0.00")
            Else
                cbo_TIPPAR2.SelectedIndex = 0 : txt_NOMPAR2.Text = "" : cbo_CRGPAR2.SelectedIndex = 0 : txt_CUFPAR2.Text = "" : txt_CRMPAR2.Text = "" : txt_PERPAR2.Text = ""
            End If
        Else
            cbo_TIPPAR2.SelectedIndex = 0 : txt_NOMPAR2.Text = "" : cbo_CRGPAR2.SelectedIndex = 0 : txt_CUFPAR2.Text = "" : txt_CRMPAR2.Text = "" : txt_PERPAR2.Text = ""
        End If
        I = 4
        If Not IsDBNull(tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value) Then
            If tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value <> 0 Then
                cbo_TIPPAR3.SelectedIndex = tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value
                txt_NOMPAR3.Text = Trim(tbm_GuiaHonorarios.Fields("NomeParticipacao" & I).Value)
                cbo_CRGPAR3.SelectedIndex = CInt(IIf(IsNumeric(tbm_GuiaHonorarios.Fields("ConselhoRegional" & I).Value), tbm_GuiaHonorarios.Fields("ConselhoRegional" & I).Value, 0))
                txt_CUFPAR3.Text = If(IsDBNull(tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & I).Value), "", Trim(tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & I).Value))
                txt_CRMPAR3.Text = If(IsDBNull(tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & I).Value), "", Trim(tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & I).Value))
                If cbo_TIPPAR3.SelectedIndex < 6 Then txt_PERPAR3.Text = tbm_GuiaHonorarios.Fields("PercentualParticipacao" & I).Value Else txt_VALPAR3.Text = Format(ValorHonorariosParticipantes * CDbl(tbm_GuiaHonorarios.Fields("PercentualParticipacao" & I).Value) / 100, "#,###,##0.00")
            Else
                cbo_TIPPAR3.SelectedIndex = 0 : txt_NOMPAR3.Text = "" : cbo_CRGPAR3.SelectedIndex = 0 : txt_CUFPAR3.Text = "" : txt_CRMPAR3.Text = "" : txt_PERPAR3.Text = ""
            End If
        Else
            cbo_TIPPAR3.SelectedIndex = 0 : txt_NOMPAR3.Text = "" : cbo_CRGPAR3.SelectedIndex = 0 : txt_CUFPAR3.Text = "" : txt_CRMPAR3.Text = "" : txt_PERPAR3.Text = ""
        End If
        I = 5
        If Not IsDBNull(tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value) Then
            If tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value <> 0 Then
                cbo_TIPPAR4.SelectedIndex = tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value
                txt_NOMPAR4.Text = Trim(tbm_GuiaHonorarios.Fields("NomeParticipacao" & I).Value)
                cbo_CRGPAR4.SelectedIndex = CInt(IIf(IsNumeric(tbm_GuiaHonorarios.Fields("ConselhoRegional" & I).Value), tbm_GuiaHonorarios.Fields("ConselhoRegional" & I).Value, 0))
                txt_CUFPAR4.Text = If(IsDBNull(tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & I).Value), "", Trim(tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & I).Value))
                txt_CRMPAR4.Text = If(IsDBNull(tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & I).Value), "", Trim(tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & I).Value))
                If cbo_TIPPAR4.SelectedIndex < 6 Then txt_PERPAR4.Text = tbm_GuiaHonorarios.Fields("PercentualParticipacao" & I).Value Else txt_VALPAR4.Text = Format(ValorHonorariosParticipantes * CDbl(tbm_GuiaHonorarios.Fields("PercentualParticipacao" & I).Value) / 100, "#,###,##0.00")
            Else
                cbo_TIPPAR4.SelectedIndex = 0 : txt_NOMPAR4.Text = "" : cbo_CRGPAR4.SelectedIndex = 0 : txt_CUFPAR4.Text = "" : txt_CRMPAR4.Text = "" : txt_PERPAR4.Text = ""
            End If
        Else
            cbo_TIPPAR4.SelectedIndex = 0 : txt_NOMPAR4.Text = "" : cbo_CRGPAR4.SelectedIndex = 0 : txt_CUFPAR4.Text = "" : txt_CRMPAR4.Text = "" : txt_PERPAR4.Text = ""
        End If
        I = 6
        If Not IsDBNull(tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value) Then
            If tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value <> 0 Then
                cbo_TIPPAR5.SelectedIndex = tbm_GuiaHonorarios.Fields("TipoParticipacao" & I).Value
                txt_NOMPAR5.Text = Trim(tbm_GuiaHonorarios.Fields("NomeParticipacao" & I).Value)
                cbo_CRGPAR5.SelectedIndex = CInt(IIf(IsNumeric(tbm_GuiaHonorarios.Fields("ConselhoRegional" & I).Value), tbm_GuiaHonorarios.Fields("ConselhoRegional" & I).Value, 0))
                txt_CUFPAR5.Text = If(IsDBNull(tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & I).Value), "", Trim(tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & I).Value))
                txt_CRMPAR5.Text = If(IsDBNull(tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & I).Value), "", Trim(tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & I).Value))
                If cbo_TIPPAR5.SelectedIndex < 6 Then txt_PERPAR5.Text = tbm_GuiaHonorarios.Fields("PercentualParticipacao" & I).Value Else txt_VALPAR5.Text = Format(ValorHonorariosParticipantes * CDbl(tbm_GuiaHonorarios.Fields("PercentualParticipacao" & I).Value) / 100, "#,###,##0.00")
            Else
                cbo_TIPPAR5.SelectedIndex = 0 : txt_NOMPAR5.Text = "" : cbo_CRGPAR5.SelectedIndex = 0 : txt_CUFPAR5.Text = "" : txt_CRMPAR5.Text = "" : txt_PERPAR5.Text = ""
            End If
        Else
            cbo_TIPPAR5.SelectedIndex = 0 : txt_NOMPAR5.Text = "" : cbo_CRGPAR5.SelectedIndex = 0 : txt_CUFPAR5.Text = "" : txt_CRMPAR5.Text = "" : txt_PERPAR5.Text = ""
        End If
        ' A non-null accommodation code is turned into a list position by ProcuraTipoAcomodacao. A
        ' null code selects the first item.
        If Not IsDBNull(tbm_GuiaHonorarios.Fields("TipoAcomodacao").Value) Then cbo_TipoAcomodacao.SelectedIndex = ProcuraTipoAcomodacao(CShort(tbm_GuiaHonorarios.Fields("TipoAcomodacao").Value)) Else cbo_TipoAcomodacao.SelectedIndex = 0
        ' A null Observacao also lands in the error handler, for the same Trim reason as Senha.
        txt_ObservacaoHonorario.Text = Trim(tbm_GuiaHonorarios.Fields("Observacao").Value)
        ' True is reached only when every statement above has run without an error that stopped
        ' the load.
        VariaveisRecuperaHonorarios = True
        Exit Function
ERRO_FUNCAO:
        ' When mdg_TrataErro returns True, Resume runs the failing statement again. Otherwise the
        ' function gives up on the load.
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Guia Honorários TISS") Then Resume
        ' Controls filled before the error keep their new values. The caller only gets False and
        ' the user sees a warning box.
        VariaveisRecuperaHonorarios = False
        MsgBox("Guia de Honorarios não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function

End Class
