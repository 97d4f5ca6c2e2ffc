' Copies the saved settings held in the vag_ variables into the configuration form's controls:
' header and footer, logo, fonts, line layout and miscellaneous options. Setting an option
' button's Checked state raises the CheckedChanged handlers further down, which enable or disable
' the controls that depend on it, so loading a value also sets which controls are usable. The logo
' preview is loaded and scaled to fit a fixed box. The server/client handlers reload the folder
' tree from vag_SISDRV and vag_SISDIR, and VerificaArquivos enables Save only when the folder
' holds the three database files it checks.
Option Strict Off
Option Explicit On
Partial Friend Class frm_Configuracoes
    Inherits Form
#Region "FRAME CABECALHO / RODAPE"
    ''' <summary>
    ''' Each Yes/No pair gets both buttons set, so the pair ends in one consistent state. An
    ''' alignment value outside 0 to 2 matches no Case and leaves all three alignment buttons as
    ''' they were. There is no error handler here, so a combo index or spin value out of range
    ''' raises its exception to the caller.
    ''' </summary>
    Public Sub ConfiguraObjetosCabecalhoRodape()
        'CABEÇALHO
        If vag_ICABEC Then
            ' Checking Sim fires opt_CabHabilitaSim_CheckedChanged, which enables the header
            ' controls; unchecking Nao fires its mirror handler, which works out the same enabled
            ' state.
            opt_CabHabilitaSim.Checked = True
            opt_CabHabilitaNao.Checked = False
        Else
            opt_CabHabilitaNao.Checked = True
            opt_CabHabilitaSim.Checked = False
        End If
        'ALINHAMENTO
        Select Case vag_ICABAL
            Case 0
                opt_CabAlinhamentoEsquerdo.Checked = True
                opt_CabAlinhamentoCentro.Checked = False
                opt_CabAlinhamentoDireita.Checked = False
            Case 1
                opt_CabAlinhamentoCentro.Checked = True
                opt_CabAlinhamentoEsquerdo.Checked = False
                opt_CabAlinhamentoDireita.Checked = False
            Case 2
                opt_CabAlinhamentoDireita.Checked = True
                opt_CabAlinhamentoEsquerdo.Checked = False
                opt_CabAlinhamentoCentro.Checked = False
        End Select
        'LINHAS DO CABEÇALHO
        cbo_Cabecalho_0.SelectedIndex = vag_ICABLI(0)
        cbo_Cabecalho_1.SelectedIndex = vag_ICABLI(1)
        cbo_Cabecalho_2.SelectedIndex = vag_ICABLI(2)
        'BARRA
        cbo_CabBarra.SelectedIndex = vag_ICABBA
        ' NumericUpDown.Value throws ArgumentOutOfRangeException if the saved thickness lies
        ' outside the control's Minimum and Maximum.
        nud_CabBarraEspessura.Value = CDec(CStr(vag_ICABBE))
        'FRAME RODAPE
        'RODAPÉ
        If vag_IRODAP Then
            opt_RodHabilitaSim.Checked = True
            opt_RodHabilitaNao.Checked = False
        Else
            opt_RodHabilitaNao.Checked = True
            opt_RodHabilitaSim.Checked = False
        End If
        'ALINHAMENTO
        Select Case vag_IRODAL
            Case 0
                opt_RodAlinhamentoEsquerdo.Checked = True
                opt_RodAlinhamentoCentro.Checked = False
                opt_RodAlinhamentoDireita.Checked = False
            Case 1
                opt_RodAlinhamentoCentro.Checked = True
                opt_RodAlinhamentoEsquerdo.Checked = False
                opt_RodAlinhamentoDireita.Checked = False
            Case 2
                opt_RodAlinhamentoDireita.Checked = True
                opt_RodAlinhamentoEsquerdo.Checked = False
                opt_RodAlinhamentoCentro.Checked = False
        End Select
        'LINHAS DO RODAPÉ
        cbo_Rodape_0.SelectedIndex = vag_IRODLI(0)
        cbo_Rodape_1.SelectedIndex = vag_IRODLI(1)
        cbo_Rodape_2.SelectedIndex = vag_IRODLI(2)
        'BARRA
        cbo_RodBarra.SelectedIndex = vag_IRODBA
        nud_RodBarraEspessura.Value = CDec(CStr(vag_IRODBE))
    End Sub
