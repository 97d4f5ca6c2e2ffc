''' <summary>
''' Drives application start-up and keeps the shared vag_ globals in step with it. mdg_Iniciar
''' creates working folders, resets globals, loads Siscon.ini, opens the registry and system
''' databases, then runs login, backup, license and consent steps before choosing full, temporary,
''' blocked or no-database menus. Settings pass between mdg_LerConfiguracaoInicial and
''' mdg_ConfiguracoesSalvar, which must keep the same line order; mdg_LerConfiguracaoInicialDefault
''' and mdg_RecuperaConfiguracaoInicial are their fallbacks. A second group sets the Edit menu and
''' toolbar from the active MDI child and its operation. The rest reads web text files for notices
''' and license extensions and rewrites the license record when an extension exists.
''' </summary>
Module FuncoesInicializacao

    ''' <summary>
    ''' Runs once at start-up, and the order of its steps matters. mdg_InicializaVariaveis must
    ''' reset vag_SISNOR and vag_SISERR before mdg_LerConfiguracaoInicial may change them, and both
    ''' database flags must be settled before a menu mode is chosen. Two paths end the process
    ''' outright with End: a False result from the configuration reader, and a No answer to the
    ''' consent prompt near the end.
    ''' </summary>
    Public Sub mdg_Iniciar()

        ' INICIALIZANDO SISTEMA

        frm_Inicializacao.Show()

        ' The wait cursor only covers the synchronous work below; it is set back to Default right
        ' after the splash form closes and before the access form opens.
        Cursor.Current = Cursors.WaitCursor

        frm_Inicializacao.lbl_Inicializacao.Text = "Inicializando Sistema"

        ' Refresh forces the splash label to repaint at once, because the long calls that follow
        ' run on the UI thread and would otherwise leave the old text on screen.
        frm_Inicializacao.Refresh()

        ' Folders are created before the configuration is read because
        ' mdg_RecuperaConfiguracaoInicial looks in COPIA and mdg_ConfiguracoesSalvar copies into
        ' it, while TEMP is where the reader's temporary-mode branch points the database.
        mdg_CriarSubDiretorioTemporario()
        mdg_CriarSubDiretorioExporta()
        mdg_CriarSubDiretorioCopia()
        mdg_CriarSubDiretorioXML()

        ' Must run before the configuration reader: it sets vag_SISNOR True and vag_SISERR False,
        ' and the reader only lowers vag_SISNOR or raises vag_SISERR on its fallback paths, so
        ' stale values from an earlier run would otherwise survive.
        mdg_InicializaVariaveis()

        frmMDI_Sistema.Text = "RaltaZa - Sistema para Consultórios e Clínicas Médicas"

        ' False comes only from the reader's drive or directory fallbacks when the user answers
        ' No. Both forms are closed, FileClose with no argument closes every open file number, and
        ' End stops the process without running any more of this sub.
        If Not mdg_LerConfiguracaoInicial() Then

            frm_Inicializacao.Close()
            frmMDI_Sistema.Close()
            FileClose()
            End

        End If

        ' vag_SISERR is True when the user chose to enter despite an unreachable server path; in
        ' that case no database is opened and only the title suffix and the restricted utility
        ' menu mark the state.
        If Not vag_SISERR Then

            ' LENDO BD REGISTRO

            frm_Inicializacao.lbl_Inicializacao.Text = "Abrindo Banco de Dados"

            frm_Inicializacao.Refresh()

            ' Starts False and becomes True only when all five steps below succeed in order: open,
            ' check the Licença table, check the médicos table, then read each. Any False along
            ' the way leaves it False without a message from this sub.
            vag_BDRegistro = False

            If mdg_AbrirBDRegistro() Then

                ' VERIFICANDO SE O BANCO TEM AS TABELAS LICENCA E MEDICOS ANTES DE REALIZAR OPERAÇÕES

                frm_Inicializacao.lbl_Inicializacao.Text = "Verificando Licença"

                frm_Inicializacao.Refresh()

                If mdg_VerificaTabelaLicenca() Then

                    frm_Inicializacao.lbl_Inicializacao.Text = "Verificando Médicos"

                    frm_Inicializacao.Refresh()

                    If mdg_VerificaTabelaMedicos() Then

                        frm_Inicializacao.lbl_Inicializacao.Text = "Lendo Licença"

                        frm_Inicializacao.Refresh()

                        If mdg_LerTabelaLicenca() Then

                            frm_Inicializacao.lbl_Inicializacao.Text = "Lendo Médicos"

                            frm_Inicializacao.Refresh()

                            If mdg_LerTabelaMedicos() Then

                                vag_BDRegistro = True

                            End If

                        End If

                    End If

                End If

            End If

            ' LENDO BD SISTEMA

            If mdg_AbrirBDSistema() Then

                ' The system database is opened even when the registry chain failed, but the
                ' database version check runs only when vag_BDRegistro is True.
                frm_Inicializacao.lbl_Inicializacao.Text = "Verificando versão do BD"

                frm_Inicializacao.Refresh()

                If vag_BDRegistro Then

                    mdg_VerificaVersaoBD()

                End If

                ' vag_BDSistema records only that the system database opened; vag_BDTabelas keeps
                ' the separate result of opening the table database and does not affect the menu
                ' choice below.
                vag_BDSistema = True

                vag_BDTabelas = mdg_AbrirBDTabelas()

            Else

                vag_BDSistema = False

            End If

        Else

            ' DEVE OPERAR EM SISTEMA COM ERRO

            vag_BDRegistro = False
            vag_BDSistema = False

            ' The title suffix and the four utility items disabled by
            ' mdg_ConfiguraMenuModoTemporario are the only visible signs of configuration-error
            ' mode.
            frmMDI_Sistema.Text = frmMDI_Sistema.Text + " <<Operando com erro de configuração>>"

            mdg_ConfiguraMenuModoTemporario()

        End If

        frm_Inicializacao.Close()

        ' The cursor is restored before the access form so the user sees a normal pointer while
        ' logging in; the splash is already closed at this point.
        Cursor.Current = Cursors.Default

        ' Decide Melhor Opção Para a Inicialização do Sistema

        If vag_BDRegistro And vag_BDSistema Then

            'Exibe formulário de acesso ao usuáio

            mdg_LerFormulario(frm_Acesso, 1, 9)

            vag_SEMBDD = False

            ' If the access form leaves vag_USULOG False, start-up returns here, skipping the
            ' backup reminder, timer, folder creation, menu mode, license deadline, consent prompt
            ' and the Edit-menu reset.
            If Not vag_USULOG Then
                Exit Sub
            End If

            ' Verificar Intervalo Para Cópia de Segurança

            mdg_VerificaIntervaloCopia()

            ' Applies the message-timer interval from the configuration to the main form; this and
            ' the folder creation below happen only after a successful login.
            mdg_ConfiguracoesAtivar()

            ' Photo and image folders are created only now, since vag_PATHFO and vag_PATHIM may
            ' have been repointed to the TEMP tree by the reader's temporary-mode branch; the TEMP
            ' subfolders are created here as well.
            mdg_CriarSubDiretoriosFotosImagens()

            ' Configurar sistema em modo demo

            If vag_REGLIC <> "000000" And vag_REGLIC <> "00000000000" Then

                ' Any license key other than the two fixed values hides the database update item
                ' and clears demo mode; either fixed value sets vag_SISDEM, which later makes the
                ' license deadline check skip.
                mdg_ConfiguraMenuCopiaDemo()

                vag_SISDEM = False

            Else

                vag_SISDEM = True

            End If

            ' vag_SISNOR is False only when the reader switched to the local TEMP database; then
            ' the title is marked and the database utility items are disabled instead of enabling
            ' the full menu.
            If vag_SISNOR = True Then

                mdg_HabilitaMenu()

            Else

                frmMDI_Sistema.Text = frmMDI_Sistema.Text + " <<Operando em modo Temporário>>"

                mdg_ConfiguraMenuModoTemporario()

            End If

        Else

            ' ENTRAR EM MODO SEM BANCO DE DADOS

            vag_SEMBDD = True

            ' Reaching here with vag_SISNOR False means the user accepted temporary mode but the
            ' local TEMP databases still failed to open, so the user is told and the utility items
            ' are cut back.
            If Not vag_SISNOR Then

                MsgBox("Infelizmente não foi possível operar em modo temporário." + vbCr + _
                       "Utilize sempre que possível a opção Utilitário/Temporário BD" + vbCr + _
                       "para que você possa desfrutar deste recurso.", vbOKOnly, "ATENÇÃO")

                mdg_ConfiguraMenuModoTemporario()

            End If

            ' Without a database the message timer is stopped, menus are cut to the no-database
            ' set, and vag_ACEREC is set to 9 for the code that reads it later.
            frmMDI_Sistema.tim_TimerMensagem.Enabled = False

            mdg_ConfiguraMenuSemBD()

            vag_ACEREC = 9

        End If

        ' VERIFICAR PRAZO DE VALIDADE DA LICENÇA (apenas para usuários que não são administradores)

        If Not vag_USUADM Then

            If Not vag_SISDEM Then

                mdg_VerificaPrazoLicenca(vag_REGLIC)

            End If

        End If

        '   2 - Informações sobre conformidade da LGPD

        mdg_LerInformacoesTermoLGPD()

        '   3 - Termo de uso sto sistema de acordo comn a Lei, validando qual usuário autorizado

        If Not vag_SISERR Then  ' caso existe erro de acesso no siscon.ini, não segue para aceite

            ' The consent prompt runs on every start that is not in configuration-error mode,
            ' including starts without a database. It quotes vag_NOMUSU; Yes falls through to the
            ' Edit reset, No closes both forms, closes all files and ends the process.
            If MsgBox("Eu, " + vag_NOMUSU + ", usuário autorizado para utilizar este sistema, declaro que: " + vbCr + vbCr +
                                "Tenho conhecimento da Lei nº 13.709/18, que é a Lei Geral de Proteção de Dados do Brasil, ou, simplesmente, 'LGPD', que determina as principais condições sobre a maneira como os dados pertencentes aos pacientes, mais especificamente falando, devem ser recolhidos, armazenados e tratados. " + vbCr + vbCr +
                                "Tenho conhecimento que a LGPD desde agosto de 2020, passou a ser obrigatória." + vbCr + vbCr +
                                "Que obterei o consentimento dos Pacientes para o cadastro e manuseio das suas informações, com base na LGPD, através do Termo de Consentimento de Tratamento de Dados (TCTD)." + vbCr + vbCr +
                                "Que tenho autorização para utilizar este sistema e vou periodicamente mudar minha senha, jamais acessarei este sistema em nome de outro usuário e que nunca deixarei outro usuário entrar em meu nome." + vbCr + vbCr +
                                "Que a guarda, sigilo, manuseio e cópias de segurança das informações aqui registradas, são de minha inteira responsabilidade." + vbCr + vbCr +
                                "Estou ciente e assumo a responsabilidade ?", vbYesNo, "ATENÇÃO") = vbYes Then

            Else

                frm_Inicializacao.Close()
                frmMDI_Sistema.Close()
                FileClose()
                End

            End If

        End If

        ' Leaves every Edit item and toolbar button disabled at the end of start-up;
        ' mdg_ObjetosEdicaoHabilita turns them back on when a child form reports its state.
        mdg_ObjetosEdicaoDesabilita()

    End Sub

    ''' <summary>
    ''' Resets the shared number, name, date, text and flag globals to their start values;
    ''' vag_DATAGE and vag_HORAGE both become today's date at midnight, and the three mode flags get
    ''' the defaults the configuration reader expects.
    ''' </summary>
    Public Sub mdg_InicializaVariaveis()

        vag_BDAPES = "Sistema"

        vag_MEDNUM = 0
        vag_MEDNOM = ""

        vag_NUMPAC = 0
        vag_NOMPAC = ""

        vag_NUMAGE = 0
        vag_DATAGE = Today
        vag_HORAGE = Today
        vag_TIPCON = 0
        vag_TXTMSG = ""

        vag_OPERAC = ""
        vag_RETORN = False
        vag_SITFRM = True

        vag_USULOG = False
        ' These three flags are the baseline for mdg_LerConfiguracaoInicial: it sets vag_SISNOR
        ' False or vag_SISERR True only on its fallback paths, and sets vag_USULOG is left for the
        ' access form to raise.
        vag_SISNOR = True
        vag_SISERR = False

        ' ReDim without Preserve discards any earlier contents and leaves a single element at
        ' index 0.
        ReDim vag_RETPES(0)

    End Sub

    ''' <summary>
    ''' Restores Siscon.ini from one of the two copies mdg_ConfiguracoesSalvar writes, trying
    ''' COPIA\Siscon.ini first and Siscon.cop second. It returns True after the first successful
    ''' FileCopy, which overwrites Siscon.ini, and False when neither copy exists.
    ''' </summary>
    Public Function mdg_RecuperaConfiguracaoInicial() As Boolean

        ' COPIA ARQUIVO SISCON.INI CASO EXISTA NO DIRETÓRIO COPIA

        Dim Arquivo As String = ""
        Dim ArquivoCopia As String = ""
        Dim Barra As String = ""

        mdg_RecuperaConfiguracaoInicial = False

        ' Barra avoids a doubled separator when the program runs from a drive root, where
        ' DirectoryPath already ends in a backslash; for D:\App it is a backslash, for D:\ it is
        ' empty.
        Barra = IIf(Strings.Right(My.Application.Info.DirectoryPath, 1) = "\", "", "\")

        ' Tenta Recuperar SISCON.INI

        Arquivo = My.Application.Info.DirectoryPath + Barra + "Siscon.ini"
        ArquivoCopia = My.Application.Info.DirectoryPath + Barra + "COPIA\Siscon.ini"

        ' Dir$ returns the bare file name when the file exists and an empty string otherwise, so
        ' the upper-case comparison tests existence regardless of how the name is cased on disk.
        If Dir$(ArquivoCopia).ToUpper = "SISCON.INI" Then

            FileCopy(ArquivoCopia, Arquivo)

            mdg_RecuperaConfiguracaoInicial = True

            Exit Function

        End If

        ' Tenta Recuperar SISCON.COP

        ArquivoCopia = My.Application.Info.DirectoryPath + Barra + "Siscon.cop"

        If Dir$(ArquivoCopia).ToUpper = "SISCON.COP" Then

            FileCopy(ArquivoCopia, Arquivo)

            mdg_RecuperaConfiguracaoInicial = True

            Exit Function

        End If

    End Function

    ''' <summary>
    ''' Reads the 84 quoted lines of Siscon.ini into the vag_ globals and makes the configured data
    ''' folder current. It returns True after a normal read, after writing defaults for a missing or
    ''' unreadable file, or when the user accepts temporary or configuration-error mode; it returns
    ''' False only when the user declines one of those fallbacks.
    ''' </summary>
    Public Function mdg_LerConfiguracaoInicial() As Boolean

        On Error GoTo Inicio_Erro

        Dim ArquivoNome As String = ""
        Dim Arquivo As String = ""
        ' NumArquivo comes from FreeFile and is closed on both the normal path and the Inicio_Erro
        ' path.
        Dim NumArquivo As Short
        ' Aux_Shell stays Nothing unless Shell returns, which is how a failed start-up command is
        ' detected further down.
        Dim Aux_Shell As Object

        ' Each regNNN holds one raw stored line including the surrounding quotes that WriteLine
        ' adds; the numbering follows the write order in mdg_ConfiguracoesSalvar, with each
        ' three-element array taking three lines.
        Dim reg001 As Object = ""
        Dim reg002 As Object = ""
        Dim reg003 As Object = ""
        Dim reg004 As Object = ""
        Dim reg005 As Object = ""
        Dim reg006 As Object = ""
        Dim reg007 As Object = ""
        Dim reg008 As Object = ""
        Dim reg009 As Object = ""
        Dim reg010 As Object = ""
        Dim reg011 As Object = ""
        Dim reg012 As Object = ""
        Dim reg013 As Object = ""
        Dim reg014 As Object = ""
        Dim reg015 As Object = ""
        Dim reg016 As Object = ""
        Dim reg017 As Object = ""
        Dim reg018 As Object = ""
        Dim reg019 As Object = ""
        Dim reg020 As Object = ""
        ' The two arrays are read as interleaved pairs: the 21st stored value goes to reg021(0),
        ' the 22nd to reg022(0), the 23rd to reg021(1), and so on up to the 26th.
        Dim reg021(2) As Object
        Dim reg022(2) As Object
        Dim reg023 As Object = ""
        Dim reg024 As Object = ""
        Dim reg025 As Object = ""
        Dim reg026 As Object = ""
        Dim reg027(2) As Object
        Dim reg028(2) As Object
        Dim reg029 As Object = ""
        Dim reg030 As Object = ""
        Dim reg031 As Object = ""
        Dim reg032 As Object = ""
        Dim reg033 As Object = ""
        Dim reg034 As Object = ""
        Dim reg035 As Object = ""
        Dim reg036 As Object = ""
        Dim reg037 As Object = ""
        Dim reg038 As Object = ""
        Dim reg039 As Object = ""
        Dim reg040 As Object = ""
        Dim reg041 As Object = ""
        Dim reg042 As Object = ""
        Dim reg043 As Object = ""
        Dim reg044 As Object = ""
        Dim reg045 As Object = ""
        Dim reg046 As Object = ""
        Dim reg047 As Object = ""
        Dim reg048 As Object = ""
        Dim reg049 As Object = ""
        Dim reg050 As Object = ""
        Dim reg051 As Object = ""
        Dim reg052 As Object = ""
        Dim reg053 As Object = ""
        Dim reg054 As Object = ""
        Dim reg055 As Object = ""
        Dim reg056 As Object = ""
        Dim reg057 As Object = ""
        Dim reg058 As Object = ""
        Dim reg059 As Object = ""
        Dim reg060 As Object = ""
        Dim reg061 As Object = ""
        Dim reg062 As Object = ""
        Dim reg063 As Object = ""
        Dim reg064 As Object = ""
        Dim reg065 As Object = ""
        ' A line missing from an older file keeps its default, written as the file stores it.
        Dim reg066 As Object = """0"""
        Dim reg067 As Object = """55"""
        Dim reg068 As Object = """"""
        Dim reg069 As Object = """1"""
        Dim reg070 As Object = """"""
        Dim reg071 As Object = """"""
        Dim reg072 As Object = """"""
        Dim reg073 As Object = """"""
        Dim reg074 As Object = """"""
        Dim reg075 As Object = """"""
        Dim reg076 As Object = """24"""

        Dim Barra As String = ""
        Dim I As Short

        ' reg063 starts empty so that a file without it maps to vag_ALIVER 1 in the empty-value
        ' check below.
        reg063 = ""

        Barra = IIf(Strings.Right(My.Application.Info.DirectoryPath, 1) = "\", "", "\")

        ArquivoNome = My.Application.Info.DirectoryPath + Barra + "Siscon.ini"

        ' A missing file triggers a restore from the copies; if none exists, the FileOpen below
        ' fails and control goes to Inicio_Erro, which writes a fresh default file.
        If Dir$(ArquivoNome).ToUpper <> "SISCON.INI" Then
            mdg_RecuperaConfiguracaoInicial()
        End If

        ' ABRE ARQUIVO CASO EXISTA

        NumArquivo = FreeFile()

        ' Under On Error GoTo Inicio_Erro, an open failure here sends control straight to the
        ' defaults path.
        FileOpen(NumArquivo, ArquivoNome, OpenMode.Input)

        ' Read errors are ignored here: when the file is shorter, LineInput fails at end of file,
        ' the assignment is skipped and the variable keeps its initial value, which is why reg066
        ' to reg076 start with quoted defaults.
        On Error Resume Next

        ' The loop body reads one full record; with exactly 84 lines it runs once. Any extra lines
        ' start a second pass that overwrites the values from the first field onward.
        Do Until EOF(NumArquivo)

            reg001 = LineInput(NumArquivo)
            reg002 = LineInput(NumArquivo)
            reg003 = LineInput(NumArquivo)
            reg004 = LineInput(NumArquivo)
            reg005 = LineInput(NumArquivo)
            reg006 = LineInput(NumArquivo)
            reg007 = LineInput(NumArquivo)
            reg008 = LineInput(NumArquivo)
            reg009 = LineInput(NumArquivo)
            reg010 = LineInput(NumArquivo)
            reg011 = LineInput(NumArquivo)
            reg012 = LineInput(NumArquivo)
            reg013 = LineInput(NumArquivo)
            reg014 = LineInput(NumArquivo)
            reg015 = LineInput(NumArquivo)
            reg016 = LineInput(NumArquivo)
            reg017 = LineInput(NumArquivo)
            reg018 = LineInput(NumArquivo)
            reg019 = LineInput(NumArquivo)
            reg020 = LineInput(NumArquivo)

            For I = 0 To 2
                reg021(I) = LineInput(NumArquivo)
                reg022(I) = LineInput(NumArquivo)
            Next I

            reg023 = LineInput(NumArquivo)
            reg024 = LineInput(NumArquivo)
            reg025 = LineInput(NumArquivo)
            reg026 = LineInput(NumArquivo)

            For I = 0 To 2
                reg027(I) = LineInput(NumArquivo)
                reg028(I) = LineInput(NumArquivo)
            Next I

            reg029 = LineInput(NumArquivo)
            reg030 = LineInput(NumArquivo)
            reg031 = LineInput(NumArquivo)
            reg032 = LineInput(NumArquivo)
            reg033 = LineInput(NumArquivo)
            reg034 = LineInput(NumArquivo)
            reg035 = LineInput(NumArquivo)
            reg036 = LineInput(NumArquivo)
            reg037 = LineInput(NumArquivo)
            reg038 = LineInput(NumArquivo)
            reg039 = LineInput(NumArquivo)
            reg040 = LineInput(NumArquivo)
            reg041 = LineInput(NumArquivo)
            reg042 = LineInput(NumArquivo)
            reg043 = LineInput(NumArquivo)
            reg044 = LineInput(NumArquivo)
            reg045 = LineInput(NumArquivo)
            reg046 = LineInput(NumArquivo)
            reg047 = LineInput(NumArquivo)
            reg048 = LineInput(NumArquivo)
            reg049 = LineInput(NumArquivo)
            reg050 = LineInput(NumArquivo)
            reg051 = LineInput(NumArquivo)
            reg052 = LineInput(NumArquivo)
            reg053 = LineInput(NumArquivo)
            reg054 = LineInput(NumArquivo)
            reg055 = LineInput(NumArquivo)
            reg056 = LineInput(NumArquivo)
            reg057 = LineInput(NumArquivo)
            reg058 = LineInput(NumArquivo)
            reg059 = LineInput(NumArquivo)
            reg060 = LineInput(NumArquivo)
            reg061 = LineInput(NumArquivo)
            reg062 = LineInput(NumArquivo)
            reg063 = LineInput(NumArquivo)
            reg064 = LineInput(NumArquivo)
            reg065 = LineInput(NumArquivo)
            reg066 = LineInput(NumArquivo)
            reg067 = LineInput(NumArquivo)
            reg068 = LineInput(NumArquivo)
            reg069 = LineInput(NumArquivo)
            reg070 = LineInput(NumArquivo)
            reg071 = LineInput(NumArquivo)
            reg072 = LineInput(NumArquivo)
            reg073 = LineInput(NumArquivo)
            reg074 = LineInput(NumArquivo)
            reg075 = LineInput(NumArquivo)
            reg076 = LineInput(NumArquivo)

        Loop

        ' Error trapping is re-armed before parsing, so any malformed value below reaches
        ' Inicio_Erro and the defaults are written instead.
        On Error GoTo Inicio_Erro

        FileClose(NumArquivo)

        ' Mid(x, 2, Len(x) - 2) strips the quotes WriteLine wrote: a stored Arial in quotes is
        ' seven characters, and Mid from 2 for 5 returns Arial. An empty value gives a length of
        ' -2, which Mid rejects with an exception, so a blank or short file ends in Inicio_Erro.
        vag_SISSER = Mid(reg001, 2, Len(reg001) - 2)
        vag_SISDRV = Mid(reg002, 2, Len(reg002) - 2)
        vag_SISDIR = Mid(reg003, 2, Len(reg003) - 2)
        vag_SISFOT = Mid(reg004, 2, Len(reg004) - 2)
        vag_SISIMG = Mid(reg005, 2, Len(reg005) - 2)
        vag_PATHFI = Mid(reg006, 2, Len(reg006) - 2)

        vag_MSGHAB = Mid(reg007, 2, Len(reg007) - 2)
        vag_MSGINT = Mid(reg008, 2, Len(reg008) - 2)

        vag_COPINT = Mid(reg009, 2, Len(reg009) - 2)
        vag_COPDAT = Mid(reg010, 2, Len(reg010) - 2)

        vag_IORETR = Mid(reg011, 2, Len(reg011) - 2)
        vag_IPTIPO = Mid(reg012, 2, Len(reg012) - 2)
        vag_IPALTU = Mid(reg013, 2, Len(reg013) - 2)
        vag_IPLARG = Mid(reg014, 2, Len(reg014) - 2)
        vag_IMSUPE = Mid(reg015, 2, Len(reg015) - 2)
        vag_IMINFE = Mid(reg016, 2, Len(reg016) - 2)
        vag_IMESQU = Mid(reg017, 2, Len(reg017) - 2)
        vag_IMDIRE = Mid(reg018, 2, Len(reg018) - 2)
        vag_ICABEC = Mid(reg019, 2, Len(reg019) - 2)
        vag_ICABAL = Mid(reg020, 2, Len(reg020) - 2)

        For I = 0 To 2
            vag_ICABLI(I) = Mid(reg021(I), 2, Len(reg021(I)) - 2)
            vag_ICABTX(I) = Mid(reg022(I), 2, Len(reg022(I)) - 2)
        Next I

        vag_ICABBA = Mid(reg023, 2, Len(reg023) - 2)
        vag_ICABBE = Mid(reg024, 2, Len(reg024) - 2)
        vag_IRODAP = Mid(reg025, 2, Len(reg025) - 2)
        vag_IRODAL = Mid(reg026, 2, Len(reg026) - 2)

        For I = 0 To 2
            vag_IRODLI(I) = Mid(reg027(I), 2, Len(reg027(I)) - 2)
            vag_IRODTX(I) = Mid(reg028(I), 2, Len(reg028(I)) - 2)
        Next I

        vag_IRODBA = Mid(reg029, 2, Len(reg029) - 2)
        vag_IRODBE = Mid(reg030, 2, Len(reg030) - 2)
        vag_ILOGOT = Mid(reg031, 2, Len(reg031) - 2)
        vag_ILGPOS = Mid(reg032, 2, Len(reg032) - 2)
        vag_ILGLOC = Mid(reg033, 2, Len(reg033) - 2)
        vag_ILGNOM = Mid(reg034, 2, Len(reg034) - 2)

        ' Font names are upper-cased on read, so a saved Arial comes back as ARIAL; the other font
        ' fields are taken as stored.
        vag_FNOMC1 = UCase(Mid(reg035, 2, Len(reg035) - 2))
        vag_FTAMC1 = Mid(reg036, 2, Len(reg036) - 2)
        vag_FNEGC1 = Mid(reg037, 2, Len(reg037) - 2)
        vag_FITAC1 = Mid(reg038, 2, Len(reg038) - 2)
        vag_FSUBC1 = Mid(reg039, 2, Len(reg039) - 2)
        vag_FRISC1 = Mid(reg040, 2, Len(reg040) - 2)

        ' Colours are stored as twelve digits inside quotes, three each for A, R, G and B;
        ' positions 2, 5, 8 and 11 skip the opening quote. A stored 255000128255 gives A 255, R 0,
        ' G 128, B 255. A non-numeric piece fails the Integer conversion and goes to Inicio_Erro.
        Dim A As Integer = Mid(reg041, 2, 3)
        Dim R As Integer = Mid(reg041, 5, 3)
        Dim G As Integer = Mid(reg041, 8, 3)
        Dim B As Integer = Mid(reg041, 11, 3)

        ' Color.FromArgb throws for components outside 0 to 255, which also sends control to
        ' Inicio_Erro.
        vag_FCORC1 = Color.FromArgb(A, R, G, B)

        vag_FNOMC2 = UCase(Mid(reg042, 2, Len(reg042) - 2))
        vag_FTAMC2 = Mid(reg043, 2, Len(reg043) - 2)
        vag_FNEGC2 = Mid(reg044, 2, Len(reg044) - 2)
        vag_FITAC2 = Mid(reg045, 2, Len(reg045) - 2)
        vag_FSUBC2 = Mid(reg046, 2, Len(reg046) - 2)
        vag_FRISC2 = Mid(reg047, 2, Len(reg047) - 2)

        A = Mid(reg048, 2, 3)
        R = Mid(reg048, 5, 3)
        G = Mid(reg048, 8, 3)
        B = Mid(reg048, 11, 3)

        vag_FCORC2 = Color.FromArgb(A, R, G, B)

        vag_FNOMTI = UCase(Mid(reg049, 2, Len(reg049) - 2))
        vag_FTAMTI = Mid(reg050, 2, Len(reg050) - 2)
        vag_FNEGTI = Mid(reg051, 2, Len(reg051) - 2)
        vag_FITATI = Mid(reg052, 2, Len(reg052) - 2)
        vag_FSUBTI = Mid(reg053, 2, Len(reg053) - 2)
        vag_FRISTI = Mid(reg054, 2, Len(reg054) - 2)

        A = Mid(reg055, 2, 3)
        R = Mid(reg055, 5, 3)
        G = Mid(reg055, 8, 3)
        B = Mid(reg055, 11, 3)

        vag_FCORTI = Color.FromArgb(A, R, G, B)

        vag_FNOMGE = UCase(Mid(reg056, 2, Len(reg056) - 2))
        vag_FTAMGE = Mid(reg057, 2, Len(reg057) - 2)
        vag_FNEGGE = Mid(reg058, 2, Len(reg058) - 2)
        vag_FITAGE = Mid(reg059, 2, Len(reg059) - 2)
        vag_FSUBGE = Mid(reg060, 2, Len(reg060) - 2)
        vag_FRISGE = Mid(reg061, 2, Len(reg061) - 2)

        A = Mid(reg062, 2, 3)
        R = Mid(reg062, 5, 3)
        G = Mid(reg062, 8, 3)
        B = Mid(reg062, 11, 3)

        vag_FCORGE = Color.FromArgb(A, R, G, B)

        vag_IORETR = Mid(reg011, 2, Len(reg011) - 2)
        vag_IPTIPO = Mid(reg012, 2, Len(reg012) - 2)
        vag_IPALTU = Mid(reg013, 2, Len(reg013) - 2)
        vag_IPLARG = Mid(reg014, 2, Len(reg014) - 2)
        vag_IMSUPE = Mid(reg015, 2, Len(reg015) - 2)
        vag_IMINFE = Mid(reg016, 2, Len(reg016) - 2)
        vag_IMESQU = Mid(reg017, 2, Len(reg017) - 2)
        vag_IMDIRE = Mid(reg018, 2, Len(reg018) - 2)

        ' The 63rd to 65th values tolerate an empty string: vag_ALIVER falls back to 1, vag_ESPLIN
        ' to 0 and vag_EXEINI to an empty string, where the other fields would raise.
        If Len(reg063) = 0 Then
            vag_ALIVER = 1
        Else
            vag_ALIVER = Mid(reg063, 2, Len(reg063) - 2)
        End If

        If Len(reg064) = 0 Then
            vag_ESPLIN = 0
        Else
            vag_ESPLIN = Mid(reg064, 2, Len(reg064) - 2)
        End If

        If Len(reg065) = 0 Then
            vag_EXEINI = ""
        Else
            vag_EXEINI = Mid(reg065, 2, Len(reg065) - 2)
        End If

        ' Only the single character after the opening quote is kept, so a stored 0 gives 0 and a
        ' stored 12 would give 1.
        vag_CAMPAD = Mid(reg066, 2, 1)

        ' These come from reg067 to reg075, whose quoted defaults apply when the file predates
        ' them; a stored empty string in quotes yields an empty string, since Mid from 2 with
        ' length 0 returns nothing.
        vag_yourDDIPhone = Mid(reg067, 2, Len(reg067) - 2)
        vag_yourDDDandPhone = Mid(reg068, 2, Len(reg068) - 2)
        vag_yourTipMessage = Mid(reg069, 2, Len(reg069) - 2)
        vag_yourIDNice = Mid(reg070, 2, Len(reg070) - 2)
        vag_yourInstanceMate = Mid(reg071, 2, Len(reg071) - 2)
        vag_yourIdMate = Mid(reg072, 2, Len(reg072) - 2)
        vag_yourSecretMate = Mid(reg073, 2, Len(reg073) - 2)
        vag_yourUrlChatAPI = Mid(reg074, 2, Len(reg074) - 2)
        vag_yourTokenChatAPI = Mid(reg075, 2, Len(reg075) - 2)

        vag_BLOQUE = Mid(reg076, 2, Len(reg076) - 2)

        ' vag_PATHDB joins drive and directory with no separator, so vag_SISDIR must not start
        ' with one when vag_SISDRV ends in one, as the defaults produce: D:\ plus App gives
        ' D:\App.
        vag_PATHDB = vag_SISDRV + vag_SISDIR

        If Strings.Right(vag_PATHDB, 1) = "/" Then

            vag_PATHFO = Mid(vag_SISDRV, 1, Len(vag_SISDRV) - 1) + vag_SISFOT
            vag_PATHIM = Mid(vag_SISDRV, 1, Len(vag_SISDRV) - 1) + vag_SISIMG

        Else

            vag_PATHFO = vag_SISDRV + vag_SISFOT
            vag_PATHIM = vag_SISDRV + vag_SISIMG

        End If

        ' EXECUTA PROGRAMA CASO INICIALIZAÇÃO DO WINDOWS CONFIGURADA

        On Error Resume Next

        ' An empty vag_EXEINI runs nothing. With Resume Next active, a Shell failure skips the
        ' assignment, Aux_Shell stays Nothing and the warning appears; style 1 opens the program's
        ' window normally with focus.
        If Len(vag_EXEINI) <> 0 Then

            Aux_Shell = Shell(vag_EXEINI, 1)

            If IsNothing(Aux_Shell) Then
                MsgBox("Arquivo ou comando configurado para ser executado ao iniciar o" + vbCr + _
                       "sistema não foi executado, verique sua existência ou sintaxe." + vbCr + _
                       "Utilize a opção Configurar/Opções e configure-o novamente.", vbExclamation, "ATENÇÃO")
            End If

        End If

        ' A ChDrive failure means the configured drive is unreachable and goes to Inicio_Sistema;
        ' a ChDir failure after it means the drive answered but the directory did not, and goes to
        ' Caminho_Execucao_Erro.
        On Error GoTo Inicio_Sistema

        ChDrive(vag_SISDRV)

        On Error GoTo Caminho_Execucao_Erro

        ChDir(vag_PATHDB)

        ' Normal mode is confirmed only after both the drive and the directory change succeed.
        vag_SISNOR = True

        mdg_LerConfiguracaoInicial = True

        Exit Function

' Reached for a missing or unreadable file and for any parse or conversion error after the read.
' It closes the file, warns, writes a default configuration through
' mdg_LerConfiguracaoInicialDefault, which also saves Siscon.ini and both copies, and still
' returns True.
Inicio_Erro:

        ' ARQUIVO DE CONFIGURAÇÃO INEXISTENTE OU DANIFICADO, ASSUME CONFIGURAÇÃO PADRÃO

        FileClose(NumArquivo)

        MsgBox("Arquivo de configuração (siscon.ini) inexistente ou danificado." + vbCr + _
               "O sistema será configurado com os parametros padrões (defauts)." + vbCr + _
               "Utilize a opção Configurar/Opções e configure-o novamente.", vbExclamation, "ATENÇÃO")

        mdg_LerConfiguracaoInicialDefault()

        mdg_LerConfiguracaoInicial = True

        Exit Function

' Reached when ChDrive fails. vag_SISSER, read from the first stored value, picks the branch: a
' client may fall back to the local TEMP folder, while a server may only continue in
' configuration-error mode.
Inicio_Sistema:

        ' NÃO FOI ENCONTRADO O DRIVE. DEVE-SE ENTÃO VERIFICAR SE É O MICRO SERVIDOR OU CLIENTE QUE ESTÁ 
        ' SENDO EXECUTADO. CASO SEJA SERVIDOR DEVE TERMINAR, CASO SEJA CLIENTE PODE ENTRAR EM MODO DEGRADADO
        ' DE OPERAÇÃO, NO QUAL OPERA UTILIZANDO O BANCO DE DADOS TEMPORÁRIO.

        If Not vag_SISSER Then

            If MsgBox("Sua versão do sistema configurado com cliente no momento não pode" + vbCr + _
                      "funcionar no modo normal. O micro configurado como servidor não está " + vbCr + _
                      "respondendo no momento, o mesmo pode estar desligado, sua rede pode" + vbCr + _
                      "não estar configurada corretamente, não existir compartilhamento e/ou" + vbCr + _
                      "mapeamento do drive instalado a versão server ou cabos desconectados. " + vbCr + vbCr + _
                      "Verifique e corrija as possíveis falhas, e tente novamente acessar" + vbCr + _
                      "sistema. Caso você esteja acessando o sistema com o micro desconectado" + vbCr + _
                      "do servidor e deseja tentar operá-lo em modo temporário, so à nivel de" + vbCr + _
                      "consultas, escolha a opção Sim, abaixo. Está operação só terá êxito " + vbCr + _
                      "caso você tenha criado o Banco de Dados temporário, através da opção" + vbCr + _
                      "Utilitários/Temporário BD." + vbCr + vbCr + _
                      "Deseja operar em modo temporário ? ", vbYesNo, "ATENÇÃO") = vbYes Then

                ' Temporary mode repoints drive, directory, database, photo and image paths to the
                ' program's own TEMP folder; the first three characters of DirectoryPath are the
                ' drive, so D:\App gives D:\ and App\TEMP.
                vag_SISNOR = False

                ChDrive(Mid(My.Application.Info.DirectoryPath, 1, 3))
                ChDir(My.Application.Info.DirectoryPath + Barra + "TEMP")

                vag_SISDRV = Mid(My.Application.Info.DirectoryPath, 1, 3)
                vag_SISDIR = Mid(My.Application.Info.DirectoryPath, 4) + Barra + "TEMP"

                vag_PATHDB = My.Application.Info.DirectoryPath + Barra + "TEMP"
                vag_PATHFO = My.Application.Info.DirectoryPath + Barra + "TEMP" + "\FOTOS"
                vag_PATHIM = My.Application.Info.DirectoryPath + Barra + "TEMP" + "\IMAGENS"

                mdg_LerConfiguracaoInicial = True

            Else

                mdg_LerConfiguracaoInicial = False

            End If

        Else

            If MsgBox("Sua versão do sistema configurado com servidor no momento não pode" + vbCr + _
                      "funcionar. O drive configurado como servidor não está respondendo no" + vbCr + _
                      "momento ou não existe." + vbCr + vbCr + _
                      "Verifique e corrija as possíveis falhas, e tente novamente acessar" + vbCr + _
                      "sistema. Caso o drive configurado não exista mais, utilize a opção" + vbCr + _
                      "Configurar/Opções e configure-o corretamente." + vbCr + vbCr + _
                      "Deseja acessar o sistema e tenta-lo configurá-lo corretamente ? ", vbYesNo, "ATENÇÃO") = vbYes Then

                ' vag_SISERR makes mdg_Iniciar skip both databases, mark the title and skip the
                ' consent prompt, letting the user reach the options to correct the path.
                vag_SISERR = True

                mdg_LerConfiguracaoInicial = True

            Else

                mdg_LerConfiguracaoInicial = False

            End If

        End If

        Exit Function

' Reached when the drive answered but ChDir to the configured directory failed. Unlike
' Inicio_Sistema, the temporary branch here repoints only vag_PATHDB, so vag_PATHFO and vag_PATHIM
' keep their configured values.
Caminho_Execucao_Erro:

        ' NÃO FOI POSSÍVEL ENTRAR PELO CAMINHO NORMAL, ENTÃO CASO O PROGRAMA ESTEJA CONFIGURADO EM CLIENTE
        ' DEVE FICAR CONFIGURADO EM DRIVE TEMPORÁRIO

        If Not vag_SISSER Then

            If MsgBox("Sua versão do sistema configurado com cliente no momento não pode" + vbCr + _
                      "funcionar no modo normal. O micro configurado como servidor não está " + vbCr + _
                      "respondendo no momento, o diretório configurado como servidor não" + vbCr + _
                      "existe." + vbCr + vbCr + _
                      "Verifique e corrija as possíveis falhas, e tente novamente acessar" + vbCr + _
                      "sistema. Caso você esteja acessando o sistema com o micro desconectado" + vbCr + _
                      "do servidor e deseja operá-lo em modo temporário, so à nivel de" + vbCr + _
                      "consultas, escolha a opção Sim, abaixo. Está operação só terá êxito " + vbCr + _
                      "caso você tenha criado o Banco de Dados temporário, através da opção" + vbCr + _
                      "Utilitários/Temporário BD." + vbCr + vbCr + _
                      "Deseja operar em modo temporário ? ", vbYesNo, "ATENÇÃO") = vbYes Then

                vag_SISNOR = False

                ChDrive(Mid(My.Application.Info.DirectoryPath, 1, 3))
                ChDir(My.Application.Info.DirectoryPath + Barra + "TEMP")

                vag_PATHDB = My.Application.Info.DirectoryPath + Barra + "TEMP"

                mdg_LerConfiguracaoInicial = True

            Else

                mdg_LerConfiguracaoInicial = False

            End If

        Else

            If MsgBox("Sua versão do sistema configurado com servidor no momento não pode" + vbCr + _
                      "funcionar. O diretório configurado como servidor não está respondendo" + vbCr + _
                      "no momento ou não existe." + vbCr + vbCr + _
                      "Verifique e corrija as possíveis falhas, e tente novamente acessar" + vbCr + _
                      "sistema. Caso o diretório configurado não exista mais, utilize a opção" + vbCr + _
                      "Configurar/Opções e configure-o corretamente." + vbCr + vbCr + _
                      "Deseja acessar o sistema e tenta-lo configurá-lo corretamente ? ", vbYesNo, "ATENÇÃO") = vbYes Then

                vag_SISERR = True

                mdg_LerConfiguracaoInicial = True

            Else

                mdg_LerConfiguracaoInicial = False

            End If

        End If

    End Function

    ''' <summary>
    ''' Loads TermoLGPD.txt from the program folder: the first line goes to vag_TTLGPD and every
    ''' later line is joined into vag_TXLGPD. It returns False and blanks both globals when the file
    ''' is missing or has fewer than two lines, since LineInput then raises; mdg_Iniciar does not
    ''' check the result.
    ''' </summary>
    Public Function mdg_LerInformacoesTermoLGPD() As Boolean
        ' lê arquivo com as observações para aceite suficientes sobre a Lei LGPD com uma frase padronizada válida para o sistema
        On Error GoTo Erro_Arquivo
        Dim ArquivoNome As String = ""
        Dim NumArquivo As Short
        Dim reg001 As Object = ""
        Dim reg002 As Object = ""

        Dim Barra As String = ""

        Barra = IIf(Strings.Right(My.Application.Info.DirectoryPath, 1) = "\", "", "\")

        ArquivoNome = My.Application.Info.DirectoryPath + Barra + "TermoLGPD.txt"

        ' ABRE ARQUIVO DO TERMO

        NumArquivo = FreeFile()
        FileOpen(NumArquivo, ArquivoNome, OpenMode.Input)
        reg001 = LineInput(NumArquivo)
        reg002 = LineInput(NumArquivo)
        Do Until EOF(NumArquivo)
            ' Lines are joined with no separator, so a line break in the file does not survive: a
            ' line ending in the VBCR marker followed by a line starting second becomes the marker
            ' directly followed by second, and only the marker turns into a break.
            reg002 = reg002 & LineInput(NumArquivo)
        Loop
        FileClose(NumArquivo)
        ' String.Replace is case sensitive, so only the upper-case VBCR marker becomes a carriage
        ' return.
        reg002 = reg002.ToString.Replace("VBCR", vbCr)

        vag_TTLGPD = Mid(reg001, 1, Len(reg001))                        ' Armazena o nome de "texto do termo"
        vag_TXLGPD = Mid(reg002, 1, Len(reg002))                          ' Armazena o "texto do termo"
        mdg_LerInformacoesTermoLGPD = True
        Exit Function

Erro_Arquivo:

        FileClose(NumArquivo)

        MsgBox("Arquivo modelo do Termo de Consentimento para Tratamento de Dados (TermoLGPD.txt) inexistente ou danificado.", vbExclamation, "ATENÇÃO")

        mdg_LerInformacoesTermoLGPD = False

        vag_TTLGPD = ""
        vag_TXLGPD = ""

    End Function

    ''' <summary>
    ''' Builds a complete default configuration rooted in the program folder, makes that folder
    ''' current, and saves it at once through mdg_ConfiguracoesSalvar so the next start reads a
    ''' valid Siscon.ini and two copies. Server mode and normal mode are both forced True.
    ''' </summary>
    Public Sub mdg_LerConfiguracaoInicialDefault()

        vag_SISSER = IIf(IsDBNull(vag_SISSER), True, vag_SISSER)
        vag_SISSER = True
        vag_SISNOR = True

        ' The first three characters of DirectoryPath are the drive and the rest the directory:
        ' D:\App gives D:\ and App, so vag_PATHDB rejoins them as D:\App and photos go to
        ' D:\App\FOTOS.
        vag_SISDRV = Mid(My.Application.Info.DirectoryPath, 1, 3)
        vag_SISDIR = Mid(My.Application.Info.DirectoryPath, 4, Len(My.Application.Info.DirectoryPath) - 3)

        vag_SISFOT = vag_SISDIR + "\FOTOS"          ' Iniciado pelo diretório do sistema.
        vag_SISIMG = vag_SISDIR + "\IMAGENS"        ' Iniciado pelo diretório do sistema

        vag_PATHDB = vag_SISDRV + vag_SISDIR
        vag_PATHFO = vag_SISDRV + vag_SISFOT
        vag_PATHIM = vag_SISDRV + vag_SISIMG

        vag_PATHFI = vag_PATHDB                 ' Variável para caminho de strings(paths) usada para fontes, temas, simbolos

        ' The current directory becomes the program folder, matching what
        ' mdg_LerConfiguracaoInicial does with the configured path on a normal read.
        ChDrive(vag_SISDRV)
        ChDir(vag_PATHDB)

        vag_MSGHAB = True
        ' An interval of 6 becomes a 30000 ms message timer in mdg_ConfiguracoesAtivar; a copy
        ' interval of 1 with today's date means the backup reminder first appears on the next day.
        vag_MSGINT = 6
        vag_COPINT = 1
        vag_COPDAT = Today
        vag_IORETR = True
        vag_IPTIPO = 1
        vag_IPALTU = 0
        vag_IPLARG = 0
        vag_IMSUPE = 15
        vag_IMINFE = 15
        vag_IMESQU = 15
        vag_IMDIRE = 15
        vag_ICABEC = True
        vag_ICABAL = 1
        vag_ICABLI(0) = 1
        vag_ICABLI(1) = 2
        vag_ICABLI(2) = 0
        vag_ICABTX(0) = ""
        vag_ICABTX(1) = ""
        vag_ICABTX(2) = ""
        vag_ICABBA = 1
        vag_ICABBE = 16
        vag_IRODAP = True
        vag_IRODAL = 1
        vag_IRODLI(0) = 3
        vag_IRODLI(1) = 0
        vag_IRODLI(2) = 0
        vag_IRODTX(0) = ""
        vag_IRODTX(1) = ""
        vag_IRODTX(2) = ""
        vag_IRODBA = 1
        vag_IRODBE = 16
        vag_ILOGOT = False
        vag_ILGPOS = 0
        vag_ILGLOC = My.Application.Info.DirectoryPath
        vag_ILGNOM = "MEDICAL.JPG"

        vag_FNOMC1 = "Arial"
        vag_FTAMC1 = 14
        vag_FNEGC1 = True
        vag_FITAC1 = True
        vag_FSUBC1 = False
        vag_FRISC1 = False
        vag_FCORC1 = Color.Black

        vag_FNOMC2 = "Arial"
        vag_FTAMC2 = 11
        vag_FNEGC2 = True
        vag_FITAC2 = True
        vag_FSUBC2 = False
        vag_FRISC2 = False
        vag_FCORC2 = Color.Black

        vag_FNOMTI = "Arial"
        vag_FTAMTI = 13
        vag_FNEGTI = True
        vag_FITATI = False
        vag_FSUBTI = True
        vag_FRISTI = False
        vag_FCORTI = Color.Black

        vag_FNOMGE = "Arial"
        vag_FTAMGE = 10
        vag_FNEGGE = False
        vag_FITAGE = False
        vag_FSUBGE = False
        vag_FRISGE = False
        vag_FCORGE = Color.Black

        vag_ALIVER = 1
        vag_ESPLIN = 0

        vag_EXEINI = ""

        ' vag_CAMPAD must stay a single digit, because the reader keeps only one character of it.
        vag_CAMPAD = 0

        vag_yourDDIPhone = "55"
        vag_yourDDDandPhone = ""
        vag_yourTipMessage = 1
        vag_yourIDNice = ""
        vag_yourInstanceMate = ""
        vag_yourIdMate = ""
        vag_yourSecretMate = ""
        vag_yourUrlChatAPI = ""
        vag_yourTokenChatAPI = ""

        ' 24 matches the built-in default that the reader gives reg076 when a file lacks it.
        vag_BLOQUE = 24

        mdg_ConfiguracoesSalvar()

    End Sub

    ''' <summary>
    ''' Writes every configuration global to Siscon.ini in the exact order
    ''' mdg_LerConfiguracaoInicial reads, 84 lines, then copies it to Siscon.cop and
    ''' COPIA\Siscon.ini for mdg_RecuperaConfiguracaoInicial. Adding a setting means appending a
    ''' WriteLine here, a LineInput at the same place in the reader, and a quoted default there for
    ''' older files.
    ''' </summary>
    Public Sub mdg_ConfiguracoesSalvar()

        Dim Arquivo, ArquivoCop, ArquivoCopia, Barra As String
        Dim NumArquivo As Short

        Dim I As Short

        Barra = IIf(Strings.Right(My.Application.Info.DirectoryPath, 1) = "\", "", "\")

        Arquivo = My.Application.Info.DirectoryPath + Barra + "Siscon.ini"
        ArquivoCop = My.Application.Info.DirectoryPath + Barra + "Siscon.cop"
        ArquivoCopia = My.Application.Info.DirectoryPath + Barra + "COPIA\Siscon.ini"

        NumArquivo = FreeFile()

        ' OpenMode.Output replaces any existing Siscon.ini, so a failure part way leaves a shorter
        ' file that the reader will send to defaults.
        FileOpen(NumArquivo, Arquivo, OpenMode.Output)

        ' WriteLine wraps each string in double quotes, which is why the reader strips the first
        ' and last character of every line; numbers, flags and dates are passed through CStr first
        ' so each is written as a quoted string.
        WriteLine(NumArquivo, CStr(vag_SISSER))
        WriteLine(NumArquivo, vag_SISDRV)
        WriteLine(NumArquivo, vag_SISDIR)
        WriteLine(NumArquivo, vag_SISFOT)
        WriteLine(NumArquivo, vag_SISIMG)
        WriteLine(NumArquivo, vag_PATHFI)

        WriteLine(NumArquivo, CStr(vag_MSGHAB))
        WriteLine(NumArquivo, CStr(vag_MSGINT))
        WriteLine(NumArquivo, CStr(vag_COPINT))
        WriteLine(NumArquivo, CStr(vag_COPDAT))
        WriteLine(NumArquivo, CStr(vag_IORETR))
        WriteLine(NumArquivo, CStr(vag_IPTIPO))
        WriteLine(NumArquivo, CStr(vag_IPALTU))
        WriteLine(NumArquivo, CStr(vag_IPLARG))
        WriteLine(NumArquivo, CStr(vag_IMSUPE))
        WriteLine(NumArquivo, CStr(vag_IMINFE))
        WriteLine(NumArquivo, CStr(vag_IMESQU))
        WriteLine(NumArquivo, CStr(vag_IMDIRE))
        WriteLine(NumArquivo, CStr(vag_ICABEC))
        WriteLine(NumArquivo, CStr(vag_ICABAL))

        ' Header and footer arrays are written as alternating number and text pairs, matching the
        ' interleaved read of reg021/reg022 and reg027/reg028.
        For I = 0 To 2
            WriteLine(NumArquivo, CStr(vag_ICABLI(I)))
            WriteLine(NumArquivo, vag_ICABTX(I))
        Next I

        WriteLine(NumArquivo, CStr(vag_ICABBA))
        WriteLine(NumArquivo, CStr(vag_ICABBE))
        WriteLine(NumArquivo, CStr(vag_IRODAP))
        WriteLine(NumArquivo, CStr(vag_IRODAL))

        For I = 0 To 2
            WriteLine(NumArquivo, CStr(vag_IRODLI(I)))
            WriteLine(NumArquivo, vag_IRODTX(I))
        Next I

        WriteLine(NumArquivo, CStr(vag_IRODBA))
        WriteLine(NumArquivo, CStr(vag_IRODBE))
        WriteLine(NumArquivo, CStr(vag_ILOGOT))
        WriteLine(NumArquivo, CStr(vag_ILGPOS))
        WriteLine(NumArquivo, vag_ILGLOC)
        WriteLine(NumArquivo, vag_ILGNOM)

        WriteLine(NumArquivo, vag_FNOMC1)
        WriteLine(NumArquivo, CStr(vag_FTAMC1))
        WriteLine(NumArquivo, CStr(vag_FNEGC1))
        WriteLine(NumArquivo, CStr(vag_FITAC1))
        WriteLine(NumArquivo, CStr(vag_FSUBC1))
        WriteLine(NumArquivo, CStr(vag_FRISC1))
        ' Each colour component is padded to three digits, so A 255, R 0, G 128, B 255 becomes
        ' 255000128255, twelve characters that the reader splits at fixed positions.
        WriteLine(NumArquivo, Format(vag_FCORC1.A, "000") + Format(vag_FCORC1.R, "000") + Format(vag_FCORC1.G, "000") + Format(vag_FCORC1.B, "000"))

        WriteLine(NumArquivo, vag_FNOMC2)
        WriteLine(NumArquivo, CStr(vag_FTAMC2))
        WriteLine(NumArquivo, CStr(vag_FNEGC2))
        WriteLine(NumArquivo, CStr(vag_FITAC2))
        WriteLine(NumArquivo, CStr(vag_FSUBC2))
        WriteLine(NumArquivo, CStr(vag_FRISC2))
        WriteLine(NumArquivo, Format(vag_FCORC2.A, "000") + Format(vag_FCORC2.R, "000") + Format(vag_FCORC2.G, "000") + Format(vag_FCORC2.B, "000"))

        WriteLine(NumArquivo, vag_FNOMTI)
        WriteLine(NumArquivo, CStr(vag_FTAMTI))
        WriteLine(NumArquivo, CStr(vag_FNEGTI))
        WriteLine(NumArquivo, CStr(vag_FITATI))
        WriteLine(NumArquivo, CStr(vag_FSUBTI))
        WriteLine(NumArquivo, CStr(vag_FRISTI))
        WriteLine(NumArquivo, Format(vag_FCORTI.A, "000") + Format(vag_FCORTI.R, "000") + Format(vag_FCORTI.G, "000") + Format(vag_FCORTI.B, "000"))

        WriteLine(NumArquivo, vag_FNOMGE)
        WriteLine(NumArquivo, CStr(vag_FTAMGE))
        WriteLine(NumArquivo, CStr(vag_FNEGGE))
        WriteLine(NumArquivo, CStr(vag_FITAGE))
        WriteLine(NumArquivo, CStr(vag_FSUBGE))
        WriteLine(NumArquivo, CStr(vag_FRISGE))
        WriteLine(NumArquivo, Format(vag_FCORGE.A, "000") + Format(vag_FCORGE.R, "000") + Format(vag_FCORGE.G, "000") + Format(vag_FCORGE.B, "000"))

        WriteLine(NumArquivo, CStr(vag_ALIVER))
        WriteLine(NumArquivo, CStr(vag_ESPLIN))
        WriteLine(NumArquivo, vag_EXEINI)
        WriteLine(NumArquivo, CStr(vag_CAMPAD))

        WriteLine(NumArquivo, vag_yourDDIPhone)
        WriteLine(NumArquivo, vag_yourDDDandPhone)
        WriteLine(NumArquivo, CStr(vag_yourTipMessage))
        WriteLine(NumArquivo, vag_yourIDNice)
        WriteLine(NumArquivo, vag_yourInstanceMate)
        WriteLine(NumArquivo, vag_yourIdMate)
        WriteLine(NumArquivo, vag_yourSecretMate)
        WriteLine(NumArquivo, vag_yourUrlChatAPI)
        WriteLine(NumArquivo, vag_yourTokenChatAPI)

        WriteLine(NumArquivo, CStr(vag_BLOQUE))

        FileClose(NumArquivo)

        ' Both copies are taken from the file just written, so they match it; COPIA must exist,
        ' which mdg_Iniciar ensures by creating it before reading the configuration.
        FileCopy(Arquivo, ArquivoCop)
        FileCopy(Arquivo, ArquivoCopia)

    End Sub

    ''' <summary>
    ''' Applies the message-interval setting to the main form: zero turns off the message timer and
    ''' the fifth status-bar item (index 4), and any other value turns both on with a derived
    ''' interval.
    ''' </summary>
    Public Sub mdg_ConfiguracoesAtivar()

        ' MENSAGEM
        ' ========

        If vag_MSGINT = 0 Then

            frmMDI_Sistema.tim_TimerMensagem.Enabled = False
            frmMDI_Sistema.stb_Sistema.Items(4).Enabled = False

        Else

            frmMDI_Sistema.tim_TimerMensagem.Enabled = True
            ' vag_MSGINT / 2 * 10000 gives milliseconds: 6 gives 30000 ms, 1 gives 5000 ms.
            frmMDI_Sistema.tim_TimerMensagem.Interval = vag_MSGINT / 2 * 10000
            frmMDI_Sistema.stb_Sistema.Items(4).Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' MkDir raises when the folder already exists; On Error Resume Next discards that, so this can
    ''' run on every start.
    ''' </summary>
    Public Sub mdg_CriarSubDiretorioTemporario()

        On Error Resume Next

        MkDir(My.Application.Info.DirectoryPath + "\TEMP")

    End Sub

    ''' <summary>
    ''' Creates the configured photo and image folders plus the TEMP tree with FOTOS and IMAGENS
    ''' used by temporary mode; under Resume Next an existing folder or missing parent is ignored
    ''' and the next MkDir still runs.
    ''' </summary>
    Public Sub mdg_CriarSubDiretoriosFotosImagens()

        On Error Resume Next

        Dim Barra As String = IIf(Strings.Right(My.Application.Info.DirectoryPath, 1) = "\", "", "\")

        MkDir(vag_PATHFO)
        MkDir(vag_PATHIM)

        MkDir(My.Application.Info.DirectoryPath + Barra + "TEMP")
        MkDir(My.Application.Info.DirectoryPath + Barra + "TEMP" + "\FOTOS")
        MkDir(My.Application.Info.DirectoryPath + Barra + "TEMP" + "\IMAGENS")

    End Sub

    Public Sub mdg_CriarSubDiretorioExporta()

        On Error Resume Next

        MkDir(My.Application.Info.DirectoryPath + "\EXPORTA")

    End Sub

    ''' <summary>
    ''' COPIA receives the second configuration copy from mdg_ConfiguracoesSalvar and is the first
    ''' place mdg_RecuperaConfiguracaoInicial looks.
    ''' </summary>
    Public Sub mdg_CriarSubDiretorioCopia()

        On Error Resume Next

        MkDir(My.Application.Info.DirectoryPath + "\COPIA")

    End Sub

    Public Sub mdg_CriarSubDiretorioXML()

        On Error Resume Next

        MkDir(My.Application.Info.DirectoryPath + "\XML")

    End Sub

    ''' <summary>
    ''' Shows a reminder when the days since the last recorded backup reach the configured interval;
    ''' an interval of 0 turns the check off. The day count is a difference of OLE Automation dates,
    ''' so with vag_COPDAT ten days back and vag_COPINT 7, 10 &gt;= 7 shows the message.
    ''' </summary>
    Public Sub mdg_VerificaIntervaloCopia()

        ' verifica se é o dia de cópia de segurança

        If vag_COPINT <> 0 Then

            Dim NumDias As Short

            NumDias = CDate(Today).ToOADate - vag_COPDAT.ToOADate

            If NumDias >= vag_COPINT Then

                MsgBox("O intervalo configurado para se efetuar a Cópia do BD foi atingido." + vbCr + vbCr + _
                       "Última cópia foi realizada em " + vag_COPDAT + "." + vbCr + vbCr + _
                       "Para sua segurança, efetue a operação através da opção: " + vbCr + _
                       "Utilitários / Copia BD ", vbExclamation, "ATENÇÃO")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Enables the listed mnu_Arq, mnu_Imp, mnu_Con and mnu_Uti items, the mnu_Edi, mnu_Jan and
    ''' mnu_Soc groups, and shows ToolbarPrincipal; mdg_Iniciar calls it only in normal mode after a
    ''' successful login.
    ''' </summary>
    Public Sub mdg_HabilitaMenu()

        frmMDI_Sistema.mnu_ArqPac.Enabled = True
        frmMDI_Sistema.mnu_ArqPro.Enabled = True
        frmMDI_Sistema.mnu_ArqAge.Enabled = True
        frmMDI_Sistema.mnu_ArqImg.Enabled = True
        frmMDI_Sistema.mnu_ArqTab.Enabled = True
        frmMDI_Sistema.mnu_ArqLic.Enabled = True
        frmMDI_Sistema.mnu_ArqMed.Enabled = True
        frmMDI_Sistema.mnu_ArqUsu.Enabled = True
        frmMDI_Sistema.mnu_ArqSai.Enabled = True

        frmMDI_Sistema.mnu_Edi.Enabled = True

        frmMDI_Sistema.mnu_Imp.Enabled = True
        frmMDI_Sistema.mnu_ImpAge.Enabled = True
        frmMDI_Sistema.mnu_ImpPro.Enabled = True
        frmMDI_Sistema.mnu_ImpExa.Enabled = True
        frmMDI_Sistema.mnu_ImpRta.Enabled = True
        frmMDI_Sistema.mnu_ImpDie.Enabled = True
        frmMDI_Sistema.mnu_ImpOri.Enabled = True
        frmMDI_Sistema.mnu_ImpLau.Enabled = True
        frmMDI_Sistema.mnu_ImpAte.Enabled = True
        frmMDI_Sistema.mnu_ImpRbo.Enabled = True
        frmMDI_Sistema.mnu_ImpRboImp.Enabled = True
        frmMDI_Sistema.mnu_ImpRboLis.Enabled = True
        frmMDI_Sistema.mnu_ImpMov.Enabled = True
        frmMDI_Sistema.mnu_ImpLis.Enabled = True

        frmMDI_Sistema.mnu_ConBarFer.Enabled = True
        frmMDI_Sistema.mnu_ConImp.Enabled = True
        frmMDI_Sistema.mnu_ConOpc.Enabled = True

        frmMDI_Sistema.mnu_UtiCopBD.Enabled = True
        frmMDI_Sistema.mnu_UtiRecBD.Enabled = True
        frmMDI_Sistema.mnu_UtiComBD.Enabled = True
        frmMDI_Sistema.mnu_UtiAtuBD.Enabled = True
        frmMDI_Sistema.mnu_UtiTem.Enabled = True
        frmMDI_Sistema.mnu_UtiMen.Enabled = True
        frmMDI_Sistema.mnu_UtiRec.Enabled = True
        frmMDI_Sistema.mnu_UtiLev.Enabled = True

        frmMDI_Sistema.mnu_Jan.Enabled = True
        frmMDI_Sistema.mnu_Soc.Enabled = True

        frmMDI_Sistema.ToolbarPrincipal.Visible = True

    End Sub

    ''' <summary>
    ''' Cuts the main menu to what works without databases: the data, edit and print groups and most
    ''' utility items are disabled and the toolbar hidden, while mnu_ArqSai, mnu_ConImp, mnu_ConOpc,
    ''' mnu_UtiRecBD and mnu_UtiAtuBD keep their current state.
    ''' </summary>
    Public Sub mdg_ConfiguraMenuSemBD()

        frmMDI_Sistema.mnu_ArqPac.Enabled = False
        frmMDI_Sistema.mnu_ArqPro.Enabled = False
        frmMDI_Sistema.mnu_ArqAge.Enabled = False
        frmMDI_Sistema.mnu_ArqImg.Enabled = False
        frmMDI_Sistema.mnu_ArqTab.Enabled = False
        frmMDI_Sistema.mnu_ArqLic.Enabled = False
        frmMDI_Sistema.mnu_ArqMed.Enabled = False
        frmMDI_Sistema.mnu_ArqUsu.Enabled = False

        frmMDI_Sistema.mnu_ArqImp.Enabled = False

        frmMDI_Sistema.mnu_Edi.Enabled = False
        frmMDI_Sistema.mnu_Imp.Enabled = False

        frmMDI_Sistema.mnu_ConBarFer.Enabled = False

        frmMDI_Sistema.mnu_UtiCopBD.Enabled = False

        ' mnu_UtiComBD stays usable only when both vag_BDRegistroExiste and vag_BDSistemaExiste
        ' are True, even though the databases did not open.
        If vag_BDRegistroExiste And vag_BDSistemaExiste Then

            frmMDI_Sistema.mnu_UtiComBD.Enabled = True

        Else

            frmMDI_Sistema.mnu_UtiComBD.Enabled = False

        End If

        frmMDI_Sistema.mnu_UtiTem.Enabled = False
        frmMDI_Sistema.mnu_UtiMen.Enabled = False
        frmMDI_Sistema.mnu_UtiRec.Enabled = False
        frmMDI_Sistema.mnu_UtiLev.Enabled = False

        frmMDI_Sistema.mnu_Jan.Enabled = False

        frmMDI_Sistema.ToolbarPrincipal.Visible = False

    End Sub

    ''' <summary>
    ''' Called from three places in mdg_Iniciar: configuration-error mode, temporary mode after
    ''' login, and a failed temporary start. It only disables, so nothing here turns those four
    ''' items back on.
    ''' </summary>
    Public Sub mdg_ConfiguraMenuModoTemporario()

        frmMDI_Sistema.mnu_UtiCopBD.Enabled = False
        frmMDI_Sistema.mnu_UtiRecBD.Enabled = False
        frmMDI_Sistema.mnu_UtiAtuBD.Enabled = False
        frmMDI_Sistema.mnu_UtiTem.Enabled = False

    End Sub

    ''' <summary>
    ''' Disables whole top-level groups for an expired license; mdg_VerificaPrazoLicenca pairs it
    ''' with mdg_DefineAcessoUsuario(1, 0), which lowers every per-area level as well.
    ''' </summary>
    Public Sub mdg_ConfiguraMenuModoBloqueado()

        frmMDI_Sistema.mnu_Edi.Enabled = False
        frmMDI_Sistema.mnu_Imp.Enabled = False
        frmMDI_Sistema.mnu_Con.Enabled = False
        frmMDI_Sistema.mnu_Uti.Enabled = False

    End Sub

    ''' <summary>
    ''' Called when the license key is not one of the two demo values; the update item is hidden
    ''' rather than disabled.
    ''' </summary>
    Public Sub mdg_ConfiguraMenuCopiaDemo()

        frmMDI_Sistema.mnu_UtiAtuBD.Visible = False

    End Sub

    ''' <summary>
    ''' Entry point child forms call to sync the shared Edit menu and toolbar with their state. The
    ''' active MDI child's lower-cased name picks one of four handlers, and Tabela, Acesso and
    ''' Operacao are forwarded only to the handlers that take them. Any form name not listed falls
    ''' to the table handler.
    ''' </summary>
    Public Sub mdg_ObjetosEdicaoHabilita(ByRef Tabela As String, ByRef Acesso As Short,
                                         ByRef Operacao As String)

        Dim FormAtivo As Form

        FormAtivo = frmMDI_Sistema.ActiveMdiChild

        If IsDBNull(FormAtivo.Name) Then
            Exit Sub
        End If

        ' LCase makes the match independent of designer casing, so names added to these lists must
        ' be written in lower case.
        Select Case LCase(FormAtivo.Name)

            Case Is = "frm_cadconsultas",
                      "frm_cadcompromissos",
                      "frm_cadrecados",
                      "frm_cadagsecretaria",
                      "frm_cadespera"

                mdg_HabilitaObjetosCadastroAgenda()

            Case Is = "frm_prontuarios1",
                      "frm_prontuarios2"

                mdg_HabilitaObjetosProntuario(Tabela, Acesso)

            Case Is = "frm_impagenda",
                      "frm_impprontuario",
                      "frm_impsolexame",
                      "frm_impreceita",
                      "frm_impdieta",
                      "frm_imporientacao",
                      "frm_implaudo",
                      "frm_atcomparecimento",
                      "frm_atacompanhante",
                      "frm_atdispensa",
                      "frm_implistagemrecibos",
                      "frm_implistagemmovimento",
                      "frm_implistagens",
                      "frm_impetiquetas",
                      "frm_tiss",
                      "frm_tiss_xml"

                mdg_HabilitaObjetosImpressao()

            Case Else

                ' HABILITANDO OBJETOS QUANDO PARA OPERAÇÃO COM TABELAS DO BD

                mdg_HabilitaObjetosTabelas(Tabela, Acesso, Operacao)

        End Select

    End Sub

    ''' <summary>
    ''' For table forms: during an insert or change only save, cancel and the clipboard actions are
    ''' available; otherwise navigation, new, modify, delete and locate are on and save and cancel
    ''' off. Printing is offered only on four named forms, and non-administrators get extra limits
    ''' on the Licença and Médicos tables.
    ''' </summary>
    Public Sub mdg_HabilitaObjetosTabelas(ByRef Tabela As String, ByRef Acesso As Short,
                                          ByRef Operacao As String)

        Dim FormAtivo As Form

        FormAtivo = frmMDI_Sistema.ActiveMdiChild

        Select Case Operacao

            ' Operacao is compared exactly, accents and case included, so any other spelling falls
            ' into the browse branch.
            Case "inclusão", "alteração"

                frmMDI_Sistema.mnu_EdiRec.Enabled = True
                frmMDI_Sistema.mnu_EdiCop.Enabled = True
                frmMDI_Sistema.mnu_EdiLim.Enabled = True

                ' Paste is offered only when the clipboard holds text at the moment of the call;
                ' the state is not refreshed if the clipboard changes later.
                If My.Computer.Clipboard.GetText <> "" Then

                    frmMDI_Sistema.mnu_EdiCol.Enabled = True

                Else

                    frmMDI_Sistema.mnu_EdiCol.Enabled = False

                End If

                frmMDI_Sistema.mnu_EdiAnt.Enabled = False
                frmMDI_Sistema.mnu_EdiPro.Enabled = False
                frmMDI_Sistema.mnu_EdiInc.Enabled = False
                frmMDI_Sistema.mnu_EdiMod.Enabled = False
                frmMDI_Sistema.mnu_EdiExc.Enabled = False
                frmMDI_Sistema.mnu_EdiLoc.Enabled = False
                frmMDI_Sistema.mnu_EdiImp.Enabled = False
                frmMDI_Sistema.mnu_EdiSal.Enabled = True
                frmMDI_Sistema.mnu_EdiCan.Enabled = True

                frmMDI_Sistema.ToolStripButtonNovo.Enabled = False                          ' NOVO
                frmMDI_Sistema.ToolStripButtonModifica.Enabled = False                      ' MODIFICAR 
                frmMDI_Sistema.ToolStripButtonSalva.Enabled = True                          ' SALVAR
                frmMDI_Sistema.ToolStripButtonExclui.Enabled = False                        ' EXCLUIR
                frmMDI_Sistema.ToolStripButtonImprime.Enabled = False                       ' IMPRIMIR
                frmMDI_Sistema.ToolStripButtonCancela.Enabled = True                        ' CANCELAR
                frmMDI_Sistema.ToolStripButtonPrimeiro.Enabled = False                      ' PRIMEIRO
                frmMDI_Sistema.ToolStripButtonAnterior.Enabled = False                      ' ANTERIOR
                frmMDI_Sistema.ToolStripButtonLocaliza.Enabled = False                      ' LOCALIZA
                frmMDI_Sistema.ToolStripButtonProximo.Enabled = False                       ' PRÓXIMO
                frmMDI_Sistema.ToolStripButtonUltimo.Enabled = False                        ' ÚLTIMO
                frmMDI_Sistema.ToolStripButtonRecorta.Enabled = True                        ' RECORTAR
                frmMDI_Sistema.ToolStripButtonCopia.Enabled = True                          ' COPIAR

                If My.Computer.Clipboard.GetText <> "" Then

                    frmMDI_Sistema.ToolStripButtonCola.Enabled = True                       ' COLAR

                Else

                    frmMDI_Sistema.ToolStripButtonCola.Enabled = False                      ' COLAR

                End If

            Case Else


                frmMDI_Sistema.mnu_EdiRec.Enabled = False
                frmMDI_Sistema.mnu_EdiCop.Enabled = False
                frmMDI_Sistema.mnu_EdiLim.Enabled = False
                frmMDI_Sistema.mnu_EdiCol.Enabled = False

                frmMDI_Sistema.mnu_EdiAnt.Enabled = True
                frmMDI_Sistema.mnu_EdiPro.Enabled = True
                frmMDI_Sistema.mnu_EdiInc.Enabled = True
                frmMDI_Sistema.mnu_EdiMod.Enabled = True
                frmMDI_Sistema.mnu_EdiExc.Enabled = True
                frmMDI_Sistema.mnu_EdiLoc.Enabled = True

                ' Print is enabled only for these four forms; the same list is repeated below for
                ' the toolbar button, so both lists must change together.
                Select Case LCase(FormAtivo.Name)

                    Case Is = "frm_pacientes",
                              "frm_agendatelefonica",
                              "frm_convenios",
                              "frm_indicacoes"

                        frmMDI_Sistema.mnu_EdiImp.Enabled = True

                    Case Else

                        frmMDI_Sistema.mnu_EdiImp.Enabled = False

                End Select

                frmMDI_Sistema.mnu_EdiSal.Enabled = False
                frmMDI_Sistema.mnu_EdiCan.Enabled = False

                frmMDI_Sistema.ToolStripButtonNovo.Enabled = True                           ' NOVO
                frmMDI_Sistema.ToolStripButtonModifica.Enabled = True                       ' MODIFICAR 
                frmMDI_Sistema.ToolStripButtonSalva.Enabled = False                         ' SALVAR

                frmMDI_Sistema.ToolStripButtonExclui.Enabled = True                         ' EXCLUIR

                Select Case LCase(FormAtivo.Name)

                    Case Is = "frm_pacientes",
                              "frm_agendatelefonica",
                              "frm_convenios",
                              "frm_indicacoes"

                        frmMDI_Sistema.ToolStripButtonImprime.Enabled = True                ' IMPRIMIR

                    Case Else

                        frmMDI_Sistema.ToolStripButtonImprime.Enabled = False               ' IMPRIMIR

                End Select

                frmMDI_Sistema.ToolStripButtonCancela.Enabled = False                       ' CANCELAR
                frmMDI_Sistema.ToolStripButtonPrimeiro.Enabled = True                       ' PRIMEIRO
                frmMDI_Sistema.ToolStripButtonAnterior.Enabled = True                       ' ANTERIOR
                frmMDI_Sistema.ToolStripButtonLocaliza.Enabled = True                       ' LOCALIZA
                frmMDI_Sistema.ToolStripButtonProximo.Enabled = True                        ' PRÓXIMO
                frmMDI_Sistema.ToolStripButtonUltimo.Enabled = True                         ' ÚLTIMO
                frmMDI_Sistema.ToolStripButtonRecorta.Enabled = False                       ' RECORTAR
                frmMDI_Sistema.ToolStripButtonCopia.Enabled = False                         ' COPIAR
                frmMDI_Sistema.ToolStripButtonCola.Enabled = False                          ' COLAR

                ' The restrictions below only remove rights granted just above, so administrators
                ' keep the full browse set.
                If Not vag_USUADM Then


                    Select Case Tabela

                        ' On the Licença table a non-administrator can only modify the current
                        ' record: navigation, insert, delete and locate are all off, while modify
                        ' stays on in both menu and toolbar.
                        Case Is = "Licença"

                            frmMDI_Sistema.mnu_EdiAnt.Enabled = False
                            frmMDI_Sistema.mnu_EdiPro.Enabled = False
                            frmMDI_Sistema.mnu_EdiInc.Enabled = False
                            frmMDI_Sistema.mnu_EdiExc.Enabled = False
                            frmMDI_Sistema.mnu_EdiLoc.Enabled = False

                            frmMDI_Sistema.ToolStripButtonNovo.Enabled = False              ' NOVO
                            frmMDI_Sistema.ToolStripButtonExclui.Enabled = False            ' EXCLUIR

                            frmMDI_Sistema.ToolStripButtonPrimeiro.Enabled = False          ' PRIMEIRO
                            frmMDI_Sistema.ToolStripButtonAnterior.Enabled = False          ' ANTERIOR
                            frmMDI_Sistema.ToolStripButtonLocaliza.Enabled = False          ' LOCALIZA
                            frmMDI_Sistema.ToolStripButtonProximo.Enabled = False           ' PRÓXIMO
                            frmMDI_Sistema.ToolStripButtonUltimo.Enabled = False            ' ÚLTIMO

                        ' On the Médicos table non-administrators may browse and modify but not
                        ' insert or delete.
                        Case Is = "Médicos"

                            frmMDI_Sistema.mnu_EdiInc.Enabled = False
                            frmMDI_Sistema.mnu_EdiExc.Enabled = False

                            frmMDI_Sistema.ToolStripButtonNovo.Enabled = False              ' NOVO
                            frmMDI_Sistema.ToolStripButtonExclui.Enabled = False            ' EXCLUIR

                    End Select

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Agenda entry forms are always treated as being edited: only save, cancel and the clipboard
    ''' actions are enabled, whatever operation the caller passed.
    ''' </summary>
    Public Sub mdg_HabilitaObjetosCadastroAgenda()

        frmMDI_Sistema.mnu_EdiRec.Enabled = True
        frmMDI_Sistema.mnu_EdiCop.Enabled = True
        frmMDI_Sistema.mnu_EdiLim.Enabled = True

        If My.Computer.Clipboard.GetText <> "" Then

            frmMDI_Sistema.mnu_EdiCol.Enabled = True

        Else

            frmMDI_Sistema.mnu_EdiCol.Enabled = False

        End If

        frmMDI_Sistema.mnu_EdiAnt.Enabled = False
        frmMDI_Sistema.mnu_EdiPro.Enabled = False
        frmMDI_Sistema.mnu_EdiInc.Enabled = False
        frmMDI_Sistema.mnu_EdiMod.Enabled = False
        frmMDI_Sistema.mnu_EdiExc.Enabled = False
        frmMDI_Sistema.mnu_EdiLoc.Enabled = False
        frmMDI_Sistema.mnu_EdiImp.Enabled = False
        frmMDI_Sistema.mnu_EdiSal.Enabled = True
        frmMDI_Sistema.mnu_EdiCan.Enabled = True

        frmMDI_Sistema.ToolStripButtonNovo.Enabled = False                                      ' NOVO
        frmMDI_Sistema.ToolStripButtonModifica.Enabled = False                                  ' MODIFICAR 
        frmMDI_Sistema.ToolStripButtonSalva.Enabled = True                                      ' SALVAR
        frmMDI_Sistema.ToolStripButtonExclui.Enabled = False                                    ' EXCLUIR
        frmMDI_Sistema.ToolStripButtonImprime.Enabled = False                                   ' IMPRIMIR
        frmMDI_Sistema.ToolStripButtonCancela.Enabled = True                                    ' CANCELAR
        frmMDI_Sistema.ToolStripButtonPrimeiro.Enabled = False                                  ' PRIMEIRO
        frmMDI_Sistema.ToolStripButtonAnterior.Enabled = False                                  ' ANTERIOR
        frmMDI_Sistema.ToolStripButtonLocaliza.Enabled = False                                  ' LOCALIZA
        frmMDI_Sistema.ToolStripButtonProximo.Enabled = False                                   ' PRÓXIMO
        frmMDI_Sistema.ToolStripButtonUltimo.Enabled = False                                    ' ÚLTIMO
        frmMDI_Sistema.ToolStripButtonRecorta.Enabled = True                                    ' RECORTAR
        frmMDI_Sistema.ToolStripButtonCopia.Enabled = True                                      ' COPIAR

        If My.Computer.Clipboard.GetText <> "" Then
            frmMDI_Sistema.ToolStripButtonCola.Enabled = True                                   ' COLAR
        Else
            frmMDI_Sistema.ToolStripButtonCola.Enabled = False                                  ' COLAR
        End If

    End Sub

    ''' <summary>
    ''' Handles frm_Prontuarios1 and frm_Prontuarios2, which share control names. The operation
    ''' comes from the active form's operacao field rather than a parameter. Tabela picks one of
    ''' three states: list or header tables with all but clipboard off and the form's frames hidden,
    ''' editing Historicos, Condutas or Imagens, or browsing them. A Tabela outside the six listed
    ''' names changes nothing.
    ''' </summary>
    Public Sub mdg_HabilitaObjetosProntuario(ByRef Tabela As String, ByRef Acesso As Short)

        Dim FormAtivo As Form
        Dim OperProntuario As String

        FormAtivo = frmMDI_Sistema.ActiveMdiChild

        ' Names are matched against the default instances; any other active form leaves
        ' OperProntuario empty, which the Historicos branch treats as browsing.
        Select Case FormAtivo.Name
            Case frm_Prontuarios1.Name
                OperProntuario = frm_Prontuarios1.operacao
            Case frm_Prontuarios2.Name
                OperProntuario = frm_Prontuarios2.operacao
            Case Else
                OperProntuario = ""
        End Select

        Select Case Tabela                                                          ' TABELA QUE ESTÁ SENDO TRABALHADA

            Case Is = "Paciente",
                      "ListaHistoricos",
                      "ListaCondutas"

                frmMDI_Sistema.mnu_EdiRec.Enabled = False
                frmMDI_Sistema.mnu_EdiCop.Enabled = False
                frmMDI_Sistema.mnu_EdiLim.Enabled = False
                frmMDI_Sistema.mnu_EdiCol.Enabled = False

                frmMDI_Sistema.mnu_EdiAnt.Enabled = False
                frmMDI_Sistema.mnu_EdiPro.Enabled = False
                frmMDI_Sistema.mnu_EdiInc.Enabled = False
                frmMDI_Sistema.mnu_EdiMod.Enabled = False
                frmMDI_Sistema.mnu_EdiExc.Enabled = False
                frmMDI_Sistema.mnu_EdiLoc.Enabled = False
                frmMDI_Sistema.mnu_EdiImp.Enabled = False
                frmMDI_Sistema.mnu_EdiSal.Enabled = False
                frmMDI_Sistema.mnu_EdiCan.Enabled = False

                Select Case FormAtivo.Name                                          ' FORMULÁRIO ATIVO, PODEM SER FRM_PRONTUARIOS1/ FRM_PRONTUARIOS2

                    Case Is = frm_Prontuarios1.Name

                        With frm_Prontuarios1

                            ' Hiding fra_Movimentacao, fra_Manutencao and fra_Impressoes removes
                            ' all of the form's own command buttons while a list or header table
                            ' is in use.
                            .fra_Movimentacao.Visible = False
                            .fra_Manutencao.Visible = False
                            .fra_Impressoes.Visible = False

                        End With

                    Case Is = frm_Prontuarios2.Name

                        With frm_Prontuarios2

                            .fra_Movimentacao.Visible = False
                            .fra_Manutencao.Visible = False
                            .fra_Impressoes.Visible = False

                        End With

                End Select

                frmMDI_Sistema.ToolStripButtonNovo.Enabled = False                                                      ' NOVO
                frmMDI_Sistema.ToolStripButtonModifica.Enabled = False                                                  ' MODIFICAR 
                frmMDI_Sistema.ToolStripButtonSalva.Enabled = False                                                     ' SALVAR
                frmMDI_Sistema.ToolStripButtonExclui.Enabled = False                                                    ' EXCLUIR
                frmMDI_Sistema.ToolStripButtonImprime.Enabled = False                                                   ' IMPRIMIR
                frmMDI_Sistema.ToolStripButtonCancela.Enabled = False                                                   ' CANCELAR
                frmMDI_Sistema.ToolStripButtonPrimeiro.Enabled = False                                                  ' PRIMEIRO
                frmMDI_Sistema.ToolStripButtonAnterior.Enabled = False                                                  ' ANTERIOR
                frmMDI_Sistema.ToolStripButtonLocaliza.Enabled = False                                                  ' LOCALIZA
                frmMDI_Sistema.ToolStripButtonProximo.Enabled = False                                                   ' PRÓXIMO
                frmMDI_Sistema.ToolStripButtonUltimo.Enabled = False                                                    ' ÚLTIMO
                frmMDI_Sistema.ToolStripButtonRecorta.Enabled = True                                                    ' RECORTAR
                frmMDI_Sistema.ToolStripButtonCopia.Enabled = True                                                      ' COPIAR

                If My.Computer.Clipboard.GetText <> "" Then
                    frmMDI_Sistema.ToolStripButtonCola.Enabled = True                                                   ' COLAR
                Else
                    frmMDI_Sistema.ToolStripButtonCola.Enabled = False                                                  ' COLAR
                End If

            Case Is = "Historicos",
                      "Condutas",
                      "Imagens"

                Select Case OperProntuario

                    ' An open insert or change limits the form's own buttons to save and cancel
                    ' and turns TISS off; the menu and toolbar follow the same pattern.
                    Case "inclusão", "alteração"

                        frmMDI_Sistema.mnu_EdiRec.Enabled = True
                        frmMDI_Sistema.mnu_EdiCop.Enabled = True
                        frmMDI_Sistema.mnu_EdiLim.Enabled = True

                        If My.Computer.Clipboard.GetText <> "" Then

                            frmMDI_Sistema.mnu_EdiCol.Enabled = True

                        Else

                            frmMDI_Sistema.mnu_EdiCol.Enabled = False

                        End If

                        frmMDI_Sistema.mnu_EdiAnt.Enabled = False
                        frmMDI_Sistema.mnu_EdiPro.Enabled = False
                        frmMDI_Sistema.mnu_EdiInc.Enabled = False
                        frmMDI_Sistema.mnu_EdiMod.Enabled = False
                        frmMDI_Sistema.mnu_EdiExc.Enabled = False
                        frmMDI_Sistema.mnu_EdiLoc.Enabled = False
                        frmMDI_Sistema.mnu_EdiImp.Enabled = False
                        frmMDI_Sistema.mnu_EdiSal.Enabled = True
                        frmMDI_Sistema.mnu_EdiCan.Enabled = True

                        Select Case FormAtivo.Name                                  ' VER OBSERVAÇÕES NA HABILITACAO DO MENU

                            Case Is = frm_Prontuarios1.Name

                                With frm_Prontuarios1

                                    .fra_Movimentacao.Visible = True
                                    .fra_Manutencao.Visible = True
                                    .fra_Impressoes.Visible = True
                                    .cmd_Anterior.Enabled = False
                                    .cmd_Proximo.Enabled = False
                                    .cmd_Primeiro.Enabled = False
                                    .cmd_Ultimo.Enabled = False
                                    .cmd_Incluir.Enabled = False
                                    .cmd_Modificar.Enabled = False
                                    .cmd_Excluir.Enabled = False
                                    .cmd_Localizar.Enabled = False
                                    .cmd_Salvar.Enabled = True
                                    .cmd_Cancelar.Enabled = True

                                    ' cmd_TISS is off during editing and is re-evaluated in the
                                    ' browse branch.
                                    .cmd_TISS.Enabled = False

                                End With

                            Case Is = frm_Prontuarios2.Name

                                With frm_Prontuarios2

                                    .fra_Movimentacao.Visible = True
                                    .fra_Manutencao.Visible = True
                                    .fra_Impressoes.Visible = True
                                    .cmd_Anterior.Enabled = False
                                    .cmd_Proximo.Enabled = False
                                    .cmd_Primeiro.Enabled = False
                                    .cmd_Ultimo.Enabled = False
                                    .cmd_Incluir.Enabled = False
                                    .cmd_Modificar.Enabled = False
                                    .cmd_Excluir.Enabled = False
                                    .cmd_Localizar.Enabled = False
                                    .cmd_Salvar.Enabled = True
                                    .cmd_Cancelar.Enabled = True

                                    .cmd_TISS.Enabled = False

                                End With
                        End Select

                        frmMDI_Sistema.ToolStripButtonNovo.Enabled = False                                      ' NOVO
                        frmMDI_Sistema.ToolStripButtonModifica.Enabled = False                                  ' MODIFICAR 
                        frmMDI_Sistema.ToolStripButtonSalva.Enabled = True                                      ' SALVAR
                        frmMDI_Sistema.ToolStripButtonExclui.Enabled = False                                    ' EXCLUIR
                        frmMDI_Sistema.ToolStripButtonImprime.Enabled = False                                   ' IMPRIMIR
                        frmMDI_Sistema.ToolStripButtonCancela.Enabled = True                                    ' CANCELAR
                        frmMDI_Sistema.ToolStripButtonPrimeiro.Enabled = False                                  ' PRIMEIRO
                        frmMDI_Sistema.ToolStripButtonAnterior.Enabled = False                                  ' ANTERIOR
                        frmMDI_Sistema.ToolStripButtonLocaliza.Enabled = False                                  ' LOCALIZA
                        frmMDI_Sistema.ToolStripButtonProximo.Enabled = False                                   ' PRÓXIMO
                        frmMDI_Sistema.ToolStripButtonUltimo.Enabled = False                                    ' ÚLTIMO
                        frmMDI_Sistema.ToolStripButtonRecorta.Enabled = True                                    ' RECORTAR
                        frmMDI_Sistema.ToolStripButtonCopia.Enabled = True                                      ' COPIAR

                        If My.Computer.Clipboard.GetText <> "" Then
                            frmMDI_Sistema.ToolStripButtonCola.Enabled = True                                   ' COLAR
                        Else
                            frmMDI_Sistema.ToolStripButtonCola.Enabled = False                                  ' COLAR
                        End If

                    Case Else

                        frmMDI_Sistema.mnu_EdiRec.Enabled = False
                        frmMDI_Sistema.mnu_EdiCop.Enabled = False
                        frmMDI_Sistema.mnu_EdiLim.Enabled = False
                        frmMDI_Sistema.mnu_EdiCol.Enabled = False

                        frmMDI_Sistema.mnu_EdiAnt.Enabled = True
                        frmMDI_Sistema.mnu_EdiPro.Enabled = True

                        ' In browse mode Condutas cannot be inserted or modified from the menu or
                        ' the form buttons; Historicos and Imagens can.
                        If Tabela = "Condutas" Then

                            frmMDI_Sistema.mnu_EdiInc.Enabled = False
                            frmMDI_Sistema.mnu_EdiMod.Enabled = False

                            Select Case FormAtivo.Name

                                Case Is = frm_Prontuarios1.Name

                                    With frm_Prontuarios1

                                        .cmd_Incluir.Enabled = False
                                        .cmd_Modificar.Enabled = False

                                    End With

                                Case Is = frm_Prontuarios2.Name

                                    With frm_Prontuarios2

                                        .cmd_Incluir.Enabled = False
                                        .cmd_Modificar.Enabled = False

                                    End With

                            End Select

                        Else

                            frmMDI_Sistema.mnu_EdiInc.Enabled = True
                            frmMDI_Sistema.mnu_EdiMod.Enabled = True

                            Select Case FormAtivo.Name

                                Case Is = frm_Prontuarios1.Name

                                    With frm_Prontuarios1

                                        .cmd_Incluir.Enabled = True
                                        .cmd_Modificar.Enabled = True

                                    End With

                                Case Is = frm_Prontuarios2.Name

                                    With frm_Prontuarios2

                                        .cmd_Incluir.Enabled = True
                                        .cmd_Modificar.Enabled = True

                                    End With

                            End Select

                        End If

                        ' Delete and locate stay available in browse mode for all three tables,
                        ' while print, save and cancel are off.
                        frmMDI_Sistema.mnu_EdiExc.Enabled = True
                        frmMDI_Sistema.mnu_EdiLoc.Enabled = True
                        frmMDI_Sistema.mnu_EdiImp.Enabled = False
                        frmMDI_Sistema.mnu_EdiSal.Enabled = False
                        frmMDI_Sistema.mnu_EdiCan.Enabled = False

                        Select Case FormAtivo.Name

                            Case Is = frm_Prontuarios1.Name

                                With frm_Prontuarios1

                                    .fra_Movimentacao.Visible = True
                                    .fra_Manutencao.Visible = True
                                    .fra_Impressoes.Visible = True
                                    .cmd_Anterior.Enabled = True
                                    .cmd_Proximo.Enabled = True
                                    .cmd_Primeiro.Enabled = True
                                    .cmd_Ultimo.Enabled = True
                                    .cmd_Excluir.Enabled = True
                                    .cmd_Localizar.Enabled = True
                                    .cmd_Salvar.Enabled = False
                                    .cmd_Cancelar.Enabled = False

                                End With

                            Case Is = frm_Prontuarios2.Name

                                With frm_Prontuarios2

                                    .fra_Movimentacao.Visible = True
                                    .fra_Manutencao.Visible = True
                                    .fra_Impressoes.Visible = True
                                    .cmd_Anterior.Enabled = True
                                    .cmd_Proximo.Enabled = True
                                    .cmd_Primeiro.Enabled = True
                                    .cmd_Ultimo.Enabled = True
                                    .cmd_Excluir.Enabled = True
                                    .cmd_Localizar.Enabled = True
                                    .cmd_Salvar.Enabled = False
                                    .cmd_Cancelar.Enabled = False

                                End With

                        End Select

                        Select Case FormAtivo.Name

                            Case Is = frm_Prontuarios1.Name

                                With frm_Prontuarios1

                                    ' cmd_TISS is enabled only when GetItemDataCbox returns 2 or
                                    ' more for the selected cbo_CONHIS entry and the form's fourth
                                    ' tab page is enabled; any value below 2 disables it.
                                    If GetItemDataCbox(frm_Prontuarios1.cbo_CONHIS, frm_Prontuarios1.cbo_CONHIS.SelectedIndex) < 2 Then
                                        .cmd_TISS.Enabled = False                                       ' BOTÃO PARA EXIBIR EM FRM_TISS
                                    Else
                                        If frm_Prontuarios1._SSTab1_TabPage4.Enabled Then
                                            .cmd_TISS.Enabled = True
                                        Else
                                            .cmd_TISS.Enabled = False
                                        End If
                                    End If

                                End With

                            Case Is = frm_Prontuarios2.Name

                                With frm_Prontuarios2

                                    If GetItemDataCbox(frm_Prontuarios2.cbo_CONHIS, frm_Prontuarios2.cbo_CONHIS.SelectedIndex) < 2 Then
                                        .cmd_TISS.Enabled = False                                       ' BOTÃO PARA EXIBIR EM FRM_TISS
                                    Else
                                        If frm_Prontuarios2._SSTab1_TabPage4.Enabled Then
                                            .cmd_TISS.Enabled = True
                                        Else
                                            .cmd_TISS.Enabled = False
                                        End If
                                    End If

                                End With

                        End Select

                        frmMDI_Sistema.ToolStripButtonNovo.Enabled = True                                       ' NOVO
                        frmMDI_Sistema.ToolStripButtonModifica.Enabled = True                                   ' MODIFICAR 
                        frmMDI_Sistema.ToolStripButtonSalva.Enabled = False                                     ' SALVAR
                        frmMDI_Sistema.ToolStripButtonExclui.Enabled = True                                     ' EXCLUIR
                        frmMDI_Sistema.ToolStripButtonImprime.Enabled = False                                   ' IMPRIMIR
                        frmMDI_Sistema.ToolStripButtonCancela.Enabled = False                                   ' CANCELAR
                        frmMDI_Sistema.ToolStripButtonPrimeiro.Enabled = True                                   ' PRIMEIRO
                        frmMDI_Sistema.ToolStripButtonAnterior.Enabled = True                                   ' ANTERIOR
                        frmMDI_Sistema.ToolStripButtonLocaliza.Enabled = True                                   ' LOCALIZA
                        frmMDI_Sistema.ToolStripButtonProximo.Enabled = True                                    ' PRÓXIMO
                        frmMDI_Sistema.ToolStripButtonUltimo.Enabled = True                                     ' ÚLTIMO
                        frmMDI_Sistema.ToolStripButtonRecorta.Enabled = False                                   ' RECORTAR
                        frmMDI_Sistema.ToolStripButtonCopia.Enabled = False                                     ' COPIAR
                        frmMDI_Sistema.ToolStripButtonCola.Enabled = False                                      ' COLAR

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Print-type forms get print, cancel and the clipboard actions, with paste depending on
    ''' clipboard text; navigation, insert, modify, delete, locate and save are all off.
    ''' </summary>
    Public Sub mdg_HabilitaObjetosImpressao()

        frmMDI_Sistema.mnu_EdiRec.Enabled = True
        frmMDI_Sistema.mnu_EdiCop.Enabled = True
        frmMDI_Sistema.mnu_EdiLim.Enabled = True

        If My.Computer.Clipboard.GetText <> "" Then

            frmMDI_Sistema.mnu_EdiCol.Enabled = True

        Else

            frmMDI_Sistema.mnu_EdiCol.Enabled = False

        End If

        frmMDI_Sistema.mnu_EdiAnt.Enabled = False
        frmMDI_Sistema.mnu_EdiPro.Enabled = False
        frmMDI_Sistema.mnu_EdiInc.Enabled = False
        frmMDI_Sistema.mnu_EdiMod.Enabled = False
        frmMDI_Sistema.mnu_EdiExc.Enabled = False
        frmMDI_Sistema.mnu_EdiLoc.Enabled = False
        frmMDI_Sistema.mnu_EdiImp.Enabled = True
        frmMDI_Sistema.mnu_EdiSal.Enabled = False
        frmMDI_Sistema.mnu_EdiCan.Enabled = True


        frmMDI_Sistema.ToolStripButtonNovo.Enabled = False                                          ' NOVO
        frmMDI_Sistema.ToolStripButtonModifica.Enabled = False                                      ' MODIFICAR 
        frmMDI_Sistema.ToolStripButtonSalva.Enabled = False                                         ' SALVAR
        frmMDI_Sistema.ToolStripButtonExclui.Enabled = False                                        ' EXCLUIR
        frmMDI_Sistema.ToolStripButtonImprime.Enabled = True                                        ' IMPRIMIR
        frmMDI_Sistema.ToolStripButtonCancela.Enabled = True                                        ' CANCELAR
        frmMDI_Sistema.ToolStripButtonPrimeiro.Enabled = False                                      ' PRIMEIRO
        frmMDI_Sistema.ToolStripButtonAnterior.Enabled = False                                      ' ANTERIOR
        frmMDI_Sistema.ToolStripButtonLocaliza.Enabled = False                                      ' LOCALIZA
        frmMDI_Sistema.ToolStripButtonProximo.Enabled = False                                       ' PRÓXIMO
        frmMDI_Sistema.ToolStripButtonUltimo.Enabled = False                                        ' ÚLTIMO
        frmMDI_Sistema.ToolStripButtonRecorta.Enabled = True                                        ' RECORTAR
        frmMDI_Sistema.ToolStripButtonCopia.Enabled = True                                          ' COPIAR
        frmMDI_Sistema.ToolStripButtonCola.Enabled = False                                          ' COLAR

        If My.Computer.Clipboard.GetText <> "" Then
            frmMDI_Sistema.ToolStripButtonCola.Enabled = True                                       ' COLAR
        Else
            frmMDI_Sistema.ToolStripButtonCola.Enabled = False                                      ' COLAR
        End If

    End Sub

    ''' <summary>
    ''' Resets every Edit item and toolbar button to disabled, the state used when no child form has
    ''' claimed them, as at the end of mdg_Iniciar.
    ''' </summary>
    Public Sub mdg_ObjetosEdicaoDesabilita()

        frmMDI_Sistema.mnu_EdiRec.Enabled = False
        frmMDI_Sistema.mnu_EdiCop.Enabled = False
        frmMDI_Sistema.mnu_EdiLim.Enabled = False
        frmMDI_Sistema.mnu_EdiCol.Enabled = False

        frmMDI_Sistema.mnu_EdiAnt.Enabled = False
        frmMDI_Sistema.mnu_EdiPro.Enabled = False
        frmMDI_Sistema.mnu_EdiInc.Enabled = False
        frmMDI_Sistema.mnu_EdiMod.Enabled = False
        frmMDI_Sistema.mnu_EdiExc.Enabled = False
        frmMDI_Sistema.mnu_EdiLoc.Enabled = False
        frmMDI_Sistema.mnu_EdiSal.Enabled = False
        frmMDI_Sistema.mnu_EdiCan.Enabled = False
        frmMDI_Sistema.mnu_EdiImp.Enabled = False

        frmMDI_Sistema.ToolStripButtonNovo.Enabled = False                                                              ' NOVO
        frmMDI_Sistema.ToolStripButtonModifica.Enabled = False                                                          ' MODIFICAR 
        frmMDI_Sistema.ToolStripButtonSalva.Enabled = False                                                             ' SALVAR
        frmMDI_Sistema.ToolStripButtonExclui.Enabled = False                                                            ' EXCLUIR
        frmMDI_Sistema.ToolStripButtonImprime.Enabled = False                                                           ' IMPRIMIR
        frmMDI_Sistema.ToolStripButtonCancela.Enabled = False                                                           ' CANCELAR
        frmMDI_Sistema.ToolStripButtonPrimeiro.Enabled = False                                                          ' PRIMEIRO
        frmMDI_Sistema.ToolStripButtonAnterior.Enabled = False                                                          ' ANTERIOR
        frmMDI_Sistema.ToolStripButtonLocaliza.Enabled = False                                                          ' LOCALIZA
        frmMDI_Sistema.ToolStripButtonProximo.Enabled = False                                                           ' PRÓXIMO
        frmMDI_Sistema.ToolStripButtonUltimo.Enabled = False                                                            ' ÚLTIMO
        frmMDI_Sistema.ToolStripButtonRecorta.Enabled = False                                                           ' RECORTAR
        frmMDI_Sistema.ToolStripButtonCopia.Enabled = False                                                             ' COPIAR
        frmMDI_Sistema.ToolStripButtonCola.Enabled = False                                                              ' COLAR

    End Sub

    ''' <summary>
    ''' Tests Internet access by requesting a fixed web page; any exception from GetResponse, a
    ''' timeout or an HTTP error status included, yields False. The status-bar text it sets is
    ''' cleared by its callers.
    ''' </summary>
    Public Function mdg_VerificaConnection() As Boolean

        mdg_MostraMensagem("Verificando Conexão Internet")

        Dim myUri As New Uri("http://www.vendor.example/")
        Dim myWebrequest As Net.WebRequest
        Dim myWebResponse As Net.WebResponse

        myWebrequest = Net.WebRequest.Create(myUri)

        Try
            ' Closing the response releases the connection; only the success path gets here, and
            ' any exception returns False directly.
            myWebResponse = myWebrequest.GetResponse
            myWebResponse.Close()
            myWebrequest = Nothing
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Downloads two fixed-layout text files, one describing the latest release and one carrying a
    ''' notice, parses them by column and decides whether either should be shown now. It returns
    ''' True when vag_ULVAVI or vag_AVIAVI is set; any network, date or conversion error lands in
    ''' the handler, which blanks every field, sets vag_ERRNET and returns False.
    ''' </summary>
    Public Function mdg_VerificaUltimaVersaoAvisosSite() As Boolean

        ' Verificar pelo site da empresa a existência de nova versão e/ou avisos.

        On Error GoTo Verifica_Versao_Site_Erro

        Dim UrlVersoesAtuais As String = "http://www.vendor.example/versaoatual.txt"
        Dim UrlAvisosAtuais As String = "http://www.vendor.example/avisoatual.txt"
        Dim TextoVersoesAtuais, TextoAvisosAtuais As String
        Dim TempoAviso, DiasDecorridos As Short

        ' Desvio de Verificação via internet
        If mdg_VerificaConnection() = False Then
            ' The GoTo reuses the error handler for an offline machine, so the user sees the same
            ' warning and all fields are cleared.
            GoTo Verifica_Versao_Site_Erro
        End If

        mdg_MostraMensagem("Verificando Existência de Atualização e ou avisos do RaltaZa")

        ' Verificação de Atualização
        If Not UrlVersoesAtuais.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then
            mdg_VerificaUltimaVersaoAvisosSite = String.Empty
            Exit Function
        End If
        Dim VersoesRequest As Net.HttpWebRequest = CType(Net.WebRequest.Create(UrlVersoesAtuais), Net.HttpWebRequest)
        Dim VersoesResponse As Net.WebResponse = VersoesRequest.GetResponse
        Dim VersoesReader As New IO.StreamReader(VersoesResponse.GetResponseStream, System.Text.Encoding.Default)
        ' ReadToEnd takes the whole body as one string, so the column positions below count across
        ' the entire file content.
        TextoVersoesAtuais = VersoesReader.ReadToEnd()
        VersoesReader.Close()
        VersoesResponse.Close()

        ' Verificação de Avisos
        If Not UrlAvisosAtuais.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then
            mdg_VerificaUltimaVersaoAvisosSite = String.Empty
            Exit Function
        End If
        Dim AvisosRequest As Net.HttpWebRequest = CType(Net.WebRequest.Create(UrlAvisosAtuais), Net.HttpWebRequest)
        Dim AvisosResponse As Net.WebResponse = AvisosRequest.GetResponse
        Dim AvisosReader As New IO.StreamReader(AvisosResponse.GetResponseStream, System.Text.Encoding.Default)
        TextoAvisosAtuais = AvisosReader.ReadToEnd()
        AvisosReader.Close()
        AvisosResponse.Close()

        ' Tratando informações do site das versões.
        vag_ULVANO = Strings.Trim(Strings.Mid(TextoVersoesAtuais, 1, 4))                    ' Ano última versão
        ' Release columns are 1-based with one unused character between fields: year 1 to 4,
        ' number 6 to 8, month-year 10 to 15, date 17 to 26, repeat days 28 to 30, and the note
        ' from 33 for up to 500 characters.
        vag_ULVRNU = Strings.Trim(Strings.Mid(TextoVersoesAtuais, 6, 3))                    ' Número última versão
        vag_ULVRMA = Strings.Trim(Strings.Mid(TextoVersoesAtuais, 10, 6))                   ' Mês ano últ.versão
        vag_ULVDAT = Strings.Trim(Strings.Mid(TextoVersoesAtuais, 17, 10))                  ' Data última versão
        vag_ULVREP = Strings.Trim(Strings.Mid(TextoVersoesAtuais, 28, 3))                   ' Qtd. dias aviso nova versão
        vag_ULVNOT = Strings.Trim(Strings.Mid(TextoVersoesAtuais, 33, 500))                 ' Nota da nova versão

        ' The notice file uses date 1 to 10, display days 12 to 14 and the note from 17; Trim
        ' removes padding, so short fields may be space-filled.
        vag_AVIDAT = Strings.Trim(Strings.Mid(TextoAvisosAtuais, 1, 10))
        vag_AVITEM = Strings.Trim(Strings.Mid(TextoAvisosAtuais, 12, 3))
        vag_AVINOT = Strings.Trim(Strings.Mid(TextoAvisosAtuais, 17, 500))

        ' Verificar se o aviso e da versão é para exibic

        If Val(vag_ULVRNU) > Val(Strings.Mid("4.0 (Dez/21)", 1, 3)) Then          ' Tem nova versão, verificar se exibe

            ' Only a release number higher than Val of the first three characters of the fixed
            ' literal counts as new. DiasDecorridos counts days since the release date and is
            ' folded into the repeat period: 40 days with vag_ULVREP 15 becomes 25, then 10, so no
            ' notice; 20 days becomes 5 and the notice shows. A repeat of 0 skips the folding.
            DiasDecorridos = DateValue(Today).ToOADate - DateValue(vag_ULVDAT).ToOADate

            While vag_ULVREP > 0 AndAlso DiasDecorridos > vag_ULVREP
                DiasDecorridos = DiasDecorridos - vag_ULVREP
            End While

            ' The release notice shows whenever the folded count is 7 or less.
            If DiasDecorridos > 7 Then
                vag_ULVAVI = False
            Else
                vag_ULVAVI = True
            End If

        Else
            vag_ULVNOT = ""         ' Limpando conteúdo da nota, pois não tem nova versão
            vag_ULVAVI = False
        End If

        ' Verificar se o aviso é para exibição
        If Len(Trim(vag_AVIDAT)) > 6 Then                           ' Tem AVISO
            ' A date field longer than six characters counts as a notice; it shows while the days
            ' since that date are at most vag_AVITEM, so 3 days with 5 shows it and 6 days does
            ' not.
            DiasDecorridos = DateValue(Today).ToOADate - DateValue(vag_AVIDAT).ToOADate
            TempoAviso = vag_AVITEM
            If DiasDecorridos > TempoAviso Then
                vag_AVIAVI = False
            Else
                vag_AVIAVI = True
            End If
        Else
            vag_AVINOT = ""
            vag_AVIAVI = False
        End If

        ' Verificando se tem algo a exibir

        If vag_ULVAVI Or vag_AVIAVI Then
            mdg_VerificaUltimaVersaoAvisosSite = True
        Else
            mdg_VerificaUltimaVersaoAvisosSite = False
        End If

        ' Limpando a mensagem na barra de status

        vag_ERRNET = False

        ' vag_ERRNET is cleared only on this success path; the handler sets it.
        mdg_MostraMensagem(" ")

        Exit Function

        ' Problemas com a Internet ou servidor ==========

Verifica_Versao_Site_Erro:


        mdg_MostraMensagem(" ")

        MsgBox("Foi detectado algum problema em sua internet ou em nosso site", vbExclamation, "ATENÇÃO")

        vag_ULVANO = ""
        vag_ULVRNU = ""
        vag_ULVRMA = ""
        vag_ULVDAT = ""
        vag_ULVREP = ""
        vag_ULVNOT = ""
        vag_ULVAVI = False
        vag_AVIDAT = ""
        vag_AVITEM = ""
        vag_AVINOT = ""
        vag_AVIAVI = False
        vag_ERRNET = True

        mdg_VerificaUltimaVersaoAvisosSite = False

        Exit Function

    End Function

    ''' <summary>
    ''' Stores OS name, platform and version, appends culture and memory lines to whatever
    ''' vag_Computador already holds, and sets vag_Win64bits from the pointer size of the running
    ''' process.
    ''' </summary>
    Public Sub mdg_VerWindowsVersion()

        ' Carrega variável com as informações do computador

        vag_WinVersionName = My.Computer.Info.OSFullName
        vag_WinPlatformID = My.Computer.Info.OSPlatform
        vag_WinVersionNo = My.Computer.Info.OSVersion

        vag_Computador = vag_Computador & "Cultura Instalada: " & My.Computer.Info.InstalledUICulture.Name & vbNewLine
        ' Byte counts are divided by 1024 three times to give gigabytes: 8589934592 bytes shows as
        ' 8.00, with the current culture's separators.
        vag_Computador = vag_Computador & "Memória Física Total: " & Format((My.Computer.Info.TotalPhysicalMemory / 1024 / 1024 / 1024), "###,###,##0.00") & " GB" & vbNewLine
        vag_Computador = vag_Computador & "Memória Virtual Total: " & Format((My.Computer.Info.TotalVirtualMemory / 1024 / 1024 / 1024), "###,###,##0.00") & " GB" & vbNewLine
        vag_Computador = vag_Computador & "Memória Física Disponível: " & Format((My.Computer.Info.AvailablePhysicalMemory / 1024 / 1024 / 1024), "###,###,##0.00") & " GB" & vbNewLine
        vag_Computador = vag_Computador & "Memória Virtual Disponível: " & Format((My.Computer.Info.AvailableVirtualMemory / 1024 / 1024 / 1024), "###,###,##0.00") & " GB" & vbNewLine

        ' Verificar se a versão do windows é 64bits ou 32bits

        If IntPtr.Size = 4 Then
            ' IntPtr.Size is 4 in a 32-bit process and 8 in a 64-bit one, so a 32-bit process on
            ' 64-bit Windows reports False.
            vag_Win64bits = False
        Else
            vag_Win64bits = True
        End If

    End Sub

    ''' <summary>
    ''' Checks a time-limited license key: characters 5 to 6, 3 to 4 and 1 to 2 are joined with
    ''' slashes and converted to a Date, and characters 9 to 11 give months added to it. Keys of six
    ''' characters or fewer, or with 0 months, return True untouched. Past expiry an extension is
    ''' fetched; without one the app enters blocked mode and returns False. In the final month only
    ''' a warning appears.
    ''' </summary>
    Public Function mdg_VerificaPrazoLicenca(ByVal REG As String) As Boolean

        ' Verificar o prazo da licença

        Dim DataVencimento As Date
        Dim MesesVencimento As Integer

        mdg_MostraMensagem("Verificando Prazo da Licença do RaltaZa")

        mdg_VerificaPrazoLicenca = True

        If Len(REG) > 6 Then                                                        ' BD Registro deve existir e a chave deve estar completa

            ' The text-to-Date conversion follows the current culture, so the same key maps to a
            ' different date under a culture with another day and month order.
            DataVencimento = Mid(REG, 5, 2) + "/" + Mid(REG, 3, 2) + "/" + Mid(REG, 1, 2)
            MesesVencimento = Mid(REG, 9, 3)

            If MesesVencimento <> 0 Then                                            ' Licença por tempo

                ' With 12 months, the warning branch starts once 11 months have passed since the
                ' base date and the expiry branch once all 12 have.
                If DataVencimento.AddMonths(MesesVencimento) < Now Then             ' Prazo de validade da licença ultrapassado

                    ' True here means mdg_LiberacaoDePrazo already rewrote the stored key, so no
                    ' block is applied in this session.
                    If mdg_VerificaLiberacaoPrazoSite(REG) Then

                        ' Já existe no site a liberação p/ novo tempo de licença

                    Else

                        MsgBox("Atenção sua licença expirou em " + DataVencimento.AddMonths(MesesVencimento) + ". " + vbCr + vbCr +
                               "Você terá acesso ao sistema em modo bloqueado, ou seja, podendo apenas " +
                               "consultar as informações mas não podendo fazer qualquer alteração." + vbCr + vbCr +
                               "Assim, solicitamos entrar em contato com o suporte via WhatsApp ou e-mail e informar o problema e/ou adquiri um novo pacote/assinatura." + vbCr + vbCr +
                               "Sua chave é : " + REG + ", ao entrar em contato passe esta chave.", vbExclamation, "ATENÇÃO")

                        frmMDI_Sistema.Text = frmMDI_Sistema.Text + " <<Operando em modo Bloqueado>>"

                        mdg_ConfiguraMenuModoBloqueado()

                        ' Levels 1 and 0 are applied to every area and every print permission
                        ' alike.
                        mdg_DefineAcessoUsuario(1, 0)

                        mdg_VerificaPrazoLicenca = False

                    End If

                Else


                    If DataVencimento.AddMonths(MesesVencimento - 1) < Now Then     ' Prazo de validade da licença com +- 30 dias

                        MsgBox("Atenção sua licença irá expirar em " + DataVencimento.AddMonths(MesesVencimento) + ". " + vbCr + vbCr +
                               "Assim, solicitamos entrar em contato com o suporte via WhatsApp ou e-mail e informar o problema e/ou adquiri um novo pacote/assinatura." + vbCr + vbCr +
                               "Sua chave é : " + REG + ", ao entrar em contato passe esta chave.", vbExclamation, "ATENÇÃO")

                    End If


                End If

            End If

        End If

        mdg_MostraMensagem(" ")

    End Function

    ''' <summary>
    ''' Fetches a per-license text file named after the first six key characters. Its first three
    ''' characters are a month count and text from the fifth character on is a note. When the count
    ''' exceeds the key's current months, characters 9 to 11, mdg_LiberacaoDePrazo rewrites the
    ''' stored key and True results; otherwise the result stays False. A missing file makes
    ''' GetResponse raise, reaching the handler message.
    ''' </summary>
    Public Function mdg_VerificaLiberacaoPrazoSite(ByVal REG As String) As Boolean

        ' Visitar site para verificar existência de liberação do prazo da licença.

        On Error GoTo Verifica_Liberacao_Site_Erro

        Dim UrlLiberacaoLicenca As String = "http://www.vendor.example/licencas/" & Mid(REG, 1, 6) & ".txt"
        Dim TextoVersao, TextoNota As String
        Dim NovaVersao, VersaoCliente As Short

        ' Desvio de Verificação via internet

        mdg_VerificaLiberacaoPrazoSite = False

        If mdg_VerificaConnection() = False Then
            GoTo Verifica_Liberacao_Site_Erro
        End If

        ' Verificação de liberação

        mdg_MostraMensagem("Verificando existência de aviso e/ou liberação específica para sua licença")

        If Not UrlLiberacaoLicenca.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then
            mdg_VerificaLiberacaoPrazoSite = String.Empty
            Exit Function
        End If
        Dim VersoesRequest As Net.HttpWebRequest = CType(Net.WebRequest.Create(UrlLiberacaoLicenca), Net.HttpWebRequest)
        Dim VersoesResponse As Net.WebResponse = VersoesRequest.GetResponse
        Dim VersoesReader As New IO.StreamReader(VersoesResponse.GetResponseStream, System.Text.Encoding.Default)

        TextoVersao = VersoesReader.ReadToEnd()

        ' Fewer than three characters cannot hold a month count, so the check ends quietly with
        ' False.
        If Len(TextoVersao) < 3 Then                                        ' Não tem nova versão e nem existe nota
            GoTo Fim_Verificacao
        End If

        NovaVersao = Strings.Trim(Strings.Mid(TextoVersao, 1, 3))           ' Número de meses liberação
        If Len(TextoVersao) >= 5 Then
            ' Mid from 5 for Len - 4 takes everything after the month field and its separator; a
            ' file of three or four characters has no note and gets the fixed congratulation text.
            TextoNota = Strings.Trim(Strings.Mid(TextoVersao, 5, Len(TextoVersao) - 4))         ' Nota da liberação
        Else
            TextoNota = "Parabéns por renovar sua licença."
        End If

        ' verificando se existe liberação

        VersaoCliente = Strings.Mid(REG, 9, 3)

        ' With key months 012 and a site value of 024, 24 > 12 so the key is rewritten with 024; a
        ' site value of 012 or less shows the no-extension message instead.
        If NovaVersao > VersaoCliente Then                              ' Existe liberação, atualizar REG
            If mdg_LiberacaoDePrazo(REG, NovaVersao) Then
                mdg_VerificaLiberacaoPrazoSite = True
                MsgBox("Novo prazo da licença atualizado com sucesso." + vbCr + vbCr + TextoNota, vbExclamation, "ATENÇÃO")

            End If
        Else
            MsgBox("Atenção não existe liberação de novo prazo para sua licença." +
                   " Assim, solicitamos entrar em contato com o suporte via WhatsApp ou e-mail e informar o problema.", vbExclamation, "ATENÇÃO")
        End If

