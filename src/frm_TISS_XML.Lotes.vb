' Handles the batches (lotes) of TISS guides in the DAO tables GuiaLotes, GuiaConsultaTISS and
' GuiaHonorariosTISS, and checks their XML files. The methods share recordsets held outside this
' file (tbc_GuiaLotes, tbm_GuiaLotes, tbm_GuiaConsulta, tbm_GuiaHonorarios), the global Lote, the
' database dbg_Sistema and the data path vag_PATHDB. UltimoLote finds the highest batch number,
' SalvaLote writes the batch row, and the SalvaLoteGuia functions stamp that number on the guide
' row the caller has positioned. XML_Nome names the batch file, and Le_XML reads it back, keeps
' only element text and returns its MD5. The Apaga functions undo this: they clear guide numbers,
' then delete the batch row and its files; on error each asks mdg_TrataErro whether to retry.
Imports RaltaZa.FuncoesTratarError
Imports RaltaZa.DeclaraVariaveisGlobais
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Imports RaltaZa.FuncoesGlobais


Partial Friend Class frm_TISS_XML
    Inherits System.Windows.Forms.Form


#Region "Declaração"


#End Region

#Region "Variaveis para manutenção"


    ''' <summary>
    ''' Resets the maintenance panel to empty: text boxes cleared, LoteManutencao and
    ''' TipoLoteManutencao set to 0, and the reprocess and delete buttons disabled, so neither stays
    ''' enabled for a batch no longer shown.
    ''' </summary>
    Public Sub VariaveisLimpaManutencao()

        Me.txt_Data.Text = ""
        Me.txt_Tipo.Text = ""
        Me.txt_Contratado.Text = ""

        Me.txt_Convenio.Text = ""
        Me.txt_Inicio.Text = ""
        Me.txt_Termino.Text = ""
        Me.txt_qtdGuias.Text = ""
        Me.txt_Valor.Text = ""

        LoteManutencao = 0
        TipoLoteManutencao = 0

        lbl_StatusLote.Text = ""
        cmd_Reprocessar.Enabled = False
        cmd_Excluir.Enabled = False

    End Sub


#End Region

#Region "Finalização"
    Public Sub EditarCancelarCadastro()
        operacao = ""
        Me.Close()
    End Sub


#End Region


#Region "Leitura e gravação na tabela GuiaLotes"
    ''' <summary>
    ''' Returns the highest NumeroLote in GuiaLotes, which is the last row of the ascending order.
    ''' It returns 0 for an empty table and -1 when the handler gives up, and it also leaves the
    ''' value in the shared Lote.
    ''' </summary>
    Public Function UltimoLote() As Integer

        On Error GoTo TratErro

        SelGuiaLotes = "select all * from GuiaLotes order by NumeroLote"
        tbc_GuiaLotes = dbg_Sistema.OpenRecordset(SelGuiaLotes)
        Dim QtdRegistros As Integer = tbc_GuiaLotes.RecordCount
        ' In DAO, a non-empty recordset reports a RecordCount of at least 1 before MoveLast, so
        ' this test tells empty from non-empty even though it is not the full count.
        If QtdRegistros > 0 Then
            tbc_GuiaLotes.MoveLast()
            Lote = tbc_GuiaLotes("NumeroLote").Value
        Else
            Lote = 0
        End If
        Return Lote

