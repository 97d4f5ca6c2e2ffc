Imports System.IO
Imports System.Text

Partial Friend Class frm_TISS_XML
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the batch file Nome into the XML folder beside the database, where ApagaLote and
    ''' cmd_VerXML look for it: the header lines, then every guide row of XML_Guia, then the footer,
    ''' one element per line, in the iso-8859-1 encoding the header declares. Empty slots are left
    ''' out. The epilogue hash is the one Le_XML reads back from the file: the lines trimmed and
    ''' joined, reduced by ConteudoHash to the content before the hash tag, then Hash_MD5. Returns
    ''' False when the file could not be written.
    ''' </summary>
    Public Function Salva_XML(ByVal Nome As String) As Boolean

        On Error GoTo TratXML

        Dim vaPath As String
        Dim vaFileName As String
        Dim vaLinhas As New List(Of String)
        Dim vaConteudo As New StringBuilder
        Dim vaMd5 As String
        Dim vaLinhaHash As Integer
        Dim vaArquivo As StreamWriter = Nothing
        Dim x, y As Integer

        Salva_XML = False
        Cursor.Current = Cursors.WaitCursor

        'Determina o caminho onde são gravados os arquivos XML
        vaPath = IIf(Microsoft.VisualBasic.Right(vag_PATHDB, 1) = "\", "", "\") & "XML\"
        Directory.CreateDirectory(vag_PATHDB & vaPath)
        vaFileName = vag_PATHDB & vaPath & Nome

        'Monta as linhas do arquivo: cabeçalho, guias e rodapé
        For x = 1 To UBound(XML_Guia_Cabecalho)
            If XML_Guia_Cabecalho(x) <> "" Then vaLinhas.Add(XML_Guia_Cabecalho(x))
        Next
        ' Rows past the last guide of this file were never filled and are skipped with the empty
        ' optional elements.
        For x = 1 To UBound(XML_Guia, 1)
            For y = 1 To UBound(XML_Guia, 2)
                If XML_Guia(x, y) <> "" Then vaLinhas.Add(XML_Guia(x, y))
            Next
        Next
        vaLinhaHash = -1
        For x = 1 To UBound(XML_Guia_Rodape)
            If XML_Guia_Rodape(x) <> "" Then
                If InStr(XML_Guia_Rodape(x), "<ans:hash>") > 0 Then vaLinhaHash = vaLinhas.Count
                vaLinhas.Add(XML_Guia_Rodape(x))
            End If
        Next

        'Calcula o hash como Le_XML o faz sobre o arquivo gravado
        For Each vaLinha As String In vaLinhas
            vaConteudo.Append(Trim(vaLinha))
        Next
        vaMd5 = Hash_MD5(ConteudoHash(vaConteudo.ToString))
        ' ConteudoHash stops at the hash tag, so filling it in leaves the hash unchanged.
        If vaLinhaHash >= 0 Then vaLinhas(vaLinhaHash) = "  <ans:hash>" & vaMd5 & "</ans:hash>"

        'Grava o arquivo XML
        vaArquivo = New StreamWriter(vaFileName, False, Encoding.GetEncoding("iso-8859-1"))
        For Each vaLinha As String In vaLinhas
            vaArquivo.WriteLine(vaLinha)
        Next
        vaArquivo.Close()

        Cursor.Current = Cursors.Default
        Return True

TratXML:

        Dim vaErro As String = "Erro (" & Err.Number & ") " & Err.Description
        On Error Resume Next
        'Fecha o arquivo XML
        If Not vaArquivo Is Nothing Then vaArquivo.Close()
        Cursor.Current = Cursors.Default

        MsgBox("Arquivo XML não foi gravado, repita a operação." & vbNewLine & vbNewLine & vaErro, MsgBoxStyle.Exclamation, "ATENÇÃO")

        Return False

    End Function

End Class
