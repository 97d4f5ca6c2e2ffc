' Sends a text message to a mobile number through one of several channels, chosen by the numeric
' code given to SendMessageWhatsAPPorSMS. Code 1 opens a WhatsApp send link in the default
' handler, and codes 2 to 5 each call a separate HTTP gateway routine. Those routines take their
' credentials from the vag_ values. Each routine reports failure as False, and most of them also
' show MsgErroEnvioMessage. The Nice routines run in a fixed order: register the number, send with
' retries, then check the credit balance.
Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports Newtonsoft.Json
Imports System.Web.Script.Serialization

Module WhatsAppSMS

    ''' <summary>
    ''' yourTipMessage is a String that VB compares with each numeric Case, so "3" matches Case 3,
    ''' while a non-numeric value fails the conversion. The result stays False unless the chosen
    ''' routine assigns one.
    ''' </summary>
    Public Function SendMessageWhatsAPPorSMS(yourTipMessage As String, yourMobile As String, yourMessage As String) As Boolean
        '
        Dim mensRodaPe As String = vbCrLf & vbCrLf & "Não responda esta mensagem, caso queira manter contato utilize os telefones acima"
        '
        Select Case yourTipMessage
            '
            '   UTILIZAR SEMPRE O ULTIMO NUMERO CASO POSSUA MAIS DE UM
            '
            '   +55 (88) 98888-7777 --> 5588988887777
            '
            Case 1
                Dim urlWhatsApp As String
                ' Encoding the text first keeps spaces, ampersands and line breaks from breaking
                ' the query string. The phone number is inserted as given.
                Dim yourMessageCodedURL As String = System.Net.WebUtility.UrlEncode(yourMessage)
                urlWhatsApp = "https://api.whatsapp.com/send?1=pt_BR&phone=" + yourMobile + "&text=" + yourMessageCodedURL
                ' Starting a URL as a process hands it to the system's default handler, normally
                ' the browser. Nothing is sent from here and no reply is read.
                System.Diagnostics.Process.Start(urlWhatsApp)
                '
            Case 2
                yourMessage = yourMessage + mensRodaPe
                SendMessageWhatsAPPorSMS = SendMessageNice(vag_yourIDNice, yourMobile, yourMessage)
                '
            Case 3
                yourMessage = yourMessage + mensRodaPe
                SendMessageWhatsAPPorSMS = SendMessageMate(vag_yourInstanceMate, vag_yourIdMate, vag_yourSecretMate, yourMobile, yourMessage)
                '
            'UrlChatAPI
            'TokenChatAPI
            Case 4
                SendMessageWhatsAPPorSMS = SendMessageChatAPI(vag_yourUrlChatAPI, vag_yourTokenChatAPI, yourMobile, yourMessage)
                '
            Case 5
                SendMessageWhatsAPPorSMS = SendMessageZapi(vag_yourIdZapi, vag_yourSecretZapi, yourMobile, yourMessage)
                '
            Case Else
                ' Any code outside 1 to 5, including 0, only shows this configuration warning.
                MsgBox("Nenhum aplicativo de mensagem configurado, ir para Menu Configurar / Opções e configurar a ficha WhatsApp / SMS !", vbExclamation + vbOKOnly, "ATENÇÃO")
                '
        End Select
        '
    End Function

#Region "nice"

    ''' <summary>
    ''' Sends through the Nice routines, retrying until the gateway answers "queued". The balance
    ''' check below always runs afterwards, even when registration or sending failed.
    ''' </summary>
    Public Function SendMessageNice(yourId As String, yourMobile As String, yourMessage As String) As Boolean
        '
        Dim cont As Integer
        Dim retorno As Boolean
        Dim msgSaldo As String
        Dim saldo As Double
        '
        If AddNumberNice(yourId, yourMobile) Then
            'Mensagem
            cont = 0
            ' retorno starts False, so at least one attempt is made. The loop stops on the first
            ' success or after the 61st attempt: cont reaches 61, the check cont > 60 is true, and
            ' the error box appears if that attempt also failed.
            Do While retorno = False
                cont = cont + 1
                retorno = SendMessageNiceX(yourId, yourMobile, yourMessage)
                If cont > 60 Then
                    If retorno = False Then MsgErroEnvioMessage()
                    Exit Do
                End If
            Loop
        Else
            MsgErroEnvioMessage()
        End If
        SendMessageNice = retorno
        '
        msgSaldo = GetCreditNice(yourId)
        ' The last three characters of the balance text are dropped and the rest is divided by
        ' 100. For example, "5000.00" becomes 5000 and then 50, which is below 100, so the warning
        ' shows. An empty reply after a failed credit request has length 0 and shows nothing.
        If Len(msgSaldo) > 3 AndAlso Double.TryParse(Mid(msgSaldo, 1, Len(msgSaldo) - 3), saldo) AndAlso saldo / 100 < 100 Then
            MsgBox("Saldo baixo (" + msgSaldo + "), isto poderá bloquear o envio das suas mensagens !", vbExclamation + vbOKOnly, "ATENÇÃO")
        End If
        '
    End Function

    ''' <summary>
    ''' Posts the raw message as the body with the id and mobile in headers. It returns True only
    ''' when the whole reply is exactly "queued", and any exception, including an HTTP error status,
    ''' gives False.
    ''' </summary>
    Function SendMessageNiceX(yourId As String, yourMobile As String, yourMessage As String) As Boolean
        'NICE API
        Try
            '
            Dim nicerURL As String = "https://NiceApi.net/API"
            Dim rqNice As HttpWebRequest = HttpWebRequest.Create(nicerURL)
            rqNice.Method = "POST"
            rqNice.ContentType = "application/x-www-form-urlencoded"
            rqNice.Headers.Add("X-APIId", yourId)
            rqNice.Headers.Add("X-APIMobile", yourMobile)
            '
            Using stNice = New StreamWriter(rqNice.GetRequestStream)
                stNice.Write(yourMessage)
            End Using
            '
            Using srNice = New StreamReader(rqNice.GetResponse().GetResponseStream)
                SendMessageNiceX = "queued" = srNice.ReadToEnd
            End Using
            '
        Catch ex As Exception
            SendMessageNiceX = False
        End Try
        '
    End Function

    ''' <summary>
    ''' Registers the number with the gateway before sending. Success means only that a reply body
    ''' could be read, since its content is not checked. Error statuses throw in GetResponse and
    ''' give False.
    ''' </summary>
    Function AddNumberNice(yourId As String, numberToAdd As String) As Boolean
        '
        AddNumberNice = False
        '
        Dim rst As String
        Try
            'URL for "Add to list"
            Dim niceRst As String = "https://NiceApi.net/APITelNumbers"
            'Create webrequest
            Dim rqAdd As HttpWebRequest = HttpWebRequest.Create(niceRst)
            'Method to POST
            rqAdd.Method = "POST"
            rqAdd.ContentType = "application/x-www-form-urlencoded"
            ' Headers
            rqAdd.Headers.Add("X-APIId", yourId)
            rqAdd.Headers.Add("X-APIInstruction", "Add")
            'Add phonenumber to POSTdata (normaly for vizualization of result)
            Using strWr = New StreamWriter(rqAdd.GetRequestStream)
                strWr.Write(numberToAdd)
            End Using
            ' Result
            Using srRst = New StreamReader(rqAdd.GetResponse().GetResponseStream)
                rst = srRst.ReadToEnd()
                AddNumberNice = True
            End Using
        Catch ex As Exception
            rst = "An Exception occured"
            AddNumberNice = False
        End Try
    End Function

    Function GetCreditNice(yourId As String) As String
        '
        Dim nicerURL As String = "https://NiceApi.net/APICredit"
        Try
            Dim rqNice As HttpWebRequest = HttpWebRequest.Create(nicerURL)
            rqNice.Method = "POST"
            rqNice.ContentType = "application/x-www-form-urlencoded"
            rqNice.Headers.Add("X-APIId", yourId)
            '
            Using stNice = New StreamWriter(rqNice.GetRequestStream)
                ' Writing an empty body still opens and closes the request stream, so the POST
                ' goes out with no content.
                stNice.Write("")
            End Using
            ' get result
            Using srNice = New StreamReader(rqNice.GetResponse().GetResponseStream)
                Dim result = srNice.ReadToEnd
                '
                GetCreditNice = result
            End Using
            '
        Catch ex As Exception
            ' On any failure the caller gets an empty string, which the length check in
            ' SendMessageNice skips.
            GetCreditNice = ""
        End Try
        '
    End Function

#End Region

#Region "Whatsmate"
    'Your Instance
    'Your ClientID for the account at WhatsMateNet 
    'Your ClientSecret for the account at WhatsMateNet 
    Public Function SendMessageMate(yourInstance As String,
                                    yourId As String,
                                    yourSecret As String,
                                    yourMobile As String,
                                    yourMessage As String) As Boolean
        '
        Dim url As String = "http://api.whatsmate.net/v3/whatsapp/single/text/message/" + yourInstance
        ' The client is created outside the Try so that Finally can dispose it on every path.
        Dim client = New WebClient()

        Try
            ' JavaScriptSerializer turns the public fields into {"number":...,"message":...}.
            Dim payload As New Payload(yourMobile, yourMessage)
            Dim serializer As New JavaScriptSerializer()
            Dim json = serializer.Serialize(payload)
            client.Headers("content-type") = "application/json"
            client.Headers("X-WM-CLIENT-ID") = yourId
            client.Headers("X-WM-CLIENT-SECRET") = yourSecret
            ' charset=utf-8 header must be set, otherwise it will result into bad request error
            client.Encoding = System.Text.Encoding.UTF8
            '
            Dim postResponse As String = client.UploadString(url, json)
            Console.WriteLine(postResponse)
            '
            SendMessageMate = True
            '
        Catch ex As WebException
            ' ex.Response is null for connection-level failures, so the status and body are
            ' printed only when the server replied. Exceptions other than WebException are not
            ' caught here, but Finally still disposes the client.
            Dim response As HttpWebResponse = ex.Response
            If response IsNot Nothing Then
                Using response
                    Dim stream As Stream = response.GetResponseStream
                    Dim sr As New StreamReader(stream)
                    Dim respBody = sr.ReadToEnd
                    Console.WriteLine(CInt(response.StatusCode))
                    Console.WriteLine(respBody)
                End Using
            End If
            '
            SendMessageMate = False
            MsgErroEnvioMessage()
            '
        Finally
            client.Dispose()
        End Try
        '
    End Function

    ''' <summary>
    ''' Holds the JSON field names the endpoint expects. They stay lowercase because the serializer
    ''' uses field names as they stand.
    ''' </summary>
    Private Class Payload
        Public number As String
        Public message As String
        Public Sub New(num As String, msg As String)
            number = num
            message = msg
        End Sub
    End Class

#End Region

#Region "chat-api"

    'UrlChatAPI
    'TokenChatAPI

    Public Function SendMessageChatAPI(yourUrlChatAPI As String, yourTokenChatAPI As String, yourMobile As String, yourMessage As String) As Boolean
        '
        Dim retorno As Object
        Dim metodo As String = "sendMessage"
        ' This calls the two-argument Async overload on a pool thread and waits for its result.
        Try
            ' With two string arguments, overload resolution picks the Async function below.
            ' Exceptions from the task arrive wrapped in an AggregateException and are caught as
            ' failure.
            retorno = Task.Run(Function() SendMessageChatAPI(yourMobile, yourMessage)).Result
            ' True means the POST completed without throwing. The reply text in retorno is not
            ' inspected.
            SendMessageChatAPI = True
        Catch ex As Exception
            SendMessageChatAPI = False
            MsgErroEnvioMessage()
        End Try
        '
    End Function

    Async Function SendMessageChatAPI(chatID As String, text As String) As Task(Of String)
        ' Serialized with Json.NET to {"phone":...,"body":...}.
        Dim dados As Object = New Dictionary(Of String, String) From {
              {"phone", chatID},
              {"body", text}
            }
        Return Await (SendRequestChatAPI("sendMessage", JsonConvert.SerializeObject(dados)))
    End Function

    Async Function SendRequestChatAPI(metodo As String, data As String) As Task(Of String)
        Dim endPoint As String = String.Format("{0}{1}?token={2}", vag_yourUrlChatAPI, metodo, vag_yourTokenChatAPI)
        Using httpClient = New HttpClient()
            httpClient.BaseAddress = New Uri(endPoint)
            Dim content = New StringContent(data, Encoding.UTF8, "application/json")
            ' An empty relative URI posts to BaseAddress itself. The status code is not checked,
            ' so error bodies are returned like normal replies.
            Dim httpResponseMessage = Await httpClient.PostAsync("", content)
            Dim result = Await httpResponseMessage.Content.ReadAsStringAsync()
            Return result
        End Using
    End Function
#End Region

#Region "ZAPI"
    Public Function SendMessageZapi(yourId As String, yourSecret As String, yourMobile As String, yourMessage As String) As Boolean
        'https://api.zapi.software/requests
        Dim url As String = "https://api.zapi.software/user/auth"
        Try
            '
            Dim req As HttpWebRequest = HttpWebRequest.Create(url)
            req.Method = "POST"
            req.Headers.Add("cache-control", "no-cache")
            ' The content type declares multipart form data, but the body written below is plain
            ' text.
            req.ContentType = "multipart/form-data; boundary=----WebKitFormBoundary7MA4YWxkTrZu0gW"

            Using stNice = New StreamWriter(req.GetRequestStream)
                ' Write(Boolean) sends the text "True".
                stNice.Write(True)
            End Using
            '
            Using srNice = New StreamReader(req.GetResponse().GetResponseStream)
                '
                Console.WriteLine(srNice.ReadToEnd)
                '
            End Using
            '
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            SendMessageZapi = False
        End Try
        '
    End Function
#End Region

    ''' <summary>
    ''' Chr(10) gives the line breaks that split the list of likely causes inside the modal box.
    ''' </summary>
    Private Sub MsgErroEnvioMessage()
        MsgBox("Mensagem não enviada, problemas possíveis: " & Chr(10) &
                    Chr(10) &
                    "1) telefone inexistente (correto DDD+telefone)," & Chr(10) &
                    "2) telefone sem whatsapp," & Chr(10) &
                    "3) falta de saldo, ou " & Chr(10) &
                    "4) falha na conexão com internet." & Chr(10) &
                    Chr(10) &
                    "Verifique e tente novamente ! ", vbExclamation + vbOKOnly, "ATENÇÃO")
    End Sub

End Module