TratErro:
        Dim TaError As Short
        Dim TaMessagem As String
        Dim TaTitulo As String
        TaError = Err.Number
        TaMessagem = Err.Description
        TaTitulo = "Guia Lotes"
        ' A True answer from mdg_TrataErro re-runs the failing statement through Resume. Otherwise
        ' the user is warned and -1 is returned, so callers can tell a failure from an empty table
        ' (0).
        If mdg_TrataErro(TaError, TaMessagem, TaTitulo) = True Then Resume
        MsgBox("Número do último lote não recuperado com sucesso.", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Return -1
    End Function

    ''' <summary>
    ''' Stamps the lot number on whatever row tbm_GuiaConsulta is positioned on, so the caller must
    ''' open and position that recordset first. Returns True on success and False once the handler
    ''' declines a retry.
    ''' </summary>
    Public Function SalvaLoteGuiaConsulta(ByVal Lote) As Boolean


        On Error GoTo TratErro

        SalvaLoteGuiaConsulta = False

        tbm_GuiaConsulta.Edit()
        tbm_GuiaConsulta("NumeroLote").Value = Lote
        tbm_GuiaConsulta.Update(, False)

        SalvaLoteGuiaConsulta = True

        Exit Function

TratErro:

        Dim TaError As Short
        Dim TaMessagem As String
        Dim TaTitulo As String

        TaError = Err.Number
        TaMessagem = Err.Description
        TaTitulo = "Guia Consulta"

        If mdg_TrataErro(TaError, TaMessagem, TaTitulo) = True Then Resume


        SalvaLoteGuiaConsulta = False
        System.Windows.Forms.Cursor.Current = Cursors.Default
        MsgBox("Número do lote não foi salvo na Guia de Consulta.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function

    ''' <summary>
    ''' Sets NumeroLote to Null on every GuiaConsultaTISS row carrying this lot, undoing
    ''' SalvaLoteGuiaConsulta. It replaces the shared tbm_GuiaConsulta with this filtered dynaset,
    ''' so any position a caller held in it is lost.
    ''' </summary>
    Public Function ApagaLoteGuiaConsulta(ByVal Lote) As Boolean

        On Error GoTo TraErro

        Cursor.Current = Cursors.WaitCursor
        ApagaLoteGuiaConsulta = False

        Dim StrSQL As String

        ' CLng puts the number into the SQL as an integer; a value that cannot convert raises an
        ' error, handled below.
        StrSQL = "select * from GuiaConsultaTISS where NUMEROLOTE = " & CLng(Lote)

        tbm_GuiaConsulta = dbg_Sistema.OpenRecordset(StrSQL, DAO.RecordsetTypeEnum.dbOpenDynaset)

        If tbm_GuiaConsulta.RecordCount > 0 Then
            tbm_GuiaConsulta.MoveFirst()
            ' With no matching rows, RecordCount is 0, the loop is skipped and the function still
            ' returns True.
            Do Until tbm_GuiaConsulta.EOF
                tbm_GuiaConsulta.Edit()
                tbm_GuiaConsulta("NumeroLote").Value = DBNull.Value
                tbm_GuiaConsulta.Update(, False)
                tbm_GuiaConsulta.MoveNext()
            Loop
        End If

        ApagaLoteGuiaConsulta = True
        Cursor.Current = Cursors.Default

        Exit Function


TraErro:

        Dim TaError As Short
        Dim TaMessagem As String
        Dim TaTitulo As String

        TaError = Err.Number
        TaMessagem = Err.Description
        TaTitulo = "Guia Consulta"

        If mdg_TrataErro(TaError, TaMessagem, TaTitulo) = True Then Resume

        ApagaLoteGuiaConsulta = False
        Cursor.Current = Cursors.Default
        MsgBox("Número do lote não eliminado nas Guias de Consulta.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function


    ''' <summary>
    ''' Same as SalvaLoteGuiaConsulta, but for the current row of tbm_GuiaHonorarios.
    ''' </summary>
    Public Function SalvaLoteGuiaHonorarios(ByVal Lote) As Boolean


        On Error GoTo TratErro

        SalvaLoteGuiaHonorarios = False

        tbm_GuiaHonorarios.Edit()
        tbm_GuiaHonorarios("NumeroLote").Value = Lote
        tbm_GuiaHonorarios.Update(, False)

        SalvaLoteGuiaHonorarios = True

        Exit Function

TratErro:

        Dim TaError As Short
        Dim TaMessagem As String
        Dim TaTitulo As String

        TaError = Err.Number
        TaMessagem = Err.Description
        TaTitulo = "Guia Honorários"

        If mdg_TrataErro(TaError, TaMessagem, TaTitulo) = True Then Resume


        SalvaLoteGuiaHonorarios = False
        System.Windows.Forms.Cursor.Current = Cursors.Default
        MsgBox("Número do lote não foi salvo na Guia de Honorários.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function

    ''' <summary>
    ''' Honorários counterpart of ApagaLoteGuiaConsulta over GuiaHonorariosTISS; it too replaces the
    ''' shared tbm_GuiaHonorarios with the filtered dynaset.
    ''' </summary>
    Public Function ApagaLoteGuiaHonorarios(ByVal Lote) As Boolean

        On Error GoTo TraErro

        Cursor.Current = Cursors.WaitCursor
        ApagaLoteGuiaHonorarios = False

        Dim StrSQL As String

        StrSQL = "select * from GuiaHonorariosTISS where NUMEROLOTE = " & CLng(Lote)

        tbm_GuiaHonorarios = dbg_Sistema.OpenRecordset(StrSQL, DAO.RecordsetTypeEnum.dbOpenDynaset)

        If tbm_GuiaHonorarios.RecordCount > 0 Then
            tbm_GuiaHonorarios.MoveFirst()
            Do Until tbm_GuiaHonorarios.EOF
                tbm_GuiaHonorarios.Edit()
                tbm_GuiaHonorarios("NumeroLote").Value = DBNull.Value
                tbm_GuiaHonorarios.Update(, False)
                tbm_GuiaHonorarios.MoveNext()
            Loop
        End If

        ApagaLoteGuiaHonorarios = True
        Cursor.Current = Cursors.Default

        Exit Function


TraErro:

        Dim TaError As Short
        Dim TaMessagem As String
        Dim TaTitulo As String

        TaError = Err.Number
        TaMessagem = Err.Description
        TaTitulo = "Guia Honorários"

        If mdg_TrataErro(TaError, TaMessagem, TaTitulo) = True Then Resume

        ApagaLoteGuiaHonorarios = False
        Cursor.Current = Cursors.Default
        MsgBox("Número do lote não eliminado nas Guias de Honorarios.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function

    ''' <summary>
    ''' Writes one GuiaLotes row. With Reprocessar True it edits the existing row of that number,
    ''' marking it Reprocessado and not Revisado; otherwise it appends a row with both flags False.
    ''' Both paths share the field writes below, so a reprocessed batch has all its data
    ''' overwritten.
    ''' </summary>
    Public Function SalvaLote(ByVal Lote, ByVal Data, ByVal DataInicio, ByVal DataFim, _
                              ByVal Convenio, ByVal Contratado, ByVal TipoGuia, ByVal QtdGuias, ByVal Valor, _
                              ByVal Reprocessar) As Boolean


        On Error GoTo TratErro

        SalvaLote = False


        If Reprocessar = True Then
            Dim StrSQL = "select * from GuiaLotes where NUMEROLOTE = " & CLng(Lote)
            tbm_GuiaLotes = dbg_Sistema.OpenRecordset(StrSQL, DAO.RecordsetTypeEnum.dbOpenDynaset)
            ' If no row has this number the recordset is empty, so Edit raises an error and the
            ' handler below runs.
            tbm_GuiaLotes.Edit()
            tbm_GuiaLotes("Revisado").Value = False
            tbm_GuiaLotes("Reprocessado").Value = True

        Else

            ' dbAppendOnly opens the table only for adding rows, so existing rows are not loaded
            ' just to append one.
            tbm_GuiaLotes = dbg_Sistema.OpenRecordset("GuiaLotes", System.Reflection.Missing.Value, DAO.RecordsetOptionEnum.dbAppendOnly)
            tbm_GuiaLotes.AddNew()
            tbm_GuiaLotes("Revisado").Value = False
            tbm_GuiaLotes("Reprocessado").Value = False

        End If


        tbm_GuiaLotes("NumeroLote").Value = Lote
        tbm_GuiaLotes("Data").Value = Data
        tbm_GuiaLotes("PeriodoInicio").Value = DataInicio
        tbm_GuiaLotes("PeriodoFim").Value = DataFim
        tbm_GuiaLotes("Convenio").Value = Convenio
        tbm_GuiaLotes("Contratado").Value = Contratado
        tbm_GuiaLotes("TipoGuia").Value = TipoGuia
        tbm_GuiaLotes("QtdGuias").Value = QtdGuias
        tbm_GuiaLotes("ValorTotal").Value = Valor

        ' This one Update commits either the Edit or the AddNew begun above.
        tbm_GuiaLotes.Update(, False)

        SalvaLote = True

        Exit Function

TratErro:

        Dim TaError As Short
        Dim TaMessagem As String
        Dim TaTitulo As String

        TaError = Err.Number
        TaMessagem = Err.Description
        TaTitulo = "Guia Lotes"

        If mdg_TrataErro(TaError, TaMessagem, TaTitulo) = True Then Resume


        SalvaLote = False
        System.Windows.Forms.Cursor.Current = Cursors.Default
        MsgBox("Lote das Guia não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function


    ''' <summary>
    ''' Deletes the GuiaLotes row of the lot and the XML files whose names start with its 12-digit
    ''' number. Files are removed only when the row exists, and guide rows are left to the
    ''' ApagaLoteGuia functions.
    ''' </summary>
    Public Function ApagaLote(ByVal Lote) As Boolean

        On Error GoTo TraErro

        Cursor.Current = Cursors.WaitCursor
        ApagaLote = False

        Dim StrSQL As String
        Dim vaPath As String
        Dim vaNameXml As String

        'Determina o caminho onde são gravados os arquivos XML
        vaPath = IIf(Microsoft.VisualBasic.Right(vag_PATHDB, 1) = "\", "", "\") & "XML\"
        'Determina a última pasta gerada onde os arquivos XML foram gravados
        vaNameXml = vag_PATHDB & vaPath & Format(Lote, "000000000000") & "*"

        ' The pattern built above, with vag_PATHDB "C:\Dados" and lot 15, is
        ' "C:\Dados\XML\000000000015*". It matches every name XML_Nome gives that lot.
        SelGuiaLotes = "select * from GuiaLotes where NUMEROLOTE = " & CLng(Lote)
        tbm_GuiaLotes = dbg_Sistema.OpenRecordset(SelGuiaLotes, DAO.RecordsetTypeEnum.dbOpenDynaset)

        If tbm_GuiaLotes.RecordCount > 0 Then
            ' Delete removes the current record, the first row with this number.
            tbm_GuiaLotes.Delete()

            ' Kill raises an error when nothing matches, so Dir first checks that at least one
            ' file does; the wildcard then deletes them all.
            If Dir(vaNameXml) <> "" Then
                Kill(vaNameXml)
            End If

        End If

        ApagaLote = True
        Cursor.Current = Cursors.Default

        Exit Function


TraErro:

        Dim TaError As Short
        Dim TaMessagem As String
        Dim TaTitulo As String

        TaError = Err.Number
        TaMessagem = Err.Description
        TaTitulo = "Guia Lotes"

        If mdg_TrataErro(TaError, TaMessagem, TaTitulo) = True Then Resume

        ApagaLote = False
        Cursor.Current = Cursors.Default
        MsgBox("Lote não excluído.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function

    ''' <summary>
    ''' Joins with underscores the 12-digit lot, the date, the trimmed convenio, the guide kind, a
    ''' 3-digit count and the period. TipoGuia 1 is Consultas, 2 is Honorarios, and anything else
    ''' gives "". Example: lot 15, convenio " X ", type 1 and 7 guides give
    ''' "000000000015_dd-MM-yy_X_Consultas_007_dd-MM-yy_a_dd-MM-yy.xml", each dd-MM-yy filled by its
    ''' date.
    ''' </summary>
    Public Function XML_Nome(ByVal Lote, ByVal Data, ByVal Convenio, ByVal TipoGuia, ByVal QtdGuias, ByVal DataInicioX, ByVal DataFimX) As String

        ' The period arguments are read through their late-bound Value, turned into a short date
        ' string and back into a Date, so any time part is dropped.
        Dim DataInicio As Date = DataInicioX.value.ToShortDateString
        Dim DataFim As Date = DataFimX.value.ToShortDateString

        Select Case TipoGuia
            Case 1
                Return Format(Lote, "000000000000") & "_" & Format(Data, "dd-MM-yy") & "_" & Trim(Convenio) & "_" & "Consultas_" & Format(QtdGuias, "000") & "_" & Format(DataInicio, "dd-MM-yy") & "_a_" & Format(DataFim, "dd-MM-yy") & ".xml"

            Case 2
                Return Format(Lote, "000000000000") & "_" & Format(Data, "dd-MM-yy") & "_" & Trim(Convenio) & "_" & "Honorarios_" & Format(QtdGuias, "000") & "_" & Format(DataInicio, "dd-MM-yy") & "_a_" & Format(DataFim, "dd-MM-yy") & ".xml"
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Returns the lowercase hex MD5 of the named file's element text up to the hash tag; the file
    ''' is looked up in the XML folder under vag_PATHDB.
    ''' </summary>
    Public Function Le_XML(ByVal Nome) As String

        On Error GoTo TratXML

        Dim vaConteudo As String
        Dim vaPath As String
        Dim vaFileName As String
        Dim vaMd5 As String
        Dim vaText As String
        Dim vaArquivo As Object

        Le_XML = ""
        vaConteudo = ""
        vaText = ""

        vaMd5 = ""

        'Determina o caminho onde são gravados os arquivos XML
        vaPath = IIf(Microsoft.VisualBasic.Right(vag_PATHDB, 1) = "\", "", "\") & "XML\"
        vaFileName = vag_PATHDB & vaPath & Nome

        ' Mode 1 opens the file for reading. Every line is trimmed and joined without a separator,
        ' so indentation and line breaks never reach the hash.
        vaArquivo = CreateObject("Scripting.FileSystemObject").OpenTextFile(vaFileName, 1)
        Do Until vaArquivo.AtEndOfStream
            vaConteudo = vaConteudo & Trim(vaArquivo.ReadLine)
        Loop
        vaArquivo.Close()


        vaText = ConteudoHash(vaConteudo)
        vaMd5 = Hash_MD5(vaText)

        Return vaMd5
TratXML:

        'Fecha o arquivo XML
        If Not vaArquivo Is Nothing Then vaArquivo.Close()

        ' These two error numbers are treated as continuable and execution resumes at the next
        ' statement; any other error shows its number and description.
        If (Err.Number = 62 Or Err.Number = 91) Then
            'está no final do arquivo, continue
            Resume Next
        End If

        MsgBox("Arquivo XML não foi lido, repita a operação." & vbNewLine & vbNewLine & _
                   "Erro (" & Err.Number & ") " & Err.Description, MsgBoxStyle.Exclamation, "ATENÇÃO")

        Return False

    End Function

    ''' <summary>
    ''' Keeps only text that follows a '&gt;' not directly followed by '&lt;', which is element
    ''' text: tags and attributes are dropped, as is everything from the first "hash&gt;". Example:
    ''' "&lt;a&gt;12&lt;/a&gt;&lt;b&gt;X&lt;/b&gt;&lt;ans:hash&gt;" gives "12X", because the loop
    ''' stops at the opening hash tag's "hash&gt;". &amp;amp; is decoded last, so a typed "&amp;lt;"
    ''' (written "&amp;amp;lt;") comes back as "&amp;lt;" and not "&lt;".
    ''' </summary>
    Public Function ConteudoHash(ByVal Texto As String) As String

        'Objetivo: Devolve todo o conteúdo sem a informações da tag do cabeçalho.

        Dim vaLen
        Dim vaPos As Integer
        Dim vaChar As Boolean
        Dim vaTexto As String

        vaTexto = ""
        vaLen = Len(Texto)

        For vaPos = 1 To vaLen
            'Procura a tag finalizada com o hash</ans:hash>
            If Mid(Texto, vaPos, 5) = "hash>" Then Exit For

            ' '<' turns copying off before the copy test, and the '>' test runs after it, so
            ' neither bracket is ever copied; vaChar starts False, so nothing before the first
            ' qualifying '>' is kept.
            If Mid(Texto, vaPos, 1) = "<" Then vaChar = False
            If vaChar Then vaTexto = vaTexto & Mid(Texto, vaPos, 1)
            If Mid(Texto, vaPos, 1) = ">" And Mid(Texto, vaPos + 1, 1) <> "<" Then vaChar = True
        Next vaPos

        ' The entities TextoXML writes count as the characters they stand for, as in the
        ' elements' text that the file is read as.
        Return Replace(Replace(Replace(vaTexto, "&lt;", "<"), "&gt;", ">"), "&amp;", "&")

    End Function

    ''' <summary>
    ''' &amp; is escaped first, so the ampersands of the &amp;lt; and &amp;gt; added after it are
    ''' not escaped again.
    ''' </summary>
    Public Function TextoXML(ByVal Texto As String) As String

        ' A typed text as an element's content: "A & B <C>" is written "A &amp; B &lt;C&gt;".
        Return Replace(Replace(Replace(Texto, "&", "&amp;"), "<", "&lt;"), ">", "&gt;")

    End Function

    Public Function TrocaVirgulaPonto(ByVal Valor As Decimal) As String

        ' A value of 80,5 formats as "80,50" under a comma-decimal culture and is returned as
        ' "80.50", its cents kept.
        TrocaVirgulaPonto = Format(Valor, "######0.00")
        ' The pattern has no grouping separator, so the only comma replaced is the decimal one.
        ' Its "0" keeps a leading zero, so 0,5 gives "0.50".
        TrocaVirgulaPonto = Replace(TrocaVirgulaPonto, ",", ".")
        Return TrocaVirgulaPonto

    End Function

    ''' <summary>
    ''' Gives the lowercase hex MD5 of the text's UTF-8 bytes, as computed by HashMD5.
    ''' </summary>
    Public Function Hash_MD5(ByVal Texto As String) As String

        Dim md5 As MD5 = MD5.Create()
        Hash_MD5 = LCase(HashMD5(md5, Texto))

    End Function

    Public Function HashMD5(ByVal md5Hash As MD5, ByVal Conteudo As String) As String

        Dim md5Pro As New MD5CryptoServiceProvider
        Dim HashValue() As Byte
        Dim ConvValue As New System.Text.StringBuilder
        Dim vaIndex As Integer

        ' The text is hashed as UTF-8, so accented letters contribute their multi-byte UTF-8 form;
        ' the same text in another encoding would hash differently.
        HashValue = md5Pro.ComputeHash(Encoding.UTF8.GetBytes(Conteudo))

        ' Each of the 16 hash bytes becomes two lowercase hex digits, so the result is always 32
        ' characters. "x2" pads, so byte 10 gives "0a" and not "a".
        For vaIndex = 0 To HashValue.Length - 1
            ConvValue.Append(HashValue(vaIndex).ToString("x2"))
        Next vaIndex

        Return ConvValue.ToString

    End Function

#End Region

End Class
