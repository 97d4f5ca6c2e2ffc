''' <summary>
''' Collects shared helpers for forms: key-code filters, digit extraction, CPF and CNPJ check-digit
''' validation, e-mail syntax checks, date, time and required-text checks, and a routine that ends a
''' running process by name. Each key filter returns the allowed code unchanged, returns a
''' substitute code in a few cases, or returns 0 to reject the key. The functions keep no state of
''' their own; the only outside value read is the flag vag_SITFRM. Validators that talk to the user
''' show a message box and return False at the first rule that fails, while mdg_VerificaEmail runs
''' the same e-mail rules silently. mdg_VerificaCNPJ calls mdg_CalculaCNPJ twice, and the second
''' call includes the first check digit.
''' </summary>
Module FuncoesControle

    ''' <summary>
    ''' Closes the form passed in whenever vag_SITFRM is False; when it is True the form stays open
    ''' and nothing else happens.
    ''' </summary>
    Sub mdg_VerificaSituacaoFrm(Formulario As Form)

        If Not vag_SITFRM Then Formulario.Close()

    End Sub

    ''' <summary>
    ''' Keeps the digits in their original order and drops any punctuation, so "123.456-78" becomes
    ''' "12345678". Callers can use it to strip formatting before mdg_VerificaCPF or
    ''' mdg_VerificaCNPJ, which both require bare digits.
    ''' </summary>
    Public Function mdg_Limpa_CPF_CNPJ(ByVal Texto As String) As String

        Dim Contar As Object
        Dim i As Short

        mdg_Limpa_CPF_CNPJ = ""
        Contar = Len(Texto)
        ' The loop runs over the whole text, leading spaces included; only
        ' characters IsNumeric accepts are kept, and empty input returns "".
        For i = 1 To Contar
            If IsNumeric(Mid(Texto, i, 1)) Then mdg_Limpa_CPF_CNPJ = mdg_Limpa_CPF_CNPJ & Mid(Texto, i, 1)
        Next

    End Function

    ''' <summary>
    ''' Uses the same character-by-character loop as mdg_Limpa_CPF_CNPJ, keeping only what IsNumeric
    ''' accepts, so "ab1c2" gives "12" and empty input gives "".
    ''' </summary>
    Function mdg_SoNumero(Texto As String) As String

        mdg_SoNumero = ""
        Dim Contar As Object
        Dim i As Short
        Contar = Len(Texto)
        For i = 1 To Contar
            If IsNumeric(Mid(Texto, i, 1)) Then mdg_SoNumero = mdg_SoNumero & Mid(Texto, i, 1)
        Next

    End Function

    ''' <summary>
    ''' Accepts backspace (8), tab (9), line feed (10), carriage return (13), space (32), digits
    ''' (48–57), '+' (43), ',' (44) and '-' (45), and returns their codes unchanged.
    ''' </summary>
    Function mdg_Numero(ValKeyAscii As Object) As Short

        'Numero = 1,2,3,4,5,6,7,8,9,0,+,-,.

        Select Case ValKeyAscii
            Case 8, 9, 10, 13, 32
                mdg_Numero = ValKeyAscii
            Case 48 To 57
                mdg_Numero = ValKeyAscii
            Case 43
                mdg_Numero = ValKeyAscii
            Case 44
                mdg_Numero = ValKeyAscii
            Case 45
                mdg_Numero = ValKeyAscii
            ' A '.' (46) is turned into ',' (44), so a decimal separator typed either way reaches
            ' the caller as a comma.
            Case 46
                mdg_Numero = 44
            Case Else
                mdg_Numero = 0
        End Select

    End Function

    ''' <summary>
    ''' Works like mdg_Numero but without '+' and '-', so no sign can be typed; '.' is still
    ''' converted to ','.
    ''' </summary>
    Function mdg_NumeroPositivo(ValKeyAscii As Object) As Short

        'Numero = apenas números de 0 a 9 e "," ao invês de "."

        Select Case ValKeyAscii
            Case 8, 9, 10, 13, 32
                mdg_NumeroPositivo = ValKeyAscii
            Case 48 To 57
                mdg_NumeroPositivo = ValKeyAscii
            Case 44
                mdg_NumeroPositivo = ValKeyAscii
            Case 46
                mdg_NumeroPositivo = 44
            Case Else
                mdg_NumeroPositivo = 0
        End Select

    End Function

    ''' <summary>
    ''' Only control keys, space and digits pass; ',' and '.' return 0, so no decimal part can be
    ''' entered.
    ''' </summary>
    Function mdg_NumeroInteiro(ValKeyAscii As Object) As Short

        'Numero Inteiro Positivo não podendo ter ponto ou virgula, somente de 0 a 9

        Select Case ValKeyAscii
            Case 8, 9, 10, 13, 32
                mdg_NumeroInteiro = ValKeyAscii
            Case 48 To 57
                mdg_NumeroInteiro = ValKeyAscii
            Case Else
                mdg_NumeroInteiro = 0
        End Select

    End Function

    ''' <summary>
    ''' Accepts ASCII letters A–Z (65–90) and a–z (97–122) besides the control keys and space;
    ''' digits and accented letters fall to Case Else and return 0.
    ''' </summary>
    Function mdg_Letra(ValKeyAscii As Object) As Short

        ' Aceita como entrada de dados somente letras de a z na maiúsculo e minúsculo

        Select Case ValKeyAscii
            Case 8, 9, 10, 13, 32
                mdg_Letra = ValKeyAscii
            Case 65 To 90
                mdg_Letra = ValKeyAscii
            Case 97 To 122
                mdg_Letra = ValKeyAscii
            Case Else
                mdg_Letra = 0
        End Select

    End Function
    Function mdg_LetraMaiuscula(ValKeyAscii As Object) As Short

        'Letra aceita somente em maiúsculo

        Select Case ValKeyAscii
            Case 8, 9, 10, 13, 32
                mdg_LetraMaiuscula = ValKeyAscii
            Case 65 To 90
                mdg_LetraMaiuscula = ValKeyAscii
            ' Lowercase codes are uppercased through Chr, UCase and Asc, so 97 ('a') returns 65
            ' ('A') and the caller always receives a capital.
            Case 97 To 122
                mdg_LetraMaiuscula = Asc(UCase(Chr(ValKeyAscii)))
            Case Else
                mdg_LetraMaiuscula = 0
        End Select

    End Function

    ''' <summary>
    ''' Takes a Short rather than an Object and accepts digits, '/' (47) and '-' (45). It filters
    ''' characters only; whether the text forms a real date is left to mdg_VerificaData.
    ''' </summary>
    Function mdg_Data(ValKeyAscii As Short) As Short

        ' Aceita somente entrada de dados formato data, apenas numeros, / ou -

        Select Case ValKeyAscii
            Case 8, 9, 10, 13, 32
                mdg_Data = ValKeyAscii
            Case 48 To 57
                mdg_Data = ValKeyAscii
            Case 47
                mdg_Data = ValKeyAscii
            Case 45
                mdg_Data = ValKeyAscii
            Case Else
                mdg_Data = 0
        End Select

    End Function

    ''' <summary>
    ''' Follows the same pattern for times, with ':' (58) and '-' (45) as the accepted separators.
    ''' </summary>
    Function mdg_Hora(ValKeyAscii As Short) As Short

        ' Aceita somente entrada de dados formato horário, apenas numeros, : ou -

        Select Case ValKeyAscii
            Case 8, 9, 10, 13, 32
                mdg_Hora = ValKeyAscii
            Case 48 To 57
                mdg_Hora = ValKeyAscii
            Case 58
                mdg_Hora = ValKeyAscii
            Case 45
                mdg_Hora = ValKeyAscii
            Case Else
                mdg_Hora = 0
        End Select

    End Function

    ''' <summary>
    ''' IsDate parses according to the current culture settings. On failure the user sees a warning
    ''' asking for day/month/year before False is returned.
    ''' </summary>
    Public Function mdg_VerificaData(Data As String) As Boolean

        If Not IsDate(Data) Then
            MsgBox("Data inválida, digite no formato dia/mês/ano !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            mdg_VerificaData = False
        Else
            mdg_VerificaData = True
        End If

    End Function

    ''' <summary>
    ''' Applies the same IsDate test to a time string such as "14:30", warning and returning False
    ''' when it does not parse.
    ''' </summary>
    Public Function mdg_VerificaHorario(Hor As String) As Boolean

        If Not IsDate(Hor) Then
            MsgBox("Horário inválido, digite no formato HH:MM !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            mdg_VerificaHorario = False
        Else
            mdg_VerificaHorario = True
        End If

    End Function

    ''' <summary>
    ''' Trims before measuring, so a field containing only spaces counts as length 0; with
    ''' NumCaracterMinimo set to 1 such a field shows MensagemErro and returns False. The ByRef
    ''' arguments are only read.
    ''' </summary>
    Public Function mdg_VerificaTexto(ByRef Texto As String, ByRef NumCaracterMinimo As Short, ByRef MensagemErro As String) As Boolean

        'Serve para verificar se o campo está vazio no momento em que salvar o arquivo

        If Len(Trim(Texto)) < NumCaracterMinimo Then
            MsgBox(MensagemErro, MsgBoxStyle.Exclamation, "ATENÇÃO")
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Expects exactly 14 bare digits; any other length reaches Exit Function with the default
    ''' False, so formatted input must be stripped first.
    ''' </summary>
    Public Function mdg_VerificaCNPJ(ByVal CNPJ As String) As Boolean
        'Retorna verdadeiro se o CNPJ julgado é válido
        'CNPJ com 14 caracteres
        If Len(CNPJ) <> 14 Then Exit Function
        'Todos os caracteres devem ser numéricos
        Dim i As Short
        For i = 1 To 14
            ' Each character of the text must be numeric, checked one at a time from the first
            ' to the last.
            If Not IsNumeric(Mid(CNPJ, i, 1)) Then
                mdg_VerificaCNPJ = False
                Exit Function
            End If
        Next
        'Os dois últimos digitos verificadores são válidos?
        If mdg_CalculaCNPJ(Mid(CNPJ, 1, 12)) <> Mid(CNPJ, 13, 1) Then
            mdg_VerificaCNPJ = False
            Exit Function
        Else
            If mdg_CalculaCNPJ(Mid(CNPJ, 1, 13)) <> Mid(CNPJ, 14, 1) Then
                mdg_VerificaCNPJ = False
                Exit Function
            Else
                mdg_VerificaCNPJ = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Computes one modulo-11 check digit over the digits of Numero and returns it as a
    ''' one-character string.
    ''' </summary>
    Public Function mdg_CalculaCNPJ(ByVal Numero As String) As String
        'Retorna o dígito verificador do CNPJ am questão.
        Dim i As Short, j As Short, soma As Short
        ' Weights start at 2 on the rightmost digit and rise by one per position to the left,
        ' wrapping from 9 back to 2.
        j = 2
        For i = Len(Numero) To 1 Step -1
            soma = soma + (Val(Mid(Numero, i, 1)) * j)
            j = IIf(j = 9, 2, j + 1)
        Next
        ' For "123" the sum is 3×2 + 2×3 + 1×4 = 16, and 16 Mod 11 = 5, giving 11 − 5 = 6.
        ' Remainders 0 and 1 give 11 and 10, which the next step maps to 0.
        i = 11 - Int(soma Mod 11)
        i = IIf(i = 10 Or i = 11, 0, i)
        ' Str puts a leading space before a non-negative number, so Trim is needed for the result
        ' to equal a single digit taken with Mid.
        mdg_CalculaCNPJ = Trim(Str(i))
    End Function

    ''' <summary>
    ''' Checks that the input has 11 numeric characters, recomputes both check digits from the first
    ''' nine, and compares them with the last two characters.
    ''' </summary>
    Public Function mdg_VerificaCPF(ByVal CPF As String) As Boolean
        Dim VFCalc1 As Integer = 0 ' -> para o 10º número do CPF
        Dim VFDig1 As Short = 0
        Dim VFResto1 As Short = 0
        Dim VFReal As String = ""
        ' VFReal holds the nine base digits; the first computed digit is appended later so the
        ' second pass runs over ten.
        VFReal = Mid(CPF, 1, 9)
        Dim i As Short
        If Len(CPF) <> 11 Then
            Return False
        Else
            For i = 1 To 11
                If Not IsNumeric(Mid(CPF, i, 1)) Then
                    Return False
                End If
            Next
        End If
        ' Weight i pairs with position 11 − i, so weight 2 falls on the ninth digit and weight 10
        ' on the first.
        For i = 2 To 10
            VFDig1 = Mid(VFReal, (11 - i), 1) ' -> para pegar o aproximador do dígito (exemplo: o 10) está lá o 9 que vai ser o primeiro dígito
            VFResto1 = VFDig1 * i
            VFCalc1 = VFCalc1 + VFResto1
        Next
        ' Subtracting Int(VFCalc1 / 11) * 11 from the sum yields the remainder of division by 11;
        ' a remainder of 0 or 1 gives digit 0, and any other gives 11 minus the remainder.
        Dim VFTeste As Double = VFCalc1 / 11
        Dim VFResultado1 As Integer = Int(VFTeste) * 11
        Dim VFResultado2 As Short = VFCalc1 - VFResultado1
        Dim VFResultado3 As Short
        If VFResultado2 = 0 Or VFResultado2 = 1 Then
            VFResultado3 = 0
        Else
            VFResultado3 = 11 - VFResultado2
        End If
        VFReal = VFReal & VFResultado3
        VFCalc1 = 0
        VFDig1 = 0
        VFResto1 = 0
        ' The second pass covers the ten digits with weights 2 to 11, where weight i reads
        ' position 12 − i.
        For i = 2 To 11
            VFDig1 = Mid(VFReal, (12 - i), 1)
            VFResto1 = VFDig1 * i
            VFCalc1 = VFCalc1 + VFResto1
        Next
        VFTeste = VFCalc1 / 11
        VFResultado1 = Int(VFTeste) * 11
        VFResultado2 = VFCalc1 - VFResultado1
        Dim VFResultado4 As Short
        If VFResultado2 = 0 Or VFResultado2 = 1 Then
            VFResultado4 = 0
        Else
            VFResultado4 = 11 - VFResultado2
        End If
        ' With nine base digits all equal to 1, the first sum is 54, the remainder 10 and the
        ' digit 1; the second sum is 65, again remainder 10 and digit 1, so Right(CPF, 2) must be
        ' "11".
        Dim VFConcatenar As String = VFResultado3 & VFResultado4
        If VFConcatenar <> Right(CPF, 2) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Runs the syntax rules in a fixed order and stops at the first failure, showing a message
    ''' naming that rule and returning False. Unlike mdg_VerificaEmail, it does not trim the input
    ''' first.
    ''' </summary>
    Public Function mdg_ValidEMail(ByVal sEMail As String) As Boolean

        'Propriedade: Rotina para a verificação da sintaxe do e-mail

        Dim e_Mail As String
        Dim Arroba As Short
        Dim Ponto As Short
        Dim cont As Short
        Dim Tamanho As Short
        Dim letra As String

        If Len(sEMail) < 5 Then
            mdg_ValidEMail = False
            MsgBox("O e-mail digitado tem menos de 5 caracteres!!!", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Function
        Else
            Tamanho = Len(sEMail)
            ' Counts every '@'; anything other than exactly one is rejected before any position is
            ' examined.
            For cont = 1 To Tamanho
                e_Mail = Mid(sEMail, cont, 1)
                If e_Mail = "@" Then
                    Arroba = Arroba + 1
                End If
            Next
            If Arroba <> 1 Then
                mdg_ValidEMail = False
                MsgBox("O nº de arrobas (@) do e-mail é inválido!!!", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Exit Function
            Else
                ' With a single @ confirmed, InStr returns its position, which must be neither the
                ' first nor the last character.
                If InStr(sEMail, "@") = 1 Then
                    mdg_ValidEMail = False
                    MsgBox("O e-mail foi iniciado com uma arroba (@)!!!", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    Exit Function
                ElseIf InStr(sEMail, "@") = Len(sEMail) Then
                    mdg_ValidEMail = False
                    MsgBox("O e-mail termina com uma arroba (@)!!!", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    Exit Function
                Else
                    cont = 0
                    Arroba = 0
                    Tamanho = Len(sEMail)
                    ' Counts dots over the whole address; at least one is required before the
                    ' dot-position rules run.
                    For cont = 1 To Tamanho
                        e_Mail = Mid(sEMail, cont, 1)
                        If e_Mail = "." Then
                            Ponto = Ponto + 1
                        End If
                    Next
                    If Ponto < 1 Then
                        mdg_ValidEMail = False
                        MsgBox("O e-mail é inválido, pois não contém pontos (.)!!!", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        Exit Function
                    Else
                        If InStr(sEMail, ".") = 1 Then
                            mdg_ValidEMail = False
                            MsgBox("O e-mail foi iniciado com um ponto (.)!!!", MsgBoxStyle.Exclamation, "ATENÇÃO")
                            Exit Function
                        ElseIf InStrRev(sEMail, ".") = Len(sEMail) Then
                            mdg_ValidEMail = False
                            MsgBox("O e-mail termina com um ponto (.)!!!", MsgBoxStyle.Exclamation, "ATENÇÃO")
                            Exit Function
                        ElseIf InStr(InStr(sEMail, "@"), sEMail, ".") = 0 Then
                            mdg_ValidEMail = False
                            MsgBox("O e-mail não tem nenhum ponto (.) após a arroba (@)!!!", MsgBoxStyle.Exclamation, "ATENÇÃO")
                            Exit Function
                        Else
                            cont = 0
                            Ponto = 0
                            ' Consecutive dots are rejected only when a ".." lies after
                            ' the @; a ".." before the @ is not caught by this test.
                            If InStrRev(sEMail, "..") > InStr(sEMail, "@") Then
                                mdg_ValidEMail = False
                                MsgBox("O e-mail contém pontos consecutivos (..) após o arroba (@)!!!", MsgBoxStyle.Exclamation, "ATENÇÃO")
                                Exit Function
                            Else
                                Tamanho = Len(sEMail)
                                For cont = 1 To Tamanho
                                    letra = Mid(sEMail, cont, 1)
                                    ' Every character must be an ASCII letter in either case, a
                                    ' digit, '@', '.', '-' or '_'; anything else stops the check.
                                    If Not (LCase(letra) Like "[a-z]" Or letra = "@" Or letra = "." Or letra = "-" Or letra = "_" Or IsNumeric(letra)) Then
                                        mdg_ValidEMail = False
                                        MsgBox("Foi digitado um caracter inválido no e-mail!!!", MsgBoxStyle.Exclamation, "ATENÇÃO")
                                        Exit Function
                                    End If
                                Next
                            End If
                            cont = 0
                            ' This point is reached only after every earlier rule has passed.
                            mdg_ValidEMail = True
                            Exit Function
                        End If
                    End If
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Trims the input and then applies the same rules in the same order as mdg_ValidEMail, but
    ''' returns False without any message box, so it suits places where no dialog should appear.
    ''' </summary>
    Public Function mdg_VerificaEmail(ByVal sEMail As String) As Boolean

        'Propriedade: Rotina para a verificação da sintaxe do e-mail

        Dim e_Mail As String
        Dim Arroba As Short
        Dim Ponto As Short
        Dim cont As Short
        Dim Tamanho As Short
        Dim letra As String

        sEMail = Trim(sEMail)
        If Len(sEMail) < 5 Then
            mdg_VerificaEmail = False
            Exit Function
        Else
            Tamanho = Len(sEMail)
            For cont = 1 To Tamanho
                e_Mail = Mid(sEMail, cont, 1)
                If e_Mail = "@" Then
                    Arroba = Arroba + 1
                End If
            Next
            If Arroba <> 1 Then
                mdg_VerificaEmail = False
                Exit Function
            Else
                If InStr(sEMail, "@") = 1 Then
                    mdg_VerificaEmail = False
                    Exit Function
                ElseIf InStr(sEMail, "@") = Len(sEMail) Then
                    mdg_VerificaEmail = False
                    Exit Function
                Else
                    cont = 0
                    Arroba = 0
                    Tamanho = Len(sEMail)
                    For cont = 1 To Tamanho
                        e_Mail = Mid(sEMail, cont, 1)
                        If e_Mail = "." Then
                            Ponto = Ponto + 1
                        End If
                    Next
                    If Ponto < 1 Then
                        mdg_VerificaEmail = False
                        Exit Function
                    Else
                        If InStr(sEMail, ".") = 1 Then
                            mdg_VerificaEmail = False
                            Exit Function
                        ElseIf InStrRev(sEMail, ".") = Len(sEMail) Then
                            mdg_VerificaEmail = False
                            Exit Function
                        ElseIf InStr(InStr(sEMail, "@"), sEMail, ".") = 0 Then
                            mdg_VerificaEmail = False
                            Exit Function
                        Else
                            cont = 0
                            Ponto = 0
                            If InStrRev(sEMail, "..") > InStr(sEMail, "@") Then
                                mdg_VerificaEmail = False
                                Exit Function
                            Else
                                Tamanho = Len(sEMail)
                                For cont = 1 To Tamanho
                                    letra = Mid(sEMail, cont, 1)
                                    If Not (LCase(letra) Like "[a-z]" Or letra = "@" Or letra = "." Or letra = "-" Or letra = "_" Or IsNumeric(letra)) Then
                                        mdg_VerificaEmail = False
                                        Exit Function
                                    End If
                                Next
                            End If
                            cont = 0
                            mdg_VerificaEmail = True
                            Exit Function
                        End If
                    End If
                End If
            End If
        End If

    End Function


    ''' <summary>
    ''' Looks up running processes named PRG; when at least one exists it warns the user, ends the
    ''' first match and returns True, and otherwise it returns False and touches nothing. Only the
    ''' first match is ended even when several share the name.
    ''' </summary>
    Public Function mdg_VerificaPRGeFecha(PRG As String) As Boolean

        Dim Procs As Array

        Procs = System.Diagnostics.Process.GetProcessesByName(PRG)
        If Procs.Length > 0 Then
            MsgBox("Já existe um programa de acesso remoto ativo, portanto o mesmo será encerrado e ativado o específico do RaltaZa. Caso, a seguir, aparece um tela de acesso solicitando a confirmação, Clique em Sim !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            mdg_VerificaPRGeFecha = True
            ' Procs is declared as Array, so the Kill call is resolved late-bound on the Process
            ' object at run time.
            Procs(0).kill()
        Else
            mdg_VerificaPRGeFecha = False
        End If

    End Function

End Module
