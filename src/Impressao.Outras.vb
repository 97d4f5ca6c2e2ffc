' Prints three kinds of paged documents (a report, an LGPD consent term and a receipt) through the
' shared printer object. Each function sets up the printer once and then repeats one copy per
' requested way. Each copy draws a header, positions the justified body vertically, prints a
' centred title and writes the body one line at a time. When a line would run into the space kept
' for the signature block and footer, it closes the page with "continua..." and reopens the next
' page with the header, the title and "...continuação". After all copies it calls EndDoc once, and
' it reports success through the Boolean result.
Partial Module FuncoesImpressao


    Public Function mdg_ImprimirRelatorio(ByRef TitImp As String, ByRef TexImp As String, ByRef DatImp As Date, ByRef MedNum As Short, ByRef QtdVia As Short) As Boolean

        On Error GoTo TrataErro

        Cursor.Current = Cursors.WaitCursor

        mdg_MostraMensagem(" Imprimindo")
        ' The result is set to False before any printing, so a run that ends in the error handler
        ' reports failure.
        mdg_ImprimirRelatorio = False
        mdg_InicializaImpressora(vag_IPTIPO, vag_IORETR, vag_IMSUPE, vag_IMINFE, vag_IMESQU, vag_IMDIRE)
        ' Each way is a full copy, starting on a new page. If QtdVia is 0 the loop is skipped, but
        ' EndDoc still runs and the function returns True.
        For var_QtdVia As Short = 1 To QtdVia
            mdg_ImprimeCabecalhoRelatorio(MedNum, vag_CTPMED(MedNum))
            Dim var_AltRod As Short
            ' The footer height and the date/doctor block height are measured before the body is
            ' printed. The page-break test reserves this space at the bottom of every page.
            var_AltRod = mdg_AlturaRodapeRelatorio(MedNum, vag_CTPMED(MedNum))
            Dim var_AltDta As Short
            var_AltDta = mdg_AlturaDataCidadeMedico(MedNum, 0)
            ' The body font is set before splitting and aligning the text, so the TextHeight calls
            ' in this block measure body-font lines.
            mdg_ConfiguraFonteGeral()
            Dim TexJus
            TexJus = mdg_JustificaTextoLinha(TexImp, vag_LARPAG) 'Aqui foi agrupado os paragrafos de mesmo estilo
            ' The title and body start at the Y returned here. It is derived from the justified
            ' lines, the reserved bottom heights, the alignment setting vag_ALIVER and the spacing
            ' vag_ESPLIN.
            printer.CurrentY = mdg_AlinhaTextoVertical(TexJus, var_AltDta, var_AltRod, vag_ALIVER, vag_ESPLIN) 'Cabeçalho + Suplementar ALIVER
            mdg_ConfiguraFonteTitulo()
            mdg_ImprimeCentro(TitImp)
            printer.Print()
            ' Adds half a line height scaled by the line spacing below the title. For example, a
            ' TextHeight of 20 and vag_ESPLIN of 2 add 20 units.
            printer.CurrentY = printer.CurrentY + (printer.TextHeight("X") / 2) * vag_ESPLIN
            Dim var_NulPar As Short
            mdg_ConfiguraFonteGeral()
            ' Lines are read from index 1 up to UBound, so any element at index 0 is not printed.
            For var_NulPar = 1 To UBound(TexJus)
                ' The test runs before each line is printed. For example, with ALTPAG 1000, footer
                ' 80, date block 60 and TextHeight 20 the limit is 840. A line starting at 845
                ' moves to a new page first.
                If printer.CurrentY > vag_ALTPAG - var_AltRod - var_AltDta - printer.TextHeight("X") Then
                    ' Right-aligns the marker by starting it one text width left of the page
                    ' width.
                    printer.CurrentX = vag_LARPAG - printer.TextWidth("continua...")
                    printer.Print("continua...")
                    mdg_ImprimeRodapeRelatorio(MedNum, vag_CTPMED(MedNum))
                    printer.NewPage()
                    mdg_ImprimeCabecalhoRelatorio(MedNum, vag_CTPMED(MedNum))
                    printer.Print()
                    mdg_ConfiguraFonteTitulo()
                    mdg_ImprimeCentro(TitImp)
                    printer.Print()
                    printer.CurrentY = printer.CurrentY + (printer.TextHeight("X") / 2) * vag_ESPLIN
                    mdg_ConfiguraFonteGeral()
                    printer.CurrentX = vag_LARPAG - printer.TextWidth("...continuação")
                    printer.Print("...continuação")
                    printer.Print()
                    printer.Print()
                End If

                printer.Print(TexJus(var_NulPar))
                printer.CurrentY = printer.CurrentY + (printer.TextHeight("X") / 2) * vag_ESPLIN
            Next
            ' Leaves a plain half-line gap, not scaled by the spacing, before the date/doctor
            ' block.
            printer.CurrentY = printer.CurrentY + (printer.TextHeight("X") / 2)

            mdg_ImprimeDataCidadeMedico(DatImp, MedNum, 0, var_AltDta, var_AltRod)
            mdg_ImprimeRodapeRelatorio(MedNum, vag_CTPMED(MedNum))
            ' A new page is started only between copies, so the last copy leaves no blank trailing
            ' page. For example, QtdVia=3 calls NewPage twice.
            If QtdVia > var_QtdVia Then
                printer.NewPage()
            End If
        Next
        printer.EndDoc()
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
        mdg_ImprimirRelatorio = True
        Exit Function

