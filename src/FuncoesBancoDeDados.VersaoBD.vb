' Checks at startup whether the stored database version matches the program's current version and,
' if it does not, upgrades the schema in steps. mdg_VerificaVersaoBD reads the registration string
' to decide whether the update entitlement is still valid. It asks the user to confirm the
' conversion and asks for a date-based password when the entitlement has lapsed. It then chooses
' where to start in a chain of mdg_AlteraBD functions, based on vag_VERSAO. Each step returns a
' Boolean, and the next step runs only after a True. mdg_AlteraBD17 is the earliest step: it
' widens and adds columns through dbg_Registro and dbg_Sistema, and it must close and reopen the
' recordsets on the tables it alters.
Imports DAO
Imports System.Data.OleDb
Partial Module FuncoesBancoDeDados

    Public Sub mdg_VerificaVersaoBD()
        Dim DataDeHoje As DateTime
        Dim DiaDeHoje As Integer
        Dim MesDeHoje As Integer
        Dim AnoDeHoje As Integer
        Dim NumeroMeses As Integer
        Dim QuerDat As DateTime
        DataDeHoje = Convert.ToDateTime(Now())
        DiaDeHoje = DataDeHoje.Day.ToString
        MesDeHoje = DataDeHoje.Month.ToString
        AnoDeHoje = DataDeHoje.Year.ToString
        ' Left takes "4.0 " and Trim removes the space, so VERATU becomes "4.0". That is the value
        ' vag_VERSAO is compared against below.
        VERATU = Trim(Left("4.0 (Dez/21)", 4))
        ' For either all-zero registration value, expiry is not checked and conversion is allowed
        ' without a password.
        If vag_REGLIC <> "000000" And vag_REGLIC <> "00000000000" Then
            ' Characters 9 to 11 of the registration string give the number of months the
            ' entitlement lasts. The conversion to Integer is implicit and fails if those
            ' characters are not digits.
            NumeroMeses = Mid(vag_REGLIC, 9, 3)
            ' Characters 1-2, 3-4 and 5-6 are rearranged into a day/month/year string. CDate
            ' parses it with the current culture's date order.
            QuerDat = CDate(Mid(vag_REGLIC, 5, 2) & "/" & Mid(vag_REGLIC, 3, 2) & "/" & Mid(vag_REGLIC, 1, 2))
            ' A duration of zero months means there is never a valid entitlement. Otherwise the
            ' entitlement is valid only while the start date plus that many months is not before
            ' now.
            If NumeroMeses = 0 Then
                vag_ATUALI = False
            Else
                If QuerDat.AddMonths(NumeroMeses) < Now() Then
                    vag_ATUALI = False
                Else
                    vag_ATUALI = True
                End If
            End If
        Else
            vag_ATUALI = True
        End If
        vag_CONVBD = False
        ' Conversion is offered only when the trimmed stored version differs from VERATU. A
        ' database already at "4.0" skips everything below.
        If Trim(vag_VERSAO) <> VERATU Then
            ' vbDefaultButton2 makes "No" the default button. CDbl shows the registration number
            ' without leading zeros and throws if the string is not numeric.
            If MsgBox("Seu Banco de Dados está numa versão anterior a atual do RaltaZa." & vbCr & vbCr & "Para acessar o sistema o seu Banco de Dados deverá ser convertido." & vbCr & vbCr & "Atenção: Esta conversão só poderá ser realizada através de autorização do proprietário dos direitos autorais do RaltaZa, favor entrar em contado através do site www.fornecedor.example, adquira a nova versão do RaltaZa e solicte sua senha para conversão. Ao adquirir sua nova versão informe o número do seu registro (Registro no. " & CDbl(vag_REGLIC) & ") e sua versão (" & vag_VERSAO & ")" & vbCr & vbCr & "Se você já possue a senha para conversão do Banco de Dados, clique em Sim, caso contrário, clique em Não, adquira a nova versão do RaltaZa, e de posse de sua senha ative novamente o sistema." & vbCr & vbCr & "Deseja converter o Banco de Dados e utilizar o RaltaZa ?", vbCritical + vbDefaultButton2 + vbQuestion + vbYesNo, "ATENÇÃO") = vbYes Then
                ' A password is required only when vag_ATUALI is False. Users with a valid
                ' entitlement go straight to the conversion.
                If vag_ATUALI = False Then
                    Dim Query As Object
                    ' Two carriage returns are appended to whatever the InputBox returns before
                    ' the IsNumeric test below.
                    Query = InputBox("Digite a senha para conversão do Banco de dados fornecida ?" & vbCr & vbCr & "Esta atualização só poderá ser realizada através de" & vbCr & "autorização do proprietário dos direitos autorais" & vbCr & "do RaltaZa, favor entrar em contado através do" & vbCr & "site  www.fornecedor.example.", "RaltaZa (Registro no. " & CDbl(vag_REGLIC) & ")") & vbCr & vbCr
                    If IsNumeric(Query) Then
                        ' The expected password is computed from the registration number and
                        ' today's month and day, so a given password matches only on the day it
                        ' was issued. A match falls through the empty branch into the conversion.
                        If CDbl(Query) = (CDbl(vag_REGLIC) + Now.Month) * Now.Day Then
                        Else
                            MsgBox("Senha inválida, favor entrar em contato com o" & vbCr & "proprietário dos direitos autorais do RaltaZa," & vbCr & "através do site  www.fornecedor.example")
                            ' On a wrong password, both forms are closed and every file opened
                            ' with FileOpen is closed. End then terminates the process
                            ' immediately.
                            frm_Inicializacao.Close()
                            frmMDI_Sistema.Close()
                            FileClose()
                            End
                        End If
                    Else
                        MsgBox("Senha inválida, favor entrar em contato com o" & vbCr & "proprietário dos direitos autorais do RaltaZa," & vbCr & "através do site  www.fornecedor.example")
                        frm_Inicializacao.Close()
                        frmMDI_Sistema.Close()
                        FileClose()
                        End
                    End If
                End If
                ' The stored version selects the first upgrade step. Every branch ends at
                ' mdg_AlteraBD40. Each step runs only if the previous one returned True, so a
                ' failure stops the chain without a message. An empty version and "V50" are
                ' treated like the oldest releases.
                Select Case vag_VERSAO
                    Case "", "V50", "1.0", "1.1", "1.2", "1.3", "1.4", "1.5", "1.6", "1.7"
                        frm_Inicializacao.lbl_Inicializacao.Text = "Convertendo Banco de Dados"
                        frm_Inicializacao.Refresh()
                        If mdg_AlteraBD17() Then
                            If mdg_AlteraBD21() Then
                                If mdg_AlteraBD21_Tabelas Then
                                    If mdg_AlteraBD23() Then
                                        If mdg_AlteraBD24() Then
                                            If mdg_AlteraBD24_Tabelas Then
                                                If mdg_AlteraBD25() Then
                                                    If mdg_AlteraBD40() Then

                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Case "1.8", "1.9", "2.0", "2.1"
                        frm_Inicializacao.lbl_Inicializacao.Text = "Convertendo Banco de Dados"
                        frm_Inicializacao.Refresh()
                        If mdg_AlteraBD21() Then
                            If mdg_AlteraBD21_Tabelas Then
                                If mdg_AlteraBD23() Then
                                    If mdg_AlteraBD24() Then
                                        If mdg_AlteraBD24_Tabelas Then
                                            If mdg_AlteraBD25() Then
                                                If mdg_AlteraBD40() Then

                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Case "2.2", "2.3"
                        frm_Inicializacao.lbl_Inicializacao.Text = "Convertendo Banco de Dados"
                        frm_Inicializacao.Refresh()
                        If mdg_AlteraBD23() Then
                            If mdg_AlteraBD24() Then
                                If mdg_AlteraBD24_Tabelas Then
                                    If mdg_AlteraBD25() Then
                                        If mdg_AlteraBD40() Then

                                        End If
                                    End If
                                End If
                            End If
                        End If

                    Case "2.4"
                        frm_Inicializacao.lbl_Inicializacao.Text = "Convertendo Banco de Dados"
                        frm_Inicializacao.Refresh()
                        If mdg_AlteraBD24() Then
                            If mdg_AlteraBD24_Tabelas Then
                                If mdg_AlteraBD25() Then
                                    If mdg_AlteraBD40() Then

                                    End If
                                End If
                            End If
                        End If
                    Case "2.5"
                        frm_Inicializacao.lbl_Inicializacao.Text = "Convertendo Banco de Dados"
                        frm_Inicializacao.Refresh()
                        If mdg_AlteraBD25() Then
                            If mdg_AlteraBD40() Then

                            End If
                        End If

                    Case "3.0"
                        frm_Inicializacao.lbl_Inicializacao.Text = "Convertendo Banco de Dados"
                        frm_Inicializacao.Refresh()
                        If mdg_AlteraBD40() Then

                        End If
                    ' Any version not listed above, such as an unknown string, runs only the final
                    ' step.
                    Case Else
                        frm_Inicializacao.lbl_Inicializacao.Text = "Convertendo Banco de Dados"
                        frm_Inicializacao.Refresh()
                        If mdg_AlteraBD40() Then

                        End If
                End Select

            Else
                ' When the user declines, the forms and files are closed but End is not called, so
                ' control returns to the caller.
                frm_Inicializacao.Close()
                frmMDI_Sistema.Close()
                FileClose()
            End If
        Else
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when every statement has either succeeded or been skipped. The LICENCA and
    ''' MEDICOS tables in dbg_Registro are altered first, then the tables in dbg_Sistema.
    ''' </summary>
    Public Function mdg_AlteraBD17() As Boolean
        On Error GoTo trata_erro
        Cursor.Current = Cursors.WaitCursor
        ' The recordset is closed before its table is altered so that the ALTER statements do not
        ' run against a table held open by this program.
        tbg_Licenca.Close()
        With dbg_Registro
            .Execute("ALTER TABLE LICENCA ALTER COLUMN USULIC CHAR(60)")
            .Execute("ALTER TABLE LICENCA ALTER COLUMN ENDLIC CHAR(60)")
            .Execute("ALTER TABLE LICENCA ALTER COLUMN CIDLIC CHAR(30)")
            .Execute("ALTER TABLE LICENCA ALTER COLUMN BAILIC CHAR(30)")

        End With
        tbg_Medicos.Close()
        With dbg_Registro
            .Execute("ALTER TABLE MEDICOS ALTER COLUMN CRMMED CHAR(14)")
            .Execute("ALTER TABLE MEDICOS ALTER COLUMN CBIMED CHAR(10)")

        End With
        ' Reopens the registration database and refreshes the license and doctors data after the
        ' column changes, because those recordsets were closed above.
        mdg_AbrirBDRegistro()
        mdg_AtualizaTabelaLicenca()
        mdg_AtualizaTabelaMedicos()
        With dbg_Sistema
            ' The new columns are added as nullable, so existing rows stay valid without a default
            ' value.
            .Execute("ALTER TABLE Pacientes ADD COLUMN CPFPAC CHAR(14) NULL")
            .Execute("ALTER TABLE Pacientes ADD COLUMN RGGPAC CHAR(14) NULL")
            .Execute("ALTER TABLE Remedios ALTER COLUMN NOQREM CHAR(60)")
            .Execute("ALTER TABLE Remedios ALTER COLUMN POSREM CHAR(120)")
            .Execute("ALTER TABLE Remedios ADD COLUMN CINREM MEMO NULL")
            .Execute("ALTER TABLE AgendaRecados ALTER COLUMN TXTREC CHAR(120)")
            .Execute("ALTER TABLE AgendaSecretaria ALTER COLUMN TXTAGE CHAR(100)")
        End With
        mdg_AlteraBD17 = True
        Cursor.Current = Cursors.Default
        Exit Function
trata_erro:
        ' Error 3380 is passed over with Resume Next: the failing statement is skipped and the
        ' remaining ALTERs still run.
        If Err.Number = 3380 Then
            Resume Next
        End If
        ' When mdg_TrataErro returns True, Resume retries the same statement. Otherwise the step
        ' reports failure, which stops the caller's chain.
        If mdg_TrataErro(Err.Number, Err.Description, "Tabela") Then Resume
        mdg_AlteraBD17 = False
        ' The wait cursor is reset on the failure path as well as on the success path.
        Cursor.Current = Cursors.Default
        Exit Function
    End Function

End Module
