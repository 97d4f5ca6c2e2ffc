' Stand-in for the Chat-API WhatsApp gateway, the one messaging service whose address is a setting
' (Configurar/Opções, vag_yourUrlChatAPI in Siscon.ini). The service can't be reached here: this is
' a minimal HTTP server on 127.0.0.1 that takes the request as WhatsAppSMS.SendRequestChatAPI sends
' it (POST to <address><method>?token=<token>, a JSON body), records it and answers with an empty
' JSON object, the answer being read and not used by the caller.
Imports System.IO
Imports System.Net
Imports System.Text

Namespace ChatApi

    ''' <summary>One request as it arrived.</summary>
    Public Class Requisicao
        ' The method named after the address, e.g. "sendMessage".
        Public Metodo As String
        Public Token As String
        ' The JSON body as sent.
        Public Corpo As String
    End Class

    Public Class Servidor
        Implements IDisposable

        Private vOuvinte As New HttpListener()

        ''' <summary>The address to set in vag_yourUrlChatAPI (ends with "/").</summary>
        Public ReadOnly Property Endereco As String

        ''' <summary>The requests received, in order (lock it to read while the server runs).</summary>
        Public ReadOnly Property Requisicoes As New List(Of Requisicao)

        Public Sub New(ByVal Porta As Integer)
            Endereco = "http://127.0.0.1:" & Porta & "/"
            vOuvinte.Prefixes.Add(Endereco)
            vOuvinte.Start()
            vOuvinte.BeginGetContext(AddressOf Atender, Nothing)
        End Sub

        Private Sub Atender(ByVal vResultado As IAsyncResult)
            Dim vContexto As HttpListenerContext
            Try
                vContexto = vOuvinte.EndGetContext(vResultado)
            Catch
                ' The server was stopped.
                Return
            End Try
            vOuvinte.BeginGetContext(AddressOf Atender, Nothing)
            Dim vRequisicao As New Requisicao()
            vRequisicao.Metodo = vContexto.Request.Url.AbsolutePath.TrimStart("/"c)
            vRequisicao.Token = vContexto.Request.QueryString("token")
            Using vLeitor As New StreamReader(vContexto.Request.InputStream, Encoding.UTF8)
                vRequisicao.Corpo = vLeitor.ReadToEnd()
            End Using
            SyncLock Requisicoes
                Requisicoes.Add(vRequisicao)
            End SyncLock
            Dim vResposta As Byte() = Encoding.UTF8.GetBytes("{}")
            vContexto.Response.ContentType = "application/json"
            vContexto.Response.OutputStream.Write(vResposta, 0, vResposta.Length)
            vContexto.Response.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            vOuvinte.Close()
        End Sub

    End Class

End Namespace
