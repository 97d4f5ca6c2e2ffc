' Helpers for printed reports: fitting text to a width on the shared printer object, placing a
' block of lines vertically on the page, writing amounts in reais as Portuguese words, and
' printing a chart of character codes. Both justification routines measure with printer.TextWidth
' in whatever font is current, so the font must be set before they are called. mdg_JustificaTexto
' returns one string with CRLF breaks inserted, while mdg_JustificaTextoLinha returns an array of
' lines that starts at index 1. mdg_ValorExtenso builds its words from getInteger and getDecimal,
' which recurse and end every word with a space.
Imports Microsoft.VisualBasic.PowerPacks
Partial Module FuncoesImpressao
    ''' <summary>
    ''' Walks the text one character at a time, building the current line in TEXIMP. When the line's
    ''' width reaches Lar, a CRLF is spliced into TEX_LOC at the last space and the line is padded
    ''' to full width. The caller's TEX is only read. The result is the whole text with the new
    ''' breaks in it.
    ''' </summary>
    Public Function mdg_JustificaTexto(ByRef TEX As Object, ByRef Lar As Object) As String
        Dim TEX_LOC As String
        Dim TAMTEX  As Integer
        Dim POS As Integer
        Dim TEXIMP As String
        ' InXX holds the latest space seen on the current line and xx the one before it. Both
        ' equal IniLin, the line's first position, while no space has been seen yet.
        Dim xx, InXX, IniLin, WidExt, NumChar, NumExt, i, ii, EspBran As Integer
        Dim j As Integer
        Dim TamBra As Short
        TEX_LOC = TEX
        TAMTEX = Len(Trim(TEX_LOC))
        POS = 0
        TEXIMP = ""
        ' The width of one space is the unit for counting how many extra spaces fill a short line.
        TamBra = printer.TextWidth(" ")
        IniLin = 1
        xx = 1
        InXX = 1
        Do
            POS = POS + 1
            TEXIMP = TEXIMP & Mid(TEX_LOC, POS, 1)
            If Mid(TEX_LOC, POS, 1) = " " Then
                ' The first space on a line only moves InXX away from xx. Each later space shifts
                ' the old InXX into xx, so xx > IniLin means the line holds at least two spaces.
                If InXX = xx Then
                    InXX = POS
                Else
                    xx = InXX
                    InXX = POS
                End If
            End If
            ' A CRLF already in the text ends the line unpadded. POS is moved onto the LF so the
            ' next pass starts at the following character.
            If Mid(TEX_LOC, POS, 2) = vbCrLf Then
                TEXIMP = ""
                POS = POS + 1
                TAMTEX = Len(Trim(TEX_LOC))
                IniLin = POS + 1
            Else
                If printer.TextWidth(TEXIMP) >= Lar Then
                    ' A space past the line start lets the break fall on a word boundary, and the
                    ' space at InXX is dropped from the output.
                    If InXX > IniLin Then
                        ' A second, earlier space means the kept part has a gap between words that
                        ' can take padding.
                        If xx > IniLin Then
                            TEXIMP = Mid(TEX_LOC, IniLin, (InXX - IniLin))
                            NumExt = 0
                            WidExt = printer.TextWidth(TEXIMP)
                            NumChar = Int((Lar - WidExt) / TamBra)
                            ' Each pass goes left to right, adding one space after every existing
                            ' space and skipping the one just added. Passes repeat until NumChar
                            ' spaces have gone in. When NumChar is 0 nothing is added.
                            Do While NumChar
                                ii = 0
                                Do While ii < Len(TEXIMP)
                                    ii = ii + 1
                                    If Mid(TEXIMP, ii, 1) = " " Then
                                        TEXIMP = Mid(TEXIMP, 1, ii) + " " & Mid(TEXIMP, ii + 1, Len(TEXIMP) - ii + 1)
                                        ii = ii + 1
                                        NumExt = NumExt + 1
                                        If NumExt = NumChar Then
                                            Exit Do
                                        End If
                                    End If
                                Loop
                                If NumExt = NumChar Then
                                    Exit Do
                                End If
                            Loop
                            ' The kept line is InXX - IniLin characters plus NumChar inserted
                            ' spaces, so the CR lands at InXX + NumChar. POS is set to its LF, and
                            ' the next line begins one position later.
                            TEX_LOC = Mid(TEX_LOC, 1, IniLin - 1) & TEXIMP & vbCrLf & Mid(TEX_LOC, InXX + 1, TAMTEX - InXX + 1)
                            POS = InXX + NumChar + 1
                            IniLin = InXX + NumChar + 2
                        Else
                            ' The only space is the break itself, so the line is cut there without
                            ' padding.
                            TEXIMP = Mid(TEX_LOC, IniLin, (InXX - IniLin))
                            TEX_LOC = Mid(TEX_LOC, 1, IniLin - 1) & TEXIMP & vbCrLf & Mid(TEX_LOC, InXX + 1, TAMTEX - InXX + 1)
                            POS = InXX + 1
                            IniLin = InXX + 2
                        End If
                    Else
                        ' With no space on the line, the word is cut where the width ran out. When
                        ' the width matches Lar exactly, the current character stays on this line.
                        If printer.TextWidth(TEXIMP) = Lar Then
                            TEXIMP = Mid(TEX_LOC, IniLin, ((POS + 1) - IniLin))
                            TEX_LOC = Mid(TEX_LOC, 1, IniLin - 1) & TEXIMP & vbCrLf & Mid(TEX_LOC, POS + 1, TAMTEX - POS)
                            POS = POS + 2
                            IniLin = POS + 3
                        Else
                            TEXIMP = Mid(TEX_LOC, IniLin, (POS - IniLin))
                            TEX_LOC = Mid(TEX_LOC, 1, IniLin - 1) & TEXIMP & vbCrLf & Mid(TEX_LOC, POS, TAMTEX - POS + 1)
                            POS = POS + 1
                            IniLin = POS + 2
                        End If
                    End If
                    TEXIMP = ""
                    ' Each splice lengthens the text, so its length and the end test are
                    ' recomputed. Space tracking restarts at the new line.
                    TAMTEX = Len(Trim(TEX_LOC))
                    xx = IniLin
                    InXX = IniLin
                End If
            End If
            If POS >= TAMTEX Then Exit Do
        Loop
        mdg_JustificaTexto = TEX_LOC
    End Function
    ''' <summary>
    ''' Splits TEX into lines no wider than Lar, each stored as one array element. IImp marks where
    ''' the next line starts and TexI how far the text has been consumed. A paragraph end that fits
    ''' comes out as its own line, and a wrapped line that holds inner spaces is padded toward Lar.
    ''' Lines start at index 1.
    ''' </summary>
    Public Function mdg_JustificaTextoLinha(ByVal TEX, ByVal Lar) As Array
        On Error GoTo PROC_ERR
        Dim TEX_LOC As String
        Dim TAMTEX As Integer
        Dim TAMCHA As Integer
        Dim POS As Integer
        Dim PROLIN As Integer
        Dim TEXIMP As String
        Dim xx As Integer
        Dim IImp As Integer
        Dim IFimp As Integer
        Dim WInTex As Integer
        Dim NumChar, NumExt As Integer
        Dim a, ii, TamBra As Integer
        Dim j As Integer
        Dim ParBra As Boolean
        Dim xx1 As Integer
        Dim N1 As Integer
        Dim N2 As Integer
        Dim N3 As Integer
        Dim EspBran As Short
        Dim i, ProLoc, IFLoc As Integer
        Dim xFim As Integer
        Dim Pos1 As Integer
        Dim Pos2 As Integer
        Dim Impri As Boolean
        Dim AntEnd As Integer = 0
        Dim TexI As Integer = 0
        Dim x As Integer = 0
        Dim Txtimp() As String
        Dim qtditem As Integer
        Dim j1, j2 As Integer
        Dim VerBrr As Boolean = False
        ' A text typed under Mono breaks its lines with LF alone: each becomes the CRLF looked for.
        TEX_LOC = Replace(Replace(TEX, vbCrLf, vbLf), vbLf, vbCrLf)
        TAMTEX = Len(Trim(TEX_LOC))
        IFimp = 0
        TEXIMP = ""
        TamBra = printer.TextWidth(" ")
        IImp = 1
        Pos1 = 1
        Pos2 = 1
        j = 1
        xFim = 1
        qtditem = 1
        ' Index 0 is never written, so callers read from 1 to UBound, and UBound equals the number
        ' of lines.
        ReDim Preserve Txtimp(0 To 1)
        Txtimp(1) = ""
        Do
            ' Looks for the next paragraph break in the text from IImp onward, trying CRLF first
            ' and then a lone CR.
            a = InStr(Mid(TEX_LOC, IImp, (TAMTEX - IImp)), vbCrLf)
            If a = 0 Then
                a = InStr(Mid(TEX_LOC, IImp, (TAMTEX - IImp)), vbCr)
            End If
            ' The break is used only when the text before it fits Lar. Otherwise that paragraph is
            ' wrapped by the width search below.
            If (a > 0 And printer.TextWidth(Mid(TEX_LOC, IImp, a)) <= Lar) Then
                TexI = IImp + a
                ReDim Preserve Txtimp(qtditem)
                If TexI > IImp + 1 Then
                    Txtimp(qtditem) = Mid(TEX_LOC, IImp, ((TexI - IImp) - 1))
                Else
                    Txtimp(qtditem) = ""
                End If
                qtditem = qtditem + 1
                ' a is where the CR sits, so TexI points at the LF of a CRLF pair, which is skipped,
                ' or at the character after a lone CR, where IImp resumes.
                IImp = TexI + IIf(Mid(TEX_LOC, TexI, 1) = vbLf, 1, 0)
                TEXIMP = ""
            Else
                If (TAMTEX - TexI) > 80 Then
                    ' Guesses how many characters fit by scaling a sample of 80, then scales once
                    ' more. For example, with Lar = 4000 and 80 characters measuring 5000, the
                    ' guess is 64; if 64 measure 4200, it becomes about 61.
                    WInTex = 80 * Lar / printer.TextWidth(Mid(TEX_LOC, IImp, 80))
                    WInTex = WInTex * (Lar / printer.TextWidth(Mid(TEX_LOC, IImp, WInTex))) * 1
                Else
                    WInTex = TAMTEX - TexI
                End If
                ' The guess is then walked one character at a time, down until the piece is
                ' narrower than Lar, or up until it is wider or the text ends.
                If printer.TextWidth(Mid(TEX_LOC, IImp, WInTex)) >= Lar Then
                    Do While printer.TextWidth(Mid(TEX_LOC, IImp, WInTex)) >= Lar
                        WInTex = WInTex - 1
                    Loop
                Else
                    Do While printer.TextWidth(Mid(TEX_LOC, IImp, WInTex)) <= Lar
                        If (IImp + WInTex) >= TAMTEX Then
                            Exit Do
                        Else
                            WInTex = WInTex + 1
                        End If
                    Loop
                End If
                TEXIMP = Mid(TEX_LOC, IImp, WInTex)
                'ÞÚclica busca de espaìos
                Pos1 = InStr(TEXIMP, " ")
                Pos2 = InStrRev(TEXIMP, " ")
                ' When all the remaining text, trimmed, fits in Lar, it becomes the last line
                ' unpadded and the loop stops.
                If printer.TextWidth(Trim(Mid(TEX_LOC, IImp, TAMTEX))) <= Lar Then
                    ReDim Preserve Txtimp(qtditem)
                    Txtimp(qtditem) = Trim(Mid(TEX_LOC, IImp, TAMTEX))
                    Exit Do
                Else
                    ' Break at the last space in the piece; with no space the piece is cut at the
                    ' measured width. Only a piece with a space between its words is padded.
                    If Pos2 > 0 Then
                        TexI = TexI + Pos2
                        If InStr(Trim(Mid(TEX_LOC, IImp, Pos2)), " ") > 0 Then
                            TEXIMP = Trim(Mid(TEX_LOC, IImp, Pos2))
                            NumExt = 0
                            EspBran = printer.TextWidth(TEXIMP)
                            ' NumChar counts how many space-widths are missing from Lar. This is
                            ' the same rule mdg_JustificaTexto uses.
                            NumChar = Int((Lar - EspBran) / TamBra)
                            Do While NumChar
                                j = 0
                                Do While j < Len(TEXIMP)
                                    j = j + 1
                                    ' Finds the next space from j on, adds one more space after
                                    ' it, then moves j past both. This repeats until NumChar
                                    ' spaces have been added.
                                    If InStr(Mid(TEXIMP, j, (Len(TEXIMP) - j)), " ") > 0 Then
                                        j = j + InStr(Mid(TEXIMP, j, Len(TEXIMP) - j), " ") - 1
                                        TEXIMP = Mid(TEXIMP, 1, (j)) & " " & Mid(TEXIMP, (j) + 1, Len(TEXIMP) - j + 1)
                                        j = j + 1
                                        NumExt = NumExt + 1
                                        If NumExt = NumChar Then
                                            Exit Do
                                        End If
                                    End If
                                Loop
                                If NumExt = NumChar Then
                                    Exit Do
                                End If
                            Loop
                            ReDim Preserve Txtimp(qtditem)
                            Txtimp(qtditem) = TEXIMP
                            qtditem = qtditem + 1
                            IImp = TexI
                        Else
                            TEXIMP = Mid(TEX_LOC, IImp, Pos2)
                            ReDim Preserve Txtimp(qtditem)
                            Txtimp(qtditem) = TEXIMP
                            qtditem = qtditem + 1
                            IImp = TexI
                        End If
                    Else
                        ' With no space in the piece, the word is cut at the measured width.
                        ReDim Preserve Txtimp(qtditem)
                        Txtimp(qtditem) = TEXIMP
                        qtditem = qtditem + 1
                        TexI = TexI + WInTex
                        IImp = TexI
                    End If
                End If
                TEXIMP = ""
                ProLoc = IImp
                Pos1 = ProLoc
                Pos2 = ProLoc
            End If
            If TexI = 32765 Then
                TexI = TexI
            End If
            ' The loop ends once either position passes the end of the trimmed text.
            If TexI >= TAMTEX Then Exit Do
            If IImp > TAMTEX Then Exit Do
        Loop
        mdg_JustificaTextoLinha = Txtimp
        Exit Function
