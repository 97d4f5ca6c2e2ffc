' Prints a doctor's agenda for one date in up to five optional sections, always in the same order:
' consultations, waiting list, commitments, messages and the secretary's agenda. Each section
' reads its rows from dbg_Sistema through a read-only DAO query and prints a section header. It
' then writes each row in fixed columns on the printer object, closing the page with a footer and
' repeating the header whenever the remaining height runs short. The flag Controle decides whether
' the agenda still needs its opening initialization and whether the document is closed at the end.
' Footers, headers, text wrapping and time formatting come from other mdg_ routines.
Partial Module FuncoesImpressao

    ''' <summary>
    ''' A flag enables its section or option only when it equals 1. ImpVag adds free slot times,
    ''' EspDup adds a blank line after each printed row, and an AGERES other than 0 shortens
    ''' consultation rows. Returns True when every requested section ran, and False when the error
    ''' handler gives up.
    ''' </summary>
    Public Function mdg_ImprimirAgenda(ByRef AgeCon As Short,
                                       ByRef AGERES As Short,
                                       ByRef ImpVag As Short,
                                       ByRef EspDup As Short,
                                       ByRef AgeEsp As Short,
                                       ByRef AgeCom As Short,
                                       ByRef AgeRec As Short,
                                       ByRef AgeSec As Short,
                                       ByRef DATAGE As Date,
                                       ByRef MedNum As Short) As Boolean

        ' Any runtime error jumps to TrataErro, which either retries the failing statement or ends
        ' with False.
        On Error GoTo TrataErro

        ' The wait cursor and the status message set here are reset on both exit paths below.
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        Call mdg_MostraMensagem(" Imprimindo Agendas")

        'achar o dia da semana
        DiaSem = Weekday(DATAGE, vbSunday)
        ' Weekday with vbSunday gives 1 for Sunday through 7 for Saturday, so a Monday gives 2,
        ' and DiaSem indexes the per-doctor slot tables by that day. Controle starts False so that
        ' the first section holding data runs the agenda initializer.
        Controle = False

        'Agendamento de Consultas
        If AgeCon = 1 Then

            Dim sql_where As String
            ' Matches rows whose date column, converted to text inside the query, equals the text
            ' of DATAGE joined into the string, so both sides must produce the same date format.
            sql_where = "MEDICO = " & MedNum & " and CSTR(DATCON) = '" & DATAGE & "'"

            Dim sql_sel As String
            sql_sel = "select * from AgendaConsultas" & " where " & sql_where & " order by HORCON asc"

            Dim Rst_age As DAO.Recordset
            ' DAO RecordCount is nonzero as soon as a query recordset holds any row, even before
            ' MoveLast, so it works below as an emptiness test.
            Rst_age = dbg_Sistema.OpenRecordset(sql_sel,
                                                Options:=DAO.RecordsetOptionEnum.dbReadOnly)

            Dim cse_con As DAO.Recordset
            ' Opening the table by name gives a table-type recordset, which is what allows Index
            ' and Seek lookups by insurance number.
            cse_con = dbg_Sistema.OpenRecordset("Convenios",
                                                Options:=DAO.RecordsetOptionEnum.dbReadOnly)
            ' Seek uses the index set here, so this must come before any Seek call.
            cse_con.Index = "NUMCON"

            If Rst_age.RecordCount <> 0 Then

                'inicializar agenda
                If Controle = False Then
                    Call mdg_InicializaAgendaMedica(MedNum, DATAGE)
                End If

                'verificar se o prox registro será impresso na pág. seguinte
                If printer.CurrentY + printer.TextHeight("X") * 8 >= vag_ALTPAG Then
                    ' A section header needs room for about eight text lines. With TextHeight 200,
                    ' CurrentY 14500 and vag_ALTPAG 16000, 14500 + 1600 reaches the limit, so the
                    ' footer is printed, a new page starts and the header goes at its top.
                    Call mdg_ImprimeRodapeGeral(True)
                    printer.NewPage()
                    Call mdg_ImprimeCabecalhoConsultas(AGERES)
                Else
                    Call mdg_ImprimeCabecalhoConsultas(AGERES)
                End If

                Rst_age.MoveFirst()

                ' HorAge starts at the doctor's first slot for this weekday and moves in steps of
                ' vag_INTMED up to vag_TCOMED. It carries across all appointment rows, so each
                ' free slot is printed once, in time order with the appointments.
                HorAge = vag_ICOMED(MedNum, DiaSem)

                Do While Rst_age.EOF = False

                    'verificar se o prox registro será impresso na pág. seguinte
                    If printer.CurrentY + printer.TextHeight("X") * 4 >= vag_ALTPAG Then
                        ' Each row needs about four lines of room. On a new page the header is
                        ' reprinted so the columns stay labelled.
                        Call mdg_ImprimeRodapeGeral(True)
                        printer.NewPage()
                        Call mdg_ImprimeCabecalhoConsultas(AGERES)
                    End If

                    'hora consulta
                    printer.CurrentX = TamCar * 0

                    'colocar horarios de vagas na agenda
                    If ImpVag = 1 And vag_UTIMED(MedNum, DiaSem) = True Then
                        ' Prints free slots earlier than this appointment. With a start of 480,
                        ' step 30 and appointments at 540 and 600, the output is 480, 510,
                        ' appointment 540, 570, appointment 600. HorAge stops at 540 and again at
                        ' 600, each time bumped past the booked slot.
                        Do While (HorAge < Rst_age.Fields("HORCON").Value) And (HorAge <= vag_TCOMED(MedNum, DiaSem))
                            printer.Print(mdg_ConverteMinutosHorario(HorAge))
                            If EspDup = 1 Then
                                printer.Print()
                            End If
                            HorAge = HorAge + vag_INTMED(MedNum)
                        Loop
                        ' An appointment exactly on a slot consumes it. One off the grid, such as
                        ' 545, leaves HorAge at 570, which is later printed as free.
                        If HorAge = Rst_age.Fields("HORCON").Value Then
                            HorAge = HorAge + vag_INTMED(MedNum)
                        End If
                    End If

                    ' Write keeps the row open, so the following columns land on the same line
                    ' until a Print ends it.
                    printer.Write(mdg_ConverteMinutosHorario(Rst_age.Fields("HORCON").Value))

                    'tipo da consulta
                    printer.CurrentX = TamCar * 5.5
                    ' TamCar multiplies every CurrentX, so 5.5 places the type five and a half
                    ' character widths from the left margin.
                    printer.Write(vag_TPCONR(Rst_age.Fields("TIPCON").Value))

                    'modalidade
                    printer.CurrentX = TamCar * 15
                    ' Rows with TIPCON 8 get a blank modality and a run of X in the name column.
                    ' The check below also skips their phone, insurance and status.
                    If Rst_age.Fields("TIPCON").Value <> 8 Then
                        ' Only the first character of the modality label is printed.
                        printer.Write(Mid(vag_MDCONC(Rst_age.Fields("MODCON").Value), 1, 1))

                        'nome do paciente
                        printer.CurrentX = TamCar * 18
                        printer.Write(Trim(Rst_age.Fields("NOMPAC").Value) & " (" & Rst_age.Fields("NUMPAC").Value & ")")
                    Else
                        printer.Write("")

                        'nome do paciente
                        printer.CurrentX = TamCar * 18
                        printer.Write("XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX")
                    End If

                    'se NÃO forem os resumos
                    If AGERES = 0 And Rst_age.Fields("TIPCON").Value <> 8 Then

                        'telefone
                        printer.CurrentX = TamCar * 64
                        ' The full row with phone, insurance and status prints only when AGERES is
                        ' 0 and the type is not 8. Otherwise Print(" ") ends the row after the
                        ' name.
                        printer.Write(Rst_age.Fields("TELPAC").Value)

                        'plano
                        printer.CurrentX = TamCar * 83

                        'convenio
                        cse_con.Seek("=", Rst_age.Fields("CONNUM").Value)
                        ' On a match the insurance abbreviation prints, followed by a hyphen and
                        ' PLACON when that field is not null.
                        If Not cse_con.NoMatch Then
                            printer.Write(Trim(cse_con.Fields("SIGCON").Value) _
                                   & IIf(IsDBNull(cse_con.Fields("PLACON").Value),
                                         "",
                                         "-" & cse_con.Fields("PLACON").Value))
                        Else
                            ' CONNUM -1 is printed as none or other, and any other number missing
                            ' from Convenios as nonexistent.
                            If Rst_age.Fields("CONNUM").Value = -1 Then
                                printer.Write("<Nenhum ou outro>")
                            Else
                                printer.Write("Inexistente")
                            End If
                        End If

                        'status
                        printer.CurrentX = TamCar * 105
                        ' The status column ends the row with Print.
                        printer.Print(vag_STACON(Rst_age.Fields("STATUS").Value))
                    Else
                        printer.Print(" ")
                    End If

                    'se for dupla espaço
                    If EspDup = 1 Then
                        ' Double spacing adds one empty line after each appointment row.
                        printer.Print()
                    End If

                    Rst_age.MoveNext()

                Loop

                'imprimir vagas até a hora de termino da agenda
                If ImpVag = 1 And vag_UTIMED(MedNum, DiaSem) = True Then
                    ' After the last appointment, the remaining free slots up to the day's end are
                    ' printed, continuing from where HorAge stopped.
                    Do While HorAge <= vag_TCOMED(MedNum, DiaSem)
                        printer.Print(mdg_ConverteMinutosHorario(HorAge))
                        If EspDup = 1 Then
                            printer.Print()
                        End If
                        HorAge = HorAge + vag_INTMED(MedNum)
                    Loop
                End If

                ' A blank line separates this section from the next one.
                printer.Print()

            Else

                'colocar horarios de vagas na agenda
                If ImpVag = 1 And vag_UTIMED(MedNum, DiaSem) = True Then

                    'inicializar agenda
                    If Controle = False Then
                        ' With no appointments, the section prints only when free slots are
                        ' wanted; otherwise only the warning below appears.
                        Call mdg_InicializaAgendaMedica(MedNum, DATAGE)
                    End If

                    'verificar se o prox registro será impresso na pág. seguinte
                    If printer.CurrentY + printer.TextHeight("X") * 8 >= vag_ALTPAG Then
                        Call mdg_ImprimeRodapeGeral(True)
                        printer.NewPage()
                        Call mdg_ImprimeCabecalhoConsultas(AGERES)
                    Else
                        Call mdg_ImprimeCabecalhoConsultas(AGERES)
                    End If

                    ' Every slot from start to end is free here. A start of 480, end of 600 and
                    ' step of 60 print 480, 540 and 600, because the end value itself is included.
                    HorAge = vag_ICOMED(MedNum, DiaSem)
                    Do While HorAge <= vag_TCOMED(MedNum, DiaSem)

                        'verificar se o prox registro será impresso na pág. seguinte
                        If printer.CurrentY + printer.TextHeight("X") * 4 >= vag_ALTPAG Then
                            Call mdg_ImprimeRodapeGeral(True)
                            printer.NewPage()
                            Call mdg_ImprimeCabecalhoConsultas(AGERES)
                        End If

                        'hora consulta
                        printer.CurrentX = TamCar * 0
                        printer.Print(mdg_ConverteMinutosHorario(HorAge))
                        If EspDup = 1 Then
                            printer.Print()
                        End If

                        HorAge = HorAge + vag_INTMED(MedNum)
                    Loop

                    printer.Print()
                Else
                    ' The message box appears but the function continues with the other sections.
                    MsgBox("Não há nenhuma consulta agendada para o dia selecionado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If

            End If

            ' Both recordsets are closed whichever branch ran.
            Rst_age.Close()
            cse_con.Close()

        End If

        'Agendamento de Esperas
        If AgeEsp = 1 Then

            Dim sql_where As String
            ' The waiting list has no date filter, so it lists all of this doctor's entries,
            ' earliest DATESP first.
            sql_where = "MEDICO = " & MedNum

            Dim sql_sel As String
            sql_sel = "select * from AgendaEspera" & " where " & sql_where & " order by DATESP asc"

            Dim Rst_AgeEsPac As DAO.Recordset
            Rst_AgeEsPac = dbg_Sistema.OpenRecordset(sql_sel,
                                                     Options:=DAO.RecordsetOptionEnum.dbReadOnly)

            Dim cse_con As DAO.Recordset
            cse_con = dbg_Sistema.OpenRecordset("Convenios",
                                                Options:=DAO.RecordsetOptionEnum.dbReadOnly)
            cse_con.Index = "NUMCON"

            If Rst_AgeEsPac.RecordCount <> 0 Then

                'inicializar agenda
                If Controle = False Then
                    Call mdg_InicializaAgendaMedica(MedNum, DATAGE)
                End If

                'verificar se o prox registro será impresso na pág. seguinte
                If printer.CurrentY + printer.TextHeight("X") * 8 >= vag_ALTPAG Then
                    Call mdg_ImprimeRodapeGeral(True)
                    printer.NewPage()
                    Call mdg_ImprimeCabecalhoEsperas()
                Else
                    Call mdg_ImprimeCabecalhoEsperas()
                End If

                Rst_AgeEsPac.MoveFirst()
                Do While Rst_AgeEsPac.EOF = False

                    'verificar se o prox registro será impresso na pág. seguinte
                    If printer.CurrentY + printer.TextHeight("X") * 4 >= vag_ALTPAG Then
                        Call mdg_ImprimeRodapeGeral(True)
                        printer.NewPage()
                        Call mdg_ImprimeCabecalhoEsperas()
                    End If

                    'hora consulta
                    printer.CurrentX = TamCar * 0
                    ' Each waiting entry uses two lines, this main row and then the observation
                    ' under the name column.
                    printer.Write(Rst_AgeEsPac.Fields("DATESP").Value)

                    'tipo da consulta
                    printer.CurrentX = TamCar * 10
                    printer.Write(vag_TPCONR(Rst_AgeEsPac.Fields("TIPCON").Value))

                    'nome do paciente
                    printer.CurrentX = TamCar * 15
                    printer.Write(Trim(Rst_AgeEsPac.Fields("NOMPAC").Value) & " (" & Rst_AgeEsPac.Fields("NUMPAC").Value & ")")

                    'telefone
                    printer.CurrentX = TamCar * 65
                    printer.Write(Rst_AgeEsPac.Fields("TELPAC").Value)

                    'convenio
                    printer.CurrentX = TamCar * 86
                    cse_con.Seek("=", Rst_AgeEsPac.Fields("CONNUM").Value)
                    If Not cse_con.NoMatch Then
                        ' Here the insurance column ends the row with Print and shows only the
                        ' abbreviation, with no plan.
                        printer.Print(cse_con.Fields("SIGCON").Value)
                    Else
                        If Rst_AgeEsPac.Fields("CONNUM").Value = -1 Then
                            printer.Print("<Nenhum ou outro>")
                        Else
                            printer.Print("Inexistente")
                        End If
                    End If

                    'observacao
                    printer.CurrentX = TamCar * 15
                    ' The observation prints as the second line, aligned with the patient name at
                    ' column 15.
                    printer.Print(Rst_AgeEsPac.Fields("OBSESP").Value)

                    Rst_AgeEsPac.MoveNext()

                Loop

                printer.Print()

            Else
                ' Without waiting entries only the warning appears, and the other sections still
                ' run.
                MsgBox("Não há nenhuma espera agendada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If

            Rst_AgeEsPac.Close()
            cse_con.Close()

        End If

        'Agendamento de Compromissos
        If AgeCom = 1 Then

            Dim sql_where As String
            ' Commitments use the same text date match as consultations, ordered by HORCOM.
            sql_where = "MEDICO = " & MedNum & " and CSTR(DATCOM) = '" & DATAGE & "'"

            Dim sql_sel As String
            sql_sel = "select * from AgendaCompromissos" & " where " & sql_where & " order by HORCOM asc"

            Dim Rst_AgeCom As DAO.Recordset
            Rst_AgeCom = dbg_Sistema.OpenRecordset(sql_sel,
                                                   Options:=DAO.RecordsetOptionEnum.dbReadOnly)

            Dim cse_cmp As DAO.Recordset
            ' Commitments store only the patient number, so name and phone are looked up in
            ' Pacientes through the NUMPAC index.
            cse_cmp = dbg_Sistema.OpenRecordset("Pacientes",
                                                Options:=DAO.RecordsetOptionEnum.dbReadOnly)
            cse_cmp.Index = "NUMPAC"

            If Rst_AgeCom.RecordCount <> 0 Then

                'inicializar agenda
                If Controle = False Then
                    Call mdg_InicializaAgendaMedica(MedNum, DATAGE)
                End If

                'verificar se o prox registro será impresso na pág. seguinte
                If printer.CurrentY + printer.TextHeight("X") * 8 >= vag_ALTPAG Then
                    Call mdg_ImprimeRodapeGeral(True)
                    printer.NewPage()
                    Call mdg_ImprimeCabecalhoCompromissos()
                Else
                    Call mdg_ImprimeCabecalhoCompromissos()
                End If

                Rst_AgeCom.MoveFirst()
                Do While Rst_AgeCom.EOF = False

                    'verificar se o prox registro será impresso na pág. seguinte
                    If printer.CurrentY + printer.TextHeight("X") * 4 >= vag_ALTPAG Then
                        Call mdg_ImprimeRodapeGeral(True)
                        printer.NewPage()
                        Call mdg_ImprimeCabecalhoCompromissos()
                    End If

                    'hora
                    printer.CurrentX = TamCar * 0
                    printer.Write(mdg_ConverteMinutosHorario(Rst_AgeCom.Fields("HORCOM").Value))

                    'tipo compromisso
                    printer.CurrentX = TamCar * 6
                    printer.Write(vag_TPCOMP(Rst_AgeCom.Fields("TIPCOM").Value))

                    'se pertencer a um paciente
                    cse_cmp.Seek("=", Rst_AgeCom.Fields("NUMPAC").Value)

                    ' A found patient prints name, number and TE1PAC. A missing one prints only
                    ' nonexistent in the name column.
                    If Not cse_cmp.NoMatch Then
                        printer.CurrentX = TamCar * 15
                        printer.Write(Trim(cse_cmp.Fields("NOMPAC").Value) & " (" & cse_cmp.Fields("NUMPAC").Value & ")")
                        printer.CurrentX = TamCar * 60
                        printer.Write(cse_cmp.Fields("TE1PAC").Value)
                    Else
                        printer.CurrentX = TamCar * 15
                        printer.Write("Inexistente")
                    End If

                    'status
                    printer.CurrentX = TamCar * 92
                    ' Status closes the first line of the commitment.
                    printer.Print(vag_STACOM(Rst_AgeCom.Fields("STATUS").Value))

                    printer.CurrentX = TamCar * 0
                    ' The detail line starts at the left margin, justified by mdg_JustificaTexto
                    ' to the page width vag_LARPAG.
                    printer.Print(mdg_JustificaTexto("Detalhe: " & Rst_AgeCom.Fields("DETCOM").Value, vag_LARPAG))

                    Rst_AgeCom.MoveNext()

                Loop

                printer.Print()

            Else
                MsgBox("Não há nenhum compromisso agendado para o dia selecionado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If

            Rst_AgeCom.Close()
            cse_cmp.Close()

        End If

        'Agendamento de Recados
        If AgeRec = 1 Then

            Dim sql_where As String
            sql_where = "MEDICO = " & MedNum & " and CSTR(DATREC) = '" & DATAGE & "'"

            Dim sql_sel As String
            ' Messages are ordered by DATORI, then HORREC, then NUMAGE, so ties keep a stable
            ' order.
            sql_sel = "select * from AgendaRecados" & " where " & sql_where & " order by DATORI, HORREC, NUMAGE asc"

            Dim Rst_AgeRec As DAO.Recordset
            Rst_AgeRec = dbg_Sistema.OpenRecordset(sql_sel,
                                                   Options:=DAO.RecordsetOptionEnum.dbReadOnly)

            If Rst_AgeRec.RecordCount <> 0 Then

                'inicializar agenda
                If Controle = False Then
                    Call mdg_InicializaAgendaMedica(MedNum, DATAGE)
                End If

                'verificar se o prox registro será impresso na pág. seguinte
                If printer.CurrentY + printer.TextHeight("X") * 8 >= vag_ALTPAG Then
                    Call mdg_ImprimeRodapeGeral(True)
                    printer.NewPage()
                    Call mdg_ImprimeCabecalhoRecados()
                Else
                    Call mdg_ImprimeCabecalhoRecados()
                End If

                Rst_AgeRec.MoveFirst()
                Do While Rst_AgeRec.EOF = False

                    'verificar se o prox registro será impresso na pág. seguinte
                    If printer.CurrentY + printer.TextHeight("X") * 4 >= vag_ALTPAG Then
                        Call mdg_ImprimeRodapeGeral(True)
                        printer.NewPage()
                        Call mdg_ImprimeCabecalhoRecados()
                    End If

                    'hora
                    printer.CurrentX = TamCar * 0
                    printer.Write(Rst_AgeRec.Fields("DEEREC").Value)

                    'veriricar se cabe na mesma linha
                    If printer.TextWidth(Rst_AgeRec.Fields("TXTREC").Value) < TamCar * 80 Then
                        ' Text narrower than 80 character widths fits between column 13 and the
                        ' status at column 94, so the whole message goes on one line.
                        printer.CurrentX = TamCar * 13
                        printer.Write(Rst_AgeRec.Fields("TXTREC").Value)

                        'status
                        printer.CurrentX = TamCar * 94
                        printer.Write(vag_STAREC(Rst_AgeRec.Fields("STATUS").Value))

                        'doutor
                        printer.CurrentX = TamCar * 98
                        printer.Write(Rst_AgeRec.Fields("DATORI").Value)

                        'de
                        printer.CurrentX = TamCar * 108
                        printer.Print(mdg_ConverteMinutosHorario(Rst_AgeRec.Fields("HORREC").Value))
                    Else
                        Dim ListaTexto
                        ListaTexto = ""

                        ' Longer text is split by mdg_JustificaTextoLinha into pieces no wider
                        ' than 80 character widths. The loop reads the result from index 1 to
                        ' UBound, so index 0 is never printed.
                        ListaTexto = mdg_JustificaTextoLinha(Rst_AgeRec.Fields("TXTREC").Value,
                                                             TamCar * 80)

                        For LinNum = 1 To UBound(ListaTexto)
                            printer.CurrentX = TamCar * 13
                            printer.Write(ListaTexto(LinNum))
                            ' Only the first piece carries status, DATORI and hour. Print("") ends
                            ' each piece's line, so later pieces stand alone under column 13.
                            If LinNum = 1 Then
                                'status
                                printer.CurrentX = TamCar * 94
                                printer.Write(vag_STAREC(Rst_AgeRec.Fields("STATUS").Value))

                                'doutor
                                printer.CurrentX = TamCar * 98
                                printer.Write(Rst_AgeRec.Fields("DATORI").Value)

                                'de
                                printer.CurrentX = TamCar * 108
                                printer.Write(mdg_ConverteMinutosHorario(Rst_AgeRec.Fields("HORREC").Value))
                            End If
                            printer.Print("")
                        Next
                    End If

                    Rst_AgeRec.MoveNext()

                Loop

            Else
                MsgBox("Não há nenhum recado agendado para o dia selecionado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If

            Rst_AgeRec.Close()

        End If

        'Agendamento Secretaria
        If AgeSec = 1 Then

            Dim sql_where As String
            ' The secretary agenda is filtered only by date, not by doctor, so every row for that
            ' day is printed.
            sql_where = "CSTR(DATAGE) = '" & DATAGE & "'"

            Dim sql_sel As String
            sql_sel = "select * from AgendaSecretaria" & " where " & sql_where & " order by DATORI, HORAGE, NUMAGE asc"

            Dim Rst_AgeSec As DAO.Recordset
            Rst_AgeSec = dbg_Sistema.OpenRecordset(sql_sel,
                                                   Options:=DAO.RecordsetOptionEnum.dbReadOnly)

            If Rst_AgeSec.RecordCount <> 0 Then

                'inicializar agenda
                If Controle = False Then
                    ' When no agenda has started yet, the secretary initializer opens it.
                    ' Otherwise the current page is closed with its footer, so this section always
                    ' begins on a new page.
                    Call mdg_InicializaAgendaSecretaria()
                Else
                    Call mdg_ImprimeRodapeGeral(True)
                    printer.NewPage()
                End If

                'verificar se o prox registro será impresso na pág. seguinte
                If printer.CurrentY + printer.TextHeight("X") * 8 >= vag_ALTPAG Then
                    Call mdg_ImprimeRodapeGeral(True)
                    printer.NewPage()
                    Call mdg_ImprimeCabecalhoSecretarias()
                Else
                    Call mdg_ImprimeCabecalhoSecretarias()
                End If

                Rst_AgeSec.MoveFirst()
                Do While Rst_AgeSec.EOF = False

                    'verificar se o prox registro será impresso na pág. seguinte
                    If printer.CurrentY + printer.TextHeight("X") * 4 >= vag_ALTPAG Then
                        Call mdg_ImprimeRodapeGeral(True)
                        printer.NewPage()
                        Call mdg_ImprimeCabecalhoSecretarias()
                    End If

                    'hora
                    printer.CurrentX = TamCar * 0
                    printer.Write(Rst_AgeSec.Fields("DEEAGE").Value)
                    printer.CurrentX = TamCar * 13
                    printer.Write(Rst_AgeSec.Fields("PARAGE").Value)

                    'veriricar se cabe na mesma linha
                    If printer.TextWidth(Rst_AgeSec.Fields("TXTAGE").Value) < TamCar * 65 Then
                        ' The wrap width is 65 rather than 80 because PARAGE occupies columns 13
                        ' to 26 and the text starts at 27.
                        printer.CurrentX = TamCar * 27
                        printer.Write(Rst_AgeSec.Fields("TXTAGE").Value)

                        'status
                        printer.CurrentX = TamCar * 94
                        printer.Write(vag_STAREC(Rst_AgeSec.Fields("STATUS").Value))

                        'doutor
                        printer.CurrentX = TamCar * 98
                        printer.Write(Rst_AgeSec.Fields("DATORI").Value)

                        'de
                        printer.CurrentX = TamCar * 108
                        printer.Print(mdg_ConverteMinutosHorario(Rst_AgeSec.Fields("HORAGE").Value))
                    Else
                        Dim ListaSec
                        ListaSec = ""

                        ' Same splitting as for messages, with only the first piece carrying
                        ' status, DATORI and hour.
                        ListaSec = mdg_JustificaTextoLinha(Rst_AgeSec.Fields("TXTAGE").Value, TamCar * 65)

                        For LinNum = 1 To UBound(ListaSec)
                            printer.CurrentX = TamCar * 27
                            printer.Write(ListaSec(LinNum))
                            If LinNum = 1 Then
                                'status
                                printer.CurrentX = TamCar * 94
                                printer.Write(vag_STAREC(Rst_AgeSec.Fields("STATUS").Value))

                                'doutor
                                printer.CurrentX = TamCar * 98
                                printer.Write(Rst_AgeSec.Fields("DATORI").Value)

                                'de
                                printer.CurrentX = TamCar * 108
                                printer.Write(mdg_ConverteMinutosHorario(Rst_AgeSec.Fields("HORAGE").Value))
                            End If
                            printer.Print("")
                        Next
                    End If

                    Rst_AgeSec.MoveNext()

                Loop

            Else
                MsgBox("Não há nenhum recado/compromisso agendado para secretária no dia selecionado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If

            Rst_AgeSec.Close()

        End If

        'finalizar impressão
        If Controle = True Then
            ' The final footer and EndDoc run only when Controle is True, so no document is closed
            ' if none was started.
            Call mdg_ImprimeRodapeGeral(True)
            printer.EndDoc()
        End If

        ' True is returned even when sections only showed their warnings.
        mdg_ImprimirAgenda = True

        Call mdg_MostraMensagem("")

        Cursor.Current = Windows.Forms.Cursors.Default

        Exit Function

TrataErro:

        ' When mdg_TrataErro returns True, Resume re-executes the statement that raised the error.
        ' Otherwise execution falls through to return False.
        If mdg_TrataErro(Err.Number, Err.Description, "Agendas") = True Then Resume

        ' The failure path clears the status message and restores the cursor, like the normal
        ' exit.
        mdg_ImprimirAgenda = False

        Call mdg_MostraMensagem("")

        Cursor.Current = Windows.Forms.Cursors.Default

    End Function

End Module
