''' <summary>
''' Turns an error code and its description into a message for the user, logs it, and tells the
''' caller whether to retry. mdg_TrataErro picks a text and a dialog style for each code. It then
''' calls mdg_RegistraErro to append a line to erro.txt in the application folder. When no retry is
''' chosen, it offers to mail that file through mdg_EnviaErroSuporte or to start mdg_SuporteRemoto.
''' mdg_EnviaErroSuporte builds the same erro.txt path and sends its own runtime errors back into
''' mdg_TrataErro, resuming the failed statement when that returns True.
''' </summary>
Module FuncoesTratarError
    ''' <summary>
    ''' Função para tratar erros do Access
    ''' </summary>
    Public Function mdg_TrataErro(ByRef NumErr As Short, _
                                  ByRef DesErr As String, _
                                  ByRef ArqUti As String) As Boolean

        ' vl_ErrOcor marks codes treated as fatal: an OK-only dialog, then frmMDI_Sistema is
        ' closed. For the other codes, vl_ErrLeit chooses between a Retry/Cancel dialog (True) and
        ' an OK-only dialog (False).
        Dim vl_ErrOcor As Boolean
        Dim vl_RepErro As Boolean
        Dim vl_MsgErro As String
        Dim vl_SimNao As Short
        Dim vl_ErrLeit As Boolean

        mdg_TrataErro = False

        ' ArqUti is ByRef, so an empty name is replaced with "Registro" in the caller's variable
        ' as well. This keeps messages such as the one for code 3021 readable.
        If IsDBNull(ArqUti) Or ArqUti = "" Then
            ArqUti = "Registro"
        End If

        vl_ErrOcor = False

        ' Non-fatal codes get Retry/Cancel by default. Cases 54, 55, 3078, 3167, 3197 and 3200
        ' clear this flag for an OK-only dialog.
        vl_ErrLeit = True

        vl_MsgErro = ""

        Select Case NumErr

            ' Only codes 51, 52, 53 and 3049 set vl_ErrOcor, so these are the only ones that close
            ' frmMDI_Sistema.
            Case 51

                vl_MsgErro = "Erro interno."
                vl_ErrOcor = True

            Case 52

                vl_MsgErro = "Número ou nome de arquivo ruim."
                vl_ErrOcor = True

            Case 53

                vl_MsgErro = "Arquivo (" + ArqUti + ") não encontrado."
                vl_ErrOcor = True

            Case 54

                vl_MsgErro = "Modo do arquivo errado."
                vl_ErrLeit = False

            Case 55

                vl_MsgErro = "Arquivo (" + ArqUti + ") já aberto."
                vl_ErrLeit = False

            Case 57

                vl_MsgErro = "Erro dispositivo de entrada/saída."

            Case 58

                vl_MsgErro = "Arquivo (" + ArqUti + ") já existente."

            Case 61

                vl_MsgErro = "Disco cheio, libere espaço e tente novamente."

            Case 62

                vl_MsgErro = "Entrada dados ultrapassou limites arquivo."

            Case 63

                vl_MsgErro = "Número de registro está errado."

            Case 64

                vl_MsgErro = "Nome do arquivo está errado."

            Case 67

                vl_MsgErro = "Arquivos demais aberto, feche demais aplicativos e tente novamente."

            Case 68

                vl_MsgErro = "Dispositivo não disponível."

            Case 70

                vl_MsgErro = "Permissão negada."

            Case 71

                vl_MsgErro = "Disco não está pronto."

            Case 75

                vl_MsgErro = "Erro de acesso do caminho/arquivo."

            Case 76

                vl_MsgErro = "Caminho não encontrado."

            Case 3006

                vl_MsgErro = "Item da base de dados está exclusivamente trancado."

            Case 3007

                vl_MsgErro = "Não posso abrir item da base de dados."

            Case 3008

                vl_MsgErro = "Item da tabela está exclusivamente trancado."

            Case 3009

                vl_MsgErro = "Não pode fechar o item da base de dados, está sendo usado."

            Case 3010

                vl_MsgErro = "Item de tabela já existente."

            Case 3014

                vl_MsgErro = "Não é possível abrir mais tabelas."

            Case 3021

                ' ArqUti is spliced into the text, so ArqUti "Cliente" gives "Nenhum(a) Cliente
                ' cadastrado(a).".
                vl_MsgErro = "Nenhum(a) " & ArqUti & " cadastrado(a)."

            Case 3022

                vl_MsgErro = ArqUti & " já cadastrado(a) por outro usuário."

            Case 3024

                ' This text tells the user to press Retry. It leaves vl_ErrLeit True, so the
                ' dialog shown does offer Retry/Cancel.
                vl_MsgErro = "Arquivo " & ArqUti & " não encontrado, verifique as configurações" & vbCr & _
                              "através da opção Configurar / Opções (Banco de Dados) ou recupere" & vbCr & _
                              "o arquivo através da opçao Utilitários / Recuperar BD. Lembrando" & vbCr & _
                              "portanto que todas as atualizações no BD realizadas desde a data" & vbCr & _
                              "da última cópia serão perdidas e deverão ser atualizadas novamente," & vbCr & _
                              "caso você faça a recuperação do BD." & vbCr & vbCr & _
                              "Para tentar novamente clique em REPETIR para acessar o sistema" & vbCr & _
                              "clique em CANCELAR."

            Case 3026

                vl_MsgErro = "Não há espaço em disco, libere espaço e tente novamente."

            Case 3027

                vl_MsgErro = "Não foi possível atualizar dados, Banco de Dados só de leitura."

            Case 3035

                vl_MsgErro = "Sem memória, libere memória fechando outros programas."

            Case 3036

                vl_MsgErro = "Base de dados atingiu seu tamanho máximo."

            Case 3037

                vl_MsgErro = "Não dá para abrir mas tabelas nem consultar dados."

            Case 3038

                vl_MsgErro = "Sem memória, libere memória fechando outros programas."

            Case 3041

                vl_MsgErro = "Versão de base de dados incompatível."

            Case 3043

                vl_MsgErro = "Erro de disco ou de rede."

            Case 3046, 3186

                vl_MsgErro = "Modificação do(a) " & ArqUti & " não salva, registro está sendo modificado por outro usuário."
                vl_ErrLeit = True

            Case 3049

                vl_MsgErro = "Item está corrompido ou não é uma base de dados Acess."
                vl_ErrOcor = True

            Case 3050

                vl_MsgErro = "Share.exe não carregado."

            Case 3078

                vl_MsgErro = "Tabela de " & ArqUti & " não encontrada."
                vl_ErrLeit = False

            Case 3163

                vl_MsgErro = "O campo é muito pequeno para aceitar a quantidade de dados que você tentou adicionar. Tente inserir ou colar menos dados."

            Case 3167

                vl_MsgErro = ArqUti & " excluído(a) por outro usuário."
                vl_ErrLeit = False

            Case 3197

                vl_MsgErro = ArqUti & " alterado(a) por outro usuário."
                vl_ErrLeit = False

            Case 3200

                vl_MsgErro = ArqUti & " não pode ser alterado ou excluído, registro utilizado por outros cadastros."
                vl_ErrLeit = False

            Case 3202, 3260

                vl_MsgErro = ArqUti & " sendo modificado por outro usuário, registro trancado."

            Case 3343

                vl_MsgErro = "Arquivo " & ArqUti & " danificado ou em formato diferente, utilize a opçao" & vbCr & _
                             "Utilitários / Compactar / Reparar BD para tentar corrigí-lo. Lembrando" & vbCr & _
                             "portanto que na recuperação poderá ocorrer um perda parcial das informações," & vbCr & _
                             "a qual dependerá dos danos deste arquivo."

            ' Unlisted codes keep an empty text, so the dialog shows only DesErr plus the code,
            ' with Retry/Cancel.
            Case Else

        End Select

        ' For NumErr 53, ArqUti "dados.mdb" and DesErr "X", the result is "Arquivo (dados.mdb) não
        ' encontrado.", two line breaks, "X", and then " (53)" from the step below. A text that is
        ' only blanks falls back to DesErr alone.
        If Trim(vl_MsgErro) <> "" Then

            vl_MsgErro = vl_MsgErro & vbCr & vbCr & DesErr

        Else

            vl_MsgErro = DesErr

        End If

        ' Logging happens before any dialog, so the entry is written even when the fatal path
        ' closes the main form. The log receives the raw DesErr, not the composed text.
        Call mdg_RegistraErro(NumErr, DesErr)

        vl_MsgErro = vl_MsgErro & " (" & NumErr & ")"

        ' The fatal path always returns False, so the support offer below follows the closing of
        ' frmMDI_Sistema.
        If vl_ErrOcor = True Then

            MsgBox(vl_MsgErro, MsgBoxStyle.Critical, "Atenção ocorreu um erro do tipo:")

            vl_RepErro = False

            Call frmMDI_Sistema.Close()

        Else

            If vl_ErrLeit = True Then

                vl_SimNao = MsgBox(vl_MsgErro, MsgBoxStyle.Critical + MsgBoxStyle.RetryCancel, "Atenção ocorreu um erro do tipo:")

                ' Only a Retry click makes the function return True. Cancel, or closing the box,
                ' gives False.
                If vl_SimNao = vbRetry Then

                    vl_RepErro = True

                Else

                    vl_RepErro = False

                End If

            Else

                MsgBox(vl_MsgErro, MsgBoxStyle.Critical, "Atenção ocorreu um erro do tipo:")

                vl_RepErro = False

            End If

        End If

        ' The support questions appear only when no retry will happen. Answering Yes to the e-mail
        ' question skips the remote-access question.
        If vl_RepErro = False Then

            If (MsgBox("O sitema poderá enviar por e-mail o relatório de erros" & vbCr & _
                       "para RaltaZa. Este procedimento é muito importante" & vbCr & _
                       "para nós e para você usuário, pois com estas informações" & vbCr & _
                       "poderemos verificar possíveis falhas e/ou instabilidades" & vbCr & _
                       "do sistema e assim fazermos eventuais ajustes." & vbCr & vbCr & _
                       "Deseja enviar o e-mail para o suporte do RaltaZa ? ", MsgBoxStyle.YesNo, "ATENÇÃO") = vbYes) Then

                Call mdg_EnviaErroSuporte()

            Else

                If (MsgBox("Deseja ativar o programa acesso remoto do RaltaZa ? ", MsgBoxStyle.YesNo, "ATENÇÃO") = vbYes) Then

                    Call mdg_SuporteRemoto()

                End If

            End If

        End If

        ' Callers use this result to decide whether to repeat the failing operation, as the Resume
        ' in mdg_EnviaErroSuporte does.
        mdg_TrataErro = vl_RepErro

    End Function

    ''' <summary>
    ''' Função para registrar o erro ocorrido em um arquivo ERRO.TXT
    ''' </summary>
    Public Sub mdg_RegistraErro(ByRef NumErro As Short, ByRef DescErro As String)

        Dim vl_ArqErro As String
        Dim vl_NumArq As Short
        Dim vl_NomDir As String
        Dim vl_FormAti As String
        Dim vl_CtrlAti As String
        Dim vl_TxtCrtl As String


        vl_FormAti = ""
        vl_CtrlAti = ""
        vl_TxtCrtl = ""

        ' A backslash separator is added only if DirectoryPath lacks one. "C:\App" gives
        ' "C:\App\erro.txt" and "C:\" gives "C:\erro.txt".
        vl_NomDir = IIf(Right(My.Application.Info.DirectoryPath, 1) = "\", "", "\")
        vl_ArqErro = (My.Application.Info.DirectoryPath) & vl_NomDir & "erro.txt"

        ' The active form and its focused control are recorded for context. Each is checked for
        ' Nothing, because there may be no active form or no focused control; the fields then stay
        ' empty.
        If Not IsNothing(Form.ActiveForm) Then

            vl_FormAti = Form.ActiveForm.Name

            If Not IsNothing(Form.ActiveForm.ActiveControl) Then

                vl_CtrlAti = Form.ActiveForm.ActiveControl.Name
                vl_TxtCrtl = Form.ActiveForm.ActiveControl.Text

            End If

        End If

        ' FreeFile gives an unused file number. Append mode keeps earlier entries and creates the
        ' file if it does not exist.
        vl_NumArq = FreeFile()

        FileOpen(vl_NumArq, vl_ArqErro, OpenMode.Append, OpenAccess.Default, OpenShare.Shared)

        ' WriteLine writes one comma-separated record of quoted fields per error: time,
        ' vag_NOMUSU, code, description, form, control and control text. The & "" turns each value
        ' into a string.
        WriteLine(vl_NumArq, Now & "", vag_NOMUSU & "", NumErro & "", DescErro & "", vl_FormAti & "", vl_CtrlAti & "", vl_TxtCrtl)

        ' Closing releases the file number, so the next call and the attachment step can open the
        ' file again.
        FileClose(vl_NumArq)

    End Sub
    ''' <summary>
    ''' Mails erro.txt as an attachment along with system and licence details from the vag_ globals,
    ''' then reports success or failure in a dialog.
    ''' </summary>
    Sub mdg_EnviaErroSuporte()
        ' Any runtime error in this sub jumps to TrataErro, which may resume the failed statement.
        On Error GoTo TrataErro

        Dim vl_ArqErro As String
        Dim vl_NomDir As String

        ' This path must match the one built in mdg_RegistraErro, or the log would not be found.
        vl_NomDir = IIf(Right(My.Application.Info.DirectoryPath, 1) = "\", "", "\")
        vl_ArqErro = (My.Application.Info.DirectoryPath) & vl_NomDir & "erro.txt"

        ' Dir returns an empty string when the file is absent; the user is then told that no
        ' report exists.
        If Dir(vl_ArqErro) <> "" Then

            Dim vl_NomRem As String
            Dim vl_EndRem As String
            Dim vl_Assunto As String
            Dim vl_Mensagem As String

            vl_NomRem = "Suporte Medical"
            vl_EndRem = "suporte@empresa-suporte.example"
            vl_Assunto = "RaltaZa - Aviso de Erros - " & vag_USULIC

            ' The body is built line by line. Optional pieces such as vag_ENDCOM, vag_BAILIC and
            ' vag_TE2LIC are appended only when they are not blank after Trim, so no empty
            ' separators appear.
            vl_Mensagem = "Caro Suporte," & vbCrLf & vbCrLf
            vl_Mensagem = vl_Mensagem & "Segue anexo arquivo de erros do RaltaZa." & vbCrLf & vbCrLf
            vl_Mensagem = vl_Mensagem & "Dados do meu sistema:" & vbCrLf
            vl_Mensagem = vl_Mensagem & "Nome: " & vag_WinVersionName & ";" & vbCrLf
            vl_Mensagem = vl_Mensagem & "ID da Plataforma: " & vag_WinPlatformID & ";" & vbCrLf
            If vag_Win64bits = True Then
                vl_Mensagem = vl_Mensagem & "Versão 64 bits: SIM;" & vbCrLf
            Else
                vl_Mensagem = vl_Mensagem & "Versão 64 bits: NÃO;" & vbCrLf
            End If
            vl_Mensagem = vl_Mensagem & "Numero da Versão: " & vag_WinVersionNo & vbCrLf & vbCrLf
            vl_Mensagem = vl_Mensagem & "Dados do Computador:" & vbCrLf
            vl_Mensagem = vl_Mensagem & vag_Computador & vbCrLf
            vl_Mensagem = vl_Mensagem & "Atenciosamente, " & vbCrLf & vbCrLf
            vl_Mensagem = vl_Mensagem & vag_USULIC & vbCrLf
            vl_Mensagem = vl_Mensagem & Trim(vag_ENDLIC) & " "
            vl_Mensagem = vl_Mensagem & Trim(vag_ENDNUM)
            If Trim(vag_ENDCOM) <> "" Then
                vl_Mensagem = vl_Mensagem & " - " & Trim(vag_ENDCOM)
            End If
            If (Trim(vag_BAILIC) <> "") Then
                vl_Mensagem = vl_Mensagem & " - " & Trim(vag_BAILIC)
            End If
            vl_Mensagem = vl_Mensagem & vbCrLf
            vl_Mensagem = vl_Mensagem & Trim(vag_CEPLIC) & " - " & Trim(vag_CIDLIC) & " - " & Trim(vag_ESTLIC)
            vl_Mensagem = vl_Mensagem & vbCrLf
            vl_Mensagem = vl_Mensagem & Trim(vag_TE1LIC)
            If Trim(vag_TE2LIC) <> "" Then
                vl_Mensagem = vl_Mensagem & " / " & Trim(vag_TE2LIC)
            End If
            vl_Mensagem = vl_Mensagem & vbCrLf
            vl_Mensagem = vl_Mensagem & "Licença no.: " & vag_REGLIC & vbCrLf
            vl_Mensagem = vl_Mensagem & "Versão / Revisão: 2021 / 4.0 (Dez/21)"

            ' The success message depends only on the Boolean returned by mdg_EnvioEmail. The log
            ' path is passed as the attachment.
            If mdg_EnvioEmail(vl_NomRem, vl_EndRem, vl_Assunto, vl_Mensagem, vl_ArqErro, False, False) Then

                MsgBox("Relatório de erros enviado com sucesso !", MsgBoxStyle.Exclamation, "ATENÇÃO")

            Else

                MsgBox("Relatório de erros não enviado, certifique sua internet e/ou provedor de e-mails padrão!", MsgBoxStyle.Exclamation, "ATENÇÃO")

            End If

        Else

            MsgBox("Relatório de erros inexistente !", MsgBoxStyle.Exclamation, "ATENÇÃO")

        End If

        ' Exit Sub keeps the normal path from running into the handler.
        Exit Sub

TrataErro:

        ' The error is described with a fixed context name. Resume re-runs the statement that
        ' failed only when the user chose Retry; otherwise the sub ends after the handler.
        If mdg_TrataErro(Err.Number, Err.Description, "Envio arquivo de erros") Then
            Resume
        End If
    End Sub
End Module
