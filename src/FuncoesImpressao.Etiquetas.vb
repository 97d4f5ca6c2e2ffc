' Prints four-line mailing labels onto label sheets for patients, phone-book entries, referrals
' and insurance agreements, with one public function per record type and all of them sharing the
' same layout loop. Each function opens the query passed in SelTab read-only, initialises the
' printer, and calls mdg_ConfiguraEtiqueta to load the sheet geometry into the vag_Et globals. It
' then fills a row of labels from consecutive records and prints that row line by line across the
' columns. The geometry must be loaded before the label array is sized and before any position is
' computed, since both read those globals. Each function returns True as an Object on completion
' and False after an error it cannot retry.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Partial Module FuncoesImpressao

    '********************************************************************************************
    '*** Impressão de Etiquetas ***
    '********************************************************************************************

#Region "Impressao de Pacientes - EtiquetaPacientes.frm"
    ''' <summary>
    ''' Prints patient labels starting at row LinIni and column ColIni of the first sheet, so a
    ''' partly used sheet can be reused; every later row starts at column 1. Each label shows the
    ''' patient number in bold at a larger size, a blank line, the name and the registration date.
    ''' </summary>
    Public Function mdg_EtiquetaPacientesEnvelope(ByRef SelTab As String, ByRef TipEti As String, ByRef LinIni As Short, ByRef ColIni As Short)

        ' Any runtime error jumps to Trata_Erro, where mdg_TrataErro decides between retrying the
        ' failing statement and giving up.
        On Error GoTo Trata_Erro

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim i As Short
        Dim iLin As Short

        Dim Msg As String
        Dim RsTemp As DAO.Recordset
        Dim EtiVet(,) As String

        Dim iPrinter As Short
        Dim auto As Boolean
        Dim Bandeja As Short
        Dim Duplex As Short

        Dim NomeFonte As String
        Dim Negrito, Italico, Sublinha As Boolean
        Dim AlgFonte As Short

        Msg = " Imprimindo Pacientes"
        mdg_MostraMensagem(Msg)

        ' iLin is the current label row on the page, counted from 1; it starts at the caller's
        ' chosen row and wraps back to 1 on each new page.
        iLin = LinIni

        RsTemp = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)

        ' An empty result skips printer setup entirely, so no page is sent and only the warning is
        ' shown.
        If Not RsTemp.RecordCount = 0 Then

            iPrinter = 0
            auto = True
            Bandeja = 0
            Duplex = 0

            mdg_InicializaImpressora(iPrinter, auto, Bandeja, Duplex, 0, 0)

            ' Runs after the printer is initialised because it reads printer.ScaleWidth, and
            ' before the ReDim below, which is sized from vag_EtQtCo.
            mdg_ConfiguraEtiqueta(TipEti)

            ' The first index, 1 to 4, selects one of the four text lines; the second, 1 to
            ' vag_EtQtCo, selects one label per column. Index 0 of both dimensions is never used.
            ReDim EtiVet(4, vag_EtQtCo)

            NomeFonte = "Arial"
            Negrito = False
            Italico = False
            Sublinha = False
            AlgFonte = 0

            ' The font size comes from the label type, for example 6.5 points for 6X80.
            mdg_ConfiguraFonte(NomeFonte, vag_EtTLet, Negrito, Italico, Sublinha, False, AlgFonte)

            RsTemp.MoveFirst()

            ' Each pass prints one row of labels; the inner loop moves the recordset once per
            ' filled label, so a row consumes up to vag_EtQtCo records.
            While Not RsTemp.EOF
                ' Page overflow: with 6X80 (10 rows), reaching iLin 11 starts a new page and
                ' resets to row 1 before anything of that row is printed.
                If iLin > vag_EtQtLi Then
                    iLin = 1
                    printer.NewPage()
                End If

                '** Monta Etiquetas **
                For i = ColIni To vag_EtQtCo
                    ' When records run out partway through a row, the remaining columns get empty
                    ' text, so values left from the previous row are not printed again.
                    If Not RsTemp.EOF Then
                        EtiVet(1, i) = "Número: " & RsTemp.Fields("NUMPAC").Value
                        EtiVet(2, i) = " "
                        EtiVet(3, i) = RsTemp.Fields("NOMPAC").Value

                        EtiVet(4, i) = "Data de Cadastro: " & RsTemp.Fields("DTCPAC").Value

                        RsTemp.MoveNext()
                    Else
                        EtiVet(1, i) = ""
                        EtiVet(2, i) = ""
                        EtiVet(3, i) = ""
                        EtiVet(4, i) = ""

                    End If
                Next i

                '** Impressão Primeira Linha **
                For i = ColIni To vag_EtQtCo
                    ' The row top is set only on the first line; the later lines rely on Print("")
                    ' moving CurrentY down by one text line. Example for 6X80, row 3: 1004 + 1440
                    ' * 2 = 3884.
                    printer.CurrentY = vag_EtMarS + (vag_EtDisV * (iLin - 1))
                    ' Column offset: for 6X80, column 2 starts at vag_EtMarL + 3958 and column 3
                    ' at vag_EtMarL + 7916.
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))

                    printer.FontBold = True
                    ' The number is enlarged by 3 points and set back right after writing, so the
                    ' other three lines keep the configured size.
                    printer.FontSize = printer.FontSize + 3
                    printer.Write(EtiVet(1, i))
                    printer.FontBold = False
                    printer.FontSize = printer.FontSize - 3
                Next i
                ' Ends the first text line so the next Write calls land one line lower; CurrentX
                ' is set again per column on every line.
                printer.Print("") '** salto de linha ***
                '** Impressão Segunda Linha **
                For i = ColIni To vag_EtQtCo
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))
                    printer.Write(EtiVet(2, i))
                Next i
                printer.Print("") '** salto de linha ***
                '** Impressão Terceira Linha **
                For i = ColIni To vag_EtQtCo
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))
                    printer.Write(EtiVet(3, i))
                Next i
                printer.Print("") '** salto de linha ***
                '** Impressão Quarta Linha **
                For i = ColIni To vag_EtQtCo
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))
                    printer.Write(EtiVet(4, i))
                Next i
                ' Because ColIni is ByRef, this also sets the caller's variable to 1 once the
                ' first row has been printed.
                ColIni = 1
                iLin = iLin + 1
            End While
            ' Sends the finished job to the printer; this is reached only when at least one record
            ' existed.
            printer.EndDoc()
        Else
            MsgBox("Não há nenhum Paciente cadastro nas condições impostas !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        Msg = ""
        mdg_MostraMensagem(Msg)

        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' On success the return value is set before the recordset is closed; the cursor and status
        ' message have already been reset above.
        mdg_EtiquetaPacientesEnvelope = CObj(True)
        RsTemp.Close()
        Exit Function
Trata_Erro:
        ' When mdg_TrataErro returns True, Resume reruns the statement that failed; otherwise the
        ' function cleans up and returns False.
        If mdg_TrataErro(Err.Number, Err.Description, "Pacientes") Then
            Resume
        End If

        ' The recordset is still Nothing if the error happened while it was being opened.
        If Not RsTemp Is Nothing Then RsTemp.Close()
        mdg_EtiquetaPacientesEnvelope = CObj(False)

        Msg = ""
        mdg_MostraMensagem(Msg)
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Function

    ''' <summary>
    ''' Uses the same paging and layout as the patient labels, but the four lines are name, street,
    ''' district, and postal code with city and state, read from the NOMAGT, ENDAGT, BAIAGT, CEPAGT,
    ''' CIDAGT and ESTAGT fields. All lines print at the configured size with no bold line.
    ''' </summary>
    Public Function mdg_EtiquetaAgTelefonica(ByRef SelTab As String, ByRef TipEti As String, ByRef LinIni As Short, ByRef ColIni As Short)

        On Error GoTo Trata_Erro

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim i As Short
        Dim iLin As Short

        Dim Msg As String
        Dim RsTemp As DAO.Recordset
        Dim EtiVet(,) As String

        Dim iPrinter As Short
        Dim auto As Boolean
        Dim Bandeja As Short
        Dim Duplex As Short

        Dim NomeFonte As String
        Dim Negrito, Italico, Sublinha As Boolean
        Dim AlgFonte As Short

        Msg = " Imprimindo Agenda Telefonica"
        mdg_MostraMensagem(Msg)

        iLin = LinIni

        RsTemp = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)

        If Not RsTemp.RecordCount = 0 Then

            iPrinter = 0
            auto = True
            Bandeja = 0
            Duplex = 0

            mdg_InicializaImpressora(iPrinter, auto, Bandeja, Duplex, 0, 0)

            mdg_ConfiguraEtiqueta(TipEti)

            ReDim EtiVet(4, vag_EtQtCo)

            NomeFonte = "Arial"
            Negrito = False
            Italico = False
            Sublinha = False
            AlgFonte = 0

            mdg_ConfiguraFonte(NomeFonte, vag_EtTLet, Negrito, Italico, Sublinha, False, AlgFonte)

            RsTemp.MoveFirst()

            While Not RsTemp.EOF
                ' Starts a new page once the row counter passes the rows per sheet set by
                ' mdg_ConfiguraEtiqueta.
                If iLin > vag_EtQtLi Then
                    iLin = 1
                    printer.NewPage()
                End If

                '** Monta Etiquetas **
                For i = ColIni To vag_EtQtCo
                    If Not RsTemp.EOF Then
                        EtiVet(1, i) = RsTemp.Fields("NOMAGT").Value
                        EtiVet(2, i) = Trim(RsTemp.Fields("ENDAGT").Value)
                        EtiVet(3, i) = Trim(RsTemp.Fields("BAIAGT").Value)
                        ' Joins three trimmed fields with " - " separators so postal code, city
                        ' and state share the fourth line.
                        EtiVet(4, i) = Trim(RsTemp.Fields("CEPAGT").Value) & " - " & Trim(RsTemp.Fields("CIDAGT").Value) & " - " & Trim(RsTemp.Fields("ESTAGT").Value)
                        RsTemp.MoveNext()
                    Else
                        EtiVet(1, i) = ""
                        EtiVet(2, i) = ""
                        EtiVet(3, i) = ""
                        EtiVet(4, i) = ""

                    End If
                Next i

                '** Impressão Primeira Linha **
                For i = ColIni To vag_EtQtCo
                    ' Row top: vag_EtMarS plus one vertical pitch for each earlier row on the
                    ' page.
                    printer.CurrentY = vag_EtMarS + (vag_EtDisV * (iLin - 1))
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))

                    printer.Write(EtiVet(1, i))
                Next i
                printer.Print("") '** salto de linha ***
                '** Impressão Segunda Linha **
                For i = ColIni To vag_EtQtCo
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))
                    printer.Write(EtiVet(2, i))
                Next i
                printer.Print("") '** salto de linha ***
                '** Impressão Terceira Linha **
                For i = ColIni To vag_EtQtCo
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))
                    printer.Write(EtiVet(3, i))
                Next i
                printer.Print("") '** salto de linha ***
                '** Impressão Quarta Linha **
                For i = ColIni To vag_EtQtCo
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))
                    printer.Write(EtiVet(4, i))
                Next i
                ' Only the first row honours the caller's starting column; ColIni is ByRef, so the
                ' caller sees 1 afterwards.
                ColIni = 1
                iLin = iLin + 1
            End While
            printer.EndDoc()
        Else
            MsgBox("Não há nenhuma Agenda Telefônica cadastra nas condições impostas !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        Msg = ""
        mdg_MostraMensagem(Msg)

        System.Windows.Forms.Cursor.Current = Cursors.Default

        mdg_EtiquetaAgTelefonica = CObj(True)
        RsTemp.Close()
        Exit Function
Trata_Erro:
        ' The text passed to mdg_TrataErro identifies which label type failed.
        If mdg_TrataErro(Err.Number, Err.Description, "Ag.Telefônica") Then
            Resume
        End If

        If Not RsTemp Is Nothing Then RsTemp.Close()
        mdg_EtiquetaAgTelefonica = CObj(False)

        Msg = ""
        mdg_MostraMensagem(Msg)
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Function

    ''' <summary>
    ''' Prints referral labels from the NOMIND to ESTIND fields, with the same four-line address
    ''' layout, paging and error handling as the phone-book labels.
    ''' </summary>
    Public Function mdg_EtiquetaIndicacoes(ByRef SelTab As String, ByRef TipEti As String, ByRef LinIni As Short, ByRef ColIni As Short)

        On Error GoTo Trata_Erro

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim i As Short
        Dim iLin As Short

        Dim Msg As String
        Dim RsTemp As DAO.Recordset
        Dim EtiVet(,) As String

        Dim iPrinter As Short
        Dim auto As Boolean
        Dim Bandeja As Short
        Dim Duplex As Short

        Dim NomeFonte As String
        Dim Negrito, Italico, Sublinha As Boolean
        Dim AlgFonte As Short

        Msg = " Imprimindo Indicações"
        mdg_MostraMensagem(Msg)

        iLin = LinIni

        RsTemp = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)

        If Not RsTemp.RecordCount = 0 Then

            iPrinter = 0
            auto = True
            Bandeja = 0
            Duplex = 0

            mdg_InicializaImpressora(iPrinter, auto, Bandeja, Duplex, 0, 0)

            mdg_ConfiguraEtiqueta(TipEti)

            ReDim EtiVet(4, vag_EtQtCo)

            NomeFonte = "Arial"
            Negrito = False
            Italico = False
            Sublinha = False
            AlgFonte = 0

            mdg_ConfiguraFonte(NomeFonte, vag_EtTLet, Negrito, Italico, Sublinha, False, AlgFonte)

            RsTemp.MoveFirst()

            While Not RsTemp.EOF
                If iLin > vag_EtQtLi Then
                    iLin = 1
                    printer.NewPage()
                End If

                '** Monta Etiquetas **
                For i = ColIni To vag_EtQtCo
                    ' Once the recordset is exhausted, the columns left in this row are cleared to
                    ' empty text.
                    If Not RsTemp.EOF Then
                        EtiVet(1, i) = RsTemp.Fields("NOMIND").Value
                        EtiVet(2, i) = Trim(RsTemp.Fields("ENDIND").Value)
                        EtiVet(3, i) = Trim(RsTemp.Fields("BAIIND").Value)
                        ' Postal code, city and state are trimmed and joined with " - " into the
                        ' fourth line.
                        EtiVet(4, i) = Trim(RsTemp.Fields("CEPIND").Value) & " - " & Trim(RsTemp.Fields("CIDIND").Value) & " - " & Trim(RsTemp.Fields("ESTIND").Value)

                        RsTemp.MoveNext()
                    Else
                        EtiVet(1, i) = ""
                        EtiVet(2, i) = ""
                        EtiVet(3, i) = ""
                        EtiVet(4, i) = ""

                    End If
                Next i

                '** Impressão Primeira Linha **
                For i = ColIni To vag_EtQtCo
                    ' Example for 6X87, row 2: 805 + 720 * 1 = 1525.
                    printer.CurrentY = vag_EtMarS + (vag_EtDisV * (iLin - 1))
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))

                    printer.Write(EtiVet(1, i))
                Next i
                printer.Print("") '** salto de linha ***
                '** Impressão Segunda Linha **
                For i = ColIni To vag_EtQtCo
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))
                    printer.Write(EtiVet(2, i))
                Next i
                printer.Print("") '** salto de linha ***
                '** Impressão Terceira Linha **
                For i = ColIni To vag_EtQtCo
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))
                    printer.Write(EtiVet(3, i))
                Next i
                printer.Print("") '** salto de linha ***
                '** Impressão Quarta Linha **
                For i = ColIni To vag_EtQtCo
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))
                    printer.Write(EtiVet(4, i))
                Next i
                ' Later rows fill from column 1, and the caller's ByRef ColIni is changed to 1.
                ColIni = 1
                iLin = iLin + 1
            End While
            printer.EndDoc()
        Else
            MsgBox("Não há nenhuma Indicação cadastra nas condições impostas !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        Msg = ""
        mdg_MostraMensagem(Msg)

        System.Windows.Forms.Cursor.Current = Cursors.Default

        mdg_EtiquetaIndicacoes = CObj(True)
        RsTemp.Close()
        Exit Function
Trata_Erro:
        ' A True result retries the failing statement; False falls through to close the recordset
        ' and return False.
        If mdg_TrataErro(Err.Number, Err.Description, "Indicação") Then
            Resume
        End If

        If Not RsTemp Is Nothing Then RsTemp.Close()
        mdg_EtiquetaIndicacoes = CObj(False)

        Msg = ""
        mdg_MostraMensagem(Msg)
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Function

    ''' <summary>
    ''' Prints insurance-agreement labels from the NOMCON to ESTCON fields, with the same four-line
    ''' address layout and paging as the other label functions.
    ''' </summary>
    Public Function mdg_EtiquetaConvenios(ByRef SelTab As String, ByRef TipEti As String, ByRef LinIni As Short, ByRef ColIni As Short)

        On Error GoTo Trata_Erro

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim i As Short
        Dim iLin As Short

        Dim Msg As String
        Dim RsTemp As DAO.Recordset
        Dim EtiVet(,) As String

        Dim iPrinter As Short
        Dim auto As Boolean
        Dim Bandeja As Short
        Dim Duplex As Short

        Dim NomeFonte As String
        Dim Negrito, Italico, Sublinha As Boolean
        Dim AlgFonte As Short

        Msg = " Imprimindo Agenda Telefonica"
        mdg_MostraMensagem(Msg)

        iLin = LinIni

        RsTemp = dbg_Sistema.OpenRecordset(SelTab, , DAO.RecordsetOptionEnum.dbReadOnly)

        If Not RsTemp.RecordCount = 0 Then

            iPrinter = 0
            auto = True
            Bandeja = 0
            Duplex = 0

            mdg_InicializaImpressora(iPrinter, auto, Bandeja, Duplex, 0, 0)

            mdg_ConfiguraEtiqueta(TipEti)

            ReDim EtiVet(4, vag_EtQtCo)

            NomeFonte = "Arial"
            Negrito = False
            Italico = False
            Sublinha = False
            AlgFonte = 0

            mdg_ConfiguraFonte(NomeFonte, vag_EtTLet, Negrito, Italico, Sublinha, False, AlgFonte)

            RsTemp.MoveFirst()

            While Not RsTemp.EOF
                If iLin > vag_EtQtLi Then
                    iLin = 1
                    printer.NewPage()
                End If

                '** Monta Etiquetas **
                For i = ColIni To vag_EtQtCo
                    ' Each filled label moves the recordset forward by one record; an exhausted
                    ' recordset leaves the remaining columns blank.
                    If Not RsTemp.EOF Then
                        EtiVet(1, i) = RsTemp.Fields("NOMCON").Value
                        EtiVet(2, i) = Trim(RsTemp.Fields("ENDCON").Value)
                        EtiVet(3, i) = Trim(RsTemp.Fields("BAICON").Value)
                        EtiVet(4, i) = Trim(RsTemp.Fields("CEPCON").Value) & " - " & Trim(RsTemp.Fields("CIDCON").Value) & " - " & Trim(RsTemp.Fields("ESTCON").Value)

                        RsTemp.MoveNext()
                    Else
                        EtiVet(1, i) = ""
                        EtiVet(2, i) = ""
                        EtiVet(3, i) = ""
                        EtiVet(4, i) = ""

                    End If
                Next i

                '** Impressão Primeira Linha **
                For i = ColIni To vag_EtQtCo
                    ' Example for 6X81, row 1, column 2: CurrentY = 1004 and CurrentX = vag_EtMarL
                    ' + 6027.
                    printer.CurrentY = vag_EtMarS + (vag_EtDisV * (iLin - 1))
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))

                    printer.Write(EtiVet(1, i))
                Next i
                printer.Print("") '** salto de linha ***
                '** Impressão Segunda Linha **
                For i = ColIni To vag_EtQtCo
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))
                    printer.Write(EtiVet(2, i))
                Next i
                printer.Print("") '** salto de linha ***
                '** Impressão Terceira Linha **
                For i = ColIni To vag_EtQtCo
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))
                    printer.Write(EtiVet(3, i))
                Next i
                printer.Print("") '** salto de linha ***
                '** Impressão Quarta Linha **
                For i = ColIni To vag_EtQtCo
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (i - 1))
                    printer.Write(EtiVet(4, i))
                Next i
                ' Resets the starting column for the following rows; because ColIni is ByRef, the
                ' caller's value changes too.
                ColIni = 1
                iLin = iLin + 1
            End While
            printer.EndDoc()
        Else
            MsgBox("Não há nenhum Convênio cadastro nas condições impostas !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        Msg = ""
        mdg_MostraMensagem(Msg)

        System.Windows.Forms.Cursor.Current = Cursors.Default

        mdg_EtiquetaConvenios = CObj(True)
        RsTemp.Close()
        Exit Function
Trata_Erro:
        If mdg_TrataErro(Err.Number, Err.Description, "Convênios") Then
            Resume
        End If

        ' The recordset is closed here only if it was opened before the error.
        If Not RsTemp Is Nothing Then RsTemp.Close()
        mdg_EtiquetaConvenios = CObj(False)

        Msg = ""
        mdg_MostraMensagem(Msg)
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Function

    ''' <summary>
    ''' Loads the geometry of one of three label sheet types into the shared vag_Et globals: left
    ''' margin, top margin, horizontal and vertical pitch between labels, font size, columns per row
    ''' and rows per page. All positions are in the printer's scale units, as used for CurrentX and
    ''' CurrentY by the label functions.
    ''' </summary>
    Public Sub mdg_ConfiguraEtiqueta(ByRef TipEti As Object)

        Dim DifCent As Short

        ' DifCent shifts the left margin by half the difference between the printable width and
        ' 12240 units. Example: a ScaleWidth of 12640 gives (12640 - 12240) / 2 = 200, so 6X80
        ' gets a margin of 557.21. Assigning to Short rounds any half unit to a whole number.
        DifCent = (printer.ScaleWidth - 12240) / 2

        ' A TipEti that matches none of the three cases leaves the globals holding whatever values
        ' they had before.
        Select Case TipEti
            Case "6X80"
                vag_EtMarL = 357.21 + DifCent
                ' A narrower printable area makes DifCent negative: a ScaleWidth of 11000 gives
                ' -620 and a margin of -262.79, which is clamped to 0 here.
                vag_EtMarL = IIf(vag_EtMarL < 0, 0, vag_EtMarL)
                vag_EtMarS = 1004
                vag_EtDisH = 3958
                vag_EtDisV = 1440
                vag_EtTLet = 6.5
                ' 3 columns by 10 rows gives 30 labels per page.
                vag_EtQtCo = 3
                vag_EtQtLi = 10

            Case "6X81"
                vag_EtMarL = 357.21 + DifCent
                vag_EtMarL = IIf(vag_EtMarL < 0, 0, vag_EtMarL)
                vag_EtMarS = 1004
                vag_EtDisH = 6027
                vag_EtDisV = 1440
                vag_EtTLet = 8
                ' 2 columns by 10 rows gives 20 labels per page, with a wider horizontal pitch and
                ' a larger font than 6X80.
                vag_EtQtCo = 2
                vag_EtQtLi = 10

            Case "6X87"
                vag_EtMarL = 907.2 + DifCent
                ' The same clamp keeps the larger 907.2 base margin from going below 0 on narrow
                ' pages.
                vag_EtMarL = IIf(vag_EtMarL < 0, 0, vag_EtMarL)
                vag_EtMarS = 805
                vag_EtDisH = 2693
                vag_EtDisV = 720
                vag_EtTLet = 5
                ' 4 columns by 20 rows gives 80 labels per page, with half the vertical pitch of
                ' the other two types and the smallest font.
                vag_EtQtCo = 4
                vag_EtQtLi = 20

        End Select
    End Sub

#End Region


End Module
