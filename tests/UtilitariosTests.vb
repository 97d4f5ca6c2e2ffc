''' <summary>
''' Configurar, Utilitários, Janelas and Ajuda, each run from its menu on the main window.
''' </summary>
<Collection("Programa")>
Public Class UtilitariosTests

    ''' <summary>
    ''' Runs Acao once, on the first tick at which Condicao holds and no message box is open (a
    ''' modal dialog blocks the test; its Load may still be showing a message).
    ''' </summary>
    Private Sub Quando(Condicao As Func(Of Boolean), Acao As Action)
        Dim Relogio As New Timer With {.Interval = 100}
        AddHandler Relogio.Tick, Sub()
                                     If Not Condicao() OrElse System.Windows.Forms.Application.OpenForms.Cast(Of Form).Any(Function(F) F.GetType().Name = "MessageBoxForm") Then Exit Sub
                                     Relogio.Stop()
                                     Acao()
                                 End Sub
        Relogio.Start()
    End Sub

    ''' <summary>Answers the login shown again by a restart (mdg_Iniciar), where the last user is filled in.</summary>
    Private Sub Relogar()
        Quando(Function() Forms.frm_Acesso.Visible, Sub() Forms.frm_Acesso.cmd_Entrar.PerformClick())
    End Sub

    ''' <summary>The folder tree a form adds to itself in its Load.</summary>
    Private Function Arvore(Janela As Form) As DirListBox.clsDirListBox
        Return Janela.Controls.OfType(Of DirListBox.clsDirListBox)().First()
    End Function

    ''' <summary>Picks Pasta in the form's folder tree, as a click on it does.</summary>
    Private Sub Escolher(Janela As Form, Pasta As String)
        Arvore(Janela).Open("", Pasta)
        Arvore(Janela).SelectedNode = Arvore(Janela).Nodes(0)
    End Sub

    <Fact>
    Public Sub Configurar_BarrasEImpressora()
        AbrirPrograma()
        With Forms.frmMDI_Sistema
            .mnu_ConBarFer.PerformClick()
            .mnu_ConBarSta.PerformClick()
            Assert.False(.ToolbarPrincipal.Visible Or .mnu_ConBarFer.Checked Or .stb_Sistema.Visible Or .mnu_ConBarSta.Checked)
            .mnu_ConBarFer.PerformClick()
            .mnu_ConBarSta.PerformClick()
            Assert.True(.ToolbarPrincipal.Visible And .mnu_ConBarFer.Checked And .stb_Sistema.Visible And .mnu_ConBarSta.Checked)
            Dim Impressora As Form = Nothing
            Quando(Function() System.Windows.Forms.Application.OpenForms.Cast(Of Form).Any(Function(F) F.Visible And F.Text = "Print"),
                   Sub()
                       Impressora = System.Windows.Forms.Application.OpenForms.Cast(Of Form).First(Function(F) F.Text = "Print")
                       Impressora.CancelButton.PerformClick()
                   End Sub)
            .mnu_ConImp.PerformClick()
            Assert.NotNull(Impressora)
        End With
    End Sub

    <Fact>
    Public Sub Configurar_OpcoesGravadasNoSisconIniValemNoReinicio()
        Dim Logos As String = Path.Combine(Pasta, "LOGOS")
        Directory.CreateDirectory(Logos)
        Using Logo As New Drawing.Bitmap(60, 30)
            Logo.Save(Path.Combine(Logos, "clinica.bmp"), Drawing.Imaging.ImageFormat.Bmp)
        End Using
        AbrirPrograma()
        Forms.frmMDI_Sistema.mnu_ConOpc.PerformClick()
        With Forms.frm_Configuracoes
            ' A folder without the databases: the code's own message, and Salvar is locked.
            Responder()
            .DirListBoxBD.Open("", Path.Combine(Pasta, "FOTOS"))
            .DirListBoxBD.SelectedNode = .DirListBoxBD.Nodes(0)
            Assert.Contains(Mensagens, Function(M) M.Contains("não contém um ou mais arquivos do sistema"))
            Assert.False(.cmd_Salvar.Enabled)
            .DirListBoxBD.Open("", Pasta)
            .DirListBoxBD.SelectedNode = .DirListBoxBD.Nodes(0)
            Assert.True(.cmd_Salvar.Enabled)

            .nud_MargemSuperior0.Value = 25
            .cbo_Cabecalho_2.SelectedIndex = 7
            .txt_Cabecalho_2.Text = "Plantão 24h"
            .cbo_RodBarra.SelectedIndex = 2
            .txt_FNomGe.Text = "Courier New"
            .txt_FTamGe.Text = "12"
            .cbo_CopiaIntervalo.SelectedIndex = 3
            .opt_MsgHabilitaNao.Checked = True
            .cbo_TipoWhatsAppSMS.SelectedIndex = 2
            .txt_YourPhone.Text = "11988887777"
            .txt_YourIDNice.Text = "NICE-1"
            .opt_LogHabilitaSim.Checked = True
            Quando(Function() Forms.frm_Logotipo.Visible,
                   Sub()
                       Escolher(Forms.frm_Logotipo, Logos)
                       Forms.frm_Logotipo.FileList.SelectedIndex = 0
                       Forms.frm_Logotipo.cmd_Seleciona.PerformClick()
                   End Sub)
            .SSTab1.SelectedTab = .cmd_AlterarLogo.Parent.Parent
            .cmd_AlterarLogo.PerformClick()
            Assert.True(.img_Logoti.Visible)
            .cmd_Salvar.PerformClick()
        End With
        ' The next start reads Siscon.ini again.
        vag_IMSUPE = 0 : vag_ICABTX(2) = "" : vag_COPINT = 0 : vag_yourIDNice = "" : vag_PATHDB = ""
        Assert.True(mdg_LerConfiguracaoInicial())
        Assert.Equal(25, CInt(vag_IMSUPE))
        Assert.Equal({7, 2}, {CInt(vag_ICABLI(2)), CInt(vag_IRODBA)})
        Assert.Equal("Plantão 24h", vag_ICABTX(2))
        Assert.Equal("COURIER NEW", vag_FNOMGE)
        Assert.Equal(12, CInt(vag_FTAMGE))
        Assert.Equal(7, CInt(vag_COPINT))
        Assert.False(vag_MSGHAB)
        Assert.Equal({"2", "11988887777", "NICE-1"}, {CStr(vag_yourTipMessage), vag_yourDDDandPhone, vag_yourIDNice})
        Assert.True(vag_ILOGOT)
        Assert.True(File.Exists(Path.Combine(vag_ILGLOC, vag_ILGNOM)))
        Assert.Equal(Pasta, vag_PATHDB)
        Assert.True(mdg_AbrirBDRegistro())
    End Sub

    Private Function Convenios() As Integer
        Return dbg_Sistema.OpenRecordset("SELECT * FROM Convenios WHERE SIGCON = 'UNIMED'").RecordCount
    End Function

    <Fact>
    Public Sub CopiaERecuperaBD_RegistroApagadoDepoisDaCopiaVolta()
        AbrirPrograma()
        Dim Copia As String = Path.Combine(Pasta, "COPIA")
        For Each Arquivo In Directory.GetFiles(Copia, "*", SearchOption.AllDirectories)
            File.Delete(Arquivo)
        Next
        File.WriteAllText(vag_PATHFO & "\1.fot", "foto")
        File.WriteAllText(vag_PATHIM & "\1.ima", "imagem")
        dbg_Sistema.Execute("INSERT INTO Convenios (NUMCON, SIGCON) VALUES (7, 'UNIMED')")

        Quando(Function() Forms.frm_CopiaBD.Visible, Sub() Forms.frm_CopiaBD.cmd_Copiar.PerformClick())
        Responder()
        Relogar()
        Forms.frmMDI_Sistema.mnu_UtiCopBD.PerformClick()
        Assert.Contains("ATENÇÃO: Esta operação fechará todas as janelas", Mensagens(0))
        Assert.Contains("RaltaZa: Cópia do BD, Fotos e Imagens realizada com sucesso.", Mensagens)
        For Each Arquivo In {"conreg.bck", "siscon.bck", "FOTOS/1.fot", "IMAGENS/1.ima"}
            Assert.True(File.Exists(Path.Combine(Copia, Arquivo)), Arquivo)
        Next
        Assert.True(vag_USULOG)
        Assert.Equal(Today, vag_COPDAT)

        dbg_Sistema.Execute("DELETE FROM Convenios WHERE NUMCON = 7")
        File.Delete(vag_PATHFO & "\1.fot")
        Assert.Equal(0, Convenios())
        Dim Avisos As New List(Of String)
        Quando(Function() Forms.frm_RecuperaBD.Visible,
               Sub()
                   ' A folder with no copy in it: the code's own message, and Recuperar is locked.
                   Escolher(Forms.frm_RecuperaBD, Path.Combine(Copia, "FOTOS"))
                   Avisos.AddRange(Mensagens)
                   Assert.False(Forms.frm_RecuperaBD.cmd_Recuperar.Enabled)
                   Escolher(Forms.frm_RecuperaBD, Copia)
                   Forms.frm_RecuperaBD.cmd_Recuperar.PerformClick()
               End Sub)
        Responder()
        Relogar()
        Forms.frmMDI_Sistema.mnu_UtiRecBD.PerformClick()
        Assert.Contains(Avisos, Function(M) M.Contains("não tem arquivo de dados para recuperar"))
        Assert.Contains("RaltaZa: Recuperação BD realizada com sucesso.", Mensagens)
        Assert.True(vag_USULOG)
        Assert.Equal(1, Convenios())
        Assert.True(File.Exists(vag_PATHFO & "\1.fot"))
    End Sub

    <Fact>
    Public Sub CompactaBD_MantemAsLinhas()
        AbrirPrograma()
        dbg_Sistema.Execute("INSERT INTO Convenios (NUMCON, SIGCON) VALUES (7, 'UNIMED')")
        dbg_Sistema.Execute("INSERT INTO Convenios (NUMCON, SIGCON) VALUES (8, 'UNIMED')")
        dbg_Sistema.Execute("DELETE FROM Convenios WHERE NUMCON = 8")
        Responder()
        Relogar()
        Forms.frmMDI_Sistema.mnu_UtiComBD.PerformClick()
        Assert.Contains("RaltaZa: Compactação / Reparação realizada com sucesso.", Mensagens)
        Assert.False(File.Exists(Path.Combine(Pasta, "TEMP", "siscon0.mdb")))
        Assert.True(vag_USULOG)
        Assert.Equal(1, Convenios())
        Assert.True(mdg_LerTabelaLicenca())
    End Sub

    <Fact>
    Public Sub TemporarioBD_ComAPastaConfiguradaAusenteOClienteAbreEmModoTemporario()
        AbrirPrograma()
        dbg_Sistema.Execute("INSERT INTO Convenios (NUMCON, SIGCON) VALUES (7, 'UNIMED')")
        Quando(Function() Forms.frm_CriaBDTemporario.Visible, Sub() Forms.frm_CriaBDTemporario.cmd_Criar.PerformClick())
        Responder()
        Relogar()
        Forms.frmMDI_Sistema.mnu_UtiTem.PerformClick()
        Assert.Contains(Mensagens, Function(M) M.StartsWith("RaltaZa: Banco de Dados temporário") And M.Contains("com sucesso."))
        ' A client whose configured folder is gone: the start offers the temporary database.
        Dim Ini As String() = File.ReadAllLines(Path.Combine(Pasta, "Siscon.ini"))
        Ini(0) = """False""" : Ini(2) = """/pasta-ausente"""
        File.WriteAllLines(Path.Combine(Pasta, "Siscon.ini"), Ini)
        mdg_FecharBD()
        Responder("Yes")
        Relogar()
        mdg_Iniciar()
        Assert.Contains(Mensagens, Function(M) M.Contains("Deseja operar em modo temporário ?"))
        Assert.False(vag_SISNOR)
        Assert.Equal(Path.Combine(Pasta, "TEMP"), vag_PATHDB.Replace("\", "/"))
        Assert.True(vag_USULOG)
        Assert.Contains("Operando em modo Temporário", Forms.frmMDI_Sistema.Text)
        Assert.Equal(1, Convenios())
    End Sub

    <Fact>
    Public Sub AtualizaBDLicenca_TrocaOConregPeloDaPastaEscolhida()
        AbrirPrograma()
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
        Assert.Equal("000000", vag_REGLIC)
    End Sub

    <Fact>
    Public Sub IntervaloDeCopia_LembraQuandoAtingido()
        Iniciar()
        vag_COPINT = 7
        vag_COPDAT = Today.AddDays(-6)
        Responder()
        mdg_VerificaIntervaloCopia()
        Assert.Empty(Mensagens)
        vag_COPDAT = Today.AddDays(-7)
        mdg_VerificaIntervaloCopia()
        Assert.Contains(Mensagens, Function(M) M.Contains("O intervalo configurado para se efetuar a Cópia do BD foi atingido"))
        vag_COPINT = 0
        Mensagens.Clear()
        mdg_VerificaIntervaloCopia()
        Assert.Empty(Mensagens)
    End Sub

End Class
