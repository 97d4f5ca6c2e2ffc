' Lets the user pick a saved fee guide by its participant data and copies that participant's
' details into one of six participant rows on the form. LocalizaParticipante fills the shared
' search globals (table, filter, sort options, returned columns), opens frm_Localizar through
' mdg_LerFormulario, and reads the chosen NumeroHistorico back from vag_RETPES(0). When a guide is
' chosen, tbc_GuiaHonorarios is replaced with a recordset holding only that guide, so any code
' that reads this recordset afterwards sees just that guide. The six button handlers at the end
' forward their row number to LocalizaDespesas.
Partial Friend Class frm_TISS
    Inherits System.Windows.Forms.Form


    Private Sub LocalizaParticipante(ByVal Index As Integer)

        ' The globals are resized on each call, which also clears whatever a previous search left
        ' in them. Two returned columns and two sort options are needed here.
        ReDim vag_CAMPES(1)
        ReDim vag_ORDPES(1, 3)

        If tbc_GuiaHonorarios.RecordCount > 0 Then

            vag_TABPES = "GuiaHonorariosTISS"

            ' Only guides whose participation type for this row is non-zero are offered. Str puts
            ' a leading space before positive numbers, so Trim is needed; for Index 2 the filter
            ' becomes TipoParticipacao3<>0.
            vag_FILPES = "TipoParticipacao" & Trim(Str(Index + 1)) & "<>0"


            ' Each sort option row holds a caption in column 1, a field name in column 2 and a
            ' code in column 3. Column 0 is not set here. The participant name field carries the
            ' same 1-based suffix as the filter.
            vag_ORDPES(0, 1) = "Número Historico" : vag_ORDPES(0, 2) = "NumeroHistorico" : vag_ORDPES(0, 3) = "CN"
            vag_ORDPES(1, 1) = "Participante" : vag_ORDPES(1, 2) = "NomeParticipacao" & (Index + 1) : vag_ORDPES(1, 3) = "A"
            vag_CAMPES(0) = "NumeroHistorico" : vag_CAMPES(1) = "NomeParticipacao" & (Index + 1)

            ' Presetting vag_RETPES(0) to -1 lets the code tell a cancelled search from a chosen
            ' one, because only values of 0 or more are acted on below. Single selection is
            ' requested.
            vag_MULPES = False : vag_RETPES(0) = -1

            mdg_LerFormulario(frm_Localizar, 1, 9)

            If vag_RETPES(0) >= 0 Then

                ' NumeroHistorico is concatenated without quotes, so it is compared as a number.
                SelectGuiaHonorarios = "select all * from GuiaHonorariosTISS where NumeroHistorico=" & vag_RETPES(0)
                ' The old recordset is closed before the variable is reassigned to the
                ' single-guide recordset.
                tbc_GuiaHonorarios.Close()
                tbc_GuiaHonorarios = dbg_Sistema.OpenRecordset(SelectGuiaHonorarios, DAO.RecordsetTypeEnum.dbOpenDynaset)

                ' Index picks which row of controls receives the data, while Index + 1 picks the
                ' matching numbered columns. An Index outside 0 to 5 matches no case, so the
                ' recordset is still replaced but no control changes.
                Select Case Index

                    Case 0
                        txt_NOMPAR0.Text = Trim(tbc_GuiaHonorarios.Fields("NomeParticipacao" & (Index + 1)).Value)
                        ' The stored council value is used directly as the combo position;
                        ' anything non-numeric, including Null, falls back to position 0.
                        cbo_CRGPAR0.SelectedIndex = IIf(IsNumeric(tbc_GuiaHonorarios.Fields("ConselhoRegional" & (Index + 1)).Value), tbc_GuiaHonorarios.Fields("ConselhoRegional" & (Index + 1)).Value, 0)
                        ' Null UF and number columns become empty text instead of being passed to
                        ' Trim.
                        txt_CUFPAR0.Text = If(IsDBNull(tbc_GuiaHonorarios.Fields("ConselhoRegionalUF" & (Index + 1)).Value), "", Trim(tbc_GuiaHonorarios.Fields("ConselhoRegionalUF" & (Index + 1)).Value))
                        txt_CRMPAR0.Text = If(IsDBNull(tbc_GuiaHonorarios.Fields("ConselhoRegionalNumero" & (Index + 1)).Value), "", Trim(tbc_GuiaHonorarios.Fields("ConselhoRegionalNumero" & (Index + 1)).Value))
                    Case 1
                        txt_NOMPAR1.Text = Trim(tbc_GuiaHonorarios.Fields("NomeParticipacao" & (Index + 1)).Value)
                        cbo_CRGPAR1.SelectedIndex = IIf(IsNumeric(tbc_GuiaHonorarios.Fields("ConselhoRegional" & (Index + 1)).Value), tbc_GuiaHonorarios.Fields("ConselhoRegional" & (Index + 1)).Value, 0)
                        txt_CUFPAR1.Text = If(IsDBNull(tbc_GuiaHonorarios.Fields("ConselhoRegionalUF" & (Index + 1)).Value), "", Trim(tbc_GuiaHonorarios.Fields("ConselhoRegionalUF" & (Index + 1)).Value))
                        txt_CRMPAR1.Text = If(IsDBNull(tbc_GuiaHonorarios.Fields("ConselhoRegionalNumero" & (Index + 1)).Value), "", Trim(tbc_GuiaHonorarios.Fields("ConselhoRegionalNumero" & (Index + 1)).Value))

                    Case 2
                        txt_NOMPAR2.Text = Trim(tbc_GuiaHonorarios.Fields("NomeParticipacao" & (Index + 1)).Value)
                        cbo_CRGPAR2.SelectedIndex = IIf(IsNumeric(tbc_GuiaHonorarios.Fields("ConselhoRegional" & (Index + 1)).Value), tbc_GuiaHonorarios.Fields("ConselhoRegional" & (Index + 1)).Value, 0)
                        txt_CUFPAR2.Text = If(IsDBNull(tbc_GuiaHonorarios.Fields("ConselhoRegionalUF" & (Index + 1)).Value), "", Trim(tbc_GuiaHonorarios.Fields("ConselhoRegionalUF" & (Index + 1)).Value))
                        txt_CRMPAR2.Text = If(IsDBNull(tbc_GuiaHonorarios.Fields("ConselhoRegionalNumero" & (Index + 1)).Value), "", Trim(tbc_GuiaHonorarios.Fields("ConselhoRegionalNumero" & (Index + 1)).Value))

                    Case 3
                        txt_NOMPAR3.Text = Trim(tbc_GuiaHonorarios.Fields("NomeParticipacao" & (Index + 1)).Value)
                        cbo_CRGPAR3.SelectedIndex = IIf(IsNumeric(tbc_GuiaHonorarios.Fields("ConselhoRegional" & (Index + 1)).Value), tbc_GuiaHonorarios.Fields("ConselhoRegional" & (Index + 1)).Value, 0)
                        txt_CUFPAR3.Text = If(IsDBNull(tbc_GuiaHonorarios.Fields("ConselhoRegionalUF" & (Index + 1)).Value), "", Trim(tbc_GuiaHonorarios.Fields("ConselhoRegionalUF" & (Index + 1)).Value))
                        txt_CRMPAR3.Text = If(IsDBNull(tbc_GuiaHonorarios.Fields("ConselhoRegionalNumero" & (Index + 1)).Value), "", Trim(tbc_GuiaHonorarios.Fields("ConselhoRegionalNumero" & (Index + 1)).Value))

                    Case 4
                        txt_NOMPAR4.Text = Trim(tbc_GuiaHonorarios.Fields("NomeParticipacao" & (Index + 1)).Value)
                        cbo_CRGPAR4.SelectedIndex = IIf(IsNumeric(tbc_GuiaHonorarios.Fields("ConselhoRegional" & (Index + 1)).Value), tbc_GuiaHonorarios.Fields("ConselhoRegional" & (Index + 1)).Value, 0)
                        txt_CUFPAR4.Text = If(IsDBNull(tbc_GuiaHonorarios.Fields("ConselhoRegionalUF" & (Index + 1)).Value), "", Trim(tbc_GuiaHonorarios.Fields("ConselhoRegionalUF" & (Index + 1)).Value))
                        txt_CRMPAR4.Text = If(IsDBNull(tbc_GuiaHonorarios.Fields("ConselhoRegionalNumero" & (Index + 1)).Value), "", Trim(tbc_GuiaHonorarios.Fields("ConselhoRegionalNumero" & (Index + 1)).Value))

                    Case 5
                        txt_NOMPAR5.Text = Trim(tbc_GuiaHonorarios.Fields("NomeParticipacao" & (Index + 1)).Value)
                        cbo_CRGPAR5.SelectedIndex = IIf(IsNumeric(tbc_GuiaHonorarios.Fields("ConselhoRegional" & (Index + 1)).Value), tbc_GuiaHonorarios.Fields("ConselhoRegional" & (Index + 1)).Value, 0)
                        txt_CUFPAR5.Text = If(IsDBNull(tbc_GuiaHonorarios.Fields("ConselhoRegionalUF" & (Index + 1)).Value), "", Trim(tbc_GuiaHonorarios.Fields("ConselhoRegionalUF" & (Index + 1)).Value))
                        txt_CRMPAR5.Text = If(IsDBNull(tbc_GuiaHonorarios.Fields("ConselhoRegionalNumero" & (Index + 1)).Value), "", Trim(tbc_GuiaHonorarios.Fields("ConselhoRegionalNumero" & (Index + 1)).Value))

                End Select

            End If

        Else

            ' Reached when the recordset holds no rows, so the search form is never opened.
            MsgBox("Não há nenhum Participante cadastrado !", vbExclamation, "ATENÇÃO")

        End If

    End Sub


    ''' <summary>
    ''' Each of the six buttons passes its own row number, 0 to 5, matching the row numbering used
    ''' by LocalizaParticipante.
    ''' </summary>
    Private Sub cmd_LocalizaDespesas0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_LocalizaDespesas0.Click

        LocalizaDespesas(0)

    End Sub


    Private Sub cmd_LocalizaDespesas1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_LocalizaDespesas1.Click

        LocalizaDespesas(1)

    End Sub


    Private Sub cmd_LocalizaDespesas2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_LocalizaDespesas2.Click

        LocalizaDespesas(2)

    End Sub


    Private Sub cmd_LocalizaDespesas3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_LocalizaDespesas3.Click

        LocalizaDespesas(3)

    End Sub


    Private Sub cmd_LocalizaDespesas4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_LocalizaDespesas4.Click

        LocalizaDespesas(4)

    End Sub


    Private Sub cmd_LocalizaDespesas5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_LocalizaDespesas5.Click

        LocalizaDespesas(5)

    End Sub


End Class