#End Region
#Region "FRAME LOGOTIPO"
    Public Sub ConfiguraObjetosLogotipo()
        ' Error 53 (file not found) clears the preview and warns the user. Any other error is
        ' passed over silently, and Resume Next carries on at the statement after the one that
        ' failed.
        On Error GoTo Erro_Configura
        'FRAME LOGOTIPO
        If vag_ILOGOT Then
            opt_LogHabilitaSim.Checked = True
            opt_LogHabilitaNao.Checked = False
        Else
            opt_LogHabilitaNao.Checked = True
            opt_LogHabilitaSim.Checked = False
        End If
        'POSIÇÃO
        Select Case vag_ILGPOS
            Case 0
                opt_LogPosicaoEsquerdo.Checked = True
                opt_LogPosicaoCentro.Checked = False
                opt_LogPosicaoDireita.Checked = False
            Case 1
                opt_LogPosicaoCentro.Checked = True
                opt_LogPosicaoEsquerdo.Checked = False
                opt_LogPosicaoDireita.Checked = False
            Case 2
                opt_LogPosicaoDireita.Checked = True
                opt_LogPosicaoEsquerdo.Checked = False
                opt_LogPosicaoCentro.Checked = False
        End Select
        'ALTERAR IMAGEM
        If vag_ILGNOM <> "" Then
            'CARREGA IMAGEM
            ConfiguraImagemLogotipo()
        Else
            ' With no logo file name there is nothing to load, so the preview is emptied and
            ' hidden.
            img_Logoti.Image = Nothing
            img_Logoti.Visible = False
        End If
        Exit Sub
