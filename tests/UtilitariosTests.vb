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

End Class
