' Sets up and drives report printing on one shared VB6-compatibility Printer object. The
' initialisation routines put the printer in twips and turn margins given in millimetres into
' scale offsets, so that coordinate (0,0) lands on the top-left margin corner. They also store the
' usable page height and width in vag_ALTPAG and vag_LARPAG. The font routines copy global font
' settings onto the printer, and the header routine uses them to print up to three header lines, a
' logo and separator rules. The rules read vag_LARPAG, so an initialisation routine has to run
' first for their width to match the page.
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Module FuncoesImpressao

    ''' <summary>
    ''' Every routine in the module reads and changes this one public Printer instance, so font,
    ''' scale and CurrentY set by one call carry over into the next.
    ''' </summary>
    Public printer As New Printer()

    Dim TamCar As Short
    Dim TexLin() As String
    Dim LinNum As Integer
    Dim Controle As Boolean
    Dim HorAge As Short
    Dim DiaSem As Short
    Dim DisAli As Short
    Dim MedAnt As Short
    Dim ValRec As Decimal
    Dim TotMed As Decimal
    Dim TotRec As Decimal
    Dim DataIn As Integer
    Dim DataFi As Integer
    Dim Pto1Y As Short
    Dim Pto2Y As Short
    Dim ConAnt As Short

    Dim ValHis As Decimal
    Dim TotHis As Decimal

    Dim TotMedPar As Decimal
    Dim TotMedCon As Decimal
    Dim TotMedGer As Decimal
    Dim TotGerPar As Decimal
    Dim TotGerCon As Decimal
    Dim TotGerGer As Decimal
    Dim TotMedParMed As Decimal
    Dim TotMedConMed As Decimal
    Dim TotMedGerMed As Decimal
    Dim TotGerParMed As Decimal
    Dim TotGerConMed As Decimal
    Dim TotGerGerMed As Decimal

    Public Sub mdg_ConfiguraImpressora()
        ' Any error while showing the dialog jumps to the empty handler, so the sub simply
        ' returns.
        On Error GoTo TrataErro
        frmMDI_Sistema.PrintDialog.ShowDialog()
        Exit Sub
