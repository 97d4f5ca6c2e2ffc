' Prints paginated listings of surgical treatments, exams and medicines, plus mailing labels for
' patients, each built from a read-only DAO recordset opened on the SQL or table name the caller
' passes in. Each listing function opens the recordset and sets up the printer. It then calls its
' matching header routine and prints one row per record, adding a footer, a new page and a fresh
' header whenever the next row would come too close to the page bottom. Header routines set the
' shared TamCar character width that every row routine uses to place its columns, so a header must
' run before any rows. All functions share the busy cursor, status message and error-retry
' pattern, and they return True on success or False after an unrecovered error.
Imports DAO
Imports Microsoft.Office
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Math
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms

Partial Module FuncoesImpressao
#Region "Impressao Tratamentos Clinicos"
    ''' <summary>
    ''' Prints the clinical-treatments title, the trimmed specialty name and the column captions
    ''' between two rules, leaving the 8-point body font active. Its column offsets of 0, 13, 83,
    ''' 89, 97 and 106 character widths match the surgical header.
    ''' </summary>
    Public Sub mdg_ListaTratClinicosImprimeCabecalho(ByRef NomEsp)
        mdg_ConfiguraFonte("Arial", 12, True, False, False, False, 0)
        mdg_ImprimeCentro("Listagem dos Tratamentos Clínicos")
        mdg_ConfiguraFonte("Arial", 10, True, False, False, False, 0)
        mdg_ImprimeCentro("Especialidade: " & Trim(NomEsp))
        mdg_ConfiguraFonte("Arial", 8, False, False, False, False, 0)
        ' Captions and rows are positioned in whole character widths measured in the body font.
        ' For example, "Nome" starts at 13 × the width of "0", so changing the font size here
        ' moves every column proportionally.
        TamCar = printer.TextWidth("0")
        mdg_ImprimeLinha()
        printer.CurrentX = TamCar * 0
        printer.Write("Cod. AMB")
        printer.CurrentX = TamCar * 13
        printer.Write("Nome")
        printer.CurrentX = TamCar * 83
        printer.Write("Qt.CH")
        printer.CurrentX = TamCar * 89
        printer.Write("No.Aux.")
        printer.CurrentX = TamCar * 97
        printer.Write("P.Anest.")
        printer.CurrentX = TamCar * 106
        printer.Print("Cod.Esp.")
        mdg_ImprimeLinha()
        ' The blank line separates the captions from the first data row.
        printer.Print()
    End Sub
#End Region
#Region "Impressao Tratamentos Cirurgicos"
    ''' <summary>
    ''' Prints the surgical-treatment listing for the rows selected by SelTab. On an empty selection
    ''' it shows a warning and prints nothing, and it still returns True.
    ''' </summary>
    Public Function mdg_ListaTratCirurgicos(ByRef SelTab As String, ByRef NomEsp As String)
        On Error GoTo TratarErro
        Dim TabTmp As Recordset
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Call mdg_MostraMensagem(" Imprimindo Trat.Cirúrgicos")
        ' A DAO RecordCount is nonzero as soon as any row exists, even before the recordset is
        ' fully populated, so the test on the next line only detects an empty selection and is not
        ' a row total.
        TabTmp = dbg_Sistema.OpenRecordset(SelTab, , RecordsetOptionEnum.dbReadOnly)

        If TabTmp.RecordCount <> 0 Then
            'SETA PARAMETROS PARA IMPRESSAO
            Call mdg_InicializaImpressora(9, True, 15, 15, 15, 15)
            ' The header must run before the first row because it sets the font and TamCar that
            ' the row loop uses.
            Call mdg_ListaTratCirurgicosImprimeCabecalho(NomEsp)
            'SETA PARA O PRIMEIRO REGISTRO DA SELECAO
            TabTmp.MoveFirst()
            ' For each record, the page break happens when the current position plus four text
            ' heights reaches vag_ALTPAG. For example, with a text height of 200 and a page height
            ' of 15000, a row starting at 14200 or lower down the page goes to a new page. This
            ' leaves room for the row and the footer.
            Do While Not TabTmp.EOF
                'TESTA LARGURA DA PAGINA PARA QUEBRA DE PAGINA
                If printer.CurrentY + (printer.TextHeight("X") * 4) >= vag_ALTPAG Then
                    ' The footer is printed before NewPage so it lands on the page being closed,
                    ' and the header is repeated on the new one.
                    Call mdg_ImprimeRodapeGeral(True)

                    printer.NewPage()
                    Call mdg_ListaTratCirurgicosImprimeCabecalho(NomEsp)
                End If
                ' Data columns use the same character-width grid as the header. The numeric fields
                ' sit one to five widths to the right of their captions.
                printer.CurrentX = TamCar * 0
                ' AMB codes pass through mdg_CorrigeCodigoCIDAMB before printing, while the name
                ' is printed as stored.
                printer.Write(mdg_CorrigeCodigoCIDAMB(TabTmp.Fields("AMBCIR").Value))
                printer.CurrentX = TamCar * 13
                printer.Write(TabTmp.Fields("NOMCIR").Value)
                printer.CurrentX = TamCar * 84
                printer.Write(Format(TabTmp.Fields("QCHCIR").Value, "#,##0"))
                printer.CurrentX = TamCar * 92
                printer.Write(Format(TabTmp.Fields("AUXCIR").Value, "##0"))
                printer.CurrentX = TamCar * 102
                printer.Write(Format(TabTmp.Fields("PORCIR").Value, "##0"))
                printer.CurrentX = TamCar * 111
                ' Print, not Write, ends the row, so the next record starts on a new line.
                printer.Print(Format(TabTmp.Fields("ESPECI").Value, "#0"))
                TabTmp.MoveNext()
            Loop
            ' The last page gets its footer here, because the loop only prints footers on page
            ' breaks.
            Call mdg_ImprimeRodapeGeral(True)
            printer.EndDoc()
        Else
            MsgBox("Não há nenhum tratamento cirúrgico cadastro nas condições impostas !", vbExclamation, "ATENÇÃO")
        End If
        ' The recordset is closed on both the empty and the printed branch before the cursor and
        ' status message are reset.
        TabTmp.Close()
        Call mdg_MostraMensagem("")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        mdg_ListaTratCirurgicos = True
        Exit Function

TratarErro:
        ' When mdg_TrataErro returns True, Resume re-executes the statement that raised the error.
        ' Otherwise the function releases the recordset, clears the UI state and returns False.
        If mdg_TrataErro(Err.Number, Err.Description, "TratCirúrgicos") Then
            Resume
        End If
        ' TabTmp is Nothing if the error happened while opening it, so the guard avoids a second
        ' error inside the handler.
        If Not TabTmp Is Nothing Then TabTmp.Close()
        mdg_ListaTratCirurgicos = False
        Call mdg_MostraMensagem("")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Function

    ''' <summary>
    ''' Surgical-treatment header, with the same layout and side effects as the clinical one but a
    ''' different title.
    ''' </summary>
    Public Sub mdg_ListaTratCirurgicosImprimeCabecalho(ByRef NomEsp)
        mdg_ConfiguraFonte("Arial", 12, True, False, False, False, 0)
        mdg_ImprimeCentro("Listagem dos Tratamentos Cirúrgicos")
        mdg_ConfiguraFonte("Arial", 10, True, False, False, False, 0)
        mdg_ImprimeCentro("Especialidade: " & Trim(NomEsp))
        mdg_ConfiguraFonte("Arial", 8, False, False, False, False, 0)
        TamCar = printer.TextWidth("0")
        mdg_ImprimeLinha()
        printer.CurrentX = TamCar * 0
        printer.Write("Cod. AMB")
        printer.CurrentX = TamCar * 13
        printer.Write("Nome")
        printer.CurrentX = TamCar * 83
        printer.Write("Qt.CH")
        printer.CurrentX = TamCar * 89
        printer.Write("No.Aux.")
        printer.CurrentX = TamCar * 97
        printer.Write("P.Anest.")
        printer.CurrentX = TamCar * 106
        printer.Print("Cod.Esp.")
        mdg_ImprimeLinha()
        printer.Print()
    End Sub
#End Region
#Region "Impressao Exames"
    ''' <summary>
    ''' Prints the exam listing with the same flow as the surgical listing, using only four columns:
    ''' AMB code, name, CH quantity and specialty code.
    ''' </summary>
    Public Function mdg_ListaExames(ByRef SelTab As String, ByRef NomEsp As String)
        On Error GoTo TratarErro
        Dim TabTmp As Recordset
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Call mdg_MostraMensagem(" Imprimindo Exames")
        TabTmp = dbg_Sistema.OpenRecordset(SelTab, , RecordsetOptionEnum.dbReadOnly)
        If TabTmp.RecordCount <> 0 Then
            'SETA PARAMETROS PARA IMPRESSAO
            Call mdg_InicializaImpressora(9, True, 15, 15, 15, 15)
            Call mdg_ListaExamesImprimeCabecalho(NomEsp)
            'SETA PARA O PRIMEIRO REGISTRO DA SELECAO
            TabTmp.MoveFirst()
            Do While Not TabTmp.EOF
                'TESTA LARGURA DA PAGINA PARA QUEBRA DE PAGINA
                If printer.CurrentY + (printer.TextHeight("X") * 4) >= vag_ALTPAG Then
                    Call mdg_ImprimeRodapeGeral(True)
                    printer.NewPage()
                    Call mdg_ListaExamesImprimeCabecalho(NomEsp)
                End If
                printer.CurrentX = TamCar * 0
                printer.Write(mdg_CorrigeCodigoCIDAMB(TabTmp.Fields("AMBEXA").Value))
                printer.CurrentX = TamCar * 13
                printer.Write(TabTmp.Fields("NOMEXA").Value)
                ' Quantity and specialty are printed at 88 and 96 widths, one and three widths
                ' right of the captions set at 87 and 93 in the exam header.
                printer.CurrentX = TamCar * 88
                printer.Write(Format(TabTmp.Fields("QCHEXA").Value, "#,##0"))
                printer.CurrentX = TamCar * 96
                printer.Print(Format(TabTmp.Fields("ESPECI").Value, "#0"))
                TabTmp.MoveNext()
            Loop
            Call mdg_ImprimeRodapeGeral(True)
            printer.EndDoc()
        Else
            MsgBox("Não há nenhum exame cadastro nas condições impostas !", vbExclamation, "ATENÇÃO")
        End If
        TabTmp.Close()
        Call mdg_MostraMensagem("")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        mdg_ListaExames = True
        Exit Function

TratarErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Exames") Then
            Resume
        End If
        If Not TabTmp Is Nothing Then TabTmp.Close()
        mdg_ListaExames = False
        Call mdg_MostraMensagem("")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Function

    ''' <summary>
    ''' Exam header, using an 8.5-point body font. Because TamCar is measured after this font is
    ''' set, the exam rows use a slightly wider grid than the other listings.
    ''' </summary>
    Public Sub mdg_ListaExamesImprimeCabecalho(ByRef NomEsp)
        mdg_ConfiguraFonte("Arial", 12, True, False, False, False, 0)
        mdg_ImprimeCentro("Listagem dos Exames")
        mdg_ConfiguraFonte("Arial", 10, True, False, False, False, 0)
        mdg_ImprimeCentro("Especialidade: " & Trim(NomEsp))
        mdg_ConfiguraFonte("Arial", 8.5, False, False, False, False, 0)
        TamCar = printer.TextWidth("0")
        mdg_ImprimeLinha()
        printer.CurrentX = TamCar * 0
        printer.Write("Cod. AMB")
        printer.CurrentX = TamCar * 13
        printer.Write("Nome")
        printer.CurrentX = TamCar * 87
        printer.Write("Qt.CH")
        printer.CurrentX = TamCar * 93
        printer.Print("Cod.Esp.")
        mdg_ImprimeLinha()
        printer.Print()
    End Sub
#End Region
#Region "Impressao Remédios"
    ''' <summary>
    ''' Prints the medicine listing. Each record takes two printed lines plus a small gap, so each
    ''' row uses more vertical space than the single-line listings.
    ''' </summary>
    Public Function mdg_ListaRemedios(ByRef SelTab As String, ByRef NomEsp As String)
        On Error GoTo TratarErro
        Dim TabTmp As Recordset
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Call mdg_MostraMensagem(" Imprimindo Remédios")
        TabTmp = dbg_Sistema.OpenRecordset(SelTab, , RecordsetOptionEnum.dbReadOnly)
        If TabTmp.RecordCount <> 0 Then
            'SETA PARAMETROS PARA IMPRESSAO
            Call mdg_InicializaImpressora(9, True, 15, 15, 15, 15)
            Call mdg_ListaRemediosImprimeCabecalho(NomEsp)
            'SETA PARA O PRIMEIRO REGISTRO DA SELECAO
            TabTmp.MoveFirst()
            Do While Not TabTmp.EOF
                'TESTA LARGURA DA PAGINA PARA QUEBRA DE PAGINA
                If printer.CurrentY + (printer.TextHeight("X") * 4) >= vag_ALTPAG Then
                    Call mdg_ImprimeRodapeGeral(True)
                    printer.NewPage()
                    Call mdg_ListaRemediosImprimeCabecalho(NomEsp)
                End If
                ' The first line holds number, commercial name, chemical name, presentation and
                ' use, at 0, 5, 28, 78 and 108 character widths.
                printer.CurrentX = TamCar * 0
                printer.Write(TabTmp.Fields("NUMREM").Value)
                printer.CurrentX = TamCar * 5
                printer.Write(TabTmp.Fields("NOCREM").Value)
                printer.CurrentX = TamCar * 28
                printer.Write(TabTmp.Fields("NOQREM").Value)
                printer.CurrentX = TamCar * 78
                printer.Write(TabTmp.Fields("APRREM").Value)
                printer.CurrentX = TamCar * 108
                printer.Print(TabTmp.Fields("USOREM").Value)
                ' Dosage goes on its own line, indented to the commercial-name column, matching
                ' the second caption line of the header.
                printer.CurrentX = TamCar * 5
                printer.Print(TabTmp.Fields("POSREM").Value)
                ' Adds 100 units of the printer's current scale below each medicine so consecutive
                ' records are visually separated.
                printer.CurrentY = printer.CurrentY + 100

                TabTmp.MoveNext()
            Loop
            Call mdg_ImprimeRodapeGeral(True)
            printer.EndDoc()
        Else
            MsgBox("Não há nenhum remédio cadastro nas condições impostas !", vbExclamation, "ATENÇÃO")
        End If
        TabTmp.Close()
        Call mdg_MostraMensagem("")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        mdg_ListaRemedios = True
        Exit Function

TratarErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Remédios") Then
            Resume
        End If
        If Not TabTmp Is Nothing Then TabTmp.Close()
        mdg_ListaRemedios = False
        Call mdg_MostraMensagem("")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Function

    ''' <summary>
    ''' Medicine header, with a two-line caption block whose second line ("Posologia") sits at
    ''' column 5, mirroring the two-line data rows.
    ''' </summary>
    Public Sub mdg_ListaRemediosImprimeCabecalho(ByRef NomEsp)
        mdg_ConfiguraFonte("Arial", 12, True, False, False, False, 0)
        mdg_ImprimeCentro("Listagem dos Remédios")
        mdg_ConfiguraFonte("Arial", 10, True, False, False, False, 0)
        mdg_ImprimeCentro("Especialidade: " & Trim(NomEsp))
        mdg_ConfiguraFonte("Arial", 8, False, False, False, False, 0)
        TamCar = printer.TextWidth("0")
        mdg_ImprimeLinha()
        printer.CurrentX = TamCar * 0
        printer.Write("No.")
        printer.CurrentX = TamCar * 5
        printer.Write("Nome Comercial")
        printer.CurrentX = TamCar * 28
        printer.Write("Nome Químico")
        printer.CurrentX = TamCar * 78
        printer.Write("Apresentação")
        printer.CurrentX = TamCar * 108
        printer.Print("Uso")
        printer.CurrentX = TamCar * 5
        printer.Print("Posologia")
        mdg_ImprimeLinha()
        printer.Print()
    End Sub
#End Region
#Region "Impressao Etiquetas Pacientes"
    ''' <summary>
    ''' Prints patient address labels on a sheet grid configured by mdg_ConfiguraEtiqueta for
    ''' TipEti. LinIni and ColIni give the label row and column where printing starts, so a partly
    ''' used sheet can be reused. Because ColIni is ByRef and reset to 1 below, the caller's
    ''' variable is changed.
    ''' </summary>
    Public Function mdg_EtiquetaPacientes(ByRef SelTab As String, ByRef TipEti As String, ByRef LinIni As Short, ByRef ColIni As Short)
        On Error GoTo TratarErro
        Dim TabTmp As Recordset
        Dim Coluna As Short
        Dim LinAtu As Short
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Call mdg_MostraMensagem(" Imprimindo Pacientes")
        LinAtu = LinIni
        TabTmp = dbg_Sistema.OpenRecordset(SelTab, , RecordsetOptionEnum.dbReadOnly)
        If TabTmp.RecordCount <> 0 Then
            'SETA PARAMETROS PARA IMPRESSAO
            Call mdg_InicializaImpressora(0, True, 0, 0, 0, 0) 'modelo,orientacao,maxlinhas,maxcolunas,separador,tamcolunas
            Call mdg_ConfiguraEtiqueta(TipEti)
            ' Rows 1 to 4 hold the four text lines of a label, and the second index is the label
            ' column. Index 0 of both dimensions is unused.
            Dim EtiAux(4, vag_EtQtCo) As String
            Call mdg_ConfiguraFonte("Arial", vag_EtTLet, False, False, False, False, 0)
            TabTmp.MoveFirst()
            Do While Not TabTmp.EOF
                ' When the row counter passes the number of label rows per sheet, printing
                ' continues at the top row of a new page. No footer is printed for labels.
                If LinAtu > vag_EtQtLi Then
                    LinAtu = 1
                    printer.NewPage()
                End If
                'Carrega variavel linha com os valores da etiqueta a ser impresso na etiqueta
                For Coluna = ColIni To vag_EtQtCo
                    If Not TabTmp.EOF Then
                        EtiAux(1, Coluna) = TabTmp.Fields("NOMPAC").Value
                        EtiAux(2, Coluna) = Trim(TabTmp.Fields("ENDPAC").Value)
                        EtiAux(3, Coluna) = Trim(TabTmp.Fields("BAIPAC").Value)
                        ' The fourth label line joins postal code, city and state with " - ", each
                        ' trimmed.
                        EtiAux(4, Coluna) = Trim(TabTmp.Fields("CEPPAC").Value) & " - " & Trim(TabTmp.Fields("CIDPAC").Value) & " - " & Trim(TabTmp.Fields("ESTPAC").Value)
                        TabTmp.MoveNext()
                    Else
                        EtiAux(1, Coluna) = ""
                        EtiAux(2, Coluna) = ""
                        EtiAux(3, Coluna) = ""
                        EtiAux(4, Coluna) = ""
                    End If
                Next
                'Imprima Etiquetas intercalando as linhas
                For Coluna = ColIni To vag_EtQtCo
                    ' Only the first pass sets Y, because the later lines follow from the line
                    ' advances. For example, with vag_EtMarS 500, vag_EtDisV 1440 and LinAtu 3,
                    ' the row starts at 500 + 1440 × 2 = 3380.
                    printer.CurrentY = vag_EtMarS + (vag_EtDisV * (LinAtu - 1))
                    ' Columns step from the left margin by the horizontal pitch. Column 1 sits
                    ' exactly at vag_EtMarL.
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (Coluna - 1))
                    printer.Write(EtiAux(1, Coluna))
                Next
                printer.Print("")
                For Coluna = ColIni To vag_EtQtCo
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (Coluna - 1))
                    printer.Write(EtiAux(2, Coluna))
                Next
                printer.Print("")
                For Coluna = ColIni To vag_EtQtCo
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (Coluna - 1))
                    printer.Write(EtiAux(3, Coluna))
                Next
                printer.Print("")
                For Coluna = ColIni To vag_EtQtCo
                    printer.CurrentX = vag_EtMarL + (vag_EtDisH * (Coluna - 1))
                    printer.Write(EtiAux(4, Coluna))
                Next
                ' Only the first printed row honours the starting column, and every later row
                ' starts at column 1.
                ColIni = 1
                LinAtu = LinAtu + 1
            Loop
            printer.EndDoc()
        Else
            MsgBox("Não há nenhum Paciente cadastro nas condições impostas !", vbExclamation, "ATENÇÃO")
        End If
        TabTmp.Close()
        Call mdg_MostraMensagem("")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        mdg_EtiquetaPacientes = True
        Exit Function

TratarErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Pacientes") Then
            Resume
        End If
        If Not TabTmp Is Nothing Then TabTmp.Close()
        mdg_EtiquetaPacientes = False
        Call mdg_MostraMensagem("")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Function

#End Region

End Module
