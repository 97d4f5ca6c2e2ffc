' Prints the bottom-of-page and signature parts of reports through the shared VB6-compatible
' printer object. Each routine places a line by setting CurrentX/CurrentY from the module-level
' page width and height before calling Print. The three alignment helpers work out an X from the
' text width and are reused by the general footer and by the configurable report footer. The
' report footer and the doctor's date/signature block each have a height function that uses the
' same rules, so space can be reserved before drawing. The logo routine draws an image at the top
' of the page and returns its scaled height.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility

Partial Module FuncoesImpressao

    '*** Objeto Miscrosoft VB6 Printing (PowerPack)

    Public Sub mdg_ImprimeRodapeGeral(ByRef ImpPag As Boolean)
        Dim Imp As Integer
        Dim Msg, Msg1 As String

        Msg = "RaltaZa - Versão 2021 4.0 (Dez/21) - Sistema para Consultórios e Clínicas Médicas - Tel.: +55 11 90000-0000"
        Msg1 = ""
        ' Msg1 joins the home-page and e-mail parts, and the IIf guards leave out any part whose
        ' text is blank.
        Msg1 = Msg1 & IIf(Trim("www.software.example") = "", "", "Home-Page: www.software.example  ")
        Msg1 = Msg1 & IIf(Trim("suporte@software.example") = "", "", " / E-Mail: suporte@software.example")

        ' The small italic font has to be set before TextHeight is measured on the next line,
        ' because TextHeight uses the current font.
        printer.FontSize = 7
        printer.FontItalic = True
        ' The footer starts three text lines above the page bottom, which leaves room for the rule
        ' and two message lines; with vag_ALTPAG 16000 and a text height of 100, Y starts at
        ' 15700.
        Imp = vag_ALTPAG - (printer.TextHeight("X") * 3)
        printer.CurrentY = Imp
        mdg_ImprimeLinha()
        ' The Y just below the rule is saved so that the page number can share the line with Msg.
        Imp = printer.CurrentY
        mdg_ImprimeCentro(Msg)
        If ImpPag Then
            ' Print at the line above moved Y down one line, so Y is reset to put the page number
            ' beside Msg.
            printer.CurrentY = Imp
            ' The format "##00" pads to at least two digits, so page 3 prints as "Pag. 03".
            mdg_ImprimeDireita("Pag. " & Format(printer.Page, "##00"))
        End If
        mdg_ImprimeCentro(Msg1)
    End Sub


    Public Function mdg_ImprimeLogotipo() As Short

        ' The function returns 0 when the logo file is missing.
        mdg_ImprimeLogotipo = 0

        'Verifica se o arquivo do logotipo existe
        If Dir(vag_ILGLOC & "\" & vag_ILGNOM) <> "" Then
            'Seta a escala de impressao para visualizar o logotipo sem distorcões
            printer.ScaleMode = 1
            ' The logo is always drawn from the top of the page.
            printer.CurrentY = 0

            ' Only the image's Width and Height are read, and the image is disposed once the
            ' height has been returned.
            Dim RelatLogo As System.Drawing.Image = System.Drawing.Image.FromFile(vag_ILGLOC & IO.Path.DirectorySeparatorChar & vag_ILGNOM)
            Dim PosX As Integer
            Select Case vag_ILGPOS
                Case 0 'Posição na Esquerda
                    ' The margins vag_IMESQU, vag_IMDIRE and vag_IMSUPE are each multiplied by the
                    ' same 56.7 factor.
                    PosX = vag_IMESQU * 56.7
                Case 1 'Posição no Centro
                    ' Example: a width of 96 gives about 1440, so X = (vag_LARPAG - 1440) / 2 + 1.
                    PosX = ((vag_LARPAG - (RelatLogo.Width * 0.26458 * 56.7)) / 2) + 1
                Case 2 'Posição na Direita
                    ' The logo is right-aligned by taking the scaled image width and the scaled
                    ' right margin off the page width.
                    PosX = (vag_LARPAG - (RelatLogo.Width * 0.26458 * 56.7)) + 1 - (vag_IMDIRE * 56.7)
            End Select
            printer.PaintPicture(RelatLogo, PosX, vag_IMSUPE * 56.7)

            ' 0.26458 * 56.7 is about 15 per pixel, so a height of 100 returns about 1500. Heights
            ' above about 2184 are capped at the Short maximum.
            mdg_ImprimeLogotipo = Math.Min(RelatLogo.Height * 0.26458 * 56.7, Short.MaxValue)
            ' Dispose comes after the Height read on the line above, so the returned value is
            ' already set.
            RelatLogo.Dispose()
            mdg_InicializaImpressoraReduzida(vag_IPTIPO,
                    vag_IORETR, vag_IMSUPE, vag_IMINFE, vag_IMESQU, vag_IMDIRE)
        Else
            ' When the file is missing, the user sees the full path, nothing is drawn and 0 is
            ' returned.
            MsgBox("Logotipo (" & vag_ILGLOC & "\" & vag_ILGNOM & ") inexistente !")
        End If

    End Function

    Public Sub mdg_ImprimeCentro(ByRef Texto As String)
        Dim Imp As Integer

        ' Centring uses (page width - text width) / 2 + 1, so a text of width 3000 on a page of
        ' 11000 starts at X = 4001. Trimming both the measured and the printed text keeps padded
        ' strings centred.
        Imp = ((vag_LARPAG - printer.TextWidth(Trim(Texto))) / 2) + 1
        printer.CurrentX = Imp
        printer.Print(Trim(Texto))

    End Sub

    Public Sub mdg_ImprimeEsquerda(ByRef Texto As String)
        Dim Imp As Integer

        ' Left-aligned text always starts at X = 0, whatever margin is set.
        Imp = 0
        printer.CurrentX = Imp
        printer.Print(Trim(Texto))

    End Sub

    Public Sub mdg_ImprimeDireita(ByRef Texto As String)
        Dim Imp As Integer

        ' The right edge of the text ends one unit past vag_LARPAG.
        Imp = vag_LARPAG - printer.TextWidth(Trim(Texto)) + 1
        printer.CurrentX = Imp
        printer.Print(Trim(Texto))

    End Sub

    Public Sub mdg_ImprimeLinha()
        Dim Ind As Short

        ' A gap of 60 units sits above and below the rule.
        printer.CurrentY = printer.CurrentY + 60
        ' The rule is drawn as 14 lines, one unit apart, each running 100 units past both page
        ' edges.
        For Ind = 1 To 14
            printer.Line(-100, printer.CurrentY, vag_LARPAG + 100, printer.CurrentY)
            printer.CurrentY = printer.CurrentY + 1
        Next
        printer.CurrentY = printer.CurrentY + 60

    End Sub

    Public Sub mdg_ImprimeDataCidadeMedico(ByRef DatImp As Date, ByRef MedNum As Short, ByRef CGCCPF As Short, ByRef AltDat As Short, ByRef AltRod As Short)
        Dim PosX As Integer
        Dim DataxCidx As String
        Dim DataxCidX_Len As Integer
        Dim NomMedX_Len As Integer

        ' A blank line is added only when the date block, the signature area, the footer and two
        ' more text lines still fit above the page bottom.
        If printer.CurrentY < vag_ALTPAG - AltRod - AltDat - printer.TextHeight("X") * 2 Then printer.Print()

        '*** Verifica a largura de impressão para a data e cidade
        DataxCidx = Trim(vag_CIDLIC) & ", "
        ' The date string is built as "<city>, <day> de <month name> de <year>". The month name
        ' comes from Format "MMMM", so it follows the current culture.
        DataxCidx = DataxCidx & CStr(DatImp.Day)
        DataxCidx = DataxCidx & " de "
        DataxCidx = DataxCidx & Format(DatImp, "MMMM")
        DataxCidx = DataxCidx & " de "
        DataxCidx = DataxCidx & Format(DatImp, "yyyy")
        DataxCidX_Len = printer.TextWidth(DataxCidx)
        NomMedX_Len = printer.TextWidth("Dr  " & vag_NOMMED(MedNum))
        ' PosX follows the wider of the date line and the prefixed doctor name, keeping both 200
        ' units from the right edge. With widths 3000 and 2500 on a page of 11000, PosX is 7800.
        If DataxCidX_Len > NomMedX_Len Then
            PosX = vag_LARPAG - DataxCidX_Len - 200
        Else
            PosX = vag_LARPAG - NomMedX_Len - 200
        End If
        '*** Fim de Verifica a largura de impressão para a data e cidade

        '*** Imprime Data e Cidade
        printer.CurrentX = PosX
        printer.Print(DataxCidx)
        '*** Fim de Imprime Data e Cidade

        '*** Imprime Assinatura
        If printer.CurrentY < vag_ALTPAG - AltRod - AltDat Then
            printer.Print()
            printer.Print()
        Else
            printer.Print()
        End If
        printer.CurrentX = PosX
        ' The signature underline has as many characters as the date string.
        printer.Print(New String("_", Len(DataxCidx)))
        printer.CurrentX = PosX
        ' The identification lines print one size below vag_FTAMGE, and the font size is not put
        ' back here.
        printer.FontSize = vag_FTAMGE - 1
        printer.Print(" " & vag_TDRMED(vag_SEXMED(MedNum)) & " " & vag_NOMMED(MedNum))
        printer.CurrentX = PosX
        printer.Print(" " & vag_CONREG(vag_CRGMED(MedNum)) & "-" & vag_CUFMED(MedNum) & " " & vag_CRMMED(MedNum))
        ' The three optional phone lines print only when non-blank. mdg_AlturaDataCidadeMedico
        ' tests the same three conditions.
        If Len(Trim(vag_TREMED(MedNum))) > 0 Then
            printer.CurrentX = PosX
            printer.Print(" Tel.Res.: " & vag_TREMED(MedNum))
        End If
        If Len(Trim(vag_TCEMED(MedNum))) > 0 Then
            printer.CurrentX = PosX
            printer.Print(" Tel.Cel.: " & vag_TCEMED(MedNum))
        End If
        If Len(Trim(vag_TBIMED(MedNum))) > 0 Then
            printer.CurrentX = PosX
            printer.Print(" Tel.Bip.: " & vag_TBIMED(MedNum) & "Cod. " & vag_CBIMED(MedNum))
        End If
        ' With CGCCPF 1 the license-holder number prints, labelled C.P.F. when it equals the
        ' doctor's CPF. With 2 the doctor's CPF prints, and any other value prints no line.
        Select Case CGCCPF
            Case 1 'Pessoa Juridica
                printer.CurrentX = PosX
                If Trim(vag_CGCLIC) <> Trim(vag_CPFMED(MedNum)) Then
                    printer.Print(" CNPJ/CPF.: " & Trim(vag_CGCLIC))
                Else
                    printer.Print(" C.P.F.: " & Trim(vag_CGCLIC))
                End If
            Case 2 'Pessoa Fisica
                printer.CurrentX = PosX
                printer.Print(" C.P.F.: " & Trim(vag_CPFMED(MedNum)))
        End Select
        '*** Fim de Imprime Assinatura
    End Sub

    Public Sub mdg_ImprimeDataCidadePaciente(ByRef DatImp As Date, ByRef NomPac As String, ByRef CPFPac As String, ByRef AltDat As Short, ByRef AltRod As Short)
        Dim PosX As Integer
        Dim DataxCidx As String
        Dim DataxCidX_Len As Integer
        Dim NomMedX_Len As Integer

        ' The layout matches the doctor version, except that the column width is set by the
        ' patient name instead of the doctor name.
        If printer.CurrentY < vag_ALTPAG - AltRod - AltDat - printer.TextHeight("X") * 2 Then printer.Print()

        '*** Verifica a largura de impressão para a data e cidade
        DataxCidx = Trim(vag_CIDLIC) & ", "
        DataxCidx = DataxCidx & CStr(DatImp.Day)
        DataxCidx = DataxCidx & " de "
        DataxCidx = DataxCidx & Format(DatImp, "MMMM")
        DataxCidx = DataxCidx & " de "
        DataxCidx = DataxCidx & Format(DatImp, "yyyy")
        DataxCidX_Len = printer.TextWidth(DataxCidx)
        NomMedX_Len = printer.TextWidth(NomPac)
        If DataxCidX_Len > NomMedX_Len Then
            PosX = vag_LARPAG - DataxCidX_Len - 200
        Else
            PosX = vag_LARPAG - NomMedX_Len - 200
        End If
        '*** Fim de Verifica a largura de impressão para a data e cidade

        '*** Imprime Data e Cidade
        printer.CurrentX = PosX
        ' A "DE ACORDO:" heading and a blank line come before the date.
        printer.Print("DE ACORDO:")
        printer.Print()
        printer.CurrentX = PosX
        printer.Print(DataxCidx)
        If printer.CurrentY < vag_ALTPAG - AltRod - AltDat Then
            printer.Print()
            printer.Print()
        Else
            printer.Print()
        End If
        '*** Fim de Imprime Data e Cidade

        '*** Imprime Assinatura
        printer.CurrentX = PosX
        printer.Print(New String("_", Len(DataxCidx)))
        printer.CurrentX = PosX
        printer.FontSize = vag_FTAMGE - 1
        printer.Print(" " & NomPac)
        printer.CurrentX = PosX
        ' The CPF line prints only for a non-empty CPFPac.
        If CPFPac <> "" Then printer.Print(" C.P.F. " & CPFPac)
        '*** Fim de Imprime Assinatura
    End Sub

    Public Sub mdg_ImprimeRodapeRelatorio(ByRef MedNum As Short, ByRef TipCab As Short)
        Dim Ind As Short
        Dim Emp, CPF As String
        Dim EndNom As String
        Dim CabRod(2) As String
        Dim RegTipEnd As DAO.Recordset

        Emp = ""
        CPF = ""
        ' Nothing is printed when vag_CTPMED for this doctor is 0 or when the footer is switched
        ' off. These are the same early exits as in mdg_AlturaRodapeRelatorio.
        If vag_CTPMED(MedNum) = 0 Then Exit Sub
        If vag_IRODAP = False Then
            Exit Sub
        End If
        ' The footer font is set before the height is taken, so the measured text height matches
        ' what gets printed.
        mdg_ConfiguraFonteCabecalho2()
        Select Case TipCab
            Case 0 'Sem cabeçalho
                Exit Sub
            Case 1
                Emp = vag_USULIC
                ' The label is C.G.C. unless the license number equals the doctor's CPF.
                If Trim(vag_CGCLIC) <> Trim(vag_CPFMED(MedNum)) Then
                    CPF = "C.G.C.: " & Trim(vag_CGCLIC)
                Else
                    CPF = "C.P.F.: " & Trim(vag_CGCLIC)
                End If
            Case 2
                Emp = vag_TDRMED(vag_SEXMED(MedNum)) & " " & vag_NOMMED(MedNum)
                CPF = "C.P.F.: " & Trim(vag_CPFMED(MedNum))
        End Select
        '*** Imprime Rodapé
        printer.CurrentY = vag_ALTPAG - mdg_AlturaRodapeRelatorio(MedNum, TipCab)
        If vag_IRODBA Then
            Dim FimBOR As Short
            ' The border is vag_IRODBA groups of vag_IRODBE one-unit lines, with 28 units after
            ' each group and 60 after the whole border. mdg_AlturaRodapeRelatorio adds up the same
            ' amounts.
            For Ind = 1 To vag_IRODBA
                '*** Imprime Borda
                For FimBOR = 1 To vag_IRODBE
                    printer.Line(-100, printer.CurrentY, vag_LARPAG + 100, printer.CurrentY)
                    printer.CurrentY = printer.CurrentY + 1
                Next
                printer.CurrentY = printer.CurrentY + 28
                '*** Fim de Imprime Borda
            Next
            printer.CurrentY = printer.CurrentY + 60
        End If

        '*** Elabora Rodapé do Relatório
        For Ind = 0 To 2
            ' Each of the three footer slots gets its content from its vag_IRODLI code, and code 0
            ' leaves the slot blank.
            Select Case vag_IRODLI(Ind)
                Case 0 'Não imprime a linha
                    CabRod(Ind) = ""
                Case 1 'Imprime Nome
                    CabRod(Ind) = Emp
                Case 2 'Imprime Endereço
                    '*** Le Tabela Tipos de Enderecos
                    If Not IsDBNull(vag_ENDTIP) And vag_ENDTIP <> 0 Then
                        RegTipEnd = mdg_LocalizaBDNumero("TipoLogradouro", vag_ENDTIP)
                        EndNom = RegTipEnd.Fields("Descricao").Value
                    Else
                        EndNom = ""
                    End If
                    ' Each optional address part, with its separator, is added only when it is
                    ' non-empty.
                    CabRod(Ind) = IIf(EndNom <> "", EndNom & " ", "") & vag_ENDLIC & " " & IIf(vag_ENDNUM <> "", vag_ENDNUM & " ", "") & IIf(vag_ENDCOM <> "", vag_ENDCOM & " ", "") & IIf(vag_BAILIC <> "", " - " & vag_BAILIC, "") & IIf(vag_CEPLIC <> "", " - CEP: " & vag_CEPLIC, "") & IIf(vag_CIDLIC <> "", " - " & vag_CIDLIC, "") & IIf(vag_ESTLIC <> "", " - " & vag_ESTLIC, "")
                Case 3 'Imprime Telefones
                    CabRod(Ind) = "Tel.: " & vag_TE1LIC & IIf(Len(vag_TE2LIC) <> 0, " / " & vag_TE2LIC, "") & IIf(Len(vag_FAXLIC) <> 0, " / Fax.: " & vag_FAXLIC, "")
                Case 4 'Imprime E-mail e Home-Page
                    CabRod(Ind) = IIf(Len(vag_EMALIC) <> 0, "e-mail: " & vag_EMALIC, "") & IIf(Len(vag_HPGLIC) <> 0, " / home-page: " & vag_HPGLIC, "")
                Case 5 'Imprime CNPJ/CPF
                    CabRod(Ind) = CPF
                Case 6 'Imprime Nome Completo do profissional
                    CabRod(Ind) = vag_TITMED(MedNum, 1) & " " & vag_TITMED(MedNum, 2) & " " & vag_TITMED(MedNum, 3)
                Case 7 'Imprime Frase Informada pelo Usuário
                    CabRod(Ind) = vag_IRODTX(Ind)
            End Select
        Next

        '*** Impressão das Linhas do Rodapé
        For Ind = 0 To 2
            ' Blank slots are skipped, so no empty lines are printed. Every printed line uses the
            ' single vag_IRODAL alignment.
            If Len(Trim(CabRod(Ind))) Then
                Select Case vag_IRODAL
                    Case 0 'Esquerda
                        mdg_ImprimeEsquerda(CabRod(Ind))
                    Case 1 'Centralizado
                        mdg_ImprimeCentro(CabRod(Ind))
                    Case 2 'Direta
                        mdg_ImprimeDireita(CabRod(Ind))
                End Select
            End If
        Next
        '*** Fim de Imprime Rodapé
    End Sub

    Public Function mdg_AlturaRodapeRelatorio(ByRef MedNum As Short, ByRef TipCab As Short) As Short
        ' A footer that is not printed still reserves a base of 40.
        If vag_CTPMED(MedNum) = 0 Then Return 40
        mdg_ConfiguraFonteCabecalho2()
        If TipCab = 0 Then Return 40
        mdg_AlturaRodapeRelatorio = 40
        For I As Short = 0 To 2
            ' One text height is added for each slot whose code is non-zero. With two slots, a
            ' text height of 150 and a double border of 3 lines, the total is 40 + 300 + 122 =
            ' 462.
            If vag_IRODLI(I) Then mdg_AlturaRodapeRelatorio += printer.TextHeight("X")
        Next
        Select Case vag_IRODBA
            Case 1 'Borda Simples
                mdg_AlturaRodapeRelatorio = mdg_AlturaRodapeRelatorio _
                            + (vag_IRODBA * (vag_IRODBE + 28)) + 60
            ' Example: a double border of 3 lines adds 2 * (3 + 28) + 60 = 122.
            Case 2 'Borda Dupla
                mdg_AlturaRodapeRelatorio = mdg_AlturaRodapeRelatorio _
                            + (vag_IRODBA * (vag_IRODBE + 28)) + 60
        End Select
    End Function

    Public Function mdg_AlturaDataCidadeMedico(ByRef MedNum As Short, ByRef CGCCPF As Short) As Short
        ' The height starts at four text lines. One more line is added for each non-blank phone
        ' field and one when any CNPJ/CPF mode is asked for.
        mdg_AlturaDataCidadeMedico = mdg_AlturaDataCidadeMedico + printer.TextHeight("X") * 4
        If Len(Trim(vag_TREMED(MedNum))) > 0 Then mdg_AlturaDataCidadeMedico += printer.TextHeight("X")
        If Len(Trim(vag_TCEMED(MedNum))) > 0 Then mdg_AlturaDataCidadeMedico += printer.TextHeight("X")
        If Len(Trim(vag_TBIMED(MedNum))) > 0 Then mdg_AlturaDataCidadeMedico += printer.TextHeight("X")
        If CGCCPF <> 0 Then mdg_AlturaDataCidadeMedico += printer.TextHeight("X")
    End Function

End Module