TrataErro:
    End Sub

    Public Sub mdg_InicializaImpressora(ByRef Papel As Short, ByRef Retrato As Boolean, ByRef MargeS As Short, ByRef MargeI As Short, ByRef MargeE As Short, ByRef MargeD As Short)

        'Seleciona o tamanho da fonte e a escala para polegada
        On Error GoTo TrataErro
        ' ScaleMode 1 is twips (1440 per inch). All constants below assume this unit, as does the
        ' 56.7 factor, which is about the number of twips in a millimetre.
        printer.ScaleMode = 1

        'Configurações para o papel, orientado as impressoras laser padrões
        Select Case Papel
            Case 0
                printer.PaperSize = 1
                'Carta 215,9 x 279,4
            Case 1
                printer.PaperSize = 9
                'A4 210 x 297
            Case 2
                'Seleciona um papel de tamanho customizado pelo usuário
                'Funciona corretamente apenas com a impressora EPSON LX 300+ II
        End Select

        If Retrato Then
            printer.Orientation = 1
        Else
            printer.Orientation = 2
        End If

        Dim MedIpa As Integer
        Dim MedIpe As Integer
        Dim VarMar As Integer
        Dim MedFag As Integer
        Dim MedFae As Integer

        Dim VAR_ALTCAR As Integer = printer.ScaleHeight
        Dim VAR_LARCAR As Integer = printer.ScaleWidth
        Dim VAR_MARCHL As Integer
        Dim VAR_MARCHP As Integer

        ' VAR_MARCHL and VAR_MARCHP are the printable extent minus the paper extent, in twips.
        ' They are normally negative, and they reduce the margins by the part the printer cannot
        ' reach. Letter is 12240 x 15840 twips (8.5 x 11 inches). In portrait, the whole height
        ' difference goes to the bottom and the width difference is split between both sides. In
        ' landscape, the height difference is halved and the full width difference is kept.
        Select Case printer.PaperSize
            Case 1
                If Retrato Then
                    VAR_MARCHL = VAR_ALTCAR - 15840
                    VAR_MARCHP = (VAR_LARCAR - 12240) / 2
                Else
                    VAR_MARCHL = (VAR_ALTCAR - 12240) / 2
                    VAR_MARCHP = VAR_LARCAR - 15840
                End If
            Case 9
                If Retrato Then
                    VAR_MARCHL = VAR_ALTCAR - 16920
                    VAR_MARCHP = (VAR_LARCAR - 11880) / 2
                Else
                    VAR_MARCHL = (VAR_ALTCAR - 11880) / 2
                    VAR_MARCHP = VAR_LARCAR - 16920
                End If
            ' A custom size comes from vag_IPALTU and vag_IPLARG, scaled by the same 56.7 factor
            ' as the margins.
            Case Else
                If Retrato Then
                    VAR_MARCHL = VAR_ALTCAR - (vag_IPALTU * 56.7)
                    VAR_MARCHP = (VAR_LARCAR - (vag_IPLARG * 56.7)) / 2
                Else
                    VAR_MARCHL = (VAR_ALTCAR - (vag_IPALTU * 56.7)) / 2
                    VAR_MARCHP = VAR_LARCAR - (vag_IPLARG * 56.7)
                End If
        End Select

        'Assegurar as margens sejam iguais em ambas situações
        If Retrato Then
            MedIpa = Int(MargeS * 56.7)
            MedIpe = Int(MargeI * 56.7) + VAR_MARCHL
            MedFag = Int(MargeE * 56.7) + VAR_MARCHP
            MedFae = Int(MargeD * 56.7) + VAR_MARCHP
        Else
            MedIpa = Int(MargeS * 56.7) + VAR_MARCHL
            MedIpe = Int(MargeI * 56.7) + VAR_MARCHL
            MedFag = Int(MargeE * 56.7)
            MedFae = Int(MargeD * 56.7) + VAR_MARCHP
        End If

        ' A correction larger than the requested margin would make the value negative. Clamping it
        ' to 0 keeps the usable size computed next from exceeding the printable extent.
        MedIpa = IIf(MedIpa < 0, 0, MedIpa)
        MedIpe = IIf(MedIpe < 0, 0, MedIpe)
        MedFag = IIf(MedFag < 0, 0, MedFag)
        MedFae = IIf(MedFae < 0, 0, MedFae)

        ' The usable page size is kept in globals for other routines. With the example above,
        ' vag_ALTPAG = 15000 - 1428 = 13572 and vag_LARPAG = 11760 - 1220 = 10540.
        vag_ALTPAG = printer.ScaleHeight - (MedIpa + MedIpe)
        vag_LARPAG = printer.ScaleWidth - (MedFag + MedFae)

        ' Moving the origin by the negative top and left margins makes (0,0) the top-left margin
        ' corner, so CurrentY 0 starts output at the top margin.
        printer.ScaleTop = -MedIpa
        printer.ScaleLeft = -MedFag
        printer.CurrentY = 0

        Exit Sub
