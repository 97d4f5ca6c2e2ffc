' Prints a financial movement report from the Historicos table for a date range, optionally
' narrowed to one doctor, one Convenio and one procedure type or number. It builds a Jet filter,
' opens Historicos sorted by doctor, Convenio and date, and opens Pacientes and Convenios as
' indexed lookup tables. It then walks the records once per requested copy. Each record prints as
' one line per procedure slot, and control breaks on Convenio and doctor call the Totaliza
' helpers. The running totals are module-level fields that this function resets and accumulates;
' when no single doctor is chosen, a grand-total block prints at the end.
Imports System.Management
Imports Microsoft.Office.Interop

Imports Microsoft.Office.Interop.Access.Dao
Imports System.Math
Imports System.Drawing.Printing
Partial Module FuncoesImpressao

        Public Function mdg_ListaMovimentos(ByRef MedNum As Integer, ByRef DatIni As Date, ByRef DatFim As Date, ByRef NumCon As Integer, ByRef TipPro As Integer, ByRef NumPro As Integer, ByRef QtdVia As Short, ByRef QuePag As Boolean) As Boolean
            On Error GoTo TrataErro
            ''-------------------------------------------------------------------------------------------------------------------------------
            ''Imprime o movimento dos historicos
            ''-------------------------------------------------------------------------------------------------------------------------------
            Dim QtdReg As Short
            ' Counts the procedure lines already printed for the current record, so the second and
            ' third slots each start on a new line.
            Dim ContQtd As Integer
            Dim TabExa As DAO.Recordset            ''tabela de exames
            Dim TabTr1 As DAO.Recordset            ''tabela de clinicos
            Dim TabTr2 As DAO.Recordset            ''tabela de cirurgicos
            Dim TabPac As DAO.Recordset
            Dim TabHis As DAO.Recordset
            Dim TabMed As DAO.Recordset
            Dim TabCon As DAO.Recordset
            Dim SQl As String
            Dim CamDat As String
            Dim NumInt As Short
            Dim Continua As Boolean
            Dim defin As String
            Dim ExaAmb As String
            Dim NumLocal As Short
            ' Shows the wait cursor and a status message; the success path and the error path both
            ' restore them before returning.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            mdg_MostraMensagem(" Imprimindo Mov.Financeiro")
            ContQtd = 0
            ExaAmb = ""
            ' Jet expression that turns DATHIS into a yyyymmdd long. Month 3 day 5 becomes the
            ' year followed by 0305, so plain numeric comparison orders whole days and ignores any
            ' time part.
            CamDat = "CLng(Year(DATHIS) & Format(Month(DATHIS), '00') & Format(Day(DATHIS), '00'))"
            ' DataIn and DataFi are not declared locally. They get the same yyyymmdd form as
            ' CamDat, and string concatenation puts them into the filter as numeric literals.
            DataIn = Year(DatIni) & Format(Month(DatIni), "00") & Format(DatIni.Day, "00")
            DataFi = Year(DatFim) & Format(Month(DatFim), "00") & Format(DatFim.Day, "00")
            ' A MedNum of zero means all doctors, so only the date range goes into the filter.
            If MedNum <> 0 Then
                SQl = "MEDICO = " & MedNum & " and " & CamDat & " >= " & DataIn & " and " & CamDat & " <= " & DataFi
            Else
                SQl = CamDat & " >= " & DataIn & " and " & CamDat & " <= " & DataFi
            End If
            ' Only a negative NumCon skips the Convenio filter. Zero is a real value here and is
            ' filtered on.
            If NumCon > -1 Then
                SQl = SQl & " and NUMCON = " & NumCon
            End If
            ' A record can hold up to three procedures in the TI1..TI3 and NU1..NU3 slots, so the
            ' type and number filters accept a match in any slot. The number filter applies only
            ' for types above 1 with a positive NumPro; for type 1 only the type is filtered.
            If TipPro <> 0 Then
                SQl = SQl & " and ( TI1PRO = " & TipPro & " or TI2PRO = " & TipPro & " or TI3PRO = " & TipPro & " )"
                If TipPro > 1 And NumPro > 0 Then
                    ' Types 2, 3 and 4 map to the Exames, TratClinicos and TratCirurgicos tables.
                    ' The matching record's code field goes into ExaAmb when the lookup finds
                    ' something.
                    Select Case TipPro
                        Case 2
                            TabExa = mdg_LocalizaBDNumero("Exames", NumPro)
                            If TabExa.RecordCount <> 0 Then
                                ExaAmb = TabExa.Fields("AMBEXA").Value
                            End If
                        Case 3
                            TabExa = mdg_LocalizaBDNumero("TratClinicos", NumPro)
                            If TabExa.RecordCount <> 0 Then
                                ExaAmb = TabExa.Fields("AMBCLI").Value
                            End If
                        Case 4
                            TabExa = mdg_LocalizaBDNumero("TratCirurgicos", NumPro)
                            If TabExa.RecordCount <> 0 Then
                                ExaAmb = TabExa.Fields("AMBCIR").Value
                            End If
                    End Select
                    SQl = SQl & " and ( NU1PRO = " & NumPro & " or NU2PRO = " & NumPro & " or NU3PRO = " & NumPro & " )"
                End If
            End If
            ' The sort order by MEDICO, then NUMCON, then DATHIS is what the control-break logic
            ' below depends on. Without it, the subtotals would split one doctor or Convenio into
            ' several groups.
            defin = "select * from Historicos where " & SQl & " order by MEDICO, NUMCON, DATHIS asc"
            TabHis = dbg_Sistema.OpenRecordset(defin, , DAO.RecordsetOptionEnum.dbReadOnly)
            TabPac = dbg_Sistema.OpenRecordset("Pacientes", , DAO.RecordsetOptionEnum.dbReadOnly)
            TabCon = dbg_Sistema.OpenRecordset("Convenios", , DAO.RecordsetOptionEnum.dbReadOnly)
            ' TabExa may still hold the lookup result from the type filter above, so it is closed
            ' before being replaced with the full table.
            FechaRecordset(TabExa)
            TabExa = dbg_Sistema.OpenRecordset("Exames", , DAO.RecordsetOptionEnum.dbReadOnly)
            TabTr1 = dbg_Sistema.OpenRecordset("TratClinicos", , DAO.RecordsetOptionEnum.dbReadOnly)
            TabTr2 = dbg_Sistema.OpenRecordset("TratCirurgicos", , DAO.RecordsetOptionEnum.dbReadOnly)
            ' Setting Index lets the table-type recordsets use Seek on these keys inside the loop.
            TabPac.Index = "NUMPAC"
            TabCon.Index = "NUMCON"
            TabExa.Index = "NUMEXA"
            TabTr1.Index = "NUMCLI"
            TabTr2.Index = "NUMCIR"
            ' With no matching records, nothing is sent to the printer and only a warning box
            ' appears.
            If TabHis.RecordCount <> 0 Then
                NumInt = 9
                Continua = False
                ' Continua starts as False for printer initialisation; later the same variable is
                ' set to True before each footer call that continues onto a new page.
                mdg_InicializaImpressora(NumInt, Continua, 15, 15, 15, 15)
                ' Each copy re-reads the whole recordset from the top. All totals are reset here
                ' so a second copy does not add onto the first.
                For NumLocal = 1 To QtdVia
                    mdg_ListaMovimentosImprimeCabecalho(DatIni, DatFim)
                    TabHis.MoveFirst()
                    ' MedAnt and ConAnt hold the doctor and Convenio of the current group. A
                    ' change in either one triggers a subtotal.
                    MedAnt = TabHis.Fields("MEDICO").Value
                    ConAnt = TabHis.Fields("NUMCON").Value
                    TotHis = 0
                    TotMedPar = 0
                    TotMedCon = 0
                    TotMedGer = 0
                    TotMedParMed = 0
                    TotMedConMed = 0
                    TotMedGerMed = 0
                    TotGerPar = 0
                    TotGerCon = 0
                    TotGerGer = 0
                    TotGerParMed = 0
                    TotGerConMed = 0
                    TotGerGerMed = 0
                    ' Inside this loop, each pass checks the breaks first, then prints the record,
                    ' then adds its value to the totals. The subtotals therefore always describe
                    ' the records before the current one.
                    Do Until TabHis.EOF
                        ' Convenio break. The subtotal is printed here only when the doctor is
                        ' unchanged; if both changed, the doctor-break block below prints the
                        ' Convenio subtotal along with the doctor total.
                        If ConAnt <> TabHis.Fields("NUMCON").Value Then
                            ' Seven text lines of room are needed for the subtotal. If they do not
                            ' fit, the page gets a continuation footer, a new page and a new
                            ' header.
                            If printer.CurrentY + printer.TextHeight("X") * 7 >= vag_ALTPAG Then
                                Continua = True
                                mdg_ImprimeRodapeGeral(Continua)
                                printer.NewPage()
                                mdg_ListaMovimentosImprimeCabecalho(DatIni, DatFim)
                            End If
                            If MedAnt = TabHis.Fields("MEDICO").Value Then
                                ' A Convenio number below 2 is treated as private (Particular).
                                ' Any other value gets the Convenio subtotal.
                                If ConAnt < 2 Then
                                    mdg_ListaMovimentosTotalizaParticular()
                                Else
                                    mdg_ListaMovimentosTotalizaConvenio()
                                End If
                                ConAnt = TabHis.Fields("NUMCON").Value
                                ' Only the per-group Particular and Convenio totals are reset; the
                                ' doctor's overall totals keep running until the doctor changes.
                                TotMedPar = 0
                                TotMedCon = 0
                                TotMedParMed = 0
                                TotMedConMed = 0
                            End If
                        End If
                        ' Doctor break. It closes the last Convenio group, then prints the doctor
                        ' total, and then resets every per-doctor total including the overall
                        ' ones.
                        If MedAnt <> TabHis.Fields("MEDICO").Value Then
                            If printer.CurrentY + printer.TextHeight("X") * 8 >= vag_ALTPAG Then
                                Continua = True
                                mdg_ImprimeRodapeGeral(Continua)
                                printer.NewPage()
                                mdg_ListaMovimentosImprimeCabecalho(DatIni, DatFim)
                            End If
                            If ConAnt < 2 Then
                                mdg_ListaMovimentosTotalizaParticular()
                            Else
                                mdg_ListaMovimentosTotalizaConvenio()
                            End If
                            mdg_ListaMovimentosTotalizaMedico()
                            ConAnt = TabHis.Fields("NUMCON").Value
                            MedAnt = TabHis.Fields("MEDICO").Value
                            TotMedPar = 0
                            TotMedCon = 0
                            TotMedGer = 0
                            TotMedParMed = 0
                            TotMedConMed = 0
                            TotMedGerMed = 0
                            ' When QuePag is True, each doctor starts on a new page.
                            If QuePag = True Then
                                Continua = True
                                mdg_ImprimeRodapeGeral(Continua)
                                printer.NewPage()
                                mdg_ListaMovimentosImprimeCabecalho(DatIni, DatFim)
                            End If
                        End If
                        ' Six lines of room are reserved for one record, which can span up to
                        ' three procedure lines.
                        If printer.CurrentY + printer.TextHeight("X") * 6 >= vag_ALTPAG Then
                            Continua = True
                            mdg_ImprimeRodapeGeral(Continua)
                            printer.NewPage()
                            mdg_ListaMovimentosImprimeCabecalho(DatIni, DatFim)
                        End If
                        ' Columns are placed as multiples of TamCar, one character width.
                        ' Positions 0, 13, 44, 56, 97, 129, 152 and 166 lay out the fields across
                        ' the line.
                        printer.CurrentX = TamCar * 0
                        ' vag_SIGMED is indexed directly by the doctor number.
                        printer.Write(vag_SIGMED(TabHis.Fields("MEDICO").Value))
                        printer.CurrentX = TamCar * 13
                        ' Seek positions TabCon on the record's Convenio. NoMatch is checked
                        ' before the fields are read, so an orphan reference prints "Inexistente"
                        ' rather than data from another row.
                        TabCon.Seek("=", TabHis.Fields("NUMCON").Value)
                        If TabCon.NoMatch = False Then
                            ' A null PLACON leaves just SIGCON; otherwise it is appended after a
                            ' hyphen.
                            printer.Write(TabCon.Fields("SIGCON").Value & IIf(IsDBNull(TabCon.Fields("PLACON").Value) = False, "-" & TabCon.Fields("PLACON").Value, ""))
                        Else
                            printer.Write("Inexistente")
                        End If
                        printer.CurrentX = TamCar * 44
                        printer.Write(TabHis.Fields("DATHIS").Value)
                        printer.CurrentX = TamCar * 56
                        TabPac.Seek("=", TabHis.Fields("NUMPAC").Value)
                        If TabPac.NoMatch = False Then
                            printer.Write(TabPac.Fields("NOMPAC").Value)
                            printer.CurrentX = TamCar * 97
                            printer.Write(TabPac.Fields("RGCPAC").Value)
                        Else
                            printer.Write("Inexistente")
                        End If
                        ' ValHis collects the total of the printed slots for this record, which
                        ' then feeds all the totals below.
                        ValHis = 0
                        ContQtd = 0
                        QtdReg = 1
                        Do
                            ' Only slots whose type is 1 to 4 are considered; 0 marks an empty
                            ' slot.
                            If TabHis.Fields("TI" & QtdReg & "PRO").Value <> 0 And TabHis.Fields("TI" & QtdReg & "PRO").Value < 5 Then
                                If ContQtd > 0 Then
                                    printer.Print()
                                End If
                                printer.CurrentX = TamCar * 129
                                ' Each Case value is the type number ANDed bitwise with a Boolean.
                                ' True is -1, so 2 And True stays 2, while 2 And False gives 0,
                                ' which never matches a type of 1 to 4. A slot therefore prints
                                ' only when TipPro is 0 or equal to that slot's type, and
                                ' unmatched slots add nothing to ValHis.
                                Select Case TabHis.Fields("TI" & QtdReg & "PRO").Value
                                    Case 1 And (TipPro = 0 Or TipPro = 1)
                                        printer.Write("Consulta")
                                        ' Right-alignment: DisAli is the free space in a
                                        ' 13-character field after the formatted amount. Starting
                                        ' at column 152 plus DisAli makes every amount end at
                                        ' column 165, whatever its width.
                                        DisAli = TamCar * 13 - printer.TextWidth(Format(TabHis.Fields("VL" & QtdReg & "PRO").Value, "##,###,##0.00"))
                                        printer.CurrentX = TamCar * 152 + DisAli
                                        printer.Write(Format(TabHis.Fields("VL" & QtdReg & "PRO").Value, "##,###,##0.00"))
                                        ValHis = ValHis + TabHis.Fields("VL" & QtdReg & "PRO").Value
                                        ContQtd += 1
                                    Case 2 And (TipPro = 0 Or TipPro = 2)
                                        ' TabExa is reused for a per-slot lookup, so the previous
                                        ' recordset is closed before each reassignment.
                                        FechaRecordset(TabExa)
                                        TabExa = mdg_LocalizaBDNumero("Exames", TabHis.Fields("NU" & QtdReg & "PRO").Value)
                                        If TabExa.RecordCount <> 0 Then
                                            ' When the procedure record is found, its code goes
                                            ' through mdg_CodigoCIDAMB and appears in parentheses;
                                            ' otherwise only the generic label prints.
                                            printer.Write("Exame (" & mdg_CodigoCIDAMB(TabExa.Fields("AMBEXA").Value) & ")")
                                        Else
                                            printer.Write("Exame")
                                        End If
                                        DisAli = TamCar * 13 - printer.TextWidth(Format(TabHis.Fields("VL" & QtdReg & "PRO").Value, "##,###,##0.00"))
                                        printer.CurrentX = TamCar * 152 + DisAli
                                        printer.Write(Format(TabHis.Fields("VL" & QtdReg & "PRO").Value, "##,###,##0.00"))
                                        ValHis = ValHis + TabHis.Fields("VL" & QtdReg & "PRO").Value
                                        ContQtd += 1
                                    Case 3 And (TipPro = 0 Or TipPro = 3)
                                        FechaRecordset(TabExa)
                                        TabExa = mdg_LocalizaBDNumero("TratClinicos", TabHis.Fields("NU" & QtdReg & "PRO").Value)
                                        If TabExa.RecordCount <> 0 Then
                                            printer.Write("Trat.Clínico (" & mdg_CodigoCIDAMB(TabExa.Fields("AMBCLI").Value) & ")")
                                        Else
                                            printer.Write("Trat.Clínico")
                                        End If
                                        DisAli = TamCar * 13 - printer.TextWidth(Format(TabHis.Fields("VL" & QtdReg & "PRO").Value, "##,###,##0.00"))
                                        printer.CurrentX = TamCar * 152 + DisAli
                                        printer.Write(Format(TabHis.Fields("VL" & QtdReg & "PRO").Value, "##,###,##0.00"))
                                        ValHis = ValHis + TabHis.Fields("VL" & QtdReg & "PRO").Value
                                        ContQtd += 1
                                    Case 4 And (TipPro = 0 Or TipPro = 4)
                                        FechaRecordset(TabExa)
                                        TabExa = mdg_LocalizaBDNumero("TratCirurgicos", TabHis.Fields("NU" & QtdReg & "PRO").Value)
                                        If TabExa.RecordCount <> 0 Then
                                            printer.Write("Trat.Cirúrgico (" & mdg_CodigoCIDAMB(TabExa.Fields("AMBCIR").Value) & ")")
                                        Else
                                            printer.Write("Trat.Cirúrgico")
                                        End If
                                        DisAli = TamCar * 13 - printer.TextWidth(Format(TabHis.Fields("VL" & QtdReg & "PRO").Value, "##,###,##0.00"))
                                        printer.CurrentX = TamCar * 152 + DisAli
                                        printer.Write(Format(TabHis.Fields("VL" & QtdReg & "PRO").Value, "##,###,##0.00"))
                                        ValHis = ValHis + TabHis.Fields("VL" & QtdReg & "PRO").Value
                                        ContQtd += 1
                                End Select
                            End If
                            QtdReg += 1
                        Loop While QtdReg <= 3
                        printer.CurrentX = TamCar * 166
                        ' Print, unlike Write, ends the line. The receipt number comes last and is
                        ' zero-padded to six digits.
                        printer.Print(Format(TabHis.Fields("NUMREC").Value, "000000"))
                        ' The record's value is added at four levels: group, doctor, and grand
                        ' total, split into Particular or Convenio plus an overall sum. The
                        ' doctor's share uses a percentage from vag_PPAMED for private records and
                        ' vag_PCOMED for Convenio records. For example, 200.00 at 60 adds 120.00
                        ' to each share total.
                        If TabHis.Fields("NUMCON").Value < 2 Then
                            TotMedPar += ValHis
                            TotMedGer += ValHis
                            TotGerPar += ValHis
                            TotGerGer += ValHis
                            TotMedParMed += ValHis * vag_PPAMED(TabHis.Fields("MEDICO").Value) / 100
                            TotMedGerMed += ValHis * vag_PPAMED(TabHis.Fields("MEDICO").Value) / 100
                            TotGerParMed += ValHis * vag_PPAMED(TabHis.Fields("MEDICO").Value) / 100
                            TotGerGerMed += ValHis * vag_PPAMED(TabHis.Fields("MEDICO").Value) / 100
                        Else
                            TotMedCon += ValHis
                            TotMedGer += ValHis
                            TotGerCon += ValHis
                            TotGerGer += ValHis
                            TotMedConMed += ValHis * vag_PCOMED(TabHis.Fields("MEDICO").Value) / 100
                            TotMedGerMed += ValHis * vag_PCOMED(TabHis.Fields("MEDICO").Value) / 100
                            TotGerConMed += ValHis * vag_PCOMED(TabHis.Fields("MEDICO").Value) / 100
                            TotGerGerMed += ValHis * vag_PCOMED(TabHis.Fields("MEDICO").Value) / 100
                        End If
                        TabHis.MoveNext()
                    Loop
                    ' After the loop, the last Convenio group and the last doctor never hit a
                    ' break, so their subtotals print here. Eight lines of room are checked first.
                    If printer.CurrentY + printer.TextHeight("X") * 8 >= vag_ALTPAG Then
                        Continua = True
                        mdg_ImprimeRodapeGeral(Continua)
                        printer.NewPage()
                        mdg_ListaMovimentosImprimeCabecalho(DatIni, DatFim)
                    End If
                    If ConAnt < 2 Then
                        mdg_ListaMovimentosTotalizaParticular()
                    Else
                        mdg_ListaMovimentosTotalizaConvenio()
                    End If
                    mdg_ListaMovimentosTotalizaMedico()
                    ' The grand totals print only when all doctors were included. With one doctor
                    ' they would repeat that doctor's total.
                    If MedNum = 0 Then
                        mdg_ConfiguraFonte("Arial", 10, True, False, False, False, 0)
                        ' Thirteen lines are needed for the grand-total block. QuePag forces it
                        ' onto its own page just as it does for each doctor.
                        If QuePag = True Or printer.CurrentY + printer.TextHeight("X") * 13 >= vag_ALTPAG Then
                            mdg_ImprimeRodapeGeral(True)
                            printer.NewPage()
                            mdg_ListaMovimentosImprimeCabecalho(DatIni, DatFim)
                        End If
                        ' Each label is written at the current X and its amount is right-aligned
                        ' to column 165 with the same DisAli method used for procedure values.
                        printer.Write("Total Geral Particular")
                        DisAli = TamCar * 13 - printer.TextWidth(Format(TotGerPar, "###,###,##0.00"))
                        printer.CurrentX = TamCar * 152 + DisAli
                        printer.Print(Format(TotGerPar, "###,###,##0.00"))
                        printer.Write("Total Geral Convênio")
                        DisAli = TamCar * 13 - printer.TextWidth(Format(TotGerCon, "###,###,##0.00"))
                        printer.CurrentX = TamCar * 152 + DisAli
                        printer.Print(Format(TotGerCon, "###,###,##0.00"))
                        printer.Write("Total Geral Particular/Convênio")
                        DisAli = TamCar * 13 - printer.TextWidth(Format(TotGerGer, "###,###,##0.00"))
                        printer.CurrentX = TamCar * 152 + DisAli
                        printer.Print(Format(TotGerGer, "###,###,##0.00"))
                        printer.Print()
                        printer.Write("Total Participação Médicos/Profissionais Particular")
                        DisAli = TamCar * 13 - printer.TextWidth(Format(TotGerParMed, "###,###,##0.00"))
                        printer.CurrentX = TamCar * 152 + DisAli
                        printer.Print(Format(TotGerParMed, "###,###,##0.00"))
                        printer.Write("Total Participação Médicos/Profissionais Convênio ")
                        DisAli = TamCar * 13 - printer.TextWidth(Format(TotGerConMed, "###,###,##0.00"))
                        printer.CurrentX = TamCar * 152 + DisAli
                        printer.Print(Format(TotGerConMed, "###,###,##0.00"))
                        printer.Write("Total Participação Médicos/Profissionais Geral Particular/Convênio")
                        DisAli = TamCar * 13 - printer.TextWidth(Format(TotGerGerMed, "###,###,##0.00"))
                        printer.CurrentX = TamCar * 152 + DisAli
                        printer.Print(Format(TotGerGerMed, "###,###,##0.00"))
                        printer.Print()
                        ' The clinic's share is whatever remains after the doctors' share. For
                        ' example, 1,000.00 total with 600.00 for doctors leaves 400.00.
                        printer.Write("Total Participação Consultório/Clínica Particular")
                        DisAli = TamCar * 13 - printer.TextWidth(Format(TotGerPar - TotGerParMed, "###,###,##0.00"))
                        printer.CurrentX = TamCar * 152 + DisAli
                        printer.Print(Format(TotGerPar - TotGerParMed, "###,###,##0.00"))
                        printer.Write("Total Participação Consultório/Clínica Convênio ")
                        DisAli = TamCar * 13 - printer.TextWidth(Format(TotGerCon - TotGerConMed, "###,###,##0.00"))
                        printer.CurrentX = TamCar * 152 + DisAli
                        printer.Print(Format(TotGerCon - TotGerConMed, "###,###,##0.00"))
                        printer.Write("Total Participação Consultório/Clínica Geral Particular/Convênio")
                        DisAli = TamCar * 13 - printer.TextWidth(Format(TotGerGer - TotGerGerMed, "###,###,##0.00"))
                        printer.CurrentX = TamCar * 152 + DisAli
                        printer.Print(Format(TotGerGer - TotGerGerMed, "###,###,##0.00"))
                    End If
                    ' Every copy ends with a final footer. A new page starts only if another copy
                    ' follows, so no blank page is left after the last one.
                    mdg_ImprimeRodapeGeral(True)
                    If QtdVia > NumLocal Then printer.NewPage()
                Next
                ' EndDoc sends the whole job, all copies included, to the printer at once.
                printer.EndDoc()
            Else
                MsgBox("Não há nenhum movimento realizado no período !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
            ' Every recordset opened here is closed on the success path. TabExa is whatever was
            ' assigned to it last.
            FechaRecordset(TabHis)
            FechaRecordset(TabPac)
            FechaRecordset(TabCon)
            FechaRecordset(TabExa)
            FechaRecordset(TabTr1)
            FechaRecordset(TabTr2)
            mdg_MostraMensagem("")
            Cursor.Current = Cursors.Default
            ' Returns True both when the report printed and when there was nothing to print.
            mdg_ListaMovimentos = True
            Exit Function
TrataErro:
            ' mdg_TrataErro decides whether to retry. A True result runs Resume, which re-executes
            ' the statement that failed.
            Continua = mdg_TrataErro(Err.Number, Err.Description, "Históricos")
            If Continua = True Then Resume
            ' Otherwise the function returns False and releases the same recordsets, message and
            ' cursor as the success path.
            mdg_ListaMovimentos = False
            FechaRecordset(TabHis)
            FechaRecordset(TabPac)
            FechaRecordset(TabCon)
            FechaRecordset(TabExa)
            FechaRecordset(TabTr1)
            FechaRecordset(TabTr2)
            mdg_MostraMensagem("")
            Cursor.Current = Cursors.Default
        End Function
    End Module