Erro_Configura:
        If Err.Number = 53 Then
            img_Logoti.Image = Nothing
            MsgBox("Arquivo de logotipo inexistente !" & Chr(13) & "Erro: " & Err.Description & " (" & CStr(Err.Number) & ")", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        Resume Next
    End Sub
    ''' <summary>
    ''' Loads the logo at its natural size, converts its size to twips and computes two shrink
    ''' factors against a 1500-twip height and a 6500-twip width. The larger factor divides both
    ''' sides, so the image fits both limits and keeps its aspect ratio. Example: 3000 x 9750 twips
    ''' gives 2 and 1.5; 2 wins, so the result is 1500 x 4875 and the caption shows 50%.
    ''' </summary>
    Public Sub ConfiguraImagemLogotipo()
        Dim nAlto As Object
        Dim nLarg As Integer
        Dim nEscala As Object
        Dim nEscalaRelativa As Double
        On Error GoTo ConfiguraImagens_Err
        ' Dir returns an empty string when the file does not exist, which leads to the message
        ' branch below.
        If Dir(vag_ILGLOC & "\" & vag_ILGNOM) <> "" Then
            ' With AutoSize the PictureBox takes the image's pixel size, so the Height and Width
            ' read next are the image's own dimensions.
            img_Logoti.SizeMode = PictureBoxSizeMode.AutoSize
            img_Logoti.Visible = False
            img_Logoti.Image = System.Drawing.Image.FromFile(vag_ILGLOC & IO.Path.DirectorySeparatorChar & vag_ILGNOM)
            nAlto = mdg_PixelsToTwips(img_Logoti.Height)
            nLarg = mdg_PixelsToTwips(img_Logoti.Width)
            'Calcula a escala da Imagem
            nEscala = IIf(nAlto / 1500 > 1, nAlto / 1500, 1)
            nEscalaRelativa = IIf(nLarg / 6500 > 1, nLarg / 6500, 1)
            ' When the two factors are equal the Else branch runs, and it gives the same size as
            ' this one.
            If nEscala > nEscalaRelativa Then
                img_Logoti.SizeMode = PictureBoxSizeMode.StretchImage
                ' After dividing by the larger factor the height is at most 1500 and the width at
                ' most 6500 twips, well within the range CShort accepts.
                img_Logoti.Height = mdg_TwipsToPixels(CShort(nAlto / nEscala))
                img_Logoti.Width = mdg_TwipsToPixels(CShort(nLarg / nEscala))
                fra_LogVisualizaAltera.Text = "Logotipo (Visualização " & Format((100 / nEscala), "##0") & "%)"
            Else
                img_Logoti.SizeMode = PictureBoxSizeMode.StretchImage
                img_Logoti.Height = mdg_TwipsToPixels(CShort(nAlto / nEscalaRelativa))
                img_Logoti.Width = mdg_TwipsToPixels(CShort(nLarg / nEscalaRelativa))
                fra_LogVisualizaAltera.Text = "Logotipo (Visualização " & Format((100 / nEscalaRelativa), "##0") & "%)"
            End If
            ' Visibility follows the current Sim option rather than being forced on, so a disabled
            ' logo stays hidden after loading.
            img_Logoti.Visible = opt_LogHabilitaSim.Checked
            ' The file is read again and assigned after the new bounds are set; StretchImage then
            ' draws it into the scaled size.
            img_Logoti.Image = System.Drawing.Image.FromFile(vag_ILGLOC & IO.Path.DirectorySeparatorChar & vag_ILGNOM)
        Else
            img_Logoti.Image = Nothing
            img_Logoti.Visible = False
            MsgBox("Logotipo (" & vag_ILGLOC & "\" & vag_ILGNOM & ") inexistente !")
        End If
        Exit Sub
ConfiguraImagens_Err:
        ' Same handling as ConfiguraObjetosLogotipo: only error 53 is reported, and every error
        ' resumes at the next statement.
        If Err.Number = 53 Then
            img_Logoti.Image = Nothing
            MsgBox("Arquivo de logotipo inexistente !" & Chr(13) & "Erro: " & Err.Description & " (" & CStr(Err.Number) & ")", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        Resume Next
    End Sub
#End Region
#Region "PAGINA FONTES"
    ''' <summary>
    ''' Fills the two header font groups (C1 and C2) with name, size, four style checkboxes, the
    ''' color swatch and a preview whose font CFonte builds from the same six values. Each IIf maps
    ''' False to 0 (Unchecked) and any other value to 1 (Checked).
    ''' </summary>
    Public Sub ConfiguraObjetosFonteCabecalho()
        txt_FNomC1.Text = vag_FNOMC1
        txt_FTamC1.Text = CStr(vag_FTAMC1)
        chk_FBolC1.CheckState = CInt(IIf(vag_FNEGC1 = False, 0, 1))
        chk_FItaC1.CheckState = CInt(IIf(vag_FITAC1 = False, 0, 1))
        chk_FUndC1.CheckState = CInt(IIf(vag_FSUBC1 = False, 0, 1))
        chk_FStrC1.CheckState = CInt(IIf(vag_FRISC1 = False, 0, 1))
        txt_FColC1.ForeColor = vag_FCORC1
        txt_ExemploC1.Font = CFonte(vag_FNOMC1, vag_FTAMC1, vag_FNEGC1, vag_FITAC1, vag_FSUBC1, vag_FRISC1)
        ' The preview text takes the saved color the swatch keeps as its text color, so the two always match.
        txt_ExemploC1.ForeColor = txt_FColC1.ForeColor
        txt_FNomC2.Text = vag_FNOMC2
        txt_FTamC2.Text = CStr(vag_FTAMC2)
        chk_FBolC2.CheckState = CInt(IIf(vag_FNEGC2 = False, 0, 1))
        chk_FItaC2.CheckState = CInt(IIf(vag_FITAC2 = False, 0, 1))
        chk_FUndC2.CheckState = CInt(IIf(vag_FSUBC2 = False, 0, 1))
        chk_FStrC2.CheckState = CInt(IIf(vag_FRISC2 = False, 0, 1))
        txt_FColC2.ForeColor = vag_FCORC2
        txt_ExemploC2.Font = CFonte(vag_FNOMC2, vag_FTAMC2, vag_FNEGC2, vag_FITAC2, vag_FSUBC2, vag_FRISC2)
        txt_ExemploC2.ForeColor = txt_FColC2.ForeColor
    End Sub
    ''' <summary>
    ''' Does the same as ConfiguraObjetosFonteCabecalho for the title and general-text fonts, then
    ''' sets the vertical position and line spacing options.
    ''' </summary>
    Public Sub ConfiguraObjetosFonteTitulosTextos()
        'TÍTULOS
        txt_FNomTi.Text = vag_FNOMTI
        txt_FTamTi.Text = CStr(vag_FTAMTI)
        chk_FBolTi.CheckState = CInt(IIf(vag_FNEGTI = False, 0, 1))
        chk_FItaTi.CheckState = CInt(IIf(vag_FITATI = False, 0, 1))
        chk_FUndTi.CheckState = CInt(IIf(vag_FSUBTI = False, 0, 1))
        chk_FStrTi.CheckState = CInt(IIf(vag_FRISTI = False, 0, 1))
        txt_FColTi.ForeColor = vag_FCORTI
        txt_ExemploTi.Font = CFonte(vag_FNOMTI, vag_FTAMTI, vag_FNEGTI, vag_FITATI, vag_FSUBTI, vag_FRISTI)
        txt_ExemploTi.ForeColor = txt_FColTi.ForeColor
        'GERAL
        txt_FNomGe.Text = vag_FNOMGE
        txt_FTamGe.Text = CStr(vag_FTAMGE)
        chk_FBolGe.CheckState = CInt(IIf(vag_FNEGGE = False, 0, 1))
        chk_FItaGe.CheckState = CInt(IIf(vag_FITAGE = False, 0, 1))
        chk_FUndGe.CheckState = CInt(IIf(vag_FSUBGE = False, 0, 1))
        chk_FStrGe.CheckState = CInt(IIf(vag_FRISGE = False, 0, 1))
        txt_FColGe.ForeColor = vag_FCORGE
        txt_ExemploGe.Font = CFonte(vag_FNOMGE, vag_FTAMGE, vag_FNEGGE, vag_FITAGE, vag_FSUBGE, vag_FRISGE)
        txt_ExemploGe.ForeColor = txt_FColGe.ForeColor
        'POSIÇÃO VERTICAL
        If vag_ALIVER = 0 Then
            opt_AlinhamentoVerticalSuperior.Checked = True
            opt_AlinhamentoVerticalCentral.Checked = False
        Else
            opt_AlinhamentoVerticalSuperior.Checked = False
            opt_AlinhamentoVerticalCentral.Checked = True
        End If
        'ESPAÇAMENTO DE LINHA
        If vag_ESPLIN = 0 Then
            opt_EspacamentoLinhaSimples1.Checked = True
            opt_EspacamentoLinha15.Checked = False
            opt_EspacamentoLinhaDuplo2.Checked = False
        ElseIf vag_ESPLIN = 1 Then
            opt_EspacamentoLinhaSimples1.Checked = False
            opt_EspacamentoLinha15.Checked = True
            opt_EspacamentoLinhaDuplo2.Checked = False
        Else
            opt_EspacamentoLinhaSimples1.Checked = False
            opt_EspacamentoLinha15.Checked = False
            opt_EspacamentoLinhaDuplo2.Checked = True
        End If
    End Sub
#End Region
#Region "PAGINA DIVERSOS / AVANÇADO"
    Public Sub ConfiguraObjetosDiversosAvancados()
        txt_Programa_1.Text = vag_EXEINI
    End Sub
#End Region
    ''' <summary>
    ''' The drive is the first two characters of vag_SISDRV, for example "C:" from "C:\..." When
    ''' server is checked, the drive combo is locked to the system folder, the tree is reloaded and
    ''' the files are checked. Clearing the client option can fire its handler's Else branch, which
    ''' reloads and checks a second time.
    ''' </summary>
    Private Sub opt_VersaoTipoServidor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_VersaoTipoServidor.CheckedChanged
        Dim vSDrive As String
        Dim vSDirec As String
        vSDrive = Mid(vag_SISDRV, 1, 2)
        vSDirec = vag_SISDRV & vag_SISDIR
        If opt_VersaoTipoServidor.Checked Then
            'SERVIDOR
            LocalizaDriveBD(vSDrive)
            DirListBoxBD.Open("", vSDirec)
            DirListBoxBD.Nodes(0).Expand() 'Expande tudo
            'Exibe os arquivos pertinentes a pasta selecionada
            VerificaArquivos()
            ComboDriveBD.Enabled = False
            opt_VersaoTipoCliente.Checked = False
        Else
            ComboDriveBD.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Checking client unlocks the drive combo and clears server, whose handler then runs its Else
    ''' branch and also enables the combo. When client is unchecked, this handler reloads the system
    ''' folder and checks it the same way the server path does.
    ''' </summary>
    Private Sub opt_VersaoTipoCliente_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_VersaoTipoCliente.CheckedChanged
        If opt_VersaoTipoCliente.Checked Then
            'CLIENTE
            ComboDriveBD.Enabled = True
            opt_VersaoTipoServidor.Checked = False
        Else
            LocalizaDriveBD(Mid(vag_SISDRV, 1, 2))
            DirListBoxBD.Open("", vag_SISDRV & vag_SISDIR)
            DirListBoxBD.Nodes(0).Expand() 'Expande tudo
            VerificaArquivos()
        End If
    End Sub
    ''' <summary>
    ''' Save is enabled only when all three database files are found in the folder selected in the
    ''' tree.
    ''' </summary>
    Private Sub VerificaArquivos()
        'VERIFICA A EXISTENCIA DE ARQUIVOS 
        Dim vDir As String
        Dim vBRoo As Boolean
        Dim vBCad As Boolean
        Dim vBAux As Boolean
        Dim vBarra As String
        On Error GoTo Erro_Verifica
        vDir = DirListBoxBD.GetAbsoluteDirectory
        'DEFINE SE NECESSITA OU NÃO DE BARRA
        vBarra = IIf(Mid(vDir, Len(vDir), 1) = "\", "", "\")
        '----
        vBRoo = IIf(Dir(vDir & vBarra & "conreg.mdb") <> "", True, False)
        vBCad = IIf(Dir(vDir & vBarra & "siscon.mdb") <> "", True, False)
        vBAux = IIf(Dir(vDir & vBarra & "tabelas.mdb") <> "", True, False)
        '--
        If Not vBRoo Or Not vBCad Or Not vBAux Then
            MsgBox("Diretório (pasta) não contém um ou mais arquivos do sistema." & vbCr & vbCr & "Modifique  o diretório (pasta).", MsgBoxStyle.Exclamation, "ATENÇÃO")
            cmd_Salvar.Enabled = False
        Else
            cmd_Salvar.Enabled = True
        End If
        Exit Sub
Erro_Verifica:
        ' On any error the tree falls back to the application's own folder. Save keeps its
        ' previous state here, and the fallback folder is not checked.
        MsgBox("Drive não está pronto!" & Chr(13) & "Erro: " & Err.Description & " (" & CStr(Err.Number) & ")", MsgBoxStyle.Exclamation, "ATENÇÃO")
        LocalizaDriveBD(Mid(My.Application.Info.DirectoryPath, 1, 2))
        'MONTA A LISTA COM O DIRETÓRIO DEFAULT
        DirListBoxBD.Open("", My.Application.Info.DirectoryPath)
        DirListBoxBD.Nodes(0).Expand() 'Expande tudo
    End Sub
    Private Sub cbo_CopiaIntervalo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_CopiaIntervalo.SelectedIndexChanged
        ' Index 1 is the only interval accepted without asking. The question defaults to No, and
        ' No resets the index to 1. That reset raises this event again, but with index 1 nothing
        ' more happens.
        If cbo_CopiaIntervalo.SelectedIndex <> 1 Then
            If MsgBox("O intervalo máximo de cópia (backup) permitido é de 1 (um) dia !" & Chr(13) & vbCr & "Deseja manter o intervalo fora do prazo permitido ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Exclamation, "ATENÇÃO") = MsgBoxResult.Yes Then Exit Sub
            cbo_CopiaIntervalo.SelectedIndex = 1
        End If
    End Sub
    Private Sub img_Logoti_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_Logoti.Click
        ' A blank or all-space logo name does nothing. Otherwise the full path is placed in
        ' vag_IMAGEM and the viewer form is opened through mdg_LerFormulario.
        If Trim(vag_ILGNOM) <> "" Then
            vag_IMAGEM = vag_ILGLOC & "\" & vag_ILGNOM
            mdg_LerFormulario(My.Forms.frm_VisualizaImagens, 1, 9)
        End If
    End Sub
    Private Sub opt_MsgHabilitaSim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_MsgHabilitaSim.CheckedChanged
        ' Whichever button of the message pair becomes checked reruns ConfiguraObjetosMensagem and
        ' then clears the other. The other button's handler fires too, but it does nothing because
        ' that button is now unchecked.
        If opt_MsgHabilitaSim.Checked Then
            ConfiguraObjetosMensagem()
            opt_MsgHabilitaNao.Checked = False
        End If
    End Sub
    Private Sub opt_MsgHabilitaNao_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_MsgHabilitaNao.CheckedChanged
        If opt_MsgHabilitaNao.Checked Then
            ConfiguraObjetosMensagem()
            opt_MsgHabilitaSim.Checked = False
        End If
    End Sub
    Private Sub opt_LogHabilitaSim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_LogHabilitaSim.CheckedChanged
        'FRAME LOGOTIPO
        Dim bAlteraParcial As Boolean
        ' The logo change button, the position options and the preview all follow the Sim state.
        bAlteraParcial = opt_LogHabilitaSim.Checked
        cmd_AlterarLogo.Enabled = bAlteraParcial
        opt_LogPosicaoEsquerdo.Enabled = bAlteraParcial
        opt_LogPosicaoCentro.Enabled = bAlteraParcial
        opt_LogPosicaoDireita.Enabled = bAlteraParcial
        img_Logoti.Visible = bAlteraParcial
    End Sub
    Private Sub opt_LogHabilitaNao_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_LogHabilitaNao.CheckedChanged
        'FRAME LOGOTIPO
        Dim bAlteraParcial As Boolean
        ' This is the inverse of the Sim handler. When one of the pair is checked, both handlers
        ' work out the same value, so it does not matter which one fires last.
        bAlteraParcial = IIf(opt_LogHabilitaNao.Checked, False, True)
        cmd_AlterarLogo.Enabled = bAlteraParcial
        opt_LogPosicaoEsquerdo.Enabled = bAlteraParcial
        opt_LogPosicaoCentro.Enabled = bAlteraParcial
        opt_LogPosicaoDireita.Enabled = bAlteraParcial
        img_Logoti.Visible = bAlteraParcial
    End Sub
    Private Sub opt_CabHabilitaSim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_CabHabilitaSim.CheckedChanged
        Dim bAlteraParcial As Boolean
        ' This enables or disables the whole header group, including the txt_Cabecalho text boxes
        ' that ConfiguraObjetosCabecalhoRodape does not fill. The control list must stay the same
        ' as in opt_CabHabilitaNao_CheckedChanged.
        bAlteraParcial = opt_CabHabilitaSim.Checked
        opt_CabAlinhamentoEsquerdo.Enabled = bAlteraParcial
        opt_CabAlinhamentoCentro.Enabled = bAlteraParcial
        opt_CabAlinhamentoDireita.Enabled = bAlteraParcial
        cbo_Cabecalho_0.Enabled = bAlteraParcial
        cbo_Cabecalho_1.Enabled = bAlteraParcial
        cbo_Cabecalho_2.Enabled = bAlteraParcial
        txt_Cabecalho_0.Enabled = bAlteraParcial
        txt_Cabecalho_1.Enabled = bAlteraParcial
        txt_Cabecalho_2.Enabled = bAlteraParcial
        cbo_CabBarra.Enabled = bAlteraParcial
        nud_CabBarraEspessura.Enabled = bAlteraParcial
    End Sub
    Private Sub opt_CabHabilitaNao_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_CabHabilitaNao.CheckedChanged
        Dim bAlteraParcial As Boolean
        ' This is the inverse mirror of the Sim handler. Checking Nao disables everything the Sim
        ' handler enables.
        bAlteraParcial = IIf(opt_CabHabilitaNao.Checked, False, True)
        opt_CabAlinhamentoEsquerdo.Enabled = bAlteraParcial
        opt_CabAlinhamentoCentro.Enabled = bAlteraParcial
        opt_CabAlinhamentoDireita.Enabled = bAlteraParcial
        cbo_Cabecalho_0.Enabled = bAlteraParcial
        cbo_Cabecalho_1.Enabled = bAlteraParcial
        cbo_Cabecalho_2.Enabled = bAlteraParcial
        txt_Cabecalho_0.Enabled = bAlteraParcial
        txt_Cabecalho_1.Enabled = bAlteraParcial
        txt_Cabecalho_2.Enabled = bAlteraParcial
        cbo_CabBarra.Enabled = bAlteraParcial
        nud_CabBarraEspessura.Enabled = bAlteraParcial
    End Sub
    Private Sub opt_RodHabilitaSim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_RodHabilitaSim.CheckedChanged
        Dim bAlteraParcial As Boolean
        'RODAPÉ
        bAlteraParcial = opt_RodHabilitaSim.Checked
        opt_RodAlinhamentoEsquerdo.Enabled = bAlteraParcial
        opt_RodAlinhamentoCentro.Enabled = bAlteraParcial
        opt_RodAlinhamentoDireita.Enabled = bAlteraParcial
        cbo_Rodape_0.Enabled = bAlteraParcial
        cbo_Rodape_1.Enabled = bAlteraParcial
        cbo_Rodape_2.Enabled = bAlteraParcial
        txt_Rodape_0.Enabled = bAlteraParcial
        txt_Rodape_1.Enabled = bAlteraParcial
        txt_Rodape_2.Enabled = bAlteraParcial
        cbo_RodBarra.Enabled = bAlteraParcial
        nud_RodBarraEspessura.Enabled = bAlteraParcial
    End Sub
    Private Sub opt_RodHabilitaNao_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_RodHabilitaNao.CheckedChanged
        Dim bAlteraParcial As Boolean
        ' Inverse of the footer Sim handler: the state is False when Nao is checked and True
        ' otherwise.
        bAlteraParcial = IIf(opt_RodHabilitaNao.Checked, False, True)
        opt_RodAlinhamentoEsquerdo.Enabled = bAlteraParcial
        opt_RodAlinhamentoCentro.Enabled = bAlteraParcial
        opt_RodAlinhamentoDireita.Enabled = bAlteraParcial
        cbo_Rodape_0.Enabled = bAlteraParcial
        cbo_Rodape_1.Enabled = bAlteraParcial
        cbo_Rodape_2.Enabled = bAlteraParcial
        txt_Rodape_0.Enabled = bAlteraParcial
        txt_Rodape_1.Enabled = bAlteraParcial
        txt_Rodape_2.Enabled = bAlteraParcial
        cbo_RodBarra.Enabled = bAlteraParcial
        nud_RodBarraEspessura.Enabled = bAlteraParcial
    End Sub

End Class