TrataErro:
        ' When mdg_TrataErro returns True, Resume retries the failing statement. Otherwise the sub
        ' ends without finishing the setup.
        If mdg_TrataErro(Err.Number, Err.Description, "Impressora") Then : Resume : End If
    End Sub

    ''' <summary>
    ''' Uses the same margin and scale computation as mdg_InicializaImpressora, but Papel is ignored
    ''' and neither PaperSize nor Orientation is set. The result therefore depends on the printer's
    ''' current paper and orientation, while Retrato still selects the margin formulas.
    ''' </summary>
    Public Sub mdg_InicializaImpressoraReduzida(ByRef Papel As Short, ByRef Retrato As Boolean, ByRef MargeS As Short, ByRef MargeI As Short, ByRef MargeE As Short, ByRef MargeD As Short)

        'Seleciona o tamanho da fonte e a escala para polegada
        On Error GoTo TrataErro
        printer.ScaleMode = 1

        Dim MedIpa As Integer
        Dim MedIpe As Integer
        Dim VarMar As Integer
        Dim MedFag As Integer
        Dim MedFae As Integer

        Dim VAR_ALTCAR As Integer = printer.ScaleHeight
        Dim VAR_LARCAR As Integer = printer.ScaleWidth
        Dim VAR_MARCHL As Integer
        Dim VAR_MARCHP As Integer

        ' The paper dimensions follow whatever PaperSize the printer already has.
        Select Case printer.PaperSize
            Case 1
                If Retrato Then
                    VAR_MARCHL = VAR_ALTCAR - 15840
                    VAR_MARCHP = (VAR_LARCAR - 12240) / 2
                Else
                    VAR_MARCHL = (VAR_ALTCAR - 12240) / 2
                    VAR_MARCHP = VAR_LARCAR - 15840
                End If
            Case 9
                If Retrato Then
                    VAR_MARCHL = VAR_ALTCAR - 16920
                    VAR_MARCHP = (VAR_LARCAR - 11880) / 2
                Else
                    VAR_MARCHL = (VAR_ALTCAR - 11880) / 2
                    VAR_MARCHP = VAR_LARCAR - 16920
                End If
            Case Else
                If Retrato Then
                    VAR_MARCHL = VAR_ALTCAR - (vag_IPALTU * 56.7)
                    VAR_MARCHP = (VAR_LARCAR - (vag_IPLARG * 56.7)) / 2
                Else
                    VAR_MARCHL = (VAR_ALTCAR - (vag_IPALTU * 56.7)) / 2
                    VAR_MARCHP = VAR_LARCAR - (vag_IPLARG * 56.7)
                End If
        End Select

        'Assegurar as margens sejam iguais em ambas situações
        If Retrato Then
            MedIpa = Int(MargeS * 56.7)
            MedIpe = Int(MargeI * 56.7) + VAR_MARCHL
            MedFag = Int(MargeE * 56.7) + VAR_MARCHP
            MedFae = Int(MargeD * 56.7) + VAR_MARCHP
        Else
            MedIpa = Int(MargeS * 56.7) + VAR_MARCHL
            MedIpe = Int(MargeI * 56.7) + VAR_MARCHL
            MedFag = Int(MargeE * 56.7)
            MedFae = Int(MargeD * 56.7) + VAR_MARCHP
        End If

        MedIpa = IIf(MedIpa < 0, 0, MedIpa)
        MedIpe = IIf(MedIpe < 0, 0, MedIpe)
        MedFag = IIf(MedFag < 0, 0, MedFag)
        MedFae = IIf(MedFae < 0, 0, MedFae)

        vag_ALTPAG = printer.ScaleHeight - (MedIpa + MedIpe)
        vag_LARPAG = printer.ScaleWidth - (MedFag + MedFae)

        printer.ScaleTop = -MedIpa
        printer.ScaleLeft = -MedFag
        printer.CurrentY = 0

        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Impressora") Then : Resume : End If
    End Sub

    Public Sub mdg_ConfiguraFonteCabecalho1()
        printer.FontName = vag_FNOMC1
        printer.FontSize = vag_FTAMC1
        printer.FontBold = vag_FNEGC1
        printer.FontItalic = vag_FITAC1
        printer.FontUnderline = vag_FSUBC1
        printer.FontStrikethru = vag_FRISC1
        printer.ForeColor = RGB(vag_FCORC1.R, vag_FCORC1.G, vag_FCORC1.B)
    End Sub

    Public Sub mdg_ConfiguraFonteCabecalho2()
        printer.FontName = vag_FNOMC2
        printer.FontSize = vag_FTAMC2
        printer.FontBold = vag_FNEGC2
        printer.FontItalic = vag_FITAC2
        printer.FontUnderline = vag_FSUBC2
        printer.FontStrikethru = vag_FRISC2
        printer.ForeColor = RGB(vag_FCORC2.R, vag_FCORC2.G, vag_FCORC2.B)
    End Sub

    Public Sub mdg_ConfiguraFonteTitulo()
        printer.FontName = vag_FNOMTI
        printer.FontSize = vag_FTAMTI
        printer.FontBold = vag_FNEGTI
        printer.FontItalic = vag_FITATI
        printer.FontUnderline = vag_FSUBTI
        printer.FontStrikethru = vag_FRISTI
        printer.ForeColor = RGB(vag_FCORTI.R, vag_FCORTI.G, vag_FCORTI.B)
    End Sub

    Public Sub mdg_ConfiguraFonteGeral()
        printer.FontName = vag_FNOMGE
        printer.FontSize = vag_FTAMGE
        printer.FontBold = vag_FNEGGE
        printer.FontItalic = vag_FITAGE
        printer.FontUnderline = vag_FSUBGE
        printer.FontStrikethru = vag_FRISGE
        printer.ForeColor = RGB(vag_FCORGE.R, vag_FCORGE.G, vag_FCORGE.B)
    End Sub

    ''' <summary>
    ''' Unlike the routines above, the colour arrives as a ready Short and is assigned directly,
    ''' without RGB.
    ''' </summary>
    Public Sub mdg_ConfiguraFonte(ByRef Nome As String, ByRef Tamanho As Single, ByRef Negrito As Boolean, ByRef Italico As Boolean, ByRef Subescrito As Boolean, ByRef Riscado As Boolean, ByRef COR As Short)
        printer.FontName = Nome
        printer.FontSize = Tamanho
        printer.FontBold = Negrito
        printer.FontItalic = Italico
        printer.FontUnderline = Subescrito
        printer.FontStrikethru = Riscado
        printer.ForeColor = COR
    End Sub

    ''' <summary>
    ''' Prints the header for entry MedNum at the top of the current page and leaves CurrentY below
    ''' it. TipCab 1 uses the licensee's name and number, and TipCab 2 uses the entry's title, name
    ''' and CPF. TipCab 0 returns right after resetting CurrentY, so no logo or rules are printed
    ''' either.
    ''' </summary>
    Public Sub mdg_ImprimeCabecalhoRelatorio(ByRef MedNum As Short, ByRef TipCab As Short)

        Dim VAR_TIPSOC As String = ""
        Dim VAR_CPFCGC As String = ""
        Dim VAR_TXTMED(2) As String
        Dim VAR_CABINI As Object
        Dim VAR_LOGFAI As Short
        Dim LinhasBranco As Short
        Dim Contador As Short
        Dim LinhaDupla As Short
        Dim vaf_CADEND As DAO.Recordset
        Dim VAR_TIPEND As String
        Dim VAR_LINMED As Short
        Dim VAR_LOGMED As Short

        ' An entry whose vag_CTPMED is 0 gets no header at all, and CurrentY is left untouched.
        If vag_CTPMED(MedNum) = 0 Then Exit Sub
        'Tratamento padrão de cabeçalho e logotipo

        'Imprime cabeçalho
        If vag_ICABEC Then

            printer.CurrentY = 0
            printer.Write("")

            Select Case TipCab
                Case 0
                    Exit Sub
                Case 1
                    VAR_TIPSOC = vag_USULIC

                    'Emite Relatórios de CNPJ
                    If Not Trim(vag_CGCLIC) = Trim(vag_CPFMED(MedNum)) Then
                        VAR_CPFCGC = "C.G.C.: " & Trim(vag_CGCLIC)
                    Else
                        VAR_CPFCGC = "C.P.F.: " & Trim(vag_CGCLIC)
                    End If

                Case 2
                    VAR_TIPSOC = vag_TDRMED(vag_SEXMED(MedNum)) & " " & vag_NOMMED(MedNum)
                    VAR_CPFCGC = "C.P.F.: " & Trim(vag_CPFMED(MedNum))
            End Select

            ' Each of the three header lines picks its content by its code in vag_ICABLI: 0 blank,
            ' 1 name, 2 address, 3 phones, 4 e-mail and home page, 5 tax number, 6 the three title
            ' parts, 7 free text from vag_ICABTX. Codes outside 0 to 7 leave the line empty.
            For I As Short = 0 To 2
                Select Case vag_ICABLI(I)
                    Case 0
                        VAR_TXTMED(I) = ""
                    Case 1
                        VAR_TXTMED(I) = VAR_TIPSOC
                    Case 2
                        ' A street type of 0 means none; any other value is looked up by number in
                        ' TipoLogradouro to get its description.
                        If Not IsDBNull(vag_ENDTIP) And Not vag_ENDTIP = 0 Then
                            vaf_CADEND = mdg_LocalizaBDNumero("TipoLogradouro", vag_ENDTIP)
                            VAR_TIPEND = vaf_CADEND.Fields("Descricao").Value
                        Else
                            VAR_TIPEND = ""
                        End If
                        ' Empty parts are dropped along with their separators. For example, with
                        ' only street "A", number "10" and city "X", the line is "A 10  - X".
                        VAR_TXTMED(I) = IIf(VAR_TIPEND <> "", VAR_TIPEND & " ", "") & vag_ENDLIC & " " & IIf(vag_ENDNUM <> "", vag_ENDNUM & " ", "") & IIf(vag_ENDCOM <> "", vag_ENDCOM & " ", "") & IIf(vag_BAILIC <> "", " - " & vag_BAILIC, "") & IIf(vag_CEPLIC <> "", " - CEP: " & vag_CEPLIC, "") & IIf(vag_CIDLIC <> "", " - " & vag_CIDLIC, "") & IIf(vag_ESTLIC <> "", " - " & vag_ESTLIC, "")
                    Case 3
                        VAR_TXTMED(I) = "Tel.: " & vag_TE1LIC & IIf(Len(vag_TE2LIC) <> 0, " / " & vag_TE2LIC, "") & IIf(Len(vag_FAXLIC) <> 0, " / Fax.: " & vag_FAXLIC, "")
                    Case 4
                        VAR_TXTMED(I) = IIf(Len(vag_EMALIC) <> 0, "e-mail: " & vag_EMALIC, "") & IIf(Len(vag_HPGLIC) <> 0, " / home-page: " & vag_HPGLIC, "")
                    Case 5
                        VAR_TXTMED(I) = VAR_CPFCGC
                    Case 6
                        VAR_TXTMED(I) = vag_TITMED(MedNum, 1) & " " & vag_TITMED(MedNum, 2) & " " & vag_TITMED(MedNum, 3)
                    Case 7
                        VAR_TXTMED(I) = vag_ICABTX(I)
                End Select
            Next I

            ' Lines that are empty after trimming take no space. Only a non-empty first line is
            ' preceded by a blank Print and uses header font 1; the other lines use font 2.
            ' vag_ICABAL selects left, centre or right alignment.
            For I As Short = 0 To 2
                If Len(Trim(VAR_TXTMED(I))) <> 0 Then
                    If I = 0 Then
                        printer.Print("")
                        mdg_ConfiguraFonteCabecalho1()
                    Else
                        mdg_ConfiguraFonteCabecalho2()
                    End If

                    Select Case vag_ICABAL
                        Case 0
                            mdg_ImprimeEsquerda(VAR_TXTMED(I))
                        Case 1
                            mdg_ImprimeCentro(VAR_TXTMED(I))
                        Case 2
                            mdg_ImprimeDireita(VAR_TXTMED(I))
                    End Select
                End If

            Next I
            ' Records where the text header ended, so it can be compared with the end of the logo
            ' below.
            VAR_CABINI = printer.CurrentY

        Else
            VAR_CABINI = 0
        End If

        'Imprime logotipo
        If vag_ILOGOT Then
            ' The result of mdg_ImprimeLogotipo is treated as a vertical position, the bottom of
            ' the logo.
            VAR_LOGFAI = mdg_ImprimeLogotipo()
        Else
            VAR_LOGFAI = 0
        End If

        ' Output resumes 60 twips below whichever of the text header and logo reaches lower. For
        ' example, a header ending at 900 and a logo at 1200 gives CurrentY 1260.
        If vag_ICABEC Or vag_ILOGOT Then
            If VAR_LOGFAI > VAR_CABINI Then
                printer.CurrentY = VAR_LOGFAI
            Else
                printer.CurrentY = VAR_CABINI
            End If
            printer.CurrentY = printer.CurrentY + 60
        End If

        ' Draws vag_ICABBA groups, each made of vag_ICABBE stacked one-twip rules, with 28 twips
        ' between groups. The rules run from 100 twips left of the margin to 100 twips past
        ' vag_LARPAG. For example, 2 groups of 3 starting at Y move CurrentY to Y+62, and the
        ' final 60 brings it to Y+122.
        If vag_ICABEC And vag_ICABBA <> 0 Then
            For LinhasBranco = 1 To vag_ICABBA
                For Contador = 1 To vag_ICABBE
                    printer.Line(-100, printer.CurrentY, (vag_LARPAG + 100), printer.CurrentY, -1, False, False)
                    printer.CurrentY = printer.CurrentY + 1
                Next Contador
                printer.CurrentY = printer.CurrentY + 28
            Next LinhasBranco
            printer.CurrentY = printer.CurrentY + 60
        End If

    End Sub

End Module