PROC_ERR:
        ' mdg_TrataErro decides: True resumes at the failing statement, while False leaves the
        ' function, which then returns Nothing.
        If mdg_TrataErro(Err.Number, Err.Description, "Justica Texto") Then Resume
        Exit Function
    End Function
    ''' <summary>
    ''' Returns the Y at which a block of report lines should start. With AliVer 0 the block starts
    ''' one title line below the current Y. Otherwise the block is centred in the room left above
    ''' the footer, or starts half a line down when it does not fit.
    ''' </summary>
    Public Function mdg_AlinhaTextoVertical(ByRef TxtRel As Object, ByRef AltDat As Short, ByRef AltRod As Short, ByRef AliVer As Short, ByRef EspLin As Short) As Integer
        Dim PtoY As Integer
        Dim AltChaTex As Integer
        Dim AltChaPad As Integer
        Dim NumLin As Short
        Dim AltRelPos As Integer
        Dim TexImp As Integer
        Dim XL As Integer
        Dim ButWin As Integer
        Dim i As Integer
        PtoY = printer.CurrentY
        ' Both fonts are measured here, and the general font is set last, so it is the one left
        ' active for the caller.
        Call mdg_ConfiguraFonteTitulo()
        AltChaTex = printer.TextHeight("X")
        Call mdg_ConfiguraFonteGeral()
        AltChaPad = printer.TextHeight("X")
        If AliVer = 0 Then
            mdg_AlinhaTextoVertical = PtoY + AltChaTex
            Exit Function
        Else
            ' UBound is taken as the line count, which fits arrays that leave index 0 unused, like
            ' those from mdg_JustificaTextoLinha.
            NumLin = UBound(TxtRel)
            'CALCULA A ÃREA DE IMPRESSAO
            AltRelPos = vag_ALTPAG - PtoY - AltRod
            ' Estimated block height: title lines plus body lines, with EspLin adding half a line
            ' of spacing per line, plus AltDat.
            TexImp = AltChaTex * (2 + (0.5 * EspLin)) + AltChaPad * (NumLin + 2.5 + (NumLin / 2 * EspLin)) + AltDat
            If TexImp < AltRelPos Then
                ' Half of the spare height goes above the block. For example, 10000 of room and a
                ' 6000 block give an offset of 2000.
                XL = Int((AltRelPos - TexImp) / 2)
                mdg_AlinhaTextoVertical = PtoY + XL
                Exit Function
            Else
                mdg_AlinhaTextoVertical = PtoY + (AltChaPad / 2)
            End If
        End If
    End Function
    Public Function mdg_ValorExtenso(ByVal number As Decimal) As String
        Try
            ' Rounded to cents first, half to even: 12.345 gives 34 centavos, 12.355 gives 36, and
            ' 12.995 carries into Treze Reais.
            number = Decimal.Round(number, 2, MidpointRounding.ToEven)
            If number = 0 Then
                mdg_ValorExtenso = "Zero Reais"
                Exit Function
            End If
            ' Cents come out as 0 to 99 because the amount was already rounded to two places.
            Dim intDecimal As Integer = Decimal.Round((number - Int(number)) * 100, MidpointRounding.ToEven)
            number = Int(number)
            If intDecimal > 0 Then
                If number = 1 Then mdg_ValorExtenso = "Um Real e " & getDecimal(intDecimal) & "centavos" : Exit Function
                If number = 0 Then mdg_ValorExtenso = getDecimal(intDecimal) & "centavos" : Exit Function
                ' For example, 1234.5 gives "Mil, Duzentos e Trinta e Quatro Reais e Cinquenta
                ' centavos". The words come from getInteger and getDecimal, which end each word
                ' with a space.
                mdg_ValorExtenso = getInteger(number) & "Reais e " & getDecimal(intDecimal) & "centavos"
            Else
                If number = 1 Then mdg_ValorExtenso = "Um Real" : Exit Function
                mdg_ValorExtenso = getInteger(number) & "Reais"
            End If
        Catch ex As Exception : mdg_ValorExtenso = "" : End Try
    End Function
    ''' <summary>
    ''' Gives the words for 1 to 99, each ending in a space, and joins tens and units with "e". Zero
    ''' and anything over 99 give an empty string.
    ''' </summary>
    Public Function getDecimal(ByVal number As Byte) As String
        Try
            Select Case number
                Case 0 : Return ""
                Case 1 To 19
                    Dim arrNumbersUnderNineteen As String() = New String() {"Um", "Dois", "Três", "Quatro", "Cinco", _
                        "Seis", "Sete", "Oito", "Nove", "Dez", "Onze", "Doze", "Treze", "Quatorze", "Quinze", _
                        "Dezesseis", "Dezessete", "Dezoito", "Dezenove"}
                    Return arrNumbersUnderNineteen(number - 1) & " "
                Case 20 To 99
                    Dim arrNumbersTens As String() = New String() {"Vinte", "Trinta", "Quarenta", "Cinquenta", _
                        "Sessenta", "Setenta", "Oitenta", "Noventa"}
                    If number Mod 10 = 0 Then Return arrNumbersTens(number \ 10 - 2) & " "
                    Return arrNumbersTens(number \ 10 - 2) & " e " & getDecimal(number Mod 10)
                Case Else : Return ""
            End Select
        Catch ex As Exception : Return "" : End Try
    End Function
    ''' <summary>
    ''' Builds the words recursively by splitting off billions, millions, thousands and hundreds.
    ''' Each call has its own Try, so an exception blanks only the part that call was producing.
    ''' </summary>
    Public Function getInteger(ByVal number As Decimal) As String
        Try
            number = Int(number)
            Select Case number
                ' A negative amount gets a leading minus sign, and its absolute value is spelled.
                Case Is < 0 : Return "-" & getInteger(-number)
                Case Is = 0 : Return ""
                Case 1 To 19
                    Dim arrNumbersUnderNineteen As String() = New String() {"Um", "Dois", "Três", "Quatro", "Cinco", _
                        "Seis", "Sete", "Oito", "Nove", "Dez", "Onze", "Doze", "Treze", "Quatorze", "Quinze", _
                        "Dezesseis", "Dezessete", "Dezoito", "Dezenove"}
                    Return arrNumbersUnderNineteen(number - 1) & " "
                Case 20 To 99
                    Dim arrNumbersTens As String() = New String() {"Vinte", "Trinta", "Quarenta", "Cinquenta", _
                        "Sessenta", "Setenta", "Oitenta", "Noventa"}
                    If number Mod 10 = 0 Then Return arrNumbersTens(number \ 10 - 2) & " "
                    Return arrNumbersTens(number \ 10 - 2) & " e " & getInteger(number Mod 10)
                Case 100 : Return "Cem "
                Case 101 To 999
                    Dim arrNumbersHundreds As String() = New String() {"Cento", "Duzentos", "Trezentos", _
                        "Quatrocentos", "Quinhentos", "Seiscentos", "Setecentos", "Oitocentos", "Novecentos"}
                    If number Mod 100 = 0 Then Return arrNumbersHundreds(number \ 100 - 1) & " "
                    Return arrNumbersHundreds(number \ 100 - 1) & " e " & getInteger(number Mod 100)
                ' A remainder up to 100 is joined with "e", and a larger one with a comma. For
                ' example, 1050 gives "Mil e Cinquenta " and 1234 gives "Mil, Duzentos e Trinta e
                ' Quatro ".
                Case 1000 To 1999
                    Select Case number Mod 1000
                        Case 0 : Return "Mil "
                        Case Is <= 100 : Return "Mil e " & getInteger(number Mod 1000)
                        Case Else : Return "Mil, " & getInteger(number Mod 1000)
                    End Select
                Case 2000 To 999999
                    Select Case number Mod 1000
                        Case 0 : Return getInteger(number \ 1000) & "Mil "
                        Case Is <= 100 : Return getInteger(number \ 1000) & "Mil e " & getInteger(number Mod 1000)
                        Case Else : Return getInteger(number \ 1000) & "Mil, " & getInteger(number Mod 1000)
                    End Select
                ' The quotient here is always 1, so the nonzero cases spell it as "Um ".
                Case 1000000 To 1999999
                    Select Case number Mod 1000000
                        Case 0 : Return "Um Milhão "
                        Case Is <= 100 : Return getInteger(number \ 1000000) & "Milhão e " & getInteger(number Mod 1000000)
                        Case Else : Return getInteger(number \ 1000000) & "Milhão, " & getInteger(number Mod 1000000)
                    End Select
                Case 2000000 To 999999999
                    Select Case number Mod 1000000
                        Case 0 : Return getInteger(number \ 1000000) & " Milhões "
                        Case Is <= 100 : Return getInteger(number \ 1000000) & "Milhões e " & getInteger(number Mod 1000000)
                        Case Else : Return getInteger(number \ 1000000) & "Milhões, " & getInteger(number Mod 1000000)
                    End Select
                Case 1000000000 To 1999999999
                    Select Case number Mod 1000000000
                        Case 0 : Return "Um Bilhão "
                        Case Is <= 100 : Return getInteger(number \ 1000000000) & "Bilhão e " & getInteger(number Mod 1000000000)
                        Case Else : Return getInteger(number \ 1000000000) & "Bilhão, " & getInteger(number Mod 1000000000)
                    End Select
                ' From two billion up, the billions quotient is spelled recursively, so it can
                ' itself contain thousands or millions.
                Case Else
                    Select Case number Mod 1000000000
                        Case 0 : Return getInteger(number \ 1000000000) & " Bilhões "
                        Case Is <= 100 : Return getInteger(number \ 1000000000) & "Bilhões e " & getInteger(number Mod 1000000000)
                        Case Else : Return getInteger(number \ 1000000000) & "Bilhões, " & getInteger(number Mod 1000000000)
                    End Select
            End Select
        Catch ex As Exception : Return "" : End Try
    End Function
    ''' <summary>
    ''' Prints codes 1 to 255, each followed by "&gt;" and its character. Entries sit in rows of
    ''' ten, at columns spaced ten widths of "0" apart in Arial 8.5.
    ''' </summary>
    Public Sub mdg_ImprimirCodigoAscii()
        On Error GoTo PROC_ERR
        Dim i As Short
        Dim intTamBra As Integer
        Call mdg_ConfiguraFonte("Arial", 8.5, False, False, False, False, 0)
        intTamBra = printer.TextWidth("0")
        ' Each row starts at i = 1, 11, and so on up to 251, which makes 26 rows. Chr maps codes
        ' above 127 through the system's ANSI code page, so those characters depend on it.
        For i = 1 To 255 Step 10
            printer.CurrentX = intTamBra * 0
            printer.Write(i)
            printer.Write(">")
            printer.Write(Chr(i))
            printer.CurrentX = intTamBra * 10
            printer.Write(i + 1)
            printer.Write(">")
            printer.Write(Chr(i + 1))
            printer.CurrentX = intTamBra * 20
            printer.Write(i + 2)
            printer.Write(">")
            printer.Write(Chr(i + 2))
            printer.CurrentX = intTamBra * 30
            printer.Write(i + 3)
            printer.Write(">")
            printer.Write(Chr(i + 3))
            printer.CurrentX = intTamBra * 40
            printer.Write(i + 4)
            printer.Write(">")
            printer.Write(Chr(i + 4))
            ' Every row but the last writes ten entries and ends with Print, which moves to the
            ' next line. The last row, from 251, stops at 255.
            If i < 251 Then
                printer.CurrentX = intTamBra * 50
                printer.Write(i + 5)
                printer.Write(">")
                printer.Write(Chr(i + 5))
                printer.CurrentX = intTamBra * 60
                printer.Write(i + 6)
                printer.Write(">")
                printer.Write(Chr(i + 6))
                printer.CurrentX = intTamBra * 70
                printer.Write(i + 7)
                printer.Write(">")
                printer.Write(Chr(i + 7))
                printer.CurrentX = intTamBra * 80
                printer.Write(i + 8)
                printer.Write(">")
                printer.Write(Chr(i + 8))
                printer.CurrentX = intTamBra * 90
                printer.Write(i + 9)
                printer.Write(">")
                printer.Print(Chr(i + 9))
            End If
        Next i
        Exit Sub
PROC_ERR:
        ' The same error pattern as above: mdg_TrataErro chooses between retrying the failing
        ' statement and leaving the sub.
        If mdg_TrataErro(Err.Number, Err.Description, "ASCII") Then Resume
        Exit Sub
    End Sub
End Module
