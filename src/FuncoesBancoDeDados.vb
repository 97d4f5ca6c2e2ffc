#Region "Imports"

Imports Microsoft.VisualBasic.FileIO

#End Region

Partial Module FuncoesBancoDeDados

    Private VERATU As String

#Region "Abre e fecha Bancos de Dados"

    '*****************************************************************************************
    '*  Public Function mdg_AbrirBDRegistro()
    '*****************************************************************************************
    '*  Parametro:  Nenhum
    '*  Retorno:    Sim(Existe o BDREGISTRO) ou NÃO
    '*****************************************************************************************
    Public Function mdg_AbrirBDRegistro() As Boolean

        On Error GoTo TrataErro

        '*****************************************************************************************
        '*  Abre Banco de Dados Licença de Uso
        '*****************************************************************************************
        Dim Separador As String
        ' Adds a backslash only when vag_PATHDB lacks one: "C:\Dados" gives "C:\Dados\conreg.mdb",
        ' while "C:\Dados\" gives "C:\Dados\conreg.mdb" with nothing added.
        Separador = IIf(Microsoft.VisualBasic.Right$(vag_PATHDB, 1) = "\", "", "\")
        ' Dir$ returns an empty string when no file matches, so this branch is taken only if the
        ' registration database is present in vag_PATHDB.
        If Dir$(vag_PATHDB & Separador & "conreg.mdb") <> "" Then
            vag_BDRegistroExiste = True
        Else
            MsgBox("Bando de dados de registro do sistema (CONREG.MDB) inexistente." & chr(013) & _
                   "Recupere o mesmo através da opção Utilitários \ Recupera BD.", vbOKOnly, _
                   "ATENÇÃO")
            vag_BDRegistroExiste = False
            ' Leaves without assigning the return value, so the caller gets the Boolean default
            ' False.
            Exit Function
        End If
        ' Opens the registration database read/write and not exclusive. The Licenca and Medicos
        ' recordsets below are stored in module-wide variables, so this function must succeed
        ' before any of the verify or update functions run.
        dbg_Registro = DAODBEngine_definst.OpenDatabase("CONREG.MDB", False, False, ";pwd=" & "SUA_SENHA_AQUI")
        tbg_Licenca = dbg_Registro.OpenRecordset("Licenca", dao.RecordsetTypeEnum.dbOpenDynaset)
        tbg_Medicos = dbg_Registro.OpenRecordset("Medicos", dao.RecordsetTypeEnum.dbOpenDynaset)

        ' Both the flag and the return value are set to True only after the database and both
        ' recordsets opened without error.
        vag_BDRegistroExiste = True
        mdg_AbrirBDRegistro = True
        Exit Function
TrataErro:
        Separador = IIf(Microsoft.VisualBasic.Right$(vag_PATHDB, 1) = "/", "", "/")
        Dim VErro As Boolean
        ' mdg_TrataErro decides whether to retry. When it returns True, Resume re-executes the
        ' statement that failed, such as OpenDatabase, and this can repeat for as long as it keeps
        ' returning True.
        VErro = FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Licença")
        If VErro Then Resume
        MsgBox("Bando de dados de registro do sistema (CONREG.MDB) danificado." & chr(013) & _
               "Recupere o mesmo através da opção Utilitários \ Recupera BD.", vbOKOnly, _
               "ATENÇÃO")
        ' Any error that is not retried marks the registration database as unavailable and returns
        ' False after telling the user it is damaged.
        vag_BDRegistroExiste = False
        mdg_AbrirBDRegistro = False
        Exit Function

    End Function

    '*****************************************************************************************
    '*  Public Function mdg_AbrirBDSistema()
    '*****************************************************************************************
    '*  Parametro:  Nenhum
    '*  Retorno:    Sim(Existe o BDSISTEMA) ou NÃO
    '*****************************************************************************************
    Public Function mdg_AbrirBDSistema() As Boolean

        On Error GoTo TrataErro

        '*****************************************************************************************
        '*  Abre Banco de Dados Gerador do Programa
        '*****************************************************************************************
        Dim Separador As String
        Separador = IIf(Microsoft.VisualBasic.Right$(vag_PATHDB, 1) = "\", "", "\")
        ' Same existence test as for CONREG.MDB: if siscon.mdb is not found, the user is told to
        ' recover it and the function returns the default False.
        If Dir$(vag_PATHDB & Separador & "siscon.mdb") <> "" Then
            vag_BDSistemaExiste = True
        Else
            MsgBox("Bando de dados do sistema (SISCON.MDB) inexistente." & chr(013) & _
                   "Recupere o mesmo através da opção Utilitários \ Recupera BD.", vbOKOnly, _
                   "ATENÇÃO")
            vag_BDSistemaExiste = False
            Exit Function
        End If
        ' Unlike the registration database, this one is opened with the full path built from
        ' vag_PATHDB and the separator computed above.
        dbg_Sistema = DAODBEngine_definst.OpenDatabase(vag_PATHDB & Separador & "SISCON.MDB", False, False, ";pwd=" & "SUA_SENHA_AQUI")
        ' Usuarios is opened as a table-type recordset, whereas Licenca and Medicos are dynasets.
        tbg_Usuarios = dbg_Sistema.OpenRecordset("Usuarios", dao.RecordsetTypeEnum.dbOpenTable)

        vag_BDSistemaExiste = True
        mdg_AbrirBDSistema = True
        Exit Function

TrataErro:
        Dim VErro As Boolean
        VErro = FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Sistema")
        ' A True result from mdg_TrataErro retries the failed statement; otherwise the database is
        ' reported as damaged and False is returned.
        If VErro Then Resume

        MsgBox("Bando de dados do sistema (SISCON.MDB) danificado." & chr(013) & _
               "Recupere o mesmo através da opção Utilitários \ Recupera BD.", vbOKOnly, _
               "ATENÇÃO")
        vag_BDSistemaExiste = False
        mdg_AbrirBDSistema = False
        Exit Function

    End Function

    '*****************************************************************************************
    '*  Public Function mdg_AbrirBDTabelas()
    '*****************************************************************************************
    '*  Parametro:  Nenhum
    '*  Retorno:    Sim(Existe o BDTABELAS) ou NÃO
    '*****************************************************************************************
    Public Function mdg_AbrirBDTabelas() As Boolean

        On Error GoTo TrataErro

        '*****************************************************************************************
        '*  Abre Banco de Dados de Tabelas para Importação
        '*****************************************************************************************

        Dim Separador As String
        Separador = IIf(Microsoft.VisualBasic.Right$(My.Application.Info.DirectoryPath, 1) = "/", "", "/")
        ' The import tables are looked up in the application's own folder, not in vag_PATHDB.
        dbg_Tabelas = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & Separador & "TABELAS.MDB", False, False, ";pwd=")

        mdg_AbrirBDTabelas = True
        Exit Function

TrataErro:
        ' Errors here are never passed to mdg_TrataErro or retried. Any failure only shows the
        ' message and returns False, and the caller is told the system can still run with import
        ' blocked.
        MsgBox("Bando de dados (TABELAS.MDB) contendo as tabelas para importação inexistente ou danificado." & chr(013) & _
               "Copie o banco de dados contido no CD-ROM de instalação na pasta instalada o sistema ou faça" & _
               chr(013) & _
               "o download em nosso site  www.sistema-medico.example." & chr(013) & _
               "O sistema pode operar sem estas tabelas, portanto a função de importação estará bloqueada.", _
               vbOKOnly, "ATENÇÃO")
        mdg_AbrirBDTabelas = False
        Exit Function

    End Function

    '*****************************************************************************************
    '*  Public Function mdg_FecharBD()
    '*****************************************************************************************
    '*  Parametro:  Nenhum
    '*  Retorno:    Sim(Fechado) ou NÃO
    '*****************************************************************************************
    Public Function mdg_FecharBD() As Boolean

        Dim X As Integer

        '*****************************************************************************************
        '*  Sai de Todos os Programas
        '*****************************************************************************************
        On Error Resume Next
        ' Errors while closing child windows are ignored, so a missing active form or a child that
        ' fails to close does not stop the rest of the shutdown.
        If Form.ActiveForm.MdiChildren.Length > 0 Then
            ' Runs once per open child, each pass closing whichever child is currently active. The
            ' first error leaves the loop early and any remaining children stay open.
            For X = 1 To Form.ActiveForm.MdiChildren.Length
                Call frmMDI_Sistema.ActiveMdiChild.Close()
                If Err.Number Then Exit For
            Next X
        End If

        ' From here on, errors go to TrataErro instead of being ignored.
        On Error GoTo TrataErro
        frmMDI_Sistema.tim_TimerMensagem.Enabled = False

        ' A logged-in non-administrator is first logged out through mdg_UsuarioLogar and then gets
        ' an access record. A logged-in administrator gets only the access record. An empty user
        ' name skips both.
        If vag_NOMUSU <> "" And vag_USUADM = False And vag_USULOG = True Then
            FuncoesUsuarios.mdg_UsuarioLogar(vag_NOMUSU, False)
            FuncoesUsuarios.mdg_RegistraAcessoUsuario(vag_NOMUSU, True, True, False)
        End If

        If vag_NOMUSU <> "" And vag_USUADM = True And vag_USULOG = True Then
            FuncoesUsuarios.mdg_RegistraAcessoUsuario(vag_NOMUSU, True, True, False)
        End If

        ' Each database is closed only when its own flag is True, so a database that never opened
        ' is not touched.
        If vag_BDRegistro = True Then
            dbg_Registro.Close()
        End If

        If vag_BDSistema = True Then
            dbg_Sistema.Close()
        End If

        ' Returns True once every step after the child-window loop has completed without an
        ' unretried error.
        mdg_FecharBD = True
        Exit Function

TrataErro:
        Dim VErro As Boolean
        VErro = FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "BD")
        If VErro Then Resume
        mdg_FecharBD = False
        Exit Function

    End Function


    '*****************************************************************************************
    '*  Public Function mdg_VerificaTabelaLicenca()
    '*****************************************************************************************
    '*  Parametro:  Nenhum
    '*  Retorno:    Sim / Não
    '*****************************************************************************************
    Public Function mdg_VerificaTabelaLicenca() As Boolean


        Dim Dados As String

        '*****************************************************************************************
        '*  Controle de Erro
        '*****************************************************************************************
        On Error GoTo TrataErro

        ' An empty licence table ends the program: FileClose closes all files opened with
        ' FileOpen, and End terminates the process at once.
        If tbg_Licenca.RecordCount = 0 Then
            MsgBox("Nenhuma Licença cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            FileClose()
            End
        Else

            '*****************************************************************************************
            '*  Valida as Informacoes de Licença de Uso
            '*****************************************************************************************
            tbg_Licenca.MoveFirst()
            ' Builds the check string from six licence fields in a fixed order.
            ' mdg_AtualizaTabelaLicenca concatenates the same fields in the same order, so both
            ' lists must change together or every check will mismatch.
            Dados = ""

            Dados = Dados & tbg_Licenca.Fields("REGLIC").Value
            Dados = Dados & tbg_Licenca.Fields("QTMLIC").Value
            Dados = Dados & tbg_Licenca.Fields("USULIC").Value
            Dados = Dados & tbg_Licenca.Fields("CGCLIC").Value
            Dados = Dados & tbg_Licenca.Fields("PATLIC").Value
            Dados = Dados & tbg_Licenca.Fields("PROLIC").Value

            ' Only the first licence record is checked. A missing or different CR1LIC shows a
            ' warning but does not stop the program, and the function still returns True.
            If IsDBNull(tbg_Licenca.Fields("CR1LIC").Value) Or tbg_Licenca.Fields("CR1LIC").Value <> mdg_Cripitografia1(Dados) Then
                MsgBox("Tabela de Licença alterada sem autorização, Cuidado!", MsgBoxStyle.Exclamation, "RaltaZa 2021 - ATENÇÃO!")
            End If

            ' The second stored value is compared with the output of mdg_Cripitografia2 over the
            ' same string. A mismatch again only warns.
            If IsDBNull(tbg_Licenca.Fields("CR2LIC").Value) Or tbg_Licenca.Fields("CR2LIC").Value <> mdg_Cripitografia2(Dados) Then
                MsgBox("Tabela de Licença alterada sem autorização, Cuidado!", MsgBoxStyle.Exclamation, "RaltaZa 2021 - ATENÇÃO!")
            End If
        End If

        mdg_VerificaTabelaLicenca = True
        Exit Function

TrataErro:
        Dim VErro As Boolean
        VErro = FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Licença")
        If VErro Then Resume
        ' Returns False only when an error is not retried by mdg_TrataErro.
        mdg_VerificaTabelaLicenca = False
        Exit Function

    End Function

    '*****************************************************************************************
    '*  Public Function mdg_VerificaTabelaMedicos()
    '*****************************************************************************************
    '*  Parametro:  Nenhum
    '*  Retorno:    Sim / Não
    '*****************************************************************************************
    Public Function mdg_VerificaTabelaMedicos() As Boolean

        Dim Contorno As Short
        Dim Dados As String

        '*****************************************************************************************
        '*  Controle de Erro
        '*****************************************************************************************
        On Error GoTo TrataErro

        ' As with the licence table, an empty doctors table terminates the program.
        If tbg_Medicos.RecordCount = 0 Then
            MsgBox("Nenhuma Médico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            FileClose()
            End
        Else

            '*****************************************************************************************
            '*  Valida as Informacoes dos Médicos
            '*****************************************************************************************
            tbg_Medicos.MoveFirst()
            ' The record count is also stored in the shared vag_QTDMED. Contorno is a Short, so
            ' the loop can count up to 32767.
            vag_QTDMED = tbg_Medicos.RecordCount

            ' Walks the records in order. With three doctors, Contorno runs 1, 2, 3, and MoveNext
            ' after each one leaves the cursor past the last record.
            For Contorno = 1 To vag_QTDMED
                Dados = ""

                ' The five doctor fields are joined in the same order used by
                ' mdg_AtualizaTabelaMedicos, and the two must stay in step.
                Dados = Dados & tbg_Medicos.Fields("SIGMED").Value
                Dados = Dados & tbg_Medicos.Fields("NOMMED").Value
                Dados = Dados & tbg_Medicos.Fields("SEXMED").Value
                Dados = Dados & tbg_Medicos.Fields("CPFMED").Value
                Dados = Dados & tbg_Medicos.Fields("CRMMED").Value
                ' Unlike the licence check, a mismatch on any single doctor record ends the
                ' program immediately, so no further records are examined.
                If IsDBNull(tbg_Medicos.Fields("CR1MED").Value) Or tbg_Medicos.Fields("CR1MED").Value <> mdg_Cripitografia1(Dados) Then
                    MsgBox("Tabela de Médicos alterada sem autorização, Cuidado!", MsgBoxStyle.Exclamation, "RaltaZa 2021 - ATENÇÃO!")
                    FileClose()
                    End
                End If

                ' The second value is checked independently, so a record with a correct CR1MED but
                ' a wrong CR2MED still terminates.
                If IsDBNull(tbg_Medicos.Fields("CR2MED").Value) Or tbg_Medicos.Fields("CR2MED").Value <> mdg_Cripitografia2(Dados) Then
                    MsgBox("Tabela de Médicos alterada sem autorização, Cuidado!", MsgBoxStyle.Exclamation, "RaltaZa 2021 - ATENÇÃO!")
                    FileClose()
                    End
                End If

                ' Advancing is the last step, so each pass validates the current record before
                ' moving on.
                tbg_Medicos.MoveNext()
            Next
        End If

        ' Reached only when every record passed both checks.
        mdg_VerificaTabelaMedicos = True
        Exit Function

TrataErro:
        Dim VErro As Boolean
        VErro = FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Médicos")
        If VErro Then Resume
        mdg_VerificaTabelaMedicos = False
        Exit Function

    End Function

    '*****************************************************************************************
    '*  Public Function mdg_AtualizaTabelaLicenca()
    '*****************************************************************************************
    '*  Parametro:  Nenhum
    '*  Retorno:    Sim / Não
    '*****************************************************************************************
    Public Function mdg_AtualizaTabelaLicenca() As Boolean

        Dim Dados As String
        '*****************************************************************************************
        '*  Controle de Erro
        '*****************************************************************************************
        On Error GoTo TrataErro

        ' An empty licence table writes nothing, and the function still returns True.
        If tbg_Licenca.RecordCount <> 0 Then
            tbg_Licenca.MoveFirst()

            Dados = ""

            ' Must concatenate exactly the fields that mdg_VerificaTabelaLicenca uses, in the same
            ' order, so the values stored here match on the next check.
            Dados = Dados & tbg_Licenca.Fields("REGLIC").Value
            Dados = Dados & tbg_Licenca.Fields("QTMLIC").Value
            Dados = Dados & tbg_Licenca.Fields("USULIC").Value
            Dados = Dados & tbg_Licenca.Fields("CGCLIC").Value
            Dados = Dados & tbg_Licenca.Fields("PATLIC").Value
            Dados = Dados & tbg_Licenca.Fields("PROLIC").Value

            ' DAO requires Edit before field values are assigned and Update to save them. Without
            ' Update, the new CR1LIC and CR2LIC values would be lost.
            tbg_Licenca.Edit()

            ' Both stored values are recomputed from the current field contents, so this should
            ' run after any change to the six licence fields if the next verification is to pass.
            tbg_Licenca.Fields("CR1LIC").Value = mdg_Cripitografia1(Dados)
            tbg_Licenca.Fields("CR2LIC").Value = mdg_Cripitografia2(Dados)

            tbg_Licenca.Update()
        End If

        mdg_AtualizaTabelaLicenca = True
        Exit Function
TrataErro:
        Dim VErro As Boolean
        VErro = FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Licença")
        If VErro Then Resume
        mdg_AtualizaTabelaLicenca = False
        Exit Function

    End Function

    '*****************************************************************************************
    '*  Public Function mdg_AtualizaTabelaMedicos()
    '*****************************************************************************************
    '*  Parametro:  Nenhum
    '*  Retorno:    Sim / Não
    '*****************************************************************************************
    Public Function mdg_AtualizaTabelaMedicos() As Boolean

        Dim Contorno As Short
        Dim Dados As String

        '*****************************************************************************************
        '*  Controle de Erro
        '*****************************************************************************************
        On Error GoTo TrataErro

        ' An empty doctors table is skipped without error, and the function returns True.
        If tbg_Medicos.RecordCount <> 0 Then

            '*****************************************************************************************
            '*  Criptografa tbg_Medicos.Fields("CR1MED"), tbg_Medicos.Fields("CR2MED") baseado nos dados
            '*****************************************************************************************

            tbg_Medicos.MoveFirst()
            vag_QTDMED = tbg_Medicos.RecordCount

            ' Every doctor record is re-signed in turn, and each pass uses its own Edit and Update
            ' pair.
            For Contorno = 1 To vag_QTDMED
                Dados = ""

                Dados = Dados & tbg_Medicos.Fields("SIGMED").Value
                Dados = Dados & tbg_Medicos.Fields("NOMMED").Value
                Dados = Dados & tbg_Medicos.Fields("SEXMED").Value
                Dados = Dados & tbg_Medicos.Fields("CPFMED").Value
                Dados = Dados & tbg_Medicos.Fields("CRMMED").Value

                tbg_Medicos.Edit()

                ' Recomputes both values from the five fields joined above, matching what
                ' mdg_VerificaTabelaMedicos will compare.
                tbg_Medicos.Fields("CR1MED").Value = mdg_Cripitografia1(Dados)
                tbg_Medicos.Fields("CR2MED").Value = mdg_Cripitografia2(Dados)

                tbg_Medicos.Update()

                ' Moves to the next record only after Update has saved the current one.
                tbg_Medicos.MoveNext()
            Next
        End If

        mdg_AtualizaTabelaMedicos = True
        Exit Function
TrataErro:
        Dim VErro As Boolean
        VErro = FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Médicos")
        ' When mdg_TrataErro asks for a retry, the failing statement (for example Update) is
        ' re-executed; otherwise records already updated stay saved and False is returned.
        If VErro Then Resume
        mdg_AtualizaTabelaMedicos = False
        Exit Function

    End Function

#End Region

End Module
