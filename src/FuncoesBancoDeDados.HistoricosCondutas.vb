' Builds readable text reports of a patient's clinical history entries and of their recorded
' conducts from read-only DAO recordsets opened on dbg_Sistema. Both functions follow the same
' path: pick the sort direction, optionally restrict rows to an inclusive date range compared as
' YYYYMMDD integers, open the query, then walk each row and append formatted lines to a string
' that is returned. The history report also opens small per-row lookups for exams, clinical and
' surgical treatments and diagnoses referenced by number. Errors go to mdg_TrataErro, which
' decides whether the failing statement is retried, and the wait cursor is reset on both exit
' paths.
Partial Module FuncoesBancoDeDados

    ''' <summary>
    ''' Returns one text block per Historicos row of the patient, each ending with a blank line, or
    ''' an empty string when nothing matches. The dates filter only when both differ from the
    ''' default value; OrdemCronologica True sorts DATHIS descending, so the newest entries come
    ''' first.
    ''' </summary>
    Function mdg_ListaHistoricos(ByVal NumPac As Integer, Optional ByRef DatIni As Date = #12:00:00 AM#, Optional ByRef DatFim As Date = #12:00:00 AM#, Optional ByRef OrdemCronologica As Boolean = True) As String

        Dim VetStr As String, TmpStr As String
        Dim Ind As Short
        Dim Variavel As String
        Dim Valor As String
        Dim TmpRst As DAO.Recordset, TmpSql As String
        Dim Btn As Boolean
        Dim TmpDat As String, DatAux As Object, DatAuxO As Object, DatAuxF As Object

        Cursor.Current = Cursors.WaitCursor

        On Error GoTo TrataErro

        Dim Ordem As String
        If OrdemCronologica Then
            Ordem = " order by DATHIS desc"
        Else
            Ordem = " order by DATHIS asc"
        End If

        '=== Verifica se foi definido um período de tempo para mostrar o histórico
        If DatIni <> #12:00:00 AM# And DatFim <> #12:00:00 AM# Then

            '=== Converte a data para o formato AAAAMMDD
            DatAux = "(Clng(Year(DATHIS) & Format(Month(DATHIS), '00') & Format(Day(DATHIS), '00')))"
            ' Builds each bound as an integer of the form YYYYMMDD so that it compares in calendar
            ' order with the SQL expression built from DATHIS; for example, 5 March 2024 gives
            ' "2024" & "03" & "05" = 20240305. Both bounds are inclusive.
            DatAuxO = CInt(CStr(Year(DatIni)) & Format(Month(DatIni), "00") & Format(DatIni.Day, "00"))
            DatAuxF = CInt(CStr(Year(DatFim)) & Format(Month(DatFim), "00") & Format(DatFim.Day, "00"))

            '=== Define o wherer com o período do atendimento
            TmpDat = DatAux & " >= " & DatAuxO & " and " & DatAux & " <= " & DatAuxF

            '=== Define uma consulta segmentada por paciente e pela data do histórico
            TmpSql = "Select * from Historicos Where NUMPAC = " & Trim(NumPac) & _
                     " and " & TmpDat & Ordem

        Else

            '=== Define uma consulta segmentada apenas por paciente
            TmpSql = "Select * from Historicos Where NUMPAC = " & Trim(NumPac) & Ordem

        End If

        TmpRst = dbg_Sistema.OpenRecordset(TmpSql, , DAO.RecordsetOptionEnum.dbReadOnly)

        ' RecordCount is only compared with zero, so an empty result skips the loop and returns an
        ' empty string.
        If TmpRst.RecordCount = 0 Then
            TmpStr = ""
        Else
            TmpRst.MoveFirst()
            TmpStr = ""
            Do While TmpRst.EOF = False
                TmpStr = TmpStr & "Data: " & Format(TmpRst.Fields("DATHIS").Value, "dd/MM/yy") & "  "
                ' Type and mode are printed only when TIPCON is nonzero, and each is looked up by
                ' its code in vag_TPCONC and vag_MDCONC.
                If TmpRst.Fields("TIPCON").Value <> 0 Then
                    TmpStr = TmpStr & "Tipo: " & vag_TPCONC(TmpRst.Fields("TIPCON").Value) & "  "
                    TmpStr = TmpStr & "Modo: " & vag_MDCONC(TmpRst.Fields("MODCON").Value) & "  "
                End If
                TmpStr = TmpStr & "Médico: " & vag_SIGMED(TmpRst.Fields("MEDICO").Value) & vbCrLf
                ' Each history row has three procedure slots whose column names are built from the
                ' index; slot 2, for example, reads TI2PRO (type), NU2PRO (referenced number) and
                ' VL2PRO (value). Type codes 1 to 5 choose the label. For codes 2, 3 and 4, a
                ' nonzero number triggers a name lookup in Exames, TratClinicos or TratCirurgicos,
                ' and "Inexistente" is written when no row is found.
                For Ind = 1 To 3
                    Variavel = "TI" & CStr(Ind) & "PRO"
                    Valor = "NU" & CStr(Ind) & "PRO"
                    VetStr = "VL" & CStr(Ind) & "PRO"
                    Select Case TmpRst.Fields(Variavel).Value
                        Case 1
                            TmpStr = TmpStr & "Consulta"
                        Case 2
                            If TmpRst.Fields(Valor).Value <> 0 Then
                                TmpSql = "Select * from Exames Where NUMEXA = " & TmpRst.Fields(Valor).Value
                                Dim TabExa As DAO.Recordset, nomexa As String
                                TabExa = dbg_Sistema.OpenRecordset(TmpSql, , DAO.RecordsetOptionEnum.dbReadOnly)
                                If TabExa.RecordCount <> 0 Then
                                    nomexa = Trim(TabExa.Fields("NOMEXA").Value)
                                    TmpStr = TmpStr & "Exame: " & nomexa
                                Else
                                    TmpStr = TmpStr & "Exame: Inexistente"
                                End If
                                ' Each lookup recordset is closed right after it is read, so the
                                ' loop does not leave one open per slot and row.
                                TabExa.Close()
                            Else
                                TmpStr = TmpStr & "Exame"
                            End If
                        Case 3
                            If TmpRst.Fields(Valor).Value <> 0 Then
                                TmpSql = "Select * from TratClinicos Where NUMCLI = " & TmpRst.Fields(Valor).Value
                                Dim TabCli As DAO.Recordset, nomcli As String
                                TabCli = dbg_Sistema.OpenRecordset(TmpSql, , DAO.RecordsetOptionEnum.dbReadOnly)
                                If TabCli.RecordCount <> 0 Then
                                    nomcli = Trim(TabCli.Fields("NOMCLI").Value)
                                    TmpStr = TmpStr & "Trat.Clínico: " & nomcli
                                Else
                                    TmpStr = TmpStr & "Trat.Clínico: Inexistente"
                                End If
                                TabCli.Close()
                            Else
                                TmpStr = TmpStr & "Trat.Clínico"
                            End If
                        Case 4
                            If TmpRst.Fields(Valor).Value <> 0 Then
                                TmpSql = "Select * from TratCirurgicos Where NUMCIR = " & TmpRst.Fields(Valor).Value
                                Dim TabCir As DAO.Recordset, nomcir As String
                                TabCir = dbg_Sistema.OpenRecordset(TmpSql, , DAO.RecordsetOptionEnum.dbReadOnly)
                                If TabCir.RecordCount <> 0 Then
                                    nomcir = Trim(TabCir.Fields("NOMCIR").Value)
                                    TmpStr = TmpStr & "Trat.Cirúrgico: " & nomcir
                                Else
                                    TmpStr = TmpStr & "Trat.Cirúrgico: Inexistente"
                                End If
                                TabCir.Close()
                            Else
                                TmpStr = TmpStr & "Trat.Cirúrgico"
                            End If
                        Case 5
                            TmpStr = TmpStr & "Anotações"
                    End Select
                    ' A positive type code ends the slot line, even a code outside 1 to 5 that got
                    ' no label. A nonzero value is appended first; for example, 1234.5 prints as
                    ' "(Valor: R$ 1,234.50)", with separators taken from the current culture.
                    If TmpRst.Fields(Variavel).Value > 0 Then
                        If TmpRst.Fields(VetStr).Value <> 0 Then
                            TmpStr = TmpStr & " (Valor: R$ " & Format(TmpRst.Fields(VetStr).Value, "###,###,##0.00") & ")"
                        End If
                        TmpStr = TmpStr & vbCrLf
                    End If
                Next Ind
                TmpStr = TmpStr & "Histórico: " & TmpRst.Fields("TXTHIS").Value & Chr(13) & Chr(10)
                ' Up to four diagnoses are read from NU1DIA to NU4DIA. Null slots are skipped, and
                ' any other slot fetches its name from Diagnosticos.
                For Ind = 1 To 4
                    Variavel = "NU" & CStr(Ind) & "DIA"
                    If Not IsDBNull(TmpRst.Fields(Variavel).Value) Then
                        TmpSql = "Select * from Diagnosticos Where NUMDIA = " & TmpRst.Fields(Variavel).Value
                        Dim TabDia As DAO.Recordset
                        TabDia = dbg_Sistema.OpenRecordset(TmpSql, , DAO.RecordsetOptionEnum.dbReadOnly)
                        If TabDia.RecordCount <> 0 Then
                            TmpStr = TmpStr & "Diagnostico (" & CStr(Ind) & "): " & TabDia.Fields("NOMDIA").Value & Chr(13) & Chr(10)
                        Else
                            TmpStr = TmpStr & "Diagnosticos(" & CStr(Ind) & "): " & "Inexistente" & vbCrLf
                        End If
                        TabDia.Close()

                    End If
                Next Ind
                ' The expected return date appears only when DATRET is not null.
                If Not IsDBNull(TmpRst.Fields("DATRET").Value) Then
                    TmpStr = TmpStr & "Data retorno prevista: " & TmpRst.Fields("DATRET").Value & Chr(13) & Chr(10)
                End If
                ' The receipt number is padded to six digits, so 42 becomes 000042. The total is
                ' the sum of VL1PRO, VL2PRO and VL3PRO, whatever the slot types are.
                TmpStr = TmpStr & "Número do recibo: " & Format(TmpRst.Fields("NUMREC").Value, "000000") & " (Valor total: R$ " & Format(TmpRst.Fields("VL1PRO").Value + TmpRst.Fields("VL2PRO").Value + TmpRst.Fields("VL3PRO").Value, "###,###,##0.00") & ")" & vbCrLf & vbCrLf
                TmpRst.MoveNext()
            Loop
        End If

        ' The result is assigned before the recordset is closed, so the text is already built if
        ' the close fails and control jumps to the handler.
        mdg_ListaHistoricos = TmpStr

        TmpRst.Close()

        Cursor.Current = Cursors.Default

        Exit Function

TrataErro:

        ' mdg_TrataErro receives the error number, the description and a caption. A True result
        ' makes Resume run the failing statement again. Otherwise the recordset is closed if it
        ' was opened, the cursor is reset and the function ends without assigning a result.
        Btn = mdg_TrataErro(Err.Number, Err.Description, "Histórico")
        If Btn Then Resume

        If Not TmpRst Is Nothing Then TmpRst.Close()

        Cursor.Current = Cursors.Default

    End Function

    ''' <summary>
    ''' Uses the same filtering, ordering and error handling as mdg_ListaHistoricos, applied to
    ''' Condutas by DATCON. Each row produces a header with the date, the doctor looked up in
    ''' vag_SIGMED and the raw TIPCON value, followed by the TEXCON text and a blank line.
    ''' </summary>
    Function mdg_ListaCondutas(ByVal NumPac As Integer, Optional ByRef DatIni As Date = #12:00:00 AM#, Optional ByRef DatFim As Date = #12:00:00 AM#, Optional ByRef OrdemCronologica As Boolean = True) As String

        Dim TmpRst As DAO.Recordset, TmpSql As String, TmpHis As Object
        Dim Btn As Boolean
        Dim TmpDat As String, DatAux As Object, DatAuxO As Object, DatAuxF As Object

        Cursor.Current = Cursors.WaitCursor

        On Error GoTo TrataErro

        Dim Ordem As String
        If OrdemCronologica Then
            Ordem = " order by DATCON desc"
        Else
            Ordem = " order by DATCON asc"
        End If

        '=== Verifica se foi definido um período de tempo para mostrar as condutas
        If DatIni <> #12:00:00 AM# And DatFim <> #12:00:00 AM# Then

            '=== Converte a data para o formato AAAAMMDD
            DatAux = "(Clng(Year(DATCON) & Format(Month(DATCON), '00') & Format(Day(DATCON), '00')))"
            ' This is the same YYYYMMDD conversion as in the history report: 31 December 2023
            ' becomes 20231231. It is compared inclusively with the expression built from DATCON.
            DatAuxO = CInt(CStr(Year(DatIni)) & Format(Month(DatIni), "00") & Format(DatIni.Day, "00"))
            DatAuxF = CInt(CStr(Year(DatFim)) & Format(Month(DatFim), "00") & Format(DatFim.Day, "00"))

            '=== Define o wherer com o período do atendimento
            TmpDat = DatAux & " >= " & DatAuxO & " and " & DatAux & " <= " & DatAuxF

            '=== Define uma consulta segmentada por paciente e pela data da conduta
            TmpSql = "Select * from Condutas Where NUMPAC = " & Trim(NumPac) & _
                     " and " & TmpDat & Ordem

        Else

            '=== Define uma consulta segmentada apenas por paciente
            TmpSql = "Select * from Condutas Where NUMPAC = " & Trim(NumPac) & Ordem

        End If

        TmpRst = dbg_Sistema.OpenRecordset(TmpSql, , DAO.RecordsetOptionEnum.dbReadOnly)

        ' An empty result skips the loop, and the function returns an empty string.
        If TmpRst.RecordCount = 0 Then
            TmpHis = ""
        Else
            TmpRst.MoveFirst()
            TmpHis = ""
            Do While TmpRst.EOF = False
                TmpHis = TmpHis & "Data: " & Format(TmpRst.Fields("DATCON").Value, "dd/MM/yy") & "  "
                ' The doctor text is trimmed here, unlike the history report, so padding from the
                ' lookup does not widen the line.
                TmpHis = TmpHis & "Médico: " & Trim(vag_SIGMED(TmpRst.Fields("MEDICO").Value)) & "  "
                TmpHis = TmpHis & "Conduta: " & TmpRst.Fields("TIPCON").Value & Chr(13) & Chr(10)
                TmpHis = TmpHis & TmpRst.Fields("TEXCON").Value & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                TmpRst.MoveNext()
            Loop
        End If

        mdg_ListaCondutas = TmpHis

        TmpRst.Close()

        Cursor.Current = Cursors.Default

        Exit Function

TrataErro:

        Btn = mdg_TrataErro(Err.Number, Err.Description, "Condutas")
        ' A True answer retries the failing statement. Otherwise the recordset is closed, the
        ' cursor is reset and the function returns without a result.
        If Btn Then Resume

        If Not TmpRst Is Nothing Then TmpRst.Close()

        Cursor.Current = Cursors.Default

    End Function

End Module
