' Prints one patient's record to the printer. It looks up the patient, opens a print job and
' writes a header with personal, referral and insurance data. It then adds up to three sections,
' each turned on when its flag equals 1: history text, conduct text, and stored images with their
' captions. Every section checks the page height before each line or image. When space runs out it
' prints the footer and starts a new page, repeating the patient header with "continua..." and
' "...continuação" markers. ImpIni records whether a job is open, so the error handler knows
' whether to cancel it with KillDoc.
Imports VB6 = Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Partial Module FuncoesImpressao
    '------------Relacao dos Prontuarios------------'
    Public Function mdg_ImprimirProntuario(ByVal NumPac As Integer, ByVal ImpHis As Short, ByVal ImpCon As Short, ByVal ImpImg As Short, ByVal MedNum As Short, Optional ByVal DatIni As Date = #12:00:00 AM#, Optional ByVal DatFim As Date = #12:00:00 AM#, Optional ByRef OrdemCronologica As Boolean = True) As Boolean
        ' Any runtime error jumps to Trata_Erro, where mdg_TrataErro may ask to Resume and retry
        ' the same statement.
        On Error GoTo Trata_Erro

        Dim TabPac As DAO.Recordset
        ' Declared as Object because it holds either a recordset or an empty string when the
        ' patient has no referral. Later uses are guarded by the same IsDBNull test on NUMIND.
        Dim TabCon As Object
        Dim TabInd As Object
        Dim TabImg As DAO.Recordset
        Dim TexPla As String
        Dim TexCon As String

        Dim TexHis As String
        Dim ImgSql As String
        Dim PatHis As String

        Dim TexCab As String
        Dim ImpPra As String
        ' Holds a String while the insurance line is built, and later the line array returned by
        ' mdg_JustificaTextoLinha.
        Dim ConImp As Object
        Dim LinImp As Short
        Dim EpoAgo As Integer
        Dim Pagina As Integer
        Dim AltLin As Decimal
        Dim LarDoc As Single
        Dim AliImp As Single
        Dim AltImp As Single

        Dim ResMsg As Boolean
        ' True only between printer initialization and EndDoc. The error path reads it to decide
        ' whether a partly built job must be cancelled.
        Dim ImpIni As Boolean

        Dim NomFon As String
        Dim TamFon As Single
        Dim TraFon As Boolean
        Dim NegFon As Boolean
        Dim SubFon As Boolean
        Dim ItaFon As Boolean
        Dim CorFon As Short
        Dim LarTex As Single
        Dim Indice As Integer

        Dim LinInicial As Short
        Dim LinFinal As Short
        Dim NumOrdem As Integer

        ' The wait cursor is restored to Default on both the normal exit and the error exit.
        Cursor.Current = Cursors.WaitCursor
        TexCab = " Imprimindo Prontuário"
        mdg_MostraMensagem(TexCab)

        TabPac = mdg_LocalizaBDNumero("Pacientes", NumPac)
        ' When no patient matches, nothing is printed, no job is opened, and the function still
        ' returns True.
        If TabPac.RecordCount <> 0 Then
            CorFon = 9
            NegFon = True
            ' The print job starts here, so ImpIni is set on the next line. Any later error must
            ' then cancel the job.
            mdg_InicializaImpressora(CorFon, NegFon, 15, 15, 15, 15)
            ImpIni = True

            If Not IsDBNull(TabPac.Fields("NUMIND").Value) Then
                TabInd = mdg_LocalizaBDNumero("Indicacoes", TabPac.Fields("NUMIND").Value)
            Else
                TabInd = ""
            End If
            If Not IsDBNull(TabPac.Fields("NUMCON").Value) Then
                TabCon = mdg_LocalizaBDNumero("Convenios", TabPac.Fields("NUMCON").Value)
            Else
                TabCon = ""
            End If

            mdg_ConfiguraFonteTitulo()
            ' The patient number is zero-padded to six digits, so 42 prints as "000042".
            TexCab = Trim(TabPac.Fields("NOMPAC").Value) & " (Número: " & Format(TabPac.Fields("NUMPAC").Value, "000000") & ")"
            mdg_ImprimeCentro(TexCab)
            printer.Print()

            NomFon = "Arial"
            TamFon = 10
            NegFon = False
            TraFon = False
            SubFon = False
            ItaFon = False
            CorFon = 0
            mdg_ConfiguraFonte(NomFon, TamFon, NegFon, TraFon, SubFon, ItaFon, CorFon)

            If Not IsDBNull(TabPac.Fields("DTNPAC").Value) Then
                ' Age is computed against today's date. Without a birth date, blank placeholders
                ' are printed instead of a date and age.
                printer.Print("Data Nascimento: " & TabPac.Fields("DTNPAC").Value & " (" & mdg_CalculaIdade(TabPac.Fields("DTNPAC").Value, Today) & ")" & Space(4) & "Estado Civil: " & vag_ESTCIV(TabPac.Fields("ECIPAC").Value) & Space(4) & "Sexo: " & vag_SEXOOO(TabPac.Fields("SEXPAC").Value) & Space(4) & "Cor: " & vag_CORRRR(TabPac.Fields("CORPAC").Value))
            Else
                printer.Print("Data Nascimento: ___/___/___ (____) " & Space(4) & "Estado Civil: " & vag_ESTCIV(TabPac.Fields("ECIPAC").Value) & Space(4) & "Sexo: " & vag_SEXOOO(TabPac.Fields("SEXPAC").Value) & Space(4) & "Cor: " & vag_CORRRR(TabPac.Fields("CORPAC").Value))
            End If
            printer.Print("Profissão: " & TabPac.Fields("PROPAC").Value & Space(4) & "Pais/Conjugê: " & TabPac.Fields("PAIPAC").Value)
            printer.Print("CPF: " & TabPac.Fields("CPFPAC").Value & Space(4) & "RG: " & TabPac.Fields("RGGPAC").Value & Space(4) & "Naturalidade/Nacionalidade: " & TabPac.Fields("NACPAC").Value)
            ' Each address part is appended with " - " only when it is non-blank after Trim. The
            ' whole line is then justified to the page width vag_LARPAG.
            printer.Print(mdg_JustificaTexto("Endereço: " & Trim(TabPac.Fields("ENDPAC").Value) & IIf(Trim(TabPac.Fields("BAIPAC").Value) <> "", " - " & Trim(TabPac.Fields("BAIPAC").Value), "") & IIf(Trim(TabPac.Fields("CEPPAC").Value) <> "", " - " & Trim(TabPac.Fields("CEPPAC").Value), "") & IIf(Trim(TabPac.Fields("CIDPAC").Value) <> "", " - " & Trim(TabPac.Fields("CIDPAC").Value), "") & IIf(Trim(TabPac.Fields("ESTPAC").Value) <> "", " - " & Trim(TabPac.Fields("ESTPAC").Value), ""), vag_LARPAG))
            printer.Print("Telefones: " & TabPac.Fields("TE1PAC").Value & IIf(Trim(TabPac.Fields("TE2PAC").Value) <> "", " / " & Trim(TabPac.Fields("TE2PAC").Value), "") & Space(4) & "Fax: " & Trim(TabPac.Fields("FAXPAC").Value))
            printer.Print("E-Mail: " & TabPac.Fields("EMAPAC").Value)

            If Not IsDBNull(TabPac.Fields("NUMIND").Value) Then
                ' A non-null NUMIND that finds no record prints "Inexistente". A null NUMIND
                ' prints "Nenhuma".
                If TabInd.RecordCount <> 0 Then
                    If Not IsDBNull(TabInd.Fields("TE1IND").Value) Then
                        ' The phone number is added only when TE1IND is not null and the referral
                        ' number is positive.
                        printer.Print("Indicação: " & Trim(TabInd.Fields("NOMIND").Value) & IIf(TabPac.Fields("NUMIND").Value > 0, " Telefone: " & TabInd.Fields("TE1IND").Value, ""))
                    Else
                        printer.Print("Indicação: " & Trim(TabInd.Fields("NOMIND").Value))
                    End If
                Else
                    printer.Print("Indicação: Inexistente")
                End If
            Else
                printer.Print("Indicação: Nenhuma")
            End If

            If Not IsDBNull(TabPac.Fields("NUMCON").Value) Then
                If TabCon.RecordCount <> 0 Then
                    ConImp = "Convênio: " & Trim(TabCon.Fields("NOMCON").Value)
                    ' Registration details are added only for insurance numbers above 1. The
                    ' validity date dd/MM/yy appears only when a non-blank registration is also
                    ' present.
                    If TabPac.Fields("NUMCON").Value > 1 Then
                        If Not IsDBNull(TabPac.Fields("RGCPAC").Value) Then
                            If Trim(TabPac.Fields("RGCPAC").Value) <> "" Then
                                ConImp = ConImp & Space(2) & "Registro: " & Trim(TabPac.Fields("RGCPAC").Value)
                                If Not IsDBNull(TabPac.Fields("DVCPAC").Value) Then
                                    ConImp = ConImp & Space(2) & "Val.: " & Format(TabPac.Fields("DVCPAC").Value, "dd/MM/yy")
                                End If
                            End If
                        End If
                    End If
                    printer.Print(ConImp)
                Else
                    printer.Print("Convênio: Inexistente")
                End If
            Else
                printer.Print("Convênio: Nenhum")
            End If

            printer.Print("Obs: " & TabPac.Fields("OBSPAC").Value)
            mdg_ImprimeLinha()

            '----------------'
            '-- Abre Titulo --'
            If ImpHis = 1 Then
                ' History entries come pre-filtered by the date range and sorted by
                ' OrdemCronologica. The whole section, title included, is skipped when the text is
                ' blank.
                TexHis = mdg_ListaHistoricos(NumPac, DatIni, DatFim, OrdemCronologica)
                If Trim(TexHis) <> "" Then
                    mdg_ImprimeLinha()
                    mdg_ConfiguraFonteTitulo()
                    TexCab = "Histórico"
                    mdg_ImprimeCentro(TexCab)
                    NomFon = "Arial"
                    TamFon = 10
                    ItaFon = False
                    SubFon = False
                    NegFon = False
                    TraFon = False
                    CorFon = 0
                    ' All style flags are False here, so their order in this call does not change
                    ' the font.
                    mdg_ConfiguraFonte(NomFon, TamFon, ItaFon, SubFon, NegFon, TraFon, CorFon)
                    mdg_ImprimeLinha()

                    ConImp = ""
                    ' The text is split into justified lines. The loop below reads elements 1
                    ' through UBound, so element 0 is never printed.
                    ConImp = mdg_JustificaTextoLinha(TexHis, vag_LARPAG)

                    printer.Print()
                    For LinImp = 1 To UBound(ConImp)
                        ' A page break happens once CurrentY passes the page height minus four
                        ' text lines, leaving room for the marker and footer. For example, with
                        ' vag_ALTPAG 16000 and a line height of 250, the break comes when CurrentY
                        ' exceeds 15000.
                        If printer.CurrentY > (vag_ALTPAG - printer.TextHeight("X") * 4) Then
                            ' The marker is right-aligned by placing it at the page width minus
                            ' its own printed width.
                            printer.CurrentX = vag_LARPAG - printer.TextWidth("continua...")
                            printer.Print("continua...")
                            mdg_ImprimeRodapeGeral(True)
                            printer.NewPage()
                            mdg_ConfiguraFonteTitulo()
                            ' Continuation pages label the number "Cod.:" where the first page
                            ' uses "Número:".
                            TexCab = Trim(TabPac.Fields("NOMPAC").Value) & " (Cod.: " & Format(TabPac.Fields("NUMPAC").Value, "000000") & ")"
                            mdg_ImprimeCentro(TexCab)
                            printer.Print()
                            NomFon = "Arial"
                            TamFon = 10
                            NegFon = False
                            SubFon = False
                            TraFon = False
                            ItaFon = False
                            CorFon = 0
                            mdg_ConfiguraFonte(NomFon, TamFon, NegFon, SubFon, TraFon, ItaFon, CorFon)
                            printer.CurrentX = vag_LARPAG - printer.TextWidth("...continuação")
                            printer.Print("...continuação")
                            printer.Print()
                        End If
                        ' The line is printed after the space check, so it always lands on a page
                        ' that still has room.
                        printer.Print(ConImp(LinImp))
                    Next
                    printer.Print()
                End If
            End If

            '----------------'
            '-- Abre Titulo --'
            If ImpCon = 1 Then
                ' Conduct text is handled exactly like history: it is filtered by date and order,
                ' skipped when blank, and paginated line by line.
                TexCon = mdg_ListaCondutas(NumPac, DatIni, DatFim, OrdemCronologica)
                If Trim(TexCon) <> "" Then
                    mdg_ImprimeLinha()
                    mdg_ConfiguraFonteTitulo()
                    TexCab = "Condutas"
                    mdg_ImprimeCentro(TexCab)
                    NomFon = "Arial"
                    TamFon = 10
                    ItaFon = False
                    SubFon = False
                    NegFon = False
                    TraFon = False
                    CorFon = 0
                    mdg_ConfiguraFonte(NomFon, TamFon, ItaFon, SubFon, NegFon, TraFon, CorFon)
                    mdg_ImprimeLinha()
                    printer.Print()

                    ConImp = ""
                    ConImp = mdg_JustificaTextoLinha(TexCon, vag_LARPAG)
                    printer.Print()
                    For LinImp = 1 To UBound(ConImp)
                        ' Same threshold as the history section: four text lines above vag_ALTPAG.
                        If printer.CurrentY > (vag_ALTPAG - printer.TextHeight("X") * 4) Then
                            printer.CurrentX = vag_LARPAG - printer.TextWidth("continua...")
                            printer.Print("continua...")
                            mdg_ImprimeRodapeGeral(True)
                            printer.NewPage()
                            mdg_ConfiguraFonteTitulo()
                            TexCab = Trim(TabPac.Fields("NOMPAC").Value) & " (Cod.: " & Format(TabPac.Fields("NUMPAC").Value, "000000") & ")"
                            mdg_ImprimeCentro(TexCab)
                            printer.Print()
                            NomFon = "Arial"
                            TamFon = 10
                            NegFon = False
                            SubFon = False
                            TraFon = False
                            ItaFon = False
                            CorFon = 0
                            mdg_ConfiguraFonte(NomFon, TamFon, NegFon, SubFon, TraFon, ItaFon, CorFon)
                            printer.CurrentX = vag_LARPAG - printer.TextWidth("...continuação")
                            printer.Print("...continuação")
                            printer.Print()

                        End If
                        printer.Print(ConImp(LinImp))
                    Next
                    printer.Print()
                End If
            End If

            '----------------'
            '-- Abre Titulo --'
            If ImpImg = 1 Then

                ImgSql = "select * from Imagens Where NUMPAC = " & NumPac
                ' A read-only recordset of every image row for this patient.
                TabImg = dbg_Sistema.OpenRecordset(ImgSql, , DAO.RecordsetOptionEnum.dbReadOnly)
                ' Close below runs outside this If, so the recordset is closed whether or not any
                ' rows came back.
                If TabImg.RecordCount > 0 Then
                    TabImg.MoveFirst()

                    mdg_ImprimeLinha()
                    mdg_ConfiguraFonteTitulo()
                    TexCab = "Imagens"
                    mdg_ImprimeCentro(TexCab)
                    NomFon = "Arial"
                    TamFon = 10
                    ItaFon = False
                    SubFon = False
                    NegFon = False
                    TraFon = False
                    CorFon = 0
                    mdg_ConfiguraFonte(NomFon, TamFon, ItaFon, SubFon, NegFon, TraFon, CorFon)
                    mdg_ImprimeLinha()
                    printer.Print()

                    While Not TabImg.EOF

                        ' The file name is "I" plus the six-digit image number plus ".ima" under
                        ' vag_PATHIM. For example, NUMIMG 7 becomes I000007.ima. When the file is
                        ' missing, a text placeholder is printed instead.
                        PatHis = vag_PATHIM & "\" & "I" & Format(TabImg.Fields("NUMIMG").Value, "000000") & ".ima"
                        If Dir(PatHis) <> "" Then
                            Dim objImage As Image
                            ' Backslashes are swapped for the platform directory separator before
                            ' the bitmap is loaded.
                            objImage = Bitmap.FromFile(Replace(PatHis, "\", IO.Path.DirectorySeparatorChar))

                            Dim LinAux As Integer
                            Dim ColAux As Integer
                            Dim FatAux As Decimal

                            LinAux = printer.CurrentY

                            ' Pixels are counted as 15 printer units each. Images wider than 75%
                            ' of the page are scaled down and never enlarged. For example, with
                            ' vag_LARPAG 11000 the limit is 8250. A 1100-pixel image is 16500
                            ' units wide, so FatAux becomes 0.5.
                            If ((objImage.Width * 15) > (vag_LARPAG * 0.75)) Then
                                FatAux = (vag_LARPAG * 0.75) / (objImage.Width * 15)
                            Else
                                FatAux = 1
                            End If

                            ' When the scaled height would pass the bottom margin, a new page with
                            ' the patient header is started first. Unlike text, no "continua..."
                            ' marker is printed before this break.
                            If ((LinAux + (objImage.Height * 15) * FatAux) > (vag_ALTPAG - printer.TextHeight("X") * 4)) Then

                                mdg_ImprimeRodapeGeral(True)
                                printer.NewPage()
                                mdg_ConfiguraFonteTitulo()
                                TexCab = Trim(TabPac.Fields("NOMPAC").Value) & " (Cod.: " & Format(TabPac.Fields("NUMPAC").Value, "000000") & ")"
                                mdg_ImprimeCentro(TexCab)
                                printer.Print()
                                NomFon = "Arial"
                                TamFon = 10
                                NegFon = False
                                SubFon = False
                                TraFon = False
                                ItaFon = False
                                CorFon = 0
                                mdg_ConfiguraFonte(NomFon, TamFon, NegFon, SubFon, TraFon, ItaFon, CorFon)
                                printer.CurrentX = vag_LARPAG - printer.TextWidth("...continuação")
                                printer.Print("...continuação")
                                printer.Print()
                                ' The top edge is re-read so the image starts below the
                                ' continuation marker on the new page.
                                LinAux = printer.CurrentY

                            End If

                            ' The image is centred horizontally. With a page width of 11000 and a
                            ' scaled width of 8250, the left edge is 11000 minus 8250, halved,
                            ' plus 1, which gives 1376.
                            ColAux = CInt(((vag_LARPAG - (objImage.Width * 15) * FatAux) / 2) + 1)

                            'Tamanho Desejado
                            AliImp = Int((objImage.Width * 15) * FatAux)
                            AltImp = Int((objImage.Height * 15) * FatAux)

                            printer.PaintPicture(objImage, ColAux, LinAux, AliImp, AltImp, , , , )
                            ' CurrentY is moved to the image's bottom edge so the caption prints
                            ' below the picture rather than over it.
                            printer.CurrentY = (LinAux + (objImage.Height * 15) * FatAux)
                            ' Releases the image loaded from disk before the next row is read.
                            objImage.Dispose()

                        Else
                            printer.Print("Imagem inexistente")
                        End If

                        NomFon = "Arial"
                        TamFon = 10
                        ItaFon = False
                        NegFon = False
                        SubFon = False
                        TraFon = False
                        CorFon = 0
                        ' The body font is reset for every image, because a page break above may
                        ' have left the title font active.
                        mdg_ConfiguraFonte(NomFon, TamFon, ItaFon, NegFon, SubFon, TraFon, CorFon)
                        If Not IsDBNull(TabImg.Fields("TEXIMG").Value) Then
                            ' The caption is prefixed with "Comentários: " and paginated with the
                            ' same four-line threshold as the text sections.
                            ConImp = mdg_JustificaTextoLinha("Comentários: " & TabImg.Fields("TEXIMG").Value, vag_LARPAG)
                            For LinImp = 1 To UBound(ConImp)
                                If printer.CurrentY > (vag_ALTPAG - printer.TextHeight("X") * 4) Then
                                    printer.CurrentX = vag_LARPAG - printer.TextWidth("continua...")
                                    printer.Print("continua...")
                                    mdg_ImprimeRodapeGeral(True)
                                    printer.NewPage()
                                    mdg_ConfiguraFonteTitulo()
                                    TexCab = Trim(TabPac.Fields("NOMPAC").Value) & " (Cod.: " & Format(TabPac.Fields("NUMPAC").Value, "000000") & ")"
                                    mdg_ImprimeCentro(TexCab)
                                    printer.Print()
                                    NomFon = "Arial"
                                    TamFon = 10
                                    NegFon = False
                                    SubFon = False
                                    TraFon = False
                                    ItaFon = False
                                    CorFon = 0
                                    mdg_ConfiguraFonte(NomFon, TamFon, NegFon, SubFon, TraFon, ItaFon, CorFon)
                                    printer.CurrentX = vag_LARPAG - printer.TextWidth("...continuação")
                                    printer.Print("...continuação")
                                    printer.Print()
                                End If
                                printer.Print(ConImp(LinImp))
                            Next
                        End If
                        printer.Print()
                        ' The blank line and MoveNext run whether or not the image file existed,
                        ' so every row is visited once.
                        TabImg.MoveNext()
                    End While
                End If
                TabImg.Close()
            End If

            ' The last page gets its footer before EndDoc sends the job. ImpIni is then cleared so
            ' a later error cannot cancel a finished document.
            mdg_ImprimeRodapeGeral(True)
            printer.EndDoc()
            ImpIni = False
            ' The related recordsets are closed only under the same IsDBNull conditions that made
            ' them recordsets. When a link was null, they hold a string instead.
            If Not IsDBNull(TabPac.Fields("NUMIND").Value) Then TabInd.Close()
            If Not IsDBNull(TabPac.Fields("NUMCON").Value) Then TabCon.Close()
        Else
        End If
        ' The patient recordset is closed whether or not the patient was found.
        TabPac.Close()

        TexCab = ""
        mdg_MostraMensagem(TexCab)
        Cursor.Current = Cursors.Default

        ' True is returned even when no patient was found.
        mdg_ImprimirProntuario = True

        Exit Function

Trata_Erro:
        ' When mdg_TrataErro returns True, Resume re-runs the statement that failed.
        ResMsg = mdg_TrataErro(Err.Number, Err.Description, "Imprime Prontuario")
        If ResMsg = True Then
            Resume
        End If

        ' Reached when no retry is requested. The function returns False and discards any partial
        ' job, so incomplete pages are not printed.
        mdg_ImprimirProntuario = False
        If ImpIni Then printer.KillDoc()

        TexCab = ""
        mdg_MostraMensagem(TexCab)
        Cursor.Current = Cursors.Default

    End Function

End Module
