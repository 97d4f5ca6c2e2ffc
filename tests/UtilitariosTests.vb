''' <summary>
''' Configurar, Utilitários, Janelas and Ajuda, each run from its menu on the main window.
''' </summary>
<Collection("Programa")>
Public Class UtilitariosTests
    Implements IDisposable

    ''' <summary>
    ''' Runs Acao once, on the first tick at which Condicao holds and no message box is open (a
    ''' modal dialog blocks the test; its Load may still be showing a message).
    ''' </summary>
    Private Sub Quando(Condicao As Func(Of Boolean), Acao As Action)
        ' Tick is raised through the window message loop, so it still fires while a modal dialog's
        ' ShowDialog keeps the test's own call blocked; Quando must therefore be called before the
        ' click that opens the dialog.
        Dim Relogio As New Timer With {.Interval = 100}
        AddHandler Relogio.Tick, Sub()
                                     ' Both checks are made on every 100 ms tick; if Condicao
                                     ' never holds, the timer keeps ticking and Acao never runs,
                                     ' with no time limit.
                                     If Not Condicao() OrElse System.Windows.Forms.Application.OpenForms.Cast(Of Form).Any(Function(F) F.GetType().Name = "MessageBoxForm") Then Exit Sub
                                     ' Stopping before Acao keeps it to a single run, even when
                                     ' Acao pumps messages and another tick would otherwise
                                     ' arrive.
                                     Relogio.Stop()
                                     Try
                                         ' An exception left to escape the Tick handler would go
                                         ' up through the dialog's message loop, so it is caught
                                         ' here instead.
                                         Acao()
                                     Catch Ex As Exception
                                         ' Kept for Dispose; the dialog is closed so the test goes on.
                                         Falha = Ex
                                         ' ToList takes a snapshot first, because closing a form
                                         ' changes OpenForms while it is being walked; closing
                                         ' each modal form ends its ShowDialog, so the blocked
                                         ' test call returns.
                                         For Each F In System.Windows.Forms.Application.OpenForms.Cast(Of Form).Where(Function(J) J.Modal).ToList()
                                             F.Close()
                                         Next
                                     End Try
                                 End Sub
        ' Quando returns at once; the first check comes about 100 ms later.
        Relogio.Start()
    End Sub

    ''' <summary>
    ''' Only the last failure caught by a Quando action is kept.
    ''' </summary>
    Private Falha As Exception

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit disposes the test class instance after each test, so a step that failed inside a
        ' dialog fails its own test here, with the original exception as the inner one.
        If Falha IsNot Nothing Then Throw New Exception("A dialog's step failed", Falha)
    End Sub

    ''' <summary>Answers the login shown again by a restart (mdg_Iniciar), where the last user is filled in.</summary>
    Private Sub Relogar()
        ' Only queues the answer; the restart's login form must appear after this call for the
        ' click to happen.
        Quando(Function() Forms.frm_Acesso.Visible, Sub() Forms.frm_Acesso.cmd_Entrar.PerformClick())
    End Sub

    ''' <summary>The folder tree a form adds to itself in its Load.</summary>
    Private Function Arvore(Janela As Form) As DirListBox.clsDirListBox
        ' First throws if the form holds no such tree, for example before its Load has run.
        Return Janela.Controls.OfType(Of DirListBox.clsDirListBox)().First()
    End Function

    ''' <summary>Picks Pasta in the form's folder tree, as a click on it does.</summary>
    Private Sub Escolher(Janela As Form, Pasta As String)
        ' The tree is opened at Pasta first, so that Nodes(0), selected next, belongs to the new
        ' folder.
        Arvore(Janela).Open("", Pasta)
        Arvore(Janela).SelectedNode = Arvore(Janela).Nodes(0)
    End Sub

    ''' <summary>
    ''' Each menu item toggles its bar: the first pair of clicks hides both bars, and the second
    ''' pair shows them again.
    ''' </summary>
    <Fact>
    Public Sub Configurar_BarrasEImpressora()
        AbrirPrograma()
        With Forms.frmMDI_Sistema
            .mnu_ConBarFer.PerformClick()
            .mnu_ConBarSta.PerformClick()
            ' With Or, any single bar still visible or any item still checked fails the assertion.
            Assert.False(.ToolbarPrincipal.Visible Or .mnu_ConBarFer.Checked Or .stb_Sistema.Visible Or .mnu_ConBarSta.Checked)
            .mnu_ConBarFer.PerformClick()
            .mnu_ConBarSta.PerformClick()
            ' With And, every bar and check mark must be back on.
            Assert.True(.ToolbarPrincipal.Visible And .mnu_ConBarFer.Checked And .stb_Sistema.Visible And .mnu_ConBarSta.Checked)
            Dim Impressora As Form = Nothing
            ' The print dialog is found by its caption rather than by its type, and only once it
            ' is visible.
            Quando(Function() System.Windows.Forms.Application.OpenForms.Cast(Of Form).Any(Function(F) F.Visible And F.Text = "Print"),
                   Sub()
                       Impressora = System.Windows.Forms.Application.OpenForms.Cast(Of Form).First(Function(F) F.Text = "Print")
                       ' Cancelling closes the modal dialog, so the click below returns.
                       Impressora.CancelButton.PerformClick()
                   End Sub)
            .mnu_ConImp.PerformClick()
            ' Impressora is set only inside the action, so a dialog that never opened leaves it
            ' Nothing and fails here.
            Assert.NotNull(Impressora)
        End With
    End Sub

    <Fact>
    Public Sub Configurar_OpcoesGravadasNoSisconIniValemNoReinicio()
        ' A 60×30 bitmap in LOGOS gives the logo picker a file to choose.
        Dim Logos As String = Path.Combine(Pasta, "LOGOS")
        Directory.CreateDirectory(Logos)
        Using Logo As New Drawing.Bitmap(60, 30)
            Logo.Save(Path.Combine(Logos, "clinica.bmp"), Drawing.Imaging.ImageFormat.Bmp)
        End Using
        AbrirPrograma()
        Forms.frmMDI_Sistema.mnu_ConOpc.PerformClick()
        With Forms.frm_Configuracoes
            ' Each font sample shows the colour kept for it.
            Assert.Equal({vag_FCORC1, vag_FCORC2, vag_FCORTI, vag_FCORGE}, {.txt_ExemploC1.ForeColor, .txt_ExemploC2.ForeColor, .txt_ExemploTi.ForeColor, .txt_ExemploGe.ForeColor})
            ' The photo folder tree lies in its tab page on screen, as the database one does in its own.
            .SSTab1.SelectedTab = ._SSTab1_TabPage1
            ' Offset between where a control really lies on screen and where its parent places it;
            ' for example, Location (10,20) in a parent at screen (100,200) gives (110,220) both
            ' ways, so the offset is (0,0).
            Dim Desvio = Function(A As Control) A.PointToScreen(Drawing.Point.Empty) - CType(A.Parent.PointToScreen(A.Location), Drawing.Size)
            ' The two trees are compared with each other rather than with zero, so any shift their
            ' tab pages share is allowed.
            Assert.Equal(Desvio(.DirListBoxBD), Desvio(.DirListBoxFI))
            ' A folder without the databases: the code's own message, and Salvar is locked.
            Responder()
            .DirListBoxBD.Open("", Path.Combine(Pasta, "FOTOS"))
            .DirListBoxBD.SelectedNode = .DirListBoxBD.Nodes(0)
            Assert.Contains(Mensagens, Function(M) M.Contains("não contém um ou mais arquivos do sistema"))
            Assert.False(.cmd_Salvar.Enabled)
            ' The test folder does hold the databases, so picking it unlocks Salvar again.
            .DirListBoxBD.Open("", Pasta)
            .DirListBoxBD.SelectedNode = .DirListBoxBD.Nodes(0)
            Assert.True(.cmd_Salvar.Enabled)

            ' Each value set here is read back from Siscon.ini after the save, so each differs
            ' from what the globals are cleared to below.
            .nud_MargemSuperior0.Value = 25
            .cbo_Cabecalho_2.SelectedIndex = 7
            .txt_Cabecalho_2.Text = "Plantão 24h"
            .cbo_RodBarra.SelectedIndex = 2
            .txt_FNomGe.Text = "Courier New"
            .txt_FTamGe.Text = "12"
            ' Index 3 of the interval list is expected to come back as an interval of 7.
            .cbo_CopiaIntervalo.SelectedIndex = 3
            .opt_MsgHabilitaNao.Checked = True
            .cbo_TipoWhatsAppSMS.SelectedIndex = 2
            .txt_YourPhone.Text = "11988887777"
            .txt_YourIDNice.Text = "NICE-1"
            .opt_LogHabilitaSim.Checked = True
            ' The logo dialog is modal and opens from cmd_AlterarLogo, so its answer is queued
            ' first.
            Quando(Function() Forms.frm_Logotipo.Visible,
                   Sub()
                       Escolher(Forms.frm_Logotipo, "/")
                       Escolher(Forms.frm_Logotipo, Logos)
                       ' Index 0 is the first file listed in LOGOS, where the bitmap written above
                       ' lies.
                       Forms.frm_Logotipo.FileList.SelectedIndex = 0
                       Forms.frm_Logotipo.cmd_Seleciona.PerformClick()
                   End Sub)
            ' Parent.Parent is the tab page that holds the button's container; that page is
            ' selected before the button is clicked.
            .SSTab1.SelectedTab = .cmd_AlterarLogo.Parent.Parent
            .cmd_AlterarLogo.PerformClick()
            ' The logo picture shows only after a file was picked in the dialog.
            Assert.True(.img_Logoti.Visible)
            .cmd_Salvar.PerformClick()
        End With
        ' The next start reads Siscon.ini again.
        vag_IMSUPE = 0 : vag_ICABTX(2) = "" : vag_COPINT = 0 : vag_yourIDNice = "" : vag_PATHDB = ""
        Assert.True(mdg_LerConfiguracaoInicial())
        Assert.Equal(25, CInt(vag_IMSUPE))
        Assert.Equal({7, 2}, {CInt(vag_ICABLI(2)), CInt(vag_IRODBA)})
        Assert.Equal("Plantão 24h", vag_ICABTX(2))
        ' The font name typed as "Courier New" comes back in upper case.
        Assert.Equal("COURIER NEW", vag_FNOMGE)
        Assert.Equal(12, CInt(vag_FTAMGE))
        Assert.Equal(7, CInt(vag_COPINT))
        Assert.False(vag_MSGHAB)
        Assert.Equal({"2", "11988887777", "NICE-1"}, {CStr(vag_yourTipMessage), vag_yourDDDandPhone, vag_yourIDNice})
        Assert.True(vag_ILOGOT)
        ' Location and name together must point to the logo file that was picked.
        Assert.True(File.Exists(Path.Combine(vag_ILGLOC, vag_ILGNOM)))
        Assert.Equal(Pasta, vag_PATHDB)
        ' The database folder read back from the file must still open the registry database.
        Assert.True(mdg_AbrirBDRegistro())
    End Sub

    ''' <summary>
    ''' Counts UNIMED agreements, to tell whether the row inserted by a test survived a copy,
    ''' restore or compaction.
    ''' </summary>
    Private Function Convenios() As Integer
        Return dbg_Sistema.OpenRecordset("SELECT * FROM Convenios WHERE SIGCON = 'UNIMED'").RecordCount
    End Function

    <Fact>
    Public Sub CopiaERecuperaBD_RegistroApagadoDepoisDaCopiaVolta()
        AbrirPrograma()
        Dim Copia As String = Path.Combine(Pasta, "COPIA")
        ' COPIA must already exist; it is emptied so that every file found afterwards comes from
        ' this copy.
        For Each Arquivo In Directory.GetFiles(Copia, "*", SearchOption.AllDirectories)
            File.Delete(Arquivo)
        Next
        ' A photo, an image and a table row are added; each must reach the copy and come back
        ' after the restore.
        File.WriteAllText(vag_PATHFO & "\1.fot", "foto")
        File.WriteAllText(vag_PATHIM & "\1.ima", "imagem")
        dbg_Sistema.Execute("INSERT INTO Convenios (NUMCON, SIGCON) VALUES (7, 'UNIMED')")

        ' The copy dialog's answer, the message capture and the login after the restart are all
        ' set up before the menu click, which blocks until they have run.
        Quando(Function() Forms.frm_CopiaBD.Visible, Sub() Forms.frm_CopiaBD.cmd_Copiar.PerformClick())
        Responder()
        Relogar()
        Forms.frmMDI_Sistema.mnu_UtiCopBD.PerformClick()
        ' The warning about closing the windows is the first message shown.
        Assert.Contains("ATENÇÃO: Esta operação fechará todas as janelas", Mensagens(0))
        Assert.Contains("RaltaZa: Cópia do BD, Fotos e Imagens realizada com sucesso.", Mensagens)
        ' Both databases are copied as .bck files, and the photo and image folders keep their
        ' names under COPIA.
        For Each Arquivo In {"conreg.bck", "siscon.bck", "FOTOS/1.fot", "IMAGENS/1.ima"}
            Assert.True(File.Exists(Path.Combine(Copia, Arquivo)), Arquivo)
        Next
        ' vag_USULOG is True again because the login shown by the restart was answered.
        Assert.True(vag_USULOG)
        Assert.Equal(Today, vag_COPDAT)

        dbg_Sistema.Execute("DELETE FROM Convenios WHERE NUMCON = 7")
        File.Delete(vag_PATHFO & "\1.fot")
        ' Zero here proves that the later count of 1 comes from the restore.
        Assert.Equal(0, Convenios())
        Dim Avisos As New List(Of String), Bloqueado As Boolean
        ' Inside the dialog, the state after the root is picked is saved into Avisos and Bloqueado
        ' before the copy folder is picked, because that pick changes both.
        Quando(Function() Forms.frm_RecuperaBD.Visible,
               Sub()
                   ' The root, with no copy in it: the code's own message, and Recuperar is locked.
                   Escolher(Forms.frm_RecuperaBD, "/")
                   Avisos.AddRange(Mensagens)
                   Bloqueado = Not Forms.frm_RecuperaBD.cmd_Recuperar.Enabled
                   Escolher(Forms.frm_RecuperaBD, Copia)
                   Forms.frm_RecuperaBD.cmd_Recuperar.PerformClick()
               End Sub)
        Responder()
        Relogar()
        Forms.frmMDI_Sistema.mnu_UtiRecBD.PerformClick()
        ' Picking the root, which holds no copy, gave this message.
        Assert.Contains(Avisos, Function(M) M.Contains("não tem arquivo de dados para recuperar"))
        Assert.True(Bloqueado)
        Assert.Contains("RaltaZa: Recuperação BD realizada com sucesso.", Mensagens)
        Assert.True(vag_USULOG)
        ' The deleted row and photo are both back, so the restore used the copy made above.
        Assert.Equal(1, Convenios())
        Assert.True(File.Exists(vag_PATHFO & "\1.fot"))
    End Sub

    <Fact>
    Public Sub CompactaBD_MantemAsLinhas()
        AbrirPrograma()
        ' Rows 7 and 8 are inserted and 8 is deleted, so compaction has a deleted row to drop and
        ' exactly one UNIMED row to keep.
        dbg_Sistema.Execute("INSERT INTO Convenios (NUMCON, SIGCON) VALUES (7, 'UNIMED')")
        dbg_Sistema.Execute("INSERT INTO Convenios (NUMCON, SIGCON) VALUES (8, 'UNIMED')")
        dbg_Sistema.Execute("DELETE FROM Convenios WHERE NUMCON = 8")
        Responder()
        Relogar()
        Forms.frmMDI_Sistema.mnu_UtiComBD.PerformClick()
        Assert.Contains("RaltaZa: Compactação / Reparação realizada com sucesso.", Mensagens)
        ' The working file that compaction writes into TEMP is not left behind.
        Assert.False(File.Exists(Path.Combine(Pasta, "TEMP", "siscon0.mdb")))
        Assert.True(vag_USULOG)
        Assert.Equal(1, Convenios())
        ' The licence table can still be read after the database was compacted and reopened.
        Assert.True(mdg_LerTabelaLicenca())
    End Sub

    <Fact>
    Public Sub TemporarioBD_ComAPastaConfiguradaAusenteOClienteAbreEmModoTemporario()
        AbrirPrograma()
        ' The row is inserted before the temporary database is made, so the count of 1 at the end
        ' shows it was copied there.
        dbg_Sistema.Execute("INSERT INTO Convenios (NUMCON, SIGCON) VALUES (7, 'UNIMED')")
        Quando(Function() Forms.frm_CriaBDTemporario.Visible, Sub() Forms.frm_CriaBDTemporario.cmd_Criar.PerformClick())
        Responder()
        Relogar()
        Forms.frmMDI_Sistema.mnu_UtiTem.PerformClick()
        Assert.Contains(Mensagens, Function(M) M.StartsWith("RaltaZa: Banco de Dados temporário") And M.Contains("com sucesso."))
        ' A client whose configured folder is gone: the start offers the temporary database.
        Dim Ini As String() = File.ReadAllLines(Path.Combine(Pasta, "Siscon.ini"))
        ' The first line becomes False and the third a folder that does not exist; values keep the
        ' double quotes they are written with in Siscon.ini.
        Ini(0) = """False""" : Ini(2) = """/pasta-ausente"""
        File.WriteAllLines(Path.Combine(Pasta, "Siscon.ini"), Ini)
        ' The database is closed so mdg_Iniciar starts from nothing, as a new start of the program
        ' would.
        mdg_FecharBD()
        ' "Yes" answers the question about the temporary mode checked below.
        Responder("Yes")
        Relogar()
        mdg_Iniciar()
        Assert.Contains(Mensagens, Function(M) M.Contains("Deseja operar em modo temporário ?"))
        Assert.False(vag_SISNOR)
        ' vag_PATHDB is built with backslashes; turning them into "/" lets it match Path.Combine's
        ' result here.
        Assert.Equal(Path.Combine(Pasta, "TEMP"), vag_PATHDB.Replace("\", "/"))
        Assert.True(vag_USULOG)
        Assert.Contains("Operando em modo Temporário", Forms.frmMDI_Sistema.Text)
        Assert.Equal(1, Convenios())
    End Sub

    <Fact>
    Public Sub AtualizaBDLicenca_TrocaOConregPeloDaPastaEscolhida()
        AbrirPrograma()
        ' File.Delete does nothing when the file is missing, so Origem starts with no licence
        ' database whether or not an earlier run left one.
        Dim Origem As String = Path.Combine(Pasta, "TEMP", "LICENCA")
        Directory.CreateDirectory(Origem)
        File.Delete(Path.Combine(Origem, "conreg.mdb"))
        Dim Avisos As New List(Of String)
        Quando(Function() Forms.frm_AtualizaLicenca.Visible,
               Sub()
                   ' The folder has no licence database yet: the code's own message.
                   Escolher(Forms.frm_AtualizaLicenca, Origem)
                   Forms.frm_AtualizaLicenca.cmd_Recuperar.PerformClick()
                   Avisos.AddRange(Mensagens)
                   ' The first click has just failed for lack of a file; the current conreg.mdb is
                   ' copied in, so the second click finds one.
                   File.Copy(Path.Combine(Pasta, "conreg.mdb"), Path.Combine(Origem, "conreg.mdb"))
                   Forms.frm_AtualizaLicenca.cmd_Recuperar.PerformClick()
               End Sub)
        Responder()
        Relogar()
        Forms.frmMDI_Sistema.mnu_UtiAtuBD.PerformClick()
        Assert.Contains(Avisos, Function(M) M.Contains("Arquivo de Licença não encontrado neste local!"))
        Assert.Contains(Mensagens, Function(M) M.Contains("Arquivo de Licença já Existe."))
        Assert.Contains("RaltaZa: Atualização/Recuperação da Licença realizada com sucesso.", Mensagens)
        Assert.True(vag_USULOG)
        ' The licence number is unchanged, because the file copied in was the program's own.
        Assert.Equal("000000", vag_REGLIC)
    End Sub

    ''' <summary>A window wider than 2184 pixels (32760 twips), as on a wide monitor, is centred on the screen.</summary>
    <Fact>
    Public Sub CentralizaFormulario_JanelaLargaFicaNoMeioDaTela()
        ' With a 1920-pixel screen, the expected Left is (1920 − 2400) \ 2 = −240, so the window
        ' overhangs both edges equally.
        Using Janela As New Form With {.Width = 2400, .Height = 300}
            mdg_CentralizaFormulario(Janela, 1)
            Assert.Equal({(Screen.PrimaryScreen.Bounds.Width - 2400) \ 2, (Screen.PrimaryScreen.Bounds.Height - 300) \ 2}, {Janela.Left, Janela.Top})
        End Using
    End Sub

    ''' <summary>An image twice the height of its box (3000 twips in 1500) is reduced to half.</summary>
    <Fact>
    Public Sub PercentualReducaoImagem_ImagemMaiorQueACaixa()
        Using Imagem As New PictureBox With {.Width = 300, .Height = 200}
            ' The factor is box over image: 1500 / 3000 = 0.5.
            Assert.Equal(0.5, mdg_PercentualReducaoImagem(Imagem, 1500, 3000))
        End Using
    End Sub

    <Fact>
    Public Sub Calculadora_QuatroOperacoesEDivisaoPorZero()
        AbrirPrograma()
        Forms.frmMDI_Sistema.mnu_UtiCal.PerformClick()
        With Forms.frm_Calculadora
            ' The keys are applied left to right with no precedence: 12 + 3 = 15, 15 × 2.5 = 37.5,
            ' 37.5 − 5 = 32.5, 32.5 ÷ 4 = 8.125.
            For Each Botao In {.cmd_1, .cmd_2, .cmd_Soma, .cmd_3, .cmd_Multiplica, .cmd_2, .cmd_Virgula, .cmd_5, .cmd_Subtrai, .cmd_5, .cmd_Divide, .cmd_4, .cmd_Igual}
                Botao.PerformClick()
            Next
            ' CStr formats the expected result with the current culture's decimal separator, so it
            ' matches the display.
            Assert.Equal(CStr((((12 + 3) * 2.5) - 5) / 4), .txt_Visor.Text)
            Responder()
            ' Divides the 8.125 now shown by zero.
            For Each Botao In {.cmd_Divide, .cmd_0, .cmd_Igual}
                Botao.PerformClick()
            Next
            ' Exactly one message is shown, and the display is reset to "0".
            Assert.Equal({"ATENÇÃO: Divisão por zero !"}, Mensagens)
            Assert.Equal("0", .txt_Visor.Text)
            .Close()
        End With
    End Sub

    ''' <summary>The result's pie chart (reached late-bound: its type lives in the stand-ins).</summary>
    Private Function Grafico(Resultado As Form) As Object
        ' Find with True searches nested containers too; the result is typed Object, so Series and
        ' Points are resolved at run time.
        Return Resultado.Controls.Find("MSChart1", True)(0)
    End Function

    <Fact>
    Public Sub Levantamentos_ContaHistoricosEPacientesDoFiltro()
        AbrirPrograma()
        ' A dynaset recordset allows AddNew and Update; CARLA's birth date is left null on
        ' purpose.
        Dim Pacientes = dbg_Sistema.OpenRecordset("Pacientes", DAO.RecordsetTypeEnum.dbOpenDynaset)
        For Each P In {New With {.Num = 1, .Nome = "ANA", .Sexo = 2, .Nasc = CObj(#5/10/1980#)},
                       New With {.Num = 2, .Nome = "BRUNO", .Sexo = 1, .Nasc = CObj(#1/1/1990#)},
                       New With {.Num = 3, .Nome = "CARLA", .Sexo = 2, .Nasc = CObj(DBNull.Value)}}
            Pacientes.AddNew()
            Pacientes.Fields("NUMPAC").Value = P.Num
            Pacientes.Fields("NOMPAC").Value = P.Nome
            Pacientes.Fields("SEXPAC").Value = P.Sexo
            Pacientes.Fields("DTNPAC").Value = P.Nasc
            Pacientes.Update()
        Next
        Dim Historicos = dbg_Sistema.OpenRecordset("Historicos", DAO.RecordsetTypeEnum.dbOpenDynaset)
        ' The 1975 entry lies outside the period, so it is the only one of the five not counted.
        For Each H In {New With {.Pac = 1, .Data = #3/10/2024#, .Texto = "dor de cabeça"},
                       New With {.Pac = 1, .Data = #4/2/2024#, .Texto = "febre"},
                       New With {.Pac = 2, .Data = #5/5/2024#, .Texto = "dor"},
                       New With {.Pac = 3, .Data = #6/6/2024#, .Texto = "dor"},
                       New With {.Pac = 2, .Data = #1/1/1975#, .Texto = "antes do período"}}
            Historicos.AddNew()
            Historicos.Fields("NUMPAC").Value = H.Pac
            Historicos.Fields("DATHIS").Value = H.Data
            Historicos.Fields("TXTHIS").Value = H.Texto
            Historicos.Update()
        Next
        Forms.frmMDI_Sistema.mnu_UtiLev.PerformClick()
        With Forms.frm_LevEstatisticos
            ' A month out of range: the code's own message, and nothing is processed.
            .txt_Mes.Text = "13"
            Responder()
            .cmd_Processar.PerformClick()
            Assert.Equal({"ATENÇÃO: Mês inválido, digite valor de 1 à 12 !"}, Mensagens)
            ' With an invalid month, the result form is never shown.
            Assert.False(Forms.frm_ResultadoLevantamento.Visible)
            ' The month is cleared so the later runs have no month filter.
            .txt_Mes.Text = ""
            ' Women of any age (a patient with no birth date is left out, as the form says).
            .cbo_SEXPAC.SelectedIndex = 2
            .cmd_Processar.PerformClick()
        End With
        With Forms.frm_ResultadoLevantamento
            Assert.True(.Visible)
            ' Only ANA: CARLA is also a woman, but she has no birth date.
            Assert.Equal({"ANA [1]"}, .lst_Procura.Items.Cast(Of Object).Select(Function(I) I.ToString()))
            ' Of the five histories, 4 fall in the period; ANA's 2 meet the filter, and they
            ' belong to 1 patient.
            Assert.Equal({"Históricos no Período (4)", "Históricos que atenderam (2)", "Pacientes que atenderam (1)"},
                         CType(Grafico(Forms.frm_ResultadoLevantamento).Series("Valores").Points, IEnumerable).Cast(Of Object).Select(Function(P) CStr(P.LegendText)))
            .Close()
        End With
        ' Text in the history, ";" between expressions: each must be found.
        Forms.frm_LevEstatisticos.cbo_SEXPAC.SelectedIndex = 0
        ' Only ANA's "dor de cabeça" holds both expressions; BRUNO's and CARLA's "dor" lack
        ' "cabeça".
        Forms.frm_LevEstatisticos.txt_Historico.Text = "dor;cabeça"
        Forms.frm_LevEstatisticos.cmd_Processar.PerformClick()
        Assert.Equal({"ANA [1]"}, Forms.frm_ResultadoLevantamento.lst_Procura.Items.Cast(Of Object).Select(Function(I) I.ToString()))
        Forms.frm_ResultadoLevantamento.Close()
        Forms.frm_LevEstatisticos.Close()
    End Sub

    <Fact>
    Public Sub Internet_AbreNoEnderecoInicialENavegaAoDigitado()
        ' Mono's WebBrowser has no engine here (no Gecko), so no page is drawn: the form and its
        ' navigation path run, and a page served on 127.0.0.1 is never asked for.
        AbrirPrograma()
        Forms.frmMDI_Sistema.mnu_UtiInt.PerformClick()
        With Forms.frm_Browser
            Assert.True(.Visible)
            ' The address box starts at the configured home page.
            Assert.Equal("www.consultorio.example/inicio.htm", .cboAddress.Text)
            Responder()
            .cboAddress.Text = "http://127.0.0.1:8080/inicio.htm"
            .cboAddress.Focus()
            ' Enter is sent to the focused address box, and DoEvents lets the form handle it
            ' before the check.
            SendKeys.SendWait("{ENTER}")
            System.Windows.Forms.Application.DoEvents()
            ' No message means the navigation path ran without an error message.
            Assert.Empty(Mensagens)
            .Close()
        End With
    End Sub

    <Fact>
    Public Sub SuporteRemoto_ProgramaAusenteDizOndeObte_lo()
        AbrirPrograma()
        Responder()
        Forms.frmMDI_Sistema.mnu_UtiSup.PerformClick()
        Forms.frmMDI_Sistema.mnu_SocSup.PerformClick()
        ' Both menu items lead to the same check, each showing one message.
        Assert.Equal(2, Mensagens.Count)
        Assert.All(Mensagens, Sub(M) Assert.Contains("Programa  de  acesso remoto (TeamViewerQS.exe) inexistente", M))
    End Sub

    <Fact>
    Public Sub Janelas_CascataHorizontalVerticalEOrganizar()
        AbrirPrograma()
        Forms.frmMDI_Sistema.mnu_UtiCal.PerformClick()
        Forms.frmMDI_Sistema.mnu_UtiLev.PerformClick()
        ' The children are captured once; the Parent of an MDI child is the client area, whose
        ' size the tiles must fill.
        Dim Filhas As Form() = Forms.frmMDI_Sistema.MdiChildren
        Dim Area As Drawing.Size = Filhas(0).Parent.ClientSize
        Forms.frmMDI_Sistema.mnu_JanArrCas.PerformClick()
        Assert.NotEqual(Filhas(0).Location, Filhas(1).Location)
        ' Cascading shifts each window equally across and down.
        Assert.Equal(Filhas(0).Left - Filhas(1).Left, Filhas(0).Top - Filhas(1).Top)
        Forms.frmMDI_Sistema.mnu_JanArrHor.PerformClick()
        ' Horizontal tiling gives each child the full width, one below the other.
        Assert.All(Filhas, Sub(F) Assert.Equal(Area.Width, F.Width))
        Assert.NotEqual(Filhas(0).Top, Filhas(1).Top)
        ' The first child is shrunk first, so the height check after vertical tiling shows that
        ' the tiling resized it.
        Filhas(0).SetBounds(0, 0, 100, 100)
        Forms.frmMDI_Sistema.mnu_JanArrVer.PerformClick()
        Assert.All(Filhas, Sub(F) Assert.Equal(Area.Height, F.Height))
        Assert.NotEqual(Filhas(0).Left, Filhas(1).Left)
        ' Organizar Ícones arranges the minimised windows only: an open one keeps its place and size.
        Filhas(0).SetBounds(0, 0, 100, 100)
        Forms.frmMDI_Sistema.mnu_JanOrg.PerformClick()
        ' Place and height are unchanged, because neither child is minimised.
        Assert.Equal({0, 0, 100}, {Filhas(0).Left, Filhas(0).Top, Filhas(0).Height})
        Forms.frm_Calculadora.Close()
        Forms.frm_LevEstatisticos.Close()
    End Sub

    <Fact>
    Public Sub Ajuda_ConteudoContextoERegistroPedemOTopicoAoF1()
        AbrirPrograma()
        Responder()
        With Forms.frmMDI_Sistema
            .mnu_SocCon.PerformClick()
            ' Each help menu item sets the F1 keyword for the main window.
            Assert.Equal("Apresentação", .HelpProvider1.GetHelpKeyword(Forms.frmMDI_Sistema))
            .mnu_SocLoc.PerformClick()
            .mnu_SocReg.PerformClick()
            Assert.Equal("Registrando o RALTAZA", .HelpProvider1.GetHelpKeyword(Forms.frmMDI_Sistema))
            System.Windows.Forms.Application.DoEvents()
            ' The help file is not here: F1 finds nothing to show, and nothing fails.
            Assert.False(File.Exists(.HelpProvider1.HelpNamespace.Replace("\", "/")))
            Assert.Empty(Mensagens)
        End With
    End Sub

    ''' <summary>The e-mails the Outlook stand-in wrote to Pasta, each with its base64 parts decoded after it.</summary>
    Private Function Emails(Pasta As String) As String()
        ' Sorting by file name fixes the order in which the tests read the e-mails.
        Return Directory.GetFiles(Pasta, "*.eml").OrderBy(Function(A) A).Select(
            Function(A)
                Dim Texto As String = File.ReadAllText(A)
                ' The pattern takes the text after each "base64" header and blank line up to the
                ' first "-" of the next boundary; base64 has no "-", and FromBase64String skips
                ' the line breaks it picks up.
                Return Texto & String.Concat(Text.RegularExpressions.Regex.Matches(Texto, "base64\r\n\r\n([^-]*)").Cast(Of Text.RegularExpressions.Match)().
                    Select(Function(M) Text.Encoding.UTF8.GetString(Convert.FromBase64String(M.Groups(1).Value))))
            End Function).ToArray()
    End Function

    <Fact>
    Public Sub Ajuda_PedidoDeRenovacaoERelatorioDeErrosPorEmail()
        Dim Correio As String = Path.Combine(Pasta, "TEMP", "CORREIO")
        If Directory.Exists(Correio) Then Directory.Delete(Correio, True)
        ' The folder is set in the environment before AbrirPrograma, and removed first, so only
        ' this test's e-mails are counted.
        Environment.SetEnvironmentVariable("RALTAZA_CORREIO", Correio)
        AbrirPrograma()
        ' With erro.txt gone, the first error report finds no log.
        File.Delete(Path.Combine(Pasta, "erro.txt"))
        Responder()
        Forms.frmMDI_Sistema.mnu_SolPac.PerformClick()
        Assert.Contains("ATENÇÃO: Solicitação enviado com sucesso !", Mensagens)
        ' No error logged yet: the code's own message, and no e-mail.
        Responder()
        Forms.frmMDI_Sistema.mnu_SocErr.PerformClick()
        Assert.Equal({"ATENÇÃO: Relatório de erros inexistente !"}, Mensagens)
        ' An error met by the program's handler is logged; the user declines the e-mail then.
        Responder("Cancel", "No", "No")
        Assert.False(mdg_TrataErro(3022, "Registro duplicado no índice", "Paciente"))
        Forms.frmMDI_Sistema.mnu_SocErr.PerformClick()
        Assert.Contains("ATENÇÃO: Relatório de erros enviado com sucesso !", Mensagens)
        Dim Enviados As String() = Emails(Correio)
        ' Two e-mails: the renewal request and the error report; the report attempt with no log
        ' sent none.
        Assert.Equal(2, Enviados.Length)
        Assert.Contains("To: vendas@sistema-clinico.example", Enviados(0))
        Assert.Contains("Solicito informações para renovação do meu RaltaZa.", Enviados(0))
        Assert.Contains("Licença no.: 000000", Enviados(0))
        Assert.Contains("To: suporte@empresa-suporte.example", Enviados(1))
        Assert.Contains("filename=""erro.txt""", Enviados(1))
        ' The logged line quotes the user, the error code and the text, separated by commas.
        Assert.Contains("""SUPERVISOR"",""3022"",""Registro duplicado no índice""", Enviados(1))
    End Sub

    <Fact>
    Public Sub Ajuda_AvisosSemInternetEInformacoes()
        AbrirPrograma()
        ' vag_ERRNET is True after start-up here, so the notice shows its no-connection text.
        Assert.True(vag_ERRNET)
        Dim Atualizacao As String = "", Licenca As String = ""
        Quando(Function() Forms.frm_Avisos.Visible,
               Sub()
                   Atualizacao = Forms.frm_Avisos.lbl_atualizacao.Text
                   Forms.frm_Avisos.cmd_Fechar.PerformClick()
               End Sub)
        Forms.frmMDI_Sistema.mnu_SocAtu.PerformClick()
        Assert.StartsWith("Por motivo de falha na internet", Atualizacao)
        Quando(Function() Forms.frm_Informacoes.Visible,
               Sub()
                   Licenca = Forms.frm_Informacoes.lbl_RegistroLicenca.Text
                   Forms.frm_Informacoes.Close()
               End Sub)
        Forms.frmMDI_Sistema.mnu_SocInf.PerformClick()
        ' The licence label shows the number followed by "/00".
        Assert.Equal("No.: 000000/00", Licenca)
    End Sub

    <Fact>
    Public Sub IntervaloDeCopia_LembraQuandoAtingido()
        Iniciar()
        vag_COPINT = 7
        ' Six days into a 7-day interval: no reminder yet.
        vag_COPDAT = Today.AddDays(-6)
        Responder()
        mdg_VerificaIntervaloCopia()
        Assert.Empty(Mensagens)
        ' At exactly 7 days, the interval counts as reached.
        vag_COPDAT = Today.AddDays(-7)
        mdg_VerificaIntervaloCopia()
        Assert.Contains(Mensagens, Function(M) M.Contains("O intervalo configurado para se efetuar a Cópia do BD foi atingido"))
        ' An interval of 0 gives no reminder, even though the last copy is 7 days old.
        vag_COPINT = 0
        Mensagens.Clear()
        mdg_VerificaIntervaloCopia()
        Assert.Empty(Mensagens)
    End Sub

End Class