TrataErro:
        ' If mdg_TrataErro returns True, Resume retries the statement that failed. Otherwise the
        ' function returns False and restores the message line and the cursor.
        If mdg_TrataErro(Err.Number, Err.Description, "Relatório") Then : Resume : End If
        mdg_ImprimirRelatorio = False
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default

    End Function

    Public Function mdg_ImprimirTermoLGPD(ByRef TitImp As String, ByRef TexImp As String, ByRef DatImp As Date, ByRef MedNum As Short, ByRef PacNom As String, ByRef PacCPF As String, ByRef QtdVia As Short) As Boolean

        On Error GoTo TrataErro

        Cursor.Current = Cursors.WaitCursor

        mdg_MostraMensagem(" Imprimindo")
        mdg_ImprimirTermoLGPD = False
        mdg_InicializaImpressora(vag_IPTIPO, vag_IORETR, vag_IMSUPE, vag_IMINFE, vag_IMESQU, vag_IMDIRE)
        For var_QtdVia As Short = 1 To QtdVia
            Dim var_AltRod As Short
            ' A MedNum of 0 prints header and footer variant (1, 1) instead of looking up
            ' vag_CTPMED. The same choice is repeated at every page break and at the end.
            If MedNum <> 0 Then
                mdg_ImprimeCabecalhoRelatorio(MedNum, vag_CTPMED(MedNum))
                var_AltRod = mdg_AlturaRodapeRelatorio(MedNum, vag_CTPMED(MedNum))
            Else
                mdg_ImprimeCabecalhoRelatorio(1, 1)
                var_AltRod = mdg_AlturaRodapeRelatorio(1, 1)
            End If
            mdg_ConfiguraFonteGeral()
            ' The justified term text is cached in vag_TJLGPD and built only when it is Nothing.
            ' Later copies and later calls reuse those lines without re-splitting TexImp.
            If IsNothing(vag_TJLGPD) Then
                vag_TJLGPD = mdg_JustificaTextoLinha(TexImp, vag_LARPAG) 'Aqui foi agrupado os paragrafos de mesmo estilo
            End If

            Dim TexJus As Object = vag_TJLGPD

            ' Reserves seven body-line heights for the patient date/name/CPF block, for example
            ' 140 units when TextHeight is 20. Both the starting position and the page-break limit
            ' use it.
            Dim var_AltDta As Short = printer.TextHeight("X") * 7 'Aqui foi definido para a impressao sempre no fim da impressao a partir do Alinhamento vertical

            printer.CurrentY = mdg_AlinhaTextoVertical(TexJus, var_AltDta, var_AltRod, vag_ALIVER, vag_ESPLIN) 'Cabeçalho + Suplementar ALIVER
            mdg_ConfiguraFonteTitulo()
            mdg_ImprimeCentro(TitImp)
            printer.Print()
            printer.CurrentY = printer.CurrentY + (printer.TextHeight("X") / 2) * vag_ESPLIN
            Dim var_NulPar As Short
            mdg_ConfiguraFonteGeral()
            For var_NulPar = 1 To UBound(TexJus)
                ' Uses the same break rule as the report, with the fixed seven-line reserve as the
                ' bottom block height.
                If printer.CurrentY > vag_ALTPAG - var_AltRod - var_AltDta - printer.TextHeight("X") Then
                    printer.CurrentX = vag_LARPAG - printer.TextWidth("continua...")
                    printer.Print("continua...")
                    If MedNum <> 0 Then
                        mdg_ImprimeRodapeRelatorio(MedNum, vag_CTPMED(MedNum))
                    Else
                        mdg_ImprimeRodapeRelatorio(1, 1)
                    End If
                    printer.NewPage()
                    If MedNum <> 0 Then
                        mdg_ImprimeCabecalhoRelatorio(MedNum, vag_CTPMED(MedNum))
                    Else
                        mdg_ImprimeCabecalhoRelatorio(1, 1)
                    End If
                    printer.Print()
                    mdg_ConfiguraFonteTitulo()
                    mdg_ImprimeCentro(TitImp)
                    printer.Print()
                    printer.CurrentY = printer.CurrentY + (printer.TextHeight("X") / 2) * vag_ESPLIN
                    mdg_ConfiguraFonteGeral()
                    printer.CurrentX = vag_LARPAG - printer.TextWidth("...continuação")
                    printer.Print("...continuação")
                    printer.Print()
                    printer.Print()
                End If

                printer.Print(TexJus(var_NulPar))
                printer.CurrentY = printer.CurrentY + (printer.TextHeight("X") / 2) * vag_ESPLIN
            Next

            printer.CurrentY = printer.CurrentY + (printer.TextHeight("X") / 2)


            ' Prints the closing block with the patient's name and CPF instead of the doctor data,
            ' within the reserved heights.
            mdg_ImprimeDataCidadePaciente(DatImp, PacNom, PacCPF, var_AltDta, var_AltRod)

            If MedNum <> 0 Then
                mdg_ImprimeRodapeRelatorio(MedNum, vag_CTPMED(MedNum))
            Else
                mdg_ImprimeRodapeRelatorio(1, 1)
            End If
            If QtdVia > var_QtdVia Then
                printer.NewPage()
            End If
        Next
        printer.EndDoc()
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
        mdg_ImprimirTermoLGPD = True
        Exit Function