Fim_Verificacao:

        ' Fim da verificação de liberação

        mdg_MostraMensagem(" ")

        Exit Function

Verifica_Liberacao_Site_Erro:

        mdg_MostraMensagem(" ")

        MsgBox("Foi detectado algum problema em sua internet, nosso site ou inexistência da liberação de prazo da sua licença.", vbExclamation, "ATENÇÃO")

        Exit Function

    End Function

    ''' <summary>
    ''' Writes a new month count into the last record of the Licenca table in dbg_Registro: REGLIC
    ''' keeps its first eight characters and gets the count as three digits, so 24 becomes 024.
    ''' CR1LIC and CR2LIC are then rebuilt from the same six fields. It returns True after Update
    ''' and False for an empty table.
    ''' </summary>
    Public Function mdg_LiberacaoDePrazo(ByVal REG As String, ByVal NovoPrazo As Short) As Boolean

        ' Gravar novo softkey de uso da licença

        On Error GoTo Inicio_Erro

        Dim Recordset As DAO.Recordset
        Dim WChave As String
        Dim CRP1 As DAO.Field
        Dim CRP2 As DAO.Field

        mdg_LiberacaoDePrazo = False

        Recordset = dbg_Registro.OpenRecordset("Licenca", DAO.RecordsetTypeEnum.dbOpenTable,
                                               DAO.RecordsetOptionEnum.dbSeeChanges,
                                               DAO.LockTypeEnum.dbOptimistic)
        If Recordset.RecordCount > 0 Then

            Recordset.MoveLast()

            Recordset.Edit()
            Recordset.Fields("REGLIC").Value = Strings.Mid(REG, 1, 8) + Strings.Format(NovoPrazo, "000")

            CRP1 = Recordset.Fields("CR1LIC")
            ' REGLIC is assigned before these concatenations, so both recomputed values include
            ' the new month count; the six fields are joined in the same order for CR1LIC and
            ' CR2LIC.
            WChave = Recordset.Fields("REGLIC").Value &
                     Recordset.Fields("QTMLIC").Value &
                     Recordset.Fields("USULIC").Value &
                     Recordset.Fields("CGCLIC").Value &
                     Recordset.Fields("PATLIC").Value &
                     Recordset.Fields("PROLIC").Value
            CRP1.Value = mdg_Cripitografia1(WChave)

            CRP2 = Recordset.Fields("CR2LIC")
            WChave = Recordset.Fields("REGLIC").Value &
                     Recordset.Fields("QTMLIC").Value &
                     Recordset.Fields("USULIC").Value &
                     Recordset.Fields("CGCLIC").Value &
                     Recordset.Fields("PATLIC").Value &
                     Recordset.Fields("PROLIC").Value
            CRP2.Value = mdg_Cripitografia2(WChave)
            ' Update commits the edit under optimistic locking; until it runs the stored record is
            ' unchanged.
            Recordset.Update()

            mdg_LiberacaoDePrazo = True

        End If

        Exit Function

