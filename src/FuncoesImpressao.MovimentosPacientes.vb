' Prints three reports through the VB6-compatibility printer: the movements listing's header and
' subtotal blocks, a patient listing and a phone-book listing. It also has two helpers that
' reshape codes ending in a check character. Each header sets the font and stores the width of "0"
' in the shared TamCar, and every row and total positions its columns as multiples of TamCar, so a
' header must run before anything it frames. The two listing functions open the recordset named by
' SelTab and print each record as a block. When a block would not fit, they print the general
' footer, start a new page and repeat the header.
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Partial Module FuncoesImpressao

    Public Sub mdg_ListaMovimentosImprimeCabecalho(ByRef DatIni As Object, ByRef DatFim As Object)

        mdg_ConfiguraFonte("Arial", 12, True, False, False, False, 0)

        ' Saves the line's Y before the centered title advances it, so the period can be printed
        ' on the same line as the title.
        Pto1Y = printer.CurrentY

        mdg_ImprimeCentro("Listagem dos Movimentos")

        Pto2Y = printer.CurrentY
        ' Goes back to the title's line so the right-aligned period shares it; Pto2Y then restores
        ' the position below the title.
        printer.CurrentY = Pto1Y

        mdg_ConfiguraFonte("Arial", 9, True, False, False, False, 0)

        mdg_ImprimeDireita("Período: " & DatIni & " à " & DatFim)

        printer.CurrentY = Pto2Y

        mdg_ConfiguraFonte("Arial", 8, False, False, False, False, 0)

        ' TamCar is the width of "0" in the 8-point body font, and every column below uses it as a
        ' character unit. Computing it after the font change keeps the totals' columns in step
        ' with this header.
        TamCar = printer.TextWidth("0")

        mdg_ImprimeLinha()

        printer.CurrentX = TamCar * 0
        printer.Write("Médico(a)")

        printer.CurrentX = TamCar * 13
        printer.Write("Convênio/Plano")

        printer.CurrentX = TamCar * 44
        printer.Write("Data")

        printer.CurrentX = TamCar * 56
        printer.Write("Paciente")

        printer.CurrentX = TamCar * 97
        printer.Write("Registro Convênio")

        printer.CurrentX = TamCar * 129
        printer.Write("Procedimentos (Cond Tabela)")

        ' Starts at column 156, inside the 13-character slot from 152 to 165 into which the totals
        ' right-align their values.
        printer.CurrentX = TamCar * 152 + TamCar * 4
        printer.Write("Valor R$")

        printer.CurrentX = TamCar * 166
        printer.Print("Recibo")

        mdg_ImprimeLinha()
        printer.Print()

    End Sub

    ''' <summary>
    ''' Prints the private-patient subtotal and the doctor's share from the shared TotMedPar and
    ''' TotMedParMed, in bold. It relies on TamCar already being set by the movements header.
    ''' </summary>
    Public Sub mdg_ListaMovimentosTotalizaParticular()

        printer.FontBold = True

        printer.Write("Total Particular")

        ' Right-aligns the amount inside a 13-character slot starting at column 152. For example,
        ' with TamCar = 10 and a formatted width of 80, DisAli = 50, so printing starts at 1570
        ' and ends at 1650.
        DisAli = TamCar * 13 - printer.TextWidth(Format(TotMedPar, "##,###,##0.00"))

        printer.CurrentX = TamCar * 152 + DisAli
        ' Print ends the line after the label written by Write, so each label and its value share
        ' one line.
        printer.Print(Format(TotMedPar, "##,###,##0.00"))

        printer.Write("Participação do Médico/Profissional")

        DisAli = TamCar * 13 - printer.TextWidth(Format(TotMedParMed, "##,###,##0.00"))

        printer.CurrentX = TamCar * 152 + DisAli
        printer.Print(Format(TotMedParMed, "##,###,##0.00"))

        printer.Print()

        printer.FontBold = False

    End Sub

    ''' <summary>
    ''' Same layout as the private subtotal, fed by the insurer totals TotMedCon and TotMedConMed.
    ''' </summary>
    Public Sub mdg_ListaMovimentosTotalizaConvenio()

        printer.FontBold = True

        printer.Write("Total do Convênio")

        DisAli = TamCar * 13 - printer.TextWidth(Format(TotMedCon, "##,###,##0.00"))

        printer.CurrentX = TamCar * 152 + DisAli
        printer.Print(Format(TotMedCon, "##,###,##0.00"))

        printer.Write("Participação do Médico/Profissional")

        DisAli = TamCar * 13 - printer.TextWidth(Format(TotMedConMed, "##,###,##0.00"))

        printer.CurrentX = TamCar * 152 + DisAli
        printer.Print(Format(TotMedConMed, "##,###,##0.00"))

        printer.Print()

        printer.FontBold = False

    End Sub

    ''' <summary>
    ''' Prints the per-doctor block, labelled with the vag_SIGMED entry at index MedAnt, with three
    ''' lines: overall total, professional share and clinic share.
    ''' </summary>
    Public Sub mdg_ListaMovimentosTotalizaMedico()

        printer.FontBold = True

        printer.Write("Total do Médico(a) " & vag_SIGMED(MedAnt))

        DisAli = TamCar * 13 - printer.TextWidth(Format(TotMedGer, "##,###,##0.00"))

        printer.CurrentX = TamCar * 152 + DisAli
        printer.Print(Format(TotMedGer, "##,###,##0.00"))

        printer.Write("Participação do Médico/Profissional")

        DisAli = TamCar * 13 - printer.TextWidth(Format(TotMedGerMed, "##,###,##0.00"))

        printer.CurrentX = TamCar * 152 + DisAli
        printer.Print(Format(TotMedGerMed, "##,###,##0.00"))

        printer.Write("Participação do Consultório/Clínica")

        ' The clinic share is not stored; it is the overall total minus the professional share,
        ' e.g. 1,000.00 - 600.00 = 400.00.
        DisAli = TamCar * 13 - printer.TextWidth(Format(TotMedGer - TotMedGerMed, "##,###,##0.00"))

        printer.CurrentX = TamCar * 152 + DisAli
        printer.Print(Format(TotMedGer - TotMedGerMed, "##,###,##0.00"))

        printer.Print()

        printer.FontBold = False

    End Sub

    ''' <summary>
    ''' Returns the code without its last character, counting length on the trimmed text. For
    ''' example, "A1234" gives "A123".
    ''' </summary>
    Public Function mdg_CodigoCIDAMB(ByVal COD As String) As String

        Dim Tam As Short

        Tam = Len(Trim(COD))

        mdg_CodigoCIDAMB = Mid(COD, 1, Tam - 1)

    End Function

    ''' <summary>
    ''' Drops the last character and, unless that character is "*", re-appends it after a slash. For
    ''' example, "A1234" becomes "A123/4" and "A123*" becomes "A123".
    ''' </summary>
    Public Function mdg_CorrigeCodigoCIDAMB(ByVal COD As String) As String

        Dim Tam As Short

        Tam = Len(Trim(COD))

        mdg_CorrigeCodigoCIDAMB = Mid(COD, 1, Tam - 1)
        If Mid(COD, Tam, 1) <> "*" Then mdg_CorrigeCodigoCIDAMB = mdg_CorrigeCodigoCIDAMB & "/" & Mid(COD, Tam, 1)

    End Function

    ''' <summary>
    ''' Prints one four-line block per patient from the query or table in SelTab. Returns True after
    ''' printing or after warning that nothing matched. Returns False if the error handler gives up.
    ''' </summary>
    Public Function mdg_ListaPacientes(ByRef SelTab As String, ByRef NomMed As String)

        On Error GoTo ErrorHandler

        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim ConTab As DAO.Recordset, PlaTab As DAO.Recordset, Tam As Short, Sair As Boolean

        mdg_MostraMensagem(" Imprimindo Pacientes")

        ConTab = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)
        ' Opened as a table so Seek can look up each patient's insurer by NUMCON; DAO Seek needs
        ' the Index set first.
        PlaTab = dbg_Sistema.OpenRecordset("Convenios", , DAO.RecordsetOptionEnum.dbReadOnly)

        PlaTab.Index = "NUMCON"

        If ConTab.RecordCount <> 0 Then

            mdg_InicializaImpressora(9, False, 15, 15, 15, 15)

            mdg_ListaPacientesImprimeCabecalho(NomMed)

            ConTab.MoveFirst()

            Do While Not ConTab.EOF

                ' Breaks the page when fewer than 6.5 text heights remain above vag_ALTPAG. Each
                ' patient needs four printed lines plus the 80-unit gap.
                If printer.CurrentY + printer.TextHeight("X") * 6.5 >= vag_ALTPAG Then

                    mdg_ImprimeRodapeGeral(True)

                    printer.NewPage()

                    mdg_ListaPacientesImprimeCabecalho(NomMed)

                End If

                printer.CurrentX = TamCar * 0
                printer.Write(ConTab.Fields("NUMPAC").Value)

                printer.CurrentX = TamCar * 7
                printer.Write(ConTab.Fields("NOMPAC").Value)

                printer.CurrentX = TamCar * 52
                printer.Write(ConTab.Fields("ENDPAC").Value)

                printer.CurrentX = TamCar * 112
                printer.Print(ConTab.Fields("TE1PAC").Value & " / " & ConTab.Fields("TE2PAC").Value)

                printer.CurrentX = TamCar * 7
                printer.Write(vag_ESTCIV(ConTab.Fields("ECIPAC").Value) & " / " & vag_SEXOOO(ConTab.Fields("SEXPAC").Value) & " / " & vag_CORRRR(ConTab.Fields("CORPAC").Value))

                printer.CurrentX = TamCar * 52
                printer.Write(ConTab.Fields("BAIPAC").Value & " / " & ConTab.Fields("CIDPAC").Value & " - " & ConTab.Fields("ESTPAC").Value & " / " & ConTab.Fields("CEPPAC").Value)

                printer.CurrentX = TamCar * 112
                printer.Print(ConTab.Fields("FAXPAC").Value)

                printer.CurrentX = TamCar * 7
                printer.Write(ConTab.Fields("DTNPAC").Value & " / " & ConTab.Fields("PAIPAC").Value)

                printer.CurrentX = TamCar * 52
                printer.Write(Trim(ConTab.Fields("NACPAC").Value) & " / " & Trim(ConTab.Fields("PROPAC").Value))

                printer.CurrentX = TamCar * 112
                printer.Print(ConTab.Fields("EMAPAC").Value)

                printer.CurrentX = TamCar * 7

                ' When the insurer is not found, the line shows "Inexistente" instead of its
                ' acronym, registration and validity.
                PlaTab.Seek("=", ConTab.Fields("NUMCON").Value)
                printer.Write(If(PlaTab.NoMatch, "Inexistente", PlaTab.Fields("SIGCON").Value & " / " & ConTab.Fields("RGCPAC").Value & " / " & ConTab.Fields("DVCPAC").Value))

                printer.CurrentX = TamCar * 52
                printer.Print(ConTab.Fields("OBSPAC").Value)

                ' Adds a fixed gap between patient blocks, in the printer's current scale units.
                printer.CurrentY = printer.CurrentY + 80

                ConTab.MoveNext()

            Loop

            mdg_ImprimeRodapeGeral(True)

            printer.EndDoc()

        Else
            ' Nothing is printed in this case, yet the function still returns True.
            MsgBox("Não há nenhum Paciente cadastro nas condições impostas !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        mdg_MostraMensagem("")

        Cursor.Current = Cursors.Default

        ConTab.Close()
        PlaTab.Close()

        mdg_ListaPacientes = True

        Exit Function

ErrorHandler:
        ' mdg_TrataErro decides the outcome. When it returns True, Resume retries the failing
        ' statement; otherwise the recordsets opened so far are closed and the function returns
        ' False.
        Tam = Err.Number
        Sair = mdg_TrataErro(Tam, Err.Description, "Pacientes")
        If Sair Then Resume

        If Not ConTab Is Nothing Then ConTab.Close()
        If Not PlaTab Is Nothing Then PlaTab.Close()

        mdg_ListaPacientes = False

        mdg_MostraMensagem("")

        Cursor.Current = Cursors.Default

    End Function

    ''' <summary>
    ''' Prints the patient listing's titles and a four-line column legend. The legend uses the same
    ''' columns 0, 7, 52 and 112 as each patient block.
    ''' </summary>
    Public Sub mdg_ListaPacientesImprimeCabecalho(ByRef NomMed As Object)

        mdg_ConfiguraFonte("Arial", 12, True, False, False, False, 0)

        mdg_ImprimeCentro("Listagem dos Pacientes")

        mdg_ConfiguraFonte("Arial", 10, True, False, False, False, 0)

        mdg_ImprimeCentro("Médico/Profissional: " & Trim(NomMed))

        mdg_ConfiguraFonte("Arial", 8.5, False, False, False, False, 0)

        ' Recomputed for the 8.5-point font, so the patient rows use this width and not the one
        ' set by the movements header.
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
        printer.Write("Estado Civil / Sexo / Cor")

        printer.CurrentX = TamCar * 52
        printer.Write("Bairro / Cidade / Estado / CEP")

        printer.CurrentX = TamCar * 112
        printer.Print("Fax")

        printer.CurrentX = TamCar * 7
        printer.Write("Data Nascimento / Resp./Cônjuge")

        printer.CurrentX = TamCar * 52
        printer.Write("Naturalidade/Nascionalidade / Profissão")

        printer.CurrentX = TamCar * 112
        printer.Print("E-Mail")

        printer.CurrentX = TamCar * 7
        printer.Write("Convênio / Registro / Data Validade")

        printer.CurrentX = TamCar * 52
        printer.Print("Observações")

        mdg_ImprimeLinha()
        printer.Print()

    End Sub

    ''' <summary>
    ''' Same flow as the patient listing, but for phone-book entries. It opens only the SelTab
    ''' recordset and prints three lines per entry.
    ''' </summary>
    Public Function mdg_ListaAgTelefonicas(ByRef SelTab As String, ByRef NomMed As String)

        On Error GoTo ErrorHandler

        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim ConTab As DAO.Recordset, Tam As Short, Sair As Boolean

        mdg_MostraMensagem(" Imprimindo Agenda Telefônica")

        ConTab = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)

        If ConTab.RecordCount <> 0 Then

            mdg_InicializaImpressora(9, False, 15, 15, 15, 15)

            mdg_ListaAgTelefonicasImprimeCabecalho(NomMed)

            ConTab.MoveFirst()

            Do While Not ConTab.EOF

                ' The threshold is 5.5 text heights here because an entry prints three lines
                ' instead of four.
                If printer.CurrentY + printer.TextHeight("X") * 5.5 >= vag_ALTPAG Then

                    mdg_ImprimeRodapeGeral(True)

                    printer.NewPage()

                    mdg_ListaAgTelefonicasImprimeCabecalho(NomMed)

                End If

                printer.CurrentX = TamCar * 0
                printer.Write(ConTab.Fields("NUMAGT").Value)

                printer.CurrentX = TamCar * 7
                printer.Write(ConTab.Fields("NOMAGT").Value)

                printer.CurrentX = TamCar * 52
                printer.Write(ConTab.Fields("ENDAGT").Value)

                printer.CurrentX = TamCar * 112
                printer.Print(Trim(ConTab.Fields("TE1AGT").Value) & " / " & Trim(ConTab.Fields("TE2AGT").Value))

                printer.CurrentX = TamCar * 7
                printer.Write(ConTab.Fields("CONAGT").Value)

                printer.CurrentX = TamCar * 52
                printer.Write(Trim(ConTab.Fields("BAIAGT").Value) & " / " & Trim(ConTab.Fields("CIDAGT").Value) & " - " & Trim(ConTab.Fields("ESTAGT").Value) & " / " & Trim(ConTab.Fields("CEPAGT").Value))

                printer.CurrentX = TamCar * 112
                printer.Print(Trim(ConTab.Fields("FAXAGT").Value) & " / " & Trim(ConTab.Fields("CATAGT").Value))

                printer.CurrentX = TamCar * 7
                ' The last line of each entry runs from column 7 with no further columns, so long
                ' e-mail, home-page or note text can run toward the right edge.
                printer.Print(Trim(ConTab.Fields("EMAAGT").Value) & " / " & Trim(ConTab.Fields("HPGAGT").Value) & " / " & Trim(ConTab.Fields("OBSAGT").Value))

                printer.CurrentY = printer.CurrentY + 80

                ConTab.MoveNext()

            Loop

            mdg_ImprimeRodapeGeral(True)

            printer.EndDoc()

        Else
            MsgBox("Não há nenhuma Agenda Telefônica cadastra nas condições impostas !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        mdg_MostraMensagem("")

        Cursor.Current = Cursors.Default

        ConTab.Close()

        mdg_ListaAgTelefonicas = True

        Exit Function

ErrorHandler:
        Tam = Err.Number
        ' The retry or close behaviour matches the patient listing, with "Ag.Telefônicas" passed
        ' as the context label.
        Sair = mdg_TrataErro(Tam, Err.Description, "Ag.Telefônicas")
        If Sair Then Resume

        If Not ConTab Is Nothing Then ConTab.Close()

        mdg_ListaAgTelefonicas = False

        mdg_MostraMensagem("")

        Cursor.Current = Cursors.Default

    End Function

    ''' <summary>
    ''' Prints the phone-book titles and a three-line legend that matches each entry's layout. It
    ''' resets TamCar for the 8.5-point body font.
    ''' </summary>
    Public Sub mdg_ListaAgTelefonicasImprimeCabecalho(ByRef NomMed As Object)

        mdg_ConfiguraFonte("Arial", 12, True, False, False, False, 0)

        mdg_ImprimeCentro("Listagem da Agenda Telefônica")

        mdg_ConfiguraFonte("Arial", 10, True, False, False, False, 0)

        mdg_ImprimeCentro("Médico/Profissional: " & Trim(NomMed))

        mdg_ConfiguraFonte("Arial", 8.5, False, False, False, False, 0)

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
        printer.Write("Contato")

        printer.CurrentX = TamCar * 52
        printer.Write("Bairro / Cidade / Estado / CEP")

        printer.CurrentX = TamCar * 112
        printer.Print("Fax / Categoria")

        printer.CurrentX = TamCar * 7
        printer.Print("E-Mail / Home Page / Observações")

        mdg_ImprimeLinha()
        printer.Print()

    End Sub

End Module
