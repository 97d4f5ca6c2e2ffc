' Stand-in for Microsoft Outlook's automation interface (Microsoft.Office.Interop.Outlook:
' Application, MailItem, Attachments, Attachment, OlItemType). Outlook is a host program that is
' not here: Display or Send writes the message (To, Subject, Body and the attached files, base64)
' as a MIME .eml file into the folder named by the environment variable RALTAZA_CORREIO (else
' the system temp folder). Nothing is sent over the network.
Imports System.IO
Imports System.Text

Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlItemType
        olMailItem = 0
    End Enum

    Public Class Application

        Public Function CreateItem(ByVal ItemType As OlItemType) As Object
            Return New MailItem()
        End Function

        ' There is no Outlook window to bring forward.
        Public Function ActiveWindow() As Object
            Return Nothing
        End Function

    End Class

    Public Class Attachment

        Friend Caminho As String
        Friend Conteudo As Byte()
        Friend Nome As String

    End Class

    Public Class Attachments

        Friend Lista As New List(Of Attachment)

        ' Like Outlook, the file is read when it is attached; Type and Position have no meaning
        ' in a .eml file.
        Public Function Add(ByVal Source As Object, Optional ByVal Type As Object = Nothing, Optional ByVal Position As Object = Nothing, Optional ByVal DisplayName As Object = Nothing) As Attachment
            Dim vAnexo As New Attachment()
            vAnexo.Caminho = CStr(Source)
            vAnexo.Conteudo = File.ReadAllBytes(vAnexo.Caminho)
            vAnexo.Nome = IIf(DisplayName Is Nothing, MailItem.NomeArquivo(vAnexo.Caminho), DisplayName)
            Lista.Add(vAnexo)
            Return vAnexo
        End Function

    End Class

    Public Class MailItem

        Public Property [To] As String = ""
        Public Property Subject As String = ""
        Public Property Body As String = ""
        Public ReadOnly Property Attachments As New Attachments()
        Public ReadOnly Property Sent As Boolean

        Public Sub Display(Optional ByVal Modal As Object = Nothing)
            Grava()
        End Sub

        Public Sub Send()
            Grava()
        End Sub

        Private Shared Function Cabecalho(ByVal vTexto As String) As String
            ' RFC 2047 encoded word for text that is not plain ASCII.
            If Encoding.UTF8.GetByteCount(vTexto) = vTexto.Length Then Return vTexto
            Return "=?utf-8?B?" & Convert.ToBase64String(Encoding.UTF8.GetBytes(vTexto)) & "?="
        End Function

        Private Shared Function Base64(ByVal vDados As Byte()) As String
            Return Convert.ToBase64String(vDados, Base64FormattingOptions.InsertLineBreaks)
        End Function

        ' The program writes paths with "\", so either separator ends a folder name.
        Friend Shared Function NomeArquivo(ByVal vCaminho As String) As String
            Return vCaminho.Substring(vCaminho.LastIndexOfAny({"\"c, "/"c}) + 1)
        End Function

        Private Sub Grava()
            Dim vFronteira As String = "raltaza-" & Guid.NewGuid().ToString("N")
            Dim vEml As New StringBuilder()
            vEml.Append("To: " & [To] & vbCrLf)
            vEml.Append("Subject: " & Cabecalho(Subject) & vbCrLf)
            vEml.Append("Date: " & DateTime.Now.ToString("ddd, dd MMM yyyy HH:mm:ss ", Globalization.CultureInfo.InvariantCulture) & DateTime.Now.ToString("zzz").Replace(":", "") & vbCrLf)
            vEml.Append("MIME-Version: 1.0" & vbCrLf)
            vEml.Append("Content-Type: multipart/mixed; boundary=""" & vFronteira & """" & vbCrLf & vbCrLf)
            vEml.Append("--" & vFronteira & vbCrLf)
            vEml.Append("Content-Type: text/plain; charset=utf-8" & vbCrLf)
            vEml.Append("Content-Transfer-Encoding: base64" & vbCrLf & vbCrLf)
            vEml.Append(Base64(Encoding.UTF8.GetBytes(Body)) & vbCrLf)
            For Each vAnexo As Attachment In Attachments.Lista
                Dim vNome As String = Cabecalho(NomeArquivo(vAnexo.Caminho))
                vEml.Append("--" & vFronteira & vbCrLf)
                vEml.Append("Content-Type: application/octet-stream; name=""" & vNome & """" & vbCrLf)
                vEml.Append("Content-Disposition: attachment; filename=""" & vNome & """" & vbCrLf)
                vEml.Append("Content-Description: " & Cabecalho(vAnexo.Nome) & vbCrLf)
                vEml.Append("Content-Transfer-Encoding: base64" & vbCrLf & vbCrLf)
                vEml.Append(Base64(vAnexo.Conteudo) & vbCrLf)
            Next
            vEml.Append("--" & vFronteira & "--" & vbCrLf)
            Dim vPasta As String = Environment.GetEnvironmentVariable("RALTAZA_CORREIO")
            If String.IsNullOrEmpty(vPasta) Then vPasta = Path.GetTempPath()
            Directory.CreateDirectory(vPasta)
            File.WriteAllText(Path.Combine(vPasta, "raltaza_" & DateTime.Now.ToString("yyyyMMdd_HHmmss_fff") & ".eml"), vEml.ToString(), New UTF8Encoding(False))
            _Sent = True
        End Sub

    End Class

End Namespace