Inicio_Erro:

        ' When mdg_TrataErro returns True, Resume retries the statement that failed; otherwise the
        ' function ends with its current result, which is still False.
        If mdg_TrataErro(Err.Number, Err.Description, "Licença") Then Resume

    End Function

    ''' <summary>
    ''' Sets every per-area access global to ACEBDA and every print global to ACEIMP in one step,
    ''' with no per-area logic; a new area global has to be added here for blocked mode to cover it.
    ''' </summary>
    Public Sub mdg_DefineAcessoUsuario(ByVal ACEBDA As Integer, ByVal ACEIMP As Integer)

        ' Definir os níveis de acessos do usuário...

        vag_ACEPAC = ACEBDA
        vag_ACEPRH = ACEBDA
        vag_ACEPRC = ACEBDA
        vag_ACEPRI = ACEBDA
        vag_ACEAGE = ACEBDA
        vag_ACEAGC = ACEBDA
        vag_ACEAGR = ACEBDA
        vag_ACEAGL = ACEBDA
        vag_ACEAGS = ACEBDA
        vag_ACEAGT = ACEBDA
        vag_ACECON = ACEBDA
        vag_ACEIND = ACEBDA
        vag_ACEESP = ACEBDA
        vag_ACEDIA = ACEBDA
        vag_ACECLI = ACEBDA
        vag_ACECIR = ACEBDA
        vag_ACEEXA = ACEBDA
        vag_ACEREM = ACEBDA
        vag_ACEDIE = ACEBDA
        vag_ACEORI = ACEBDA
        vag_ACELAU = ACEBDA
        vag_ACEANA = ACEBDA
        vag_ACEANO = ACEBDA
        vag_ACEIMG = ACEBDA
        vag_ACELIC = ACEBDA
        vag_ACEMED = ACEBDA
        vag_ACEUSU = ACEBDA
        vag_ACECOP = ACEBDA
        vag_ACEREC = ACEBDA                                                                                             ' Considerado para determinar o passo atual do assistente de recuperação

        vag_ACIPRO = ACEIMP                                                                                             ' Acesso Impressão, não tem detalhes por categoria.
        vag_ACIAGE = ACEIMP
        vag_ACIAGC = ACEIMP
        vag_ACIAGR = ACEIMP
        vag_ACIAGL = ACEIMP
        vag_ACIAGS = ACEIMP
        vag_ACIAGT = ACEIMP
        vag_ACIEXA = ACEIMP
        vag_ACIRTA = ACEIMP
        vag_ACIDIE = ACEIMP
        vag_ACIORI = ACEIMP
        vag_ACILAU = ACEIMP
        vag_ACIREL = ACEIMP
        vag_ACIATE = ACEIMP
        vag_ACIREC = ACEIMP
        vag_ACIMOV = ACEIMP
        vag_ACILIS = ACEIMP

    End Sub

End Module
