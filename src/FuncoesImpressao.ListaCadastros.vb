' Prints read-only listings of registry records from the DAO database `dbg_Sistema` to the shared
' `printer` object, one listing per public function. Each function opens the recordset named or
' queried by `SelTab` and sets up the printer only if the recordset has rows. It then prints a
' header and writes each row at fixed columns, starting a new page with footer and header when too
' little room is left, and ends with a footer and `EndDoc`. Each header sets the fonts and
' recomputes the shared column unit `TamCar` that the row loop uses, so a header must run before
' the rows of every page. Errors go to `mdg_TrataErro`, which can retry the failing statement;
' otherwise the function returns False.
Partial Module FuncoesImpressao
    ''' <summary>
    ''' `SelTab` is passed straight to `OpenRecordset`, so it can be a table name or an SQL text.
    ''' `NomMed` is only shown in the page header. The function returns True both after printing and
    ''' after the no-records message, and False only when an error is not retried.
    ''' </summary>
    Public Function mdg_ListaConvenios(ByRef SelTab As String, ByRef NomMed As String) As Object
        On Error GoTo TrataErro
        Cursor.Current = Cursors.WaitCursor
        mdg_MostraMensagem(" Imprimindo Convênios")
        ' The recordset is opened read-only because the listing only reads rows and moves forward
        ' through them.
        Dim rstTmp As DAO.Recordset = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)
        ' A nonzero DAO `RecordCount` means at least one row exists, which is all this test needs.
        ' On an empty result no printer job is started, and only a message is shown.
        If rstTmp.RecordCount <> 0 Then
            mdg_InicializaImpressora(9, 0, 15, 15, 15, 15)
            mdg_ListaConveniosImprimeCabecalho(NomMed)
            rstTmp.MoveFirst()
            While Not rstTmp.EOF
                ' Each record prints three text lines plus a gap. Room for 5.5 line heights is
                ' required before starting one, in printer units. For example, with a line height
                ' of 200, a `CurrentY` of 14000 and `vag_ALTPAG` of 15000, 14000 + 1100 = 15100 ≥
                ' 15000, so the page is closed and a new one begins.
                If printer.CurrentY + printer.TextHeight("X") * 5.5 >= vag_ALTPAG Then
                    mdg_ImprimeRodapeGeral(True)
                    printer.NewPage()
                    mdg_ListaConveniosImprimeCabecalho(NomMed)
                End If
                ' Columns are multiples of `TamCar`, the width of "0" measured in the header font.
                ' If "0" is 100 units wide, columns 7, 52 and 112 start at 700, 5200 and 11200.
                printer.CurrentX = TamCar * 0
                printer.Write(rstTmp.Fields("NUMCON").Value) 'Código
                printer.CurrentX = TamCar * 7
                printer.Write(rstTmp.Fields("SIGCON").Value)
                printer.CurrentX = TamCar * 52
                printer.Write(rstTmp.Fields("ENDCON").Value)
                printer.CurrentX = TamCar * 112
                ' `Print` ends the first line of the record. The `Write` calls before it only
                ' place text on the same line.
                printer.Print(Trim(rstTmp.Fields("TE1CON").Value) & " / " & Trim(rstTmp.Fields("TE2CON").Value)) 'TE1

                printer.CurrentX = TamCar * 7
                printer.Write(rstTmp.Fields("NOMCON").Value)
                printer.CurrentX = TamCar * 52
                printer.Write(Trim(rstTmp.Fields("BAICON").Value) & " / " & Trim(rstTmp.Fields("CIDCON").Value) & " - " & Trim(rstTmp.Fields("ESTCON").Value) & " / " & Trim(rstTmp.Fields("CEPCON").Value))
                printer.CurrentX = TamCar * 112
                ' With "###,###,##0.00", 1234.5 prints as "1,234.50", using the current culture's
                ' separators. With "##,###,##0.00#", 12.5 prints as "12.50" and 12.345 prints as
                ' "12.345", so a third decimal appears only when it is nonzero.
                printer.Print(Trim(rstTmp.Fields("FAXCON").Value) & " / " & Format(rstTmp.Fields("VCOCON").Value, "###,###,##0.00") & " / " & Format(rstTmp.Fields("VCHCON").Value, "##,###,##0.00#"))

                printer.CurrentX = TamCar * 7
                printer.Write(Trim(rstTmp.Fields("IESCON").Value) & " / " & Trim(rstTmp.Fields("CGCCON").Value))

                printer.CurrentX = TamCar * 52
                printer.Print(Trim(rstTmp.Fields("CONCON").Value) & " / " & Trim(rstTmp.Fields("EMACON").Value) & " / " & Trim(rstTmp.Fields("HPGCON").Value))

                ' The extra 80 units of vertical space separate one three-line record from the
                ' next.
                printer.CurrentY = printer.CurrentY + 80
                rstTmp.MoveNext()
            End While

            mdg_ImprimeRodapeGeral(True)
            printer.EndDoc()
        Else
            ' This message is shown whenever the query returns no rows. Control then falls through
            ' to the normal cleanup and a True result.
            MsgBox("Não há nenhuma Agenda Telefônica cadastra nas condições impostas !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        rstTmp.Close()
        rstTmp = Nothing
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
        ' The Object return holds a Boolean. Callers can tell success from an unretried error, but
        ' not whether anything was printed.
        mdg_ListaConvenios = True
Exit Function
TrataErro:
        ' If `mdg_TrataErro` returns True, `Resume` re-runs the exact statement that raised the
        ' error, for example a printer call. Otherwise execution falls through to the failure
        ' cleanup below.
        If mdg_TrataErro(Err.Number, Err.Description, "Convênios") Then Resume
        mdg_ListaConvenios = False
        ' The recordset can still be Nothing here if `OpenRecordset` itself failed, so it is
        ' closed only when it exists.
        If Not rstTmp Is Nothing Then rstTmp.Close()
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
    End Function
    ''' <summary>
    ''' This header is called once before the first row and again after every `NewPage`. The three
    ''' caption rows line up with the three data lines each record prints.
    ''' </summary>
    Public Sub mdg_ListaConveniosImprimeCabecalho(ByRef NomMed)
        mdg_ConfiguraFonte("Arial", 12, 1, 0, 0, 0, 0)
        mdg_ImprimeCentro("Listagem dos Convênios")
        mdg_ConfiguraFonte("Arial", 10, 1, 0, 0, 0, 0)
        mdg_ImprimeCentro("Médico/Profissional: " & Trim(NomMed))
        mdg_ConfiguraFonte("Arial", 8.5, 0, 0, 0, 0, 0)
        ' `TamCar` is measured after switching to the 8.5-point body font. Every column position
        ' in the row loop depends on this measurement, so it must stay after the last font change.
        TamCar = printer.TextWidth("0")
        mdg_ImprimeLinha()
        printer.CurrentX = TamCar * 0
        printer.Write("Cód.")
        printer.CurrentX = TamCar * 7
        printer.Write("Sigla")
        printer.CurrentX = TamCar * 52
        printer.Write("Endereço")
        printer.CurrentX = TamCar * 112
        printer.Print("Telefones")
        printer.CurrentX = TamCar * 7
        printer.Write("Nome")
        printer.CurrentX = TamCar * 52
        printer.Write("Bairro / Cidade / Estado / CEP")
        printer.CurrentX = TamCar * 112
        printer.Print("Fax / Valor Consulta / Valor CH")
        printer.CurrentX = TamCar * 7
        printer.Write("I.E. / C.G.C.")
        printer.CurrentX = TamCar * 52
        printer.Print("Contato / E-Mail / Home Page")
        mdg_ImprimeLinha()
        ' The blank line separates the header rule from the first record.
        printer.Print()
    End Sub

    ''' <summary>
    ''' Same flow as the agreements listing above, but for rows with the `…IND` fields. Each record
    ''' here prints two text lines, or three when an e-mail address is present.
    ''' </summary>
    Public Function mdg_ListaIndicacoes(ByRef SelTab As String, ByRef NomMed As String) As Object
        On Error GoTo TrataErro
        Cursor.Current = Cursors.WaitCursor
        mdg_MostraMensagem(" Imprimindo Indicações")
        Dim rstTmp As DAO.Recordset = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)
        If rstTmp.RecordCount <> 0 Then
            mdg_InicializaImpressora(9, 0, 15, 15, 15, 15)
            mdg_ListaIndicacoesImprimeCabecalho(NomMed)
            rstTmp.MoveFirst()
            While Not rstTmp.EOF
                ' The same 5.5-line reserve is kept, although a record here takes at most three
                ' lines.
                If printer.CurrentY + printer.TextHeight("X") * 5.5 >= vag_ALTPAG Then
                    mdg_ImprimeRodapeGeral(True)
                    printer.NewPage()
                    mdg_ListaIndicacoesImprimeCabecalho(NomMed)
                End If
                printer.CurrentX = TamCar * 0
                printer.Write(rstTmp.Fields("NUMIND").Value) 'Código
                printer.CurrentX = TamCar * 7
                printer.Write(rstTmp.Fields("NOMIND").Value)
                printer.CurrentX = TamCar * 52
                printer.Write(rstTmp.Fields("ENDIND").Value)
                printer.CurrentX = TamCar * 112
                printer.Print(Trim(rstTmp.Fields("TE1IND").Value) & " / " & Trim(rstTmp.Fields("TE2IND").Value)) 'TE1

                printer.CurrentX = TamCar * 7
                ' The date and its " / " separator are skipped when the field is null, so the
                ' specialty then starts at column 7 with no leading slash.
                If Not IsDBNull(rstTmp.Fields("DTNIND").Value) Then printer.Write(Trim(rstTmp.Fields("DTNIND").Value) & " / ")
                ' Because `Write` keeps the position, the specialty follows directly after the
                ' optional date text.
                printer.Write(Trim(rstTmp.Fields("ESPIND").Value))
                printer.CurrentX = TamCar * 52
                printer.Write(Trim(rstTmp.Fields("BAIIND").Value) & " / " & Trim(rstTmp.Fields("CIDIND").Value) & " - " & Trim(rstTmp.Fields("ESTIND").Value) & " / " & Trim(rstTmp.Fields("CEPIND").Value))
                printer.CurrentX = TamCar * 112
                printer.Print(Trim(rstTmp.Fields("FAXIND").Value))
                ' The e-mail goes on its own line, aligned under fax at column 112, only when the
                ' trimmed value is not empty. Records without an e-mail therefore take one line
                ' less.
                If Not Trim(rstTmp.Fields("EMAIND").Value) = "" Then
                    printer.CurrentX = TamCar * 112
                    printer.Print(rstTmp.Fields("EMAIND").Value)
                End If

                ' The 80-unit gap comes after the optional e-mail line, so the gap is the same
                ' whether that line was printed or not.
                printer.CurrentY = printer.CurrentY + 80
                rstTmp.MoveNext()
            End While

            mdg_ImprimeRodapeGeral(True)
            printer.EndDoc()
        Else
            MsgBox("Não há nenhuma Indicação cadastra nas condições impostas !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        rstTmp.Close()
        rstTmp = Nothing
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
        mdg_ListaIndicacoes = True
Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Indicações") Then Resume
        mdg_ListaIndicacoes = False
        If Not rstTmp Is Nothing Then rstTmp.Close()
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
    End Function
    ''' <summary>
    ''' The "Fax" and "E-Mail" captions sit on separate lines at column 112, matching where the row
    ''' loop prints those values.
    ''' </summary>
    Public Sub mdg_ListaIndicacoesImprimeCabecalho(ByRef NomMed)
        mdg_ConfiguraFonte("Arial", 12, 1, 0, 0, 0, 0)
        mdg_ImprimeCentro("Listagem das Indicações")
        mdg_ConfiguraFonte("Arial", 10, 1, 0, 0, 0, 0)
        mdg_ImprimeCentro("Médico/Profissional: " & Trim(NomMed))
        mdg_ConfiguraFonte("Arial", 8.5, 0, 0, 0, 0, 0)
        TamCar = printer.TextWidth("0")
        mdg_ImprimeLinha()
        printer.CurrentX = TamCar * 0
        printer.Write("Cód.")
        printer.CurrentX = TamCar * 7
        printer.Write("Nome")
        printer.CurrentX = TamCar * 52
        printer.Write("Endereço")
        printer.CurrentX = TamCar * 112
        printer.Print("Telefones")
        printer.CurrentX = TamCar * 7
        printer.Write("Data Nascimento / Especialidade")
        printer.CurrentX = TamCar * 52
        printer.Write("Bairro / Cidade / Estado / CEP")
        printer.CurrentX = TamCar * 112
        printer.Print("Fax")
        printer.CurrentX = TamCar * 112
        printer.Print("E-Mail")
        mdg_ImprimeLinha()
        printer.Print()
    End Sub

    ''' <summary>
    ''' Same flow as the other listings, for a code-and-name table. Each record prints a single
    ''' line, and the header takes no name argument.
    ''' </summary>
    Public Function mdg_ListaEspecialidades(ByRef SelTab As String) As Object
        On Error GoTo TrataErro
        Cursor.Current = Cursors.WaitCursor
        mdg_MostraMensagem(" Imprimindo Especialidades")
        Dim rstTmp As DAO.Recordset = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)
        If rstTmp.RecordCount <> 0 Then
            ' The second argument differs from the two listings above (1 here, 0 there). Its
            ' meaning is defined in `mdg_InicializaImpressora`.
            mdg_InicializaImpressora(9, 1, 15, 15, 15, 15)

            mdg_ListaEspecialidadesImprimeCabecalho()
            rstTmp.MoveFirst()

            While Not rstTmp.EOF
                ' Each record is one line, so a smaller reserve of four line heights is checked
                ' before printing it.
                If printer.CurrentY + printer.TextHeight("X") * 4 >= vag_ALTPAG Then
                    mdg_ImprimeRodapeGeral(True)
                    printer.NewPage()
                    mdg_ListaEspecialidadesImprimeCabecalho()
                End If
                printer.CurrentX = TamCar * 0  'Código
                printer.Write(rstTmp.Fields("NUMESP").Value)

                printer.CurrentX = TamCar * 5 'Nome
                ' `Print` ends the line. There is no extra vertical gap between records here,
                ' unlike the multi-line listings.
                printer.Print(rstTmp.Fields("NOMESP").Value)

                rstTmp.MoveNext()
            End While

            mdg_ImprimeRodapeGeral(True)
            printer.EndDoc()
        Else
            MsgBox("Não há nenhuma especialidade cadastra nas condições impostas !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        rstTmp.Close()
        rstTmp = Nothing
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
        mdg_ListaEspecialidades = True
Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Especialidades") Then Resume
        mdg_ListaEspecialidades = False
        If Not rstTmp Is Nothing Then rstTmp.Close()
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
    End Function
    Public Sub mdg_ListaEspecialidadesImprimeCabecalho()
        mdg_ConfiguraFonte("Arial", 12, 1, 0, 0, 0, 0)
        mdg_ImprimeCentro("Listagem das Especialidades")
        mdg_ConfiguraFonte("Arial", 10, 0, 0, 0, 0, 0)
        ' The column unit is measured in the 10-point body font, so the name column at 5 ×
        ' `TamCar` moves if this font size changes.
        TamCar = printer.TextWidth("0")
        mdg_ImprimeLinha()
        printer.CurrentX = TamCar * 0  'Código
        printer.Write("Cód.")
        printer.CurrentX = TamCar * 5
        printer.Print("Nome")
        mdg_ImprimeLinha()
        printer.Print()
    End Sub

    ''' <summary>
    ''' `NomEsp` appears only in the header. Each record prints one line with the code, name and
    ''' specialty number.
    ''' </summary>
    Public Function mdg_ListaDiagnosticos(ByRef SelTab As String, ByRef NomEsp As String) As Object
        On Error GoTo TrataErro
        Cursor.Current = Cursors.WaitCursor
        mdg_MostraMensagem(" Imprimindo Diagnósticos")
        Dim rstTmp As DAO.Recordset = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)

        If rstTmp.RecordCount <> 0 Then
            mdg_InicializaImpressora(9, 1, 15, 15, 15, 15)
            mdg_ListaDiagnosticosImprimeCabecalho(NomEsp)
            rstTmp.MoveFirst()

            While Not rstTmp.EOF
                If printer.CurrentY + printer.TextHeight("X") * 4 >= vag_ALTPAG Then
                    mdg_ImprimeRodapeGeral(True)
                    printer.NewPage()
                    mdg_ListaDiagnosticosImprimeCabecalho(NomEsp)
                End If
                printer.CurrentX = TamCar * 0  'CID
                ' The raw `CIDDIA` value goes through `mdg_CorrigeCodigoCIDAMB` before printing,
                ' so the printed code can differ from the stored one.
                printer.Write(mdg_CorrigeCodigoCIDAMB(rstTmp.Fields("CIDDIA").Value))

                printer.CurrentX = TamCar * 13 'Nome
                printer.Write(rstTmp.Fields("NOMDIA").Value)

                printer.CurrentX = TamCar * 84 'Especialidade
                ' "#0" prints a number with at least one digit, without separators or decimals.
                ' For example, 7 prints as "7" and 0 prints as "0".
                printer.Print(Format(rstTmp.Fields("ESPECI").Value, "#0"))

                rstTmp.MoveNext()
            End While

            mdg_ImprimeRodapeGeral(True)
            printer.EndDoc()
        Else
            MsgBox("Não há nenhum diagnósticos cadastro nas condições impostas !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        rstTmp.Close()
        rstTmp = Nothing
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
        mdg_ListaDiagnosticos = True
Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Diagnósticos") Then Resume
        mdg_ListaDiagnosticos = False
        If Not rstTmp Is Nothing Then rstTmp.Close()
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
    End Function
    Public Sub mdg_ListaDiagnosticosImprimeCabecalho(ByRef NomEsp)
        mdg_ConfiguraFonte("Arial", 12, 1, 0, 0, 0, 0)
        mdg_ImprimeCentro("Listagem dos Diagnósticos")
        mdg_ConfiguraFonte("Arial", 10, 1, 0, 0, 0, 0)
        mdg_ImprimeCentro("Especialidade: " & Trim(NomEsp))
        ' The 9.5-point body font is set before `TamCar` is measured, so column 13 and column 84
        ' in the row loop scale with it.
        mdg_ConfiguraFonte("Arial", 9.5, 0, 0, 0, 0, 0)
        TamCar = printer.TextWidth("0")
        mdg_ImprimeLinha()
        printer.CurrentX = TamCar * 0  'CID
        printer.Write("C.I.D.")
        printer.CurrentX = TamCar * 13 'Nome
        printer.Write("Nome")
        ' The data for this caption is printed at column 84 in the row loop.
        printer.CurrentX = TamCar * 80 'Especialidade
        printer.Print("Cod.Esp.")
        mdg_ImprimeLinha()
        printer.Print()
    End Sub

    ''' <summary>
    ''' Same one-line-per-record flow as the diagnosis listing. Each row adds count, auxiliary, size
    ''' and specialty columns, and every numeric column is formatted before printing.
    ''' </summary>
    Public Function mdg_ListaTratClinicos(ByRef SelTab As String, ByRef NomEsp As String) As Object
        On Error GoTo TrataErro
        Cursor.Current = Cursors.WaitCursor
        mdg_MostraMensagem(" Imprimindo Trat.Clínicos")
        Dim rstTmp As DAO.Recordset = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)
        If rstTmp.RecordCount <> 0 Then
            mdg_InicializaImpressora(9, 1, 15, 15, 15, 15)
            mdg_ListaTratClinicosImprimeCabecalho(NomEsp)
            rstTmp.MoveFirst()

            While Not rstTmp.EOF
                ' The four-line reserve matches the other single-line listings.
                If printer.CurrentY + printer.TextHeight("X") * 4 >= vag_ALTPAG Then
                    mdg_ImprimeRodapeGeral(True)
                    printer.NewPage()
                    mdg_ListaTratClinicosImprimeCabecalho(NomEsp)
                End If
                printer.CurrentX = TamCar * 0  'Ambulatorial(Cid)
                ' As with the diagnosis codes, `AMBCLI` goes through `mdg_CorrigeCodigoCIDAMB`
                ' before printing.
                printer.Write(mdg_CorrigeCodigoCIDAMB(rstTmp.Fields("AMBCLI").Value))
                printer.CurrentX = TamCar * 13 'Nome
                printer.Write(rstTmp.Fields("NOMCLI").Value)
                printer.CurrentX = TamCar * 84 'Sessões
                ' "#,##0" adds thousands separators and drops decimals, so 1500 prints as "1,500"
                ' under the current culture. The "##0" columns that follow print plain whole
                ' numbers, for example 12 prints as "12".
                printer.Write(Format(rstTmp.Fields("QCHCLI").Value, "#,##0"))
                printer.CurrentX = TamCar * 92 'Auxiliar
                printer.Write(Format(rstTmp.Fields("AUXCLI").Value, "##0"))
                printer.CurrentX = TamCar * 102 'Porte
                printer.Write(Format(rstTmp.Fields("PORCLI").Value, "##0"))
                printer.CurrentX = TamCar * 111 'Especialidade
                printer.Print(Format(rstTmp.Fields("ESPECI").Value, "#0"))
                rstTmp.MoveNext()
            End While

            mdg_ImprimeRodapeGeral(True)
            printer.EndDoc()
        Else
            MsgBox("Não há nenhum tratamento clínico cadastro nas condições impostas !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        rstTmp.Close()
        rstTmp = Nothing
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
        mdg_ListaTratClinicos = True
Exit Function
TrataErro:
        ' A retry through `Resume` re-runs the failing statement inside the loop, so on success
        ' printing continues with the same record instead of restarting the listing.
        If mdg_TrataErro(Err.Number, Err.Description, "TratClínicos") Then Resume
        mdg_ListaTratClinicos = False
        If Not rstTmp Is Nothing Then rstTmp.Close()
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
    End Function
End Module
