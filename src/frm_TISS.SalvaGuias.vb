' Writes the TISS guides edited on this form into their DAO recordsets, then records the requested
' procedures of the two request tabs. SalvaGuias is the entry point: for each guide kind whose
' flag is set, it edits the current record if the recordset has records, or adds a new one, then
' calls the matching fill routine. It commits with Update only when that routine reports success.
' SalvaGuiaConsulta reads the current records of tbc_Historicos, tbc_Convenios and tbc_Pacientes
' plus the form's controls, so those recordsets must already sit on the right patient history
' before saving.
Imports DAO
Imports System.Xml
Imports System.Web.UI.WebControls
Imports System.Net.Mime.MediaTypeNames
Imports System.Web
Partial Friend Class frm_TISS
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------

    Public Function SalvaGuias() As Boolean

        ' The wait cursor stays until the very end, so the user sees it across the confirmation
        ' prompts and all the saves.
        Cursor.Current = Cursors.WaitCursor
        ' The return value is set to True only after every block and both request saves have run,
        ' whatever the individual fill routines returned.
        SalvaGuias = False

        ' A consultation guide already tied to a batch, meaning a non-null NumeroLote above zero,
        ' needs the user's confirmation before it is changed. Unbatched or empty cases go straight
        ' to Edit or AddNew.
        If GuiaConsultas = True Then
            If tbm_GuiaConsulta.RecordCount > 0 Then
                If Not IsDBNull(tbm_GuiaConsulta.Fields("NumeroLote").Value) Then
                    If tbm_GuiaConsulta.Fields("NumeroLote").Value > 0 Then


                        ' The batch number is shown padded to 12 digits, so lote 57 appears as
                        ' 000000000057. vbDefaultButton2 makes No the default answer, and
                        ' answering No leaves this guide untouched while the other guides still
                        ' save.
                        If MsgBox("Guia de Consulta (No. " & tbm_GuiaConsulta.Fields("NumeroGuia").Value & ") pertecente ao lote " & Format(tbm_GuiaConsulta.Fields("NumeroLote").Value, "000000000000") & " do arquivo XML," & Chr(13) &
                                  "a alteração  implicará  no  reprocessamento do lote,  caso  este  lote  já  tenha  sido" & Chr(13) &
                                  "enviado para o convênio ou para  operadora  do  convênio,  este  lote  deverá  ser" & Chr(13) &
                                  "excluído no convênio ou na operadora do convênio  e re-encaminhado,  após  o  seu" & Chr(13) &
                                  "reprocessamento." & Chr(13) & Chr(13) &
                                  "Confirma alteração da Guia ?", vbQuestion + vbYesNo + vbDefaultButton2, "ATENÇÃO") = vbYes Then

                            ' The batch is handed to LocalizaRetificaLote before the record is
                            ' edited. The guide is then flagged Revisado only when the fill
                            ' succeeds.
                            LocalizaRetificaLote((tbm_GuiaConsulta.Fields("NumeroLote").Value))

                            ' DAO requires Edit or AddNew before field assignment.
                            ' SalvaGuiaConsulta assigns the fields inside that pending edit.
                            tbm_GuiaConsulta.Edit()
                            If SalvaGuiaConsulta() = True Then
                                tbm_GuiaConsulta.Fields("Revisado").Value = True
                                ' 1 is passed as the update type, which is a regular, immediate
                                ' update.
                                tbm_GuiaConsulta.Update(1)
                            End If

                        End If


                    Else
                        ' A NumeroLote of zero or below counts as not yet batched, so the guide is
                        ' saved without a prompt or a Revisado flag.
                        tbm_GuiaConsulta.Edit()
                        If SalvaGuiaConsulta() = True Then
                            tbm_GuiaConsulta.Update(1)
                        End If
                    End If
                Else
                    ' A null NumeroLote follows the same unprompted path as zero.
                    tbm_GuiaConsulta.Edit()
                    If SalvaGuiaConsulta() = True Then
                        tbm_GuiaConsulta.Update(1)
                    End If
                End If
            Else
                ' An empty recordset means no guide exists yet for this history, so a new record
                ' is started.
                tbm_GuiaConsulta.AddNew()
                If SalvaGuiaConsulta() = True Then
                    tbm_GuiaConsulta.Update(1)
                End If
            End If
        End If
        ' The fee guide follows the same batch check, prompt and Revisado rule as the consultation
        ' guide, using SalvaGuiaHonorarios.
        If GuiaHonorarios = True Then
            If tbm_GuiaHonorarios.RecordCount > 0 Then
                If Not IsDBNull(tbm_GuiaHonorarios.Fields("NumeroLote").Value) Then
                    If tbm_GuiaHonorarios.Fields("NumeroLote").Value > 0 Then


                        If MsgBox("Guia de Honorários (No. " & tbm_GuiaHonorarios.Fields("NumeroGuia").Value & ") pertecente ao lote " & Format(tbm_GuiaHonorarios.Fields("NumeroLote").Value, "000000000000") & " do arquivo XML," & Chr(13) &
                                  "a alteração  implicará  no  reprocessamento do lote,  caso  este  lote  já  tenha  sido" & Chr(13) &
                                  "enviado para o convênio ou para  operadora  do  convênio,  este  lote  deverá  ser" & Chr(13) &
                                  "excluído no convênio ou na operadora do convênio  e re-encaminhado,  após  o  seu" & Chr(13) &
                                  "reprocessamento." & Chr(13) & Chr(13) &
                                  "Confirma alteração da Guia ?", vbQuestion + vbYesNo + vbDefaultButton2, "ATENÇÃO") = vbYes Then

                            LocalizaRetificaLote((tbm_GuiaHonorarios.Fields("NumeroLote").Value))

                            tbm_GuiaHonorarios.Edit()
                            If SalvaGuiaHonorarios() = True Then
                                tbm_GuiaHonorarios.Fields("Revisado").Value = True
                                tbm_GuiaHonorarios.Update(1)
                            End If

                        End If
                    Else
                        tbm_GuiaHonorarios.Edit()
                        If SalvaGuiaHonorarios() = True Then
                            tbm_GuiaHonorarios.Update(1)
                        End If
                    End If
                Else
                    tbm_GuiaHonorarios.Edit()
                    If SalvaGuiaHonorarios() = True Then
                        tbm_GuiaHonorarios.Update(1)
                    End If
                End If
            Else
                tbm_GuiaHonorarios.AddNew()
                If SalvaGuiaHonorarios() = True Then
                    tbm_GuiaHonorarios.Update(1)
                End If
            End If
        End If
        ' The expense guide has no batch check, so it is edited or added without any prompt.
        If GuiaDespesas = True Then
            If tbm_GuiaDespesas.RecordCount > 0 Then
                tbm_GuiaDespesas.Edit()
                If SalvaGuiaDespesas() = True Then
                    tbm_GuiaDespesas.Update(1)
                End If
            Else
                tbm_GuiaDespesas.AddNew()
                If SalvaGuiaDespesas() = True Then
                    tbm_GuiaDespesas.Update(1)
                End If
            End If
        End If

        ' The procedures chosen on the two request tabs are kept as conducts of the patient, with
        ' what the tab's boxes hold.
        SalvaSolicitacao(_tab_Guias_TabPage3, lbl_CaraterSolicitacao, cbo_CaraterSolicitacao, frm_SE, 0, lbl_IndicacaoClinicaSE.Text, txt_IndicacaoClinicaSE.Text, lbl_Data.Text, Format(txt_Data.Value, "dd/MM/yyyy"),
                         lbl_TipoAtendimento.Text, cbo_TipoAtendimento.Text, lbl_obsSE.Text, txt_ObservacaoSE.Text)
        ' The internment tab passes more label and value pairs than the exam tab. Both calls run
        ' regardless of which guide flags are set.
        SalvaSolicitacao(_tab_Guias_TabPage4, lbl_CaraterInternacaO, cbo_CaraterInternacao, frm_SI, 5, lbl_IndicacaoClinicaSI.Text, txt_IndicacaoClinicaSI.Text, lbl_TipoInternacao.Text, cbo_TipoInternacao.Text,
                         lbl_RegimeInternacao.Text, cbo_RegimeInternacao.Text, lbl_QtdDiarias.Text, txt_QtdDiarias.Text, Label9.Text, txt_DataAdmissao.Text, lbl_obsSI.Text, txt_ObservacaoSI.Text)

        SalvaGuias = True
        Cursor.Current = Cursors.Default

    End Function

    ''' <summary>
    ''' Fills every field of the pending tbm_GuiaConsulta record and returns True. On an error that
    ''' the handler does not retry, it returns False so that SalvaGuias skips the Update.
    ''' </summary>
    Public Function SalvaGuiaConsulta() As Boolean

        On Error GoTo Trata_Erro

        tbm_GuiaConsulta.Fields("NumeroHistorico").Value = tbc_Historicos.Fields("NUMHIS").Value
        ' The guide number is derived from the history number: NUMHIS 1234 gives 123400.
        tbm_GuiaConsulta.Fields("NumeroGuia").Value = tbc_Historicos.Fields("NUMHIS").Value * 100
        tbm_GuiaConsulta.Fields("Data").Value = Today
        tbm_GuiaConsulta.Fields("ANS").Value = tbc_Convenios.Fields("ANSCON").Value
        tbm_GuiaConsulta.Fields("Convenio").Value = tbc_Convenios.Fields("NUMCON").Value
        tbm_GuiaConsulta.Fields("Plano").Value = tbc_Convenios.Fields("PLACON").Value
        ' The card number is trimmed and cut to its first 20 characters.
        tbm_GuiaConsulta.Fields("NumeroCarteira").Value = Mid(Trim(tbc_Pacientes.Fields("RGCPAC").Value), 1, 20)
        tbm_GuiaConsulta.Fields("Validade").Value = tbc_Pacientes.Fields("DVCPAC").Value
        tbm_GuiaConsulta.Fields("Paciente").Value = tbc_Pacientes.Fields("NUMPAC").Value

        ' Contratado stores the combo's position, not its text.
        tbm_GuiaConsulta.Fields("Contratado").Value = cbo_NomeContratadoConsulta.SelectedIndex
        tbm_GuiaConsulta.Fields("Medico").Value = tbc_Historicos.Fields("MEDICO").Value

        '----------------------------------------------------------------------
        tbm_GuiaConsulta.Fields("TipoDoenca").Value = IIf(cbo_TipoDoenca.SelectedIndex = 0, "A", "C")
        ' Non-numeric text stores 0. Numeric text beyond the Short range makes CShort raise an
        ' error, which goes to Trata_Erro.
        If IsNumeric(txt_TempoDoenca.Text) Then
            tbm_GuiaConsulta.Fields("TempoDoenca").Value = CShort(txt_TempoDoenca.Text)
        Else
            tbm_GuiaConsulta.Fields("TempoDoenca").Value = 0
        End If
        ' Only the first letter of the chosen item is stored, upper-cased, so an item "dias" gives
        ' "D". With no selection, index -1 raises an error that reaches Trata_Erro.
        tbm_GuiaConsulta.Fields("EscalaTempo").Value = UCase(Mid(cbo_EscalaTempo.Items.Item(cbo_EscalaTempo.SelectedIndex), 1, 1))
        ' As with Contratado, the accident indication is stored as the combo's position.
        tbm_GuiaConsulta.Fields("IndicacaoAcidente").Value = cbo_IndicacaoAcidente.SelectedIndex

        '----------------------------------------------------------------------
        If IsDBNull(tbc_Historicos.Fields("NU1DIA").Value) Then
            ' A null or zero diagnosis number stores 0. Otherwise the number is looked up in
            ' Diagnosticos and that record's NUMDIA is stored. The same rule repeats for the four
            ' CID slots.
            tbm_GuiaConsulta.Fields("CID1").Value = 0
        Else
            If tbc_Historicos.Fields("NU1DIA").Value = 0 Then
                tbm_GuiaConsulta.Fields("CID1").Value = 0
            Else
                Dim sdbCID1 As Recordset
                sdbCID1 = mdg_LocalizaBDNumero("Diagnosticos", tbc_Historicos.Fields("NU1DIA").Value)
                tbm_GuiaConsulta.Fields("CID1").Value = sdbCID1.Fields("NUMDIA").Value
            End If
        End If
        If IsDBNull(tbc_Historicos.Fields("NU2DIA").Value) Then
            tbm_GuiaConsulta.Fields("CID2").Value = 0
        Else
            If tbc_Historicos.Fields("NU2DIA").Value = 0 Then
                tbm_GuiaConsulta.Fields("CID2").Value = 0
            Else
                Dim sdbCID2 As Recordset
                sdbCID2 = mdg_LocalizaBDNumero("Diagnosticos", tbc_Historicos.Fields("NU2DIA").Value)
                tbm_GuiaConsulta.Fields("CID2").Value = sdbCID2.Fields("NUMDIA").Value
            End If
        End If
        If IsDBNull(tbc_Historicos.Fields("NU3DIA").Value) Then
            tbm_GuiaConsulta.Fields("CID3").Value = 0
        Else
            If tbc_Historicos.Fields("NU3DIA").Value = 0 Then
                tbm_GuiaConsulta.Fields("CID3").Value = 0
            Else
                Dim sdbCID3 As Recordset
                sdbCID3 = mdg_LocalizaBDNumero("Diagnosticos", tbc_Historicos.Fields("NU3DIA").Value)
                tbm_GuiaConsulta.Fields("CID3").Value = sdbCID3.Fields("NUMDIA").Value
            End If
        End If
        If IsDBNull(tbc_Historicos.Fields("NU4DIA").Value) Then
            tbm_GuiaConsulta.Fields("CID4").Value = 0
        Else
            If tbc_Historicos.Fields("NU4DIA").Value = 0 Then
                tbm_GuiaConsulta.Fields("CID4").Value = 0
            Else
                Dim sdbCID4 As Recordset
                sdbCID4 = mdg_LocalizaBDNumero("Diagnosticos", tbc_Historicos.Fields("NU4DIA").Value)
                tbm_GuiaConsulta.Fields("CID4").Value = sdbCID4.Fields("NUMDIA").Value
            End If
        End If

        tbm_GuiaConsulta.Fields("DataAtendimento").Value = tbc_Historicos.Fields("DATHIS").Value

        ' The table code is copied as is, and the same value picks the procedure code below.
        tbm_GuiaConsulta.Fields("CodigoTabela").Value = tbc_Convenios.Fields("TABCON").Value


        ' Table codes 1 to 4 share one procedure code and 5 has another. Any other table code
        ' stores an empty string.
        Select Case tbc_Convenios.Fields("TABCON").Value
            Case 1, 2, 3, 4
                tbm_GuiaConsulta.Fields("CodigoProcedimento").Value = "00.01.001-4"
            Case 5
                tbm_GuiaConsulta.Fields("CodigoProcedimento").Value = "1.01.01.001-2"
            Case Else
                tbm_GuiaConsulta.Fields("CodigoProcedimento").Value = ""
        End Select
        ' History types 2 and 3 both map to 2, and 4 maps to 3. Any other TIPCON leaves
        ' TipoConsulta as it was, which is the previous value on Edit or the field default on
        ' AddNew.
        Select Case tbc_Historicos.Fields("TIPCON").Value
            Case 1
                'CONSULTA
                tbm_GuiaConsulta.Fields("TipoConsulta").Value = 1
            Case 2
                'CONSULTA DE RETORNO
                tbm_GuiaConsulta.Fields("TipoConsulta").Value = 2
            Case 3
                'AVALIACAO INICIAL E REAVALIACAO DA SESSÃO
                tbm_GuiaConsulta.Fields("TipoConsulta").Value = 2

            Case 4
                'SESSÃO
                tbm_GuiaConsulta.Fields("TipoConsulta").Value = 3

        End Select

        ' Combo positions start at 0, so adding 1 stores the first item as 1.
        tbm_GuiaConsulta.Fields("TipoSaida").Value = cbo_TipoSaida.SelectedIndex + 1

        tbm_GuiaConsulta.Fields("Valor").Value = ValorConsulta

        tbm_GuiaConsulta.Fields("Observacao").Value = Trim(txt_ObservacaoConsulta.Text)

        SalvaGuiaConsulta = True

        Exit Function

Trata_Erro:
        ' When mdg_TrataErro returns True, Resume re-executes the statement that failed. Otherwise
        ' the routine reports failure and warns the user.
        If mdg_TrataErro(Err.Number, Err.Description, "Guia Consulta TISS") = True Then
            Resume
        End If

        ' Returning False here keeps SalvaGuias from calling Update, so the edited or new record
        ' is not committed.
        SalvaGuiaConsulta = False

        MsgBox("Guia Consulta TISS não foi salvo.", vbExclamation + vbOKOnly, "ATENÇÃO")

    End Function

End Class