TrataErro:
        ' Same retry-or-fail handling, with the context label "TermoLGPD".
        If mdg_TrataErro(Err.Number, Err.Description, "TermoLGPD") Then : Resume : End If
        mdg_ImprimirTermoLGPD = False
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default

    End Function
    Public Function mdg_ImprimirRecibo(ByRef TitImp As String, ByRef TexImp As String, ByRef DatImp As Date, ByRef MedNum As Short, ByRef TipCab As Short, ByRef QtdVia As Short) As Boolean

        On Error GoTo TrataErro

        Cursor.Current = Cursors.WaitCursor

        mdg_MostraMensagem(" Imprimindo Recibo")
        mdg_ImprimirRecibo = False
        mdg_InicializaImpressora(vag_IPTIPO, vag_IORETR, vag_IMSUPE, vag_IMINFE, vag_IMESQU, vag_IMDIRE)
        For var_QtdVia As Short = 1 To QtdVia
            ' The receipt takes its header/footer variant from TipCab instead of
            ' vag_CTPMED(MedNum). The same TipCab sizes the date/doctor block, where the report
            ' passes 0.
            mdg_ImprimeCabecalhoRelatorio(MedNum, TipCab)
            Dim var_AltRod As Short
            var_AltRod = mdg_AlturaRodapeRelatorio(MedNum, TipCab)
            Dim var_AltDta As Short
            var_AltDta = mdg_AlturaDataCidadeMedico(MedNum, TipCab)
            mdg_ConfiguraFonteGeral()
            Dim TexJus
            ' The text is re-justified on every copy, unlike the cached LGPD lines.
            TexJus = mdg_JustificaTextoLinha(TexImp, vag_LARPAG) 'Aqui foi agrupado os paragrafos de mesmo estilo
            printer.CurrentY = mdg_AlinhaTextoVertical(TexJus, var_AltDta, var_AltRod, vag_ALIVER, vag_ESPLIN) 'Cabeçalho + Suplementar ALIVER
            mdg_ConfiguraFonteTitulo()
            mdg_ImprimeCentro(TitImp)
            printer.Print()
            printer.CurrentY = printer.CurrentY + (printer.TextHeight("X") / 2) * vag_ESPLIN
            Dim var_NulPar As Short
            mdg_ConfiguraFonteGeral()
            For var_NulPar = 1 To UBound(TexJus)
                ' Page-break rule as above. The reserved heights here come from the receipt's own
                ' TipCab layout.
                If printer.CurrentY > vag_ALTPAG - var_AltRod - var_AltDta - printer.TextHeight("X") Then
                    printer.CurrentX = vag_LARPAG - printer.TextWidth("continua...")
                    printer.Print("continua...")
                    mdg_ImprimeRodapeRelatorio(MedNum, TipCab)
                    printer.NewPage()
                    mdg_ImprimeCabecalhoRelatorio(MedNum, TipCab)
                    printer.Print()
                    mdg_ConfiguraFonteTitulo()
                    mdg_ImprimeCentro(TitImp)
                    printer.Print()
                    printer.CurrentY = printer.CurrentY + (printer.TextHeight("X") / 2) * vag_ESPLIN
                    mdg_ConfiguraFonteGeral()
                    printer.CurrentX = vag_LARPAG - printer.TextWidth("...continuação")
                    printer.Print("...continuação")
                    printer.Print()
                    printer.Print()
                End If

                printer.Print(TexJus(var_NulPar))
                printer.CurrentY = printer.CurrentY + (printer.TextHeight("X") / 2) * vag_ESPLIN
            Next
            printer.CurrentY = printer.CurrentY + (printer.TextHeight("X") / 2)

            ' The closing date/city/doctor block uses TipCab and the heights measured earlier, so
            ' it lands in the space the body loop left free.
            mdg_ImprimeDataCidadeMedico(DatImp, MedNum, TipCab, var_AltDta, var_AltRod)
            mdg_ImprimeRodapeRelatorio(MedNum, TipCab)
            If QtdVia > var_QtdVia Then
                printer.NewPage()
            End If
        Next
        printer.EndDoc()
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default
        mdg_ImprimirRecibo = True
        Exit Function

TrataErro:
        ' Retry-or-fail handling again; on failure the result stays False and EndDoc is not
        ' reached.
        If mdg_TrataErro(Err.Number, Err.Description, " ") Then : Resume : End If
        mdg_ImprimirRecibo = False
        mdg_MostraMensagem("")
        Cursor.Current = Cursors.Default

    End Function


End Module
