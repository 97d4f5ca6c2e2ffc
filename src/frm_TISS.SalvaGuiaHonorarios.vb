' Copies one fee claim (guia de honorários) into the tbm_GuiaHonorarios recordset, assigning its
' fields from the current records of tbc_Historicos, tbc_Convenios and tbc_Pacientes and from the
' form's controls. The method assigns field values only and never calls AddNew, Edit or Update, so
' under DAO the recordset must already be in add or edit mode and the caller must commit it. It
' fills up to three procedure slots from the history record and up to six participant slots from
' numbered combo and text controls. It returns True when every assignment succeeds; otherwise the
' error handler runs.
Partial Friend Class frm_TISS
    Inherits System.Windows.Forms.Form

    Function SalvaGuiaHonorarios() As Boolean


        ' Any runtime error jumps to Error_Handler, including a failed lookup, a bad CDbl
        ' conversion or a rejected field value; the function then either retries that statement or
        ' returns False.
        On Error GoTo Error_Handler
        Dim rst As DAO.Recordset
        ' Holds the number of the procedure found in its lookup table; despite the name, it ends
        ' up in CodigoProcedimento, not CodigoTabela.
        Dim tabela As Double
        ' Holds the table code of the found procedure (0 when that column is null); it ends up in
        ' CodigoTabela.
        Dim tipo As Short
        Dim chk As System.Windows.Forms.CheckBox()
        ' Element k of this array belongs to procedure slot k+1, so the loop below reads chk(i -
        ' 1).
        chk = New System.Windows.Forms.CheckBox() {chk_Participantes0, chk_Participantes1, chk_Participantes2}

        tbm_GuiaHonorarios.Fields("NumeroHistorico").Value = tbc_Historicos.Fields("NUMHIS").Value
        ' The claim number is derived from the history number, e.g. NUMHIS 1234 gives 1234 * 100 +
        ' 10 = 123410.
        tbm_GuiaHonorarios.Fields("NumeroGuia").Value = (tbc_Historicos.Fields("NUMHIS").Value * 100) + 10

        tbm_GuiaHonorarios.Fields("Data").Value = Today

        tbm_GuiaHonorarios.Fields("Senha").Value = Trim(Me.txt_Senha.Text)
        ' Text that IsDate rejects, including an empty box, is stored as DBNull instead of raising
        ' a conversion error.
        tbm_GuiaHonorarios.Fields("SenhaData").Value = IIf(IsDate(Me.txt_SenhaData.Text), Me.txt_SenhaData.Text, System.DBNull.Value)

        tbm_GuiaHonorarios.Fields("Convenio").Value = tbc_Convenios.Fields("NUMCON").Value
        tbm_GuiaHonorarios.Fields("ANS").Value = tbc_Convenios.Fields("ANSCON").Value
        ' The card number is trimmed and then cut to at most its first 20 characters.
        tbm_GuiaHonorarios.Fields("NumeroCarteira").Value = Mid(Trim(tbc_Pacientes.Fields("RGCPAC").Value), 1, 20)
        tbm_GuiaHonorarios.Fields("Plano").Value = tbc_Convenios.Fields("PLACON").Value
        tbm_GuiaHonorarios.Fields("Validade").Value = tbc_Pacientes.Fields("DVCPAC").Value

        tbm_GuiaHonorarios.Fields("Paciente").Value = tbc_Pacientes.Fields("NUMPAC").Value

        tbm_GuiaHonorarios.Fields("ContratanteLocalCNPJ").Value = Trim(txt_LocalCNPJ.Text)
        tbm_GuiaHonorarios.Fields("ContratanteLocalNome").Value = Trim(txt_LocalNome.Text)
        tbm_GuiaHonorarios.Fields("ContratanteLocalCNES").Value = Trim(txt_LocalCNES.Text)

        ' Stores the position of the selected entry, not its text; with no selection this is -1.
        tbm_GuiaHonorarios.Fields("Contratado").Value = Me.cbo_NomeContratadoHonorario.SelectedIndex
        tbm_GuiaHonorarios.Fields("Medico").Value = tbc_Historicos.Fields("MEDICO").Value
        tbm_GuiaHonorarios.Fields("DataAtendimento").Value = tbc_Historicos.Fields("DATHIS").Value

        ' Walks procedure slots 1 to 3, which map to the history columns TI1PRO..TI3PRO,
        ' NU1PRO..NU3PRO and VL1PRO..VL3PRO.
        Dim i As Short = 1
        Dim localizado As Boolean
        Do While i <= 3
            ' The procedure fields are reset before the lookup, so a slot with no procedure, or
            ' one that is not found, is written as zeros and empty strings rather than keeping
            ' earlier values.
            localizado = False
            tbm_GuiaHonorarios.Fields("CodigoTabela" & CStr(i)).Value = 0
            tbm_GuiaHonorarios.Fields("TipoProcedimento" & CStr(i)).Value = 0
            tbm_GuiaHonorarios.Fields("CodigoProcedimento" & CStr(i)).Value = 0
            tbm_GuiaHonorarios.Fields("ViaAcesso" & CStr(i)).Value = ""
            tbm_GuiaHonorarios.Fields("TecnicaUtilizada" & CStr(i)).Value = ""
            tbm_GuiaHonorarios.Fields("Quantidade" & CStr(i)).Value = 0
            tbm_GuiaHonorarios.Fields("ValorProcedimento" & CStr(i)).Value = 0
            tbm_GuiaHonorarios.Fields("Participacao" & CStr(i)).Value = 0

            ' Only type codes above 1 are looked up. Codes 2, 3 and 4 select the Exames,
            ' TratClinicos and TratCirurgicos tables; any other code leaves localizado False, so
            ' the slot stays blank.
            If tbc_Historicos.Fields("TI" & CStr(i) & "PRO").Value > 1 Then
                Select Case tbc_Historicos.Fields("TI" & CStr(i) & "PRO").Value
                    Case 2
                        ' The lookup uses the procedure number stored in the matching NU column;
                        ' the slot counts as found only when the returned recordset has at least
                        ' one record.
                        rst = mdg_LocalizaBDNumero("Exames", tbc_Historicos.Fields("NU" & CStr(i) & "PRO").Value)

                        If rst.RecordCount > 0 Then
                            tabela = rst.Fields("NUMEXA").Value
                            ' A null table code becomes 0 so that it can be stored in the Short
                            ' variable.
                            tipo = IIf(IsDBNull(rst.Fields("TABEXA").Value), 0, rst.Fields("TABEXA").Value)
                            localizado = True
                        End If
                    Case 3
                        rst = mdg_LocalizaBDNumero("TratClinicos", tbc_Historicos.Fields("NU" & CStr(i) & "PRO").Value)
                        If rst.RecordCount > 0 Then
                            tabela = rst.Fields("NUMCLI").Value
                            tipo = IIf(IsDBNull(rst.Fields("TABCLI").Value), 0, rst.Fields("TABCLI").Value)
                            localizado = True
                        End If
                    Case 4
                        rst = mdg_LocalizaBDNumero("TratCirurgicos", tbc_Historicos.Fields("NU" & CStr(i) & "PRO").Value)
                        If rst.RecordCount > 0 Then
                            tabela = rst.Fields("NUMCIR").Value
                            tipo = IIf(IsDBNull(rst.Fields("TABCIR").Value), 0, rst.Fields("TABCIR").Value)
                            localizado = True
                        End If
                End Select

                ' tabela and tipo are declared outside the loop and keep values from earlier
                ' slots, so they are used only when this slot's own lookup succeeded.
                If localizado Then
                    tbm_GuiaHonorarios.Fields("CodigoTabela" & CStr(i)).Value = tipo
                    tbm_GuiaHonorarios.Fields("TipoProcedimento" & CStr(i)).Value = tbc_Historicos.Fields("TI" & CStr(i) & "PRO").Value
                    tbm_GuiaHonorarios.Fields("CodigoProcedimento" & CStr(i)).Value = tabela
                    ' The quantity is always 1 for a found procedure; it is not read from the
                    ' form.
                    tbm_GuiaHonorarios.Fields("Quantidade" & CStr(i)).Value = 1
                    ' Each slot has its own pair of combos (suffix 0 for slot 1, 1 for slot 2, 2
                    ' for slot 3). Items(SelectedIndex) with no selection raises an error that
                    ' goes to Error_Handler.
                    Select Case i
                        Case 1
                            tbm_GuiaHonorarios.Fields("ViaAcesso" & CStr(i)).Value = cbo_ViaAcesso0.Items(cbo_ViaAcesso0.SelectedIndex)
                            tbm_GuiaHonorarios.Fields("TecnicaUtilizada" & CStr(i)).Value = cbo_TecnicaUtilizada0.Items(cbo_TecnicaUtilizada0.SelectedIndex)
                        Case 2
                            tbm_GuiaHonorarios.Fields("ViaAcesso" & CStr(i)).Value = cbo_ViaAcesso1.Items(cbo_ViaAcesso1.SelectedIndex)
                            tbm_GuiaHonorarios.Fields("TecnicaUtilizada" & CStr(i)).Value = cbo_TecnicaUtilizada1.Items(cbo_TecnicaUtilizada1.SelectedIndex)
                        Case 3
                            tbm_GuiaHonorarios.Fields("ViaAcesso" & CStr(i)).Value = cbo_ViaAcesso2.Items(cbo_ViaAcesso2.SelectedIndex)
                            tbm_GuiaHonorarios.Fields("TecnicaUtilizada" & CStr(i)).Value = cbo_TecnicaUtilizada2.Items(cbo_TecnicaUtilizada2.SelectedIndex)
                    End Select
                    ' The value comes straight from the history record's VL column for the same
                    ' slot.
                    tbm_GuiaHonorarios.Fields("ValorProcedimento" & CStr(i)).Value = tbc_Historicos.Fields("VL" & CStr(i) & "PRO").Value
                    ' CheckState is stored as its numeric value: 0 unchecked, 1 checked, 2
                    ' indeterminate.
                    tbm_GuiaHonorarios.Fields("Participacao" & CStr(i)).Value = chk(i - 1).CheckState
                End If
            End If
            i = i + 1
        Loop


        ' Participant slots 1 to 6 repeat this block with controls suffixed 0 to 5. Combo index 0
        ' means no participant, and the else branch then writes type 0, an empty name and 0
        ' percent.
        If Me.cbo_TIPPAR0.SelectedIndex <> 0 Then
            i = 1
            tbm_GuiaHonorarios.Fields("TipoParticipacao" & CStr(i)).Value = Me.cbo_TIPPAR0.SelectedIndex
            tbm_GuiaHonorarios.Fields("NomeParticipacao" & CStr(i)).Value = Trim(Me.txt_NOMPAR0.Text)
            tbm_GuiaHonorarios.Fields("ConselhoRegional" & CStr(i)).Value = Me.cbo_CRGPAR0.SelectedIndex
            tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & CStr(i)).Value = Trim(Me.txt_CUFPAR0.Text)
            tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & CStr(i)).Value = Trim(Me.txt_CRMPAR0.Text)
            ' Types below 6 store the typed percentage text as it stands. From index 6 up, the
            ' percentage is derived from the participant's value as a share of the total, e.g.
            ' value 150 over total 600 gives 25. Text that CDbl cannot convert raises an error and
            ' goes to Error_Handler.
            If Me.cbo_TIPPAR0.SelectedIndex < 6 Then
                tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = Me.txt_PERPAR0.Text
            Else
                tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = (CDbl(Me.txt_VALPAR0.Text) / CDbl(Me.txt_ValParticipantes.Text)) * 100
            End If
        Else
            i = 1
            tbm_GuiaHonorarios.Fields("TipoParticipacao" & CStr(i)).Value = 0
            tbm_GuiaHonorarios.Fields("NomeParticipacao" & CStr(i)).Value = ""
            tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = 0
        End If

        ' Participant slot 2 follows the same rules as slot 1.
        If Me.cbo_TIPPAR1.SelectedIndex <> 0 Then
            i = 2
            tbm_GuiaHonorarios.Fields("TipoParticipacao" & CStr(i)).Value = Me.cbo_TIPPAR1.SelectedIndex
            tbm_GuiaHonorarios.Fields("NomeParticipacao" & CStr(i)).Value = Trim(Me.txt_NOMPAR1.Text)
            tbm_GuiaHonorarios.Fields("ConselhoRegional" & CStr(i)).Value = Me.cbo_CRGPAR1.SelectedIndex
            tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & CStr(i)).Value = Trim(Me.txt_CUFPAR1.Text)
            tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & CStr(i)).Value = Trim(Me.txt_CRMPAR1.Text)
            If Me.cbo_TIPPAR1.SelectedIndex < 6 Then
                tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = Me.txt_PERPAR1.Text
            Else
                tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = (CDbl(Me.txt_VALPAR1.Text) / CDbl(Me.txt_ValParticipantes.Text)) * 100
            End If
        Else
            i = 2
            tbm_GuiaHonorarios.Fields("TipoParticipacao" & CStr(i)).Value = 0
            tbm_GuiaHonorarios.Fields("NomeParticipacao" & CStr(i)).Value = ""
            tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = 0
        End If

        ' Participant slot 3 follows the same rules as slot 1.
        If Me.cbo_TIPPAR2.SelectedIndex <> 0 Then
            i = 3
            tbm_GuiaHonorarios.Fields("TipoParticipacao" & CStr(i)).Value = Me.cbo_TIPPAR2.SelectedIndex
            tbm_GuiaHonorarios.Fields("NomeParticipacao" & CStr(i)).Value = Trim(Me.txt_NOMPAR2.Text)
            tbm_GuiaHonorarios.Fields("ConselhoRegional" & CStr(i)).Value = Me.cbo_CRGPAR2.SelectedIndex
            tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & CStr(i)).Value = Trim(Me.txt_CUFPAR2.Text)
            tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & CStr(i)).Value = Trim(Me.txt_CRMPAR2.Text)
            If Me.cbo_TIPPAR2.SelectedIndex < 6 Then
                tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = Me.txt_PERPAR2.Text
            Else
                tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = (CDbl(Me.txt_VALPAR2.Text) / CDbl(Me.txt_ValParticipantes.Text)) * 100
            End If
        Else
            i = 3
            tbm_GuiaHonorarios.Fields("TipoParticipacao" & CStr(i)).Value = 0
            tbm_GuiaHonorarios.Fields("NomeParticipacao" & CStr(i)).Value = ""
            tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = 0
        End If


        ' Participant slot 4 follows the same rules as slot 1.
        If Me.cbo_TIPPAR3.SelectedIndex <> 0 Then
            i = 4
            tbm_GuiaHonorarios.Fields("TipoParticipacao" & CStr(i)).Value = Me.cbo_TIPPAR3.SelectedIndex
            tbm_GuiaHonorarios.Fields("NomeParticipacao" & CStr(i)).Value = Trim(Me.txt_NOMPAR3.Text)
            tbm_GuiaHonorarios.Fields("ConselhoRegional" & CStr(i)).Value = Me.cbo_CRGPAR3.SelectedIndex
            tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & CStr(i)).Value = Trim(Me.txt_CUFPAR3.Text)
            tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & CStr(i)).Value = Trim(Me.txt_CRMPAR3.Text)
            If Me.cbo_TIPPAR3.SelectedIndex < 6 Then
                tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = Me.txt_PERPAR3.Text
            Else
                tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = (CDbl(Me.txt_VALPAR3.Text) / CDbl(Me.txt_ValParticipantes.Text)) * 100
            End If
        Else
            i = 4
            tbm_GuiaHonorarios.Fields("TipoParticipacao" & CStr(i)).Value = 0
            tbm_GuiaHonorarios.Fields("NomeParticipacao" & CStr(i)).Value = ""
            tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = 0
        End If

        ' Participant slot 5 follows the same rules as slot 1.
        If Me.cbo_TIPPAR4.SelectedIndex <> 0 Then
            i = 5
            tbm_GuiaHonorarios.Fields("TipoParticipacao" & CStr(i)).Value = Me.cbo_TIPPAR4.SelectedIndex
            tbm_GuiaHonorarios.Fields("NomeParticipacao" & CStr(i)).Value = Trim(Me.txt_NOMPAR4.Text)
            tbm_GuiaHonorarios.Fields("ConselhoRegional" & CStr(i)).Value = Me.cbo_CRGPAR4.SelectedIndex
            tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & CStr(i)).Value = Trim(Me.txt_CUFPAR4.Text)
            tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & CStr(i)).Value = Trim(Me.txt_CRMPAR4.Text)
            If Me.cbo_TIPPAR4.SelectedIndex < 6 Then
                tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = Me.txt_PERPAR4.Text
            Else
                tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = (CDbl(Me.txt_VALPAR4.Text) / CDbl(Me.txt_ValParticipantes.Text)) * 100
            End If
        Else
            i = 5
            tbm_GuiaHonorarios.Fields("TipoParticipacao" & CStr(i)).Value = 0
            tbm_GuiaHonorarios.Fields("NomeParticipacao" & CStr(i)).Value = ""
            tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = 0
        End If

        ' Participant slot 6 follows the same rules as slot 1.
        If Me.cbo_TIPPAR5.SelectedIndex <> 0 Then
            i = 6
            tbm_GuiaHonorarios.Fields("TipoParticipacao" & CStr(i)).Value = Me.cbo_TIPPAR5.SelectedIndex
            tbm_GuiaHonorarios.Fields("NomeParticipacao" & CStr(i)).Value = Trim(Me.txt_NOMPAR5.Text)
            tbm_GuiaHonorarios.Fields("ConselhoRegional" & CStr(i)).Value = Me.cbo_CRGPAR5.SelectedIndex
            tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & CStr(i)).Value = Trim(Me.txt_CUFPAR5.Text)
            tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & CStr(i)).Value = Trim(Me.txt_CRMPAR5.Text)
            If Me.cbo_TIPPAR5.SelectedIndex < 6 Then
                tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = Me.txt_PERPAR5.Text
            Else
                tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = (CDbl(Me.txt_VALPAR5.Text) / CDbl(Me.txt_ValParticipantes.Text)) * 100
            End If
        Else
            i = 6
            tbm_GuiaHonorarios.Fields("TipoParticipacao" & CStr(i)).Value = 0
            tbm_GuiaHonorarios.Fields("NomeParticipacao" & CStr(i)).Value = ""
            tbm_GuiaHonorarios.Fields("PercentualParticipacao" & CStr(i)).Value = 0
        End If

        ' Unlike the other combos, which store their bare index, this field takes what
        ' GetItemDataCbox returns for the selected entry.
        tbm_GuiaHonorarios.Fields("TipoAcomodacao").Value = GetItemDataCbox(cbo_TipoAcomodacao, cbo_TipoAcomodacao.SelectedIndex)
        tbm_GuiaHonorarios.Fields("Observacao").Value = Trim(Me.txt_ObservacaoHonorario.Text)

        ' Success is reported only after every field has been assigned; nothing here saves the
        ' record.
        SalvaGuiaHonorarios = True
        Exit Function

Error_Handler:
        ' When mdg_TrataErro returns True, Resume runs the failing statement again. This repeats
        ' for as long as the handler keeps returning True and the same error recurs.
        If mdg_TrataErro(Err.Number, Err.Description, "Guia Honorários TISS") Then Resume
        ' The recordset is left with whatever fields were assigned before the error; the caller
        ' sees only the False result and the message box.
        SalvaGuiaHonorarios = False
        MsgBox("Guia Honorários TISS não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function

End Class
