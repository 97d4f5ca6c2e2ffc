' Starts the Chat-API stand-in (stubs/ChatApi.vb) on its own, for a user of the program:
'   mono ChatApiServidor.exe <port>
' It prints its address, then each request it records as it arrives (method, token, body), until it is stopped.
Module ChatApiServidor

    Sub Main(ByVal Argumentos As String())
        Using vServidor As New ChatApi.Servidor(CInt(Argumentos(0)))
            Console.WriteLine(vServidor.Endereco)
            Dim vMostradas As Integer = 0
            Do
                SyncLock vServidor.Requisicoes
                    Do While vMostradas < vServidor.Requisicoes.Count
                        With vServidor.Requisicoes(vMostradas)
                            Console.WriteLine(.Metodo & " token=" & .Token & " " & .Corpo)
                        End With
                        vMostradas += 1
                    Loop
                End SyncLock
                System.Threading.Thread.Sleep(200)
            Loop
        End Using
    End Sub

End Module
