' Handles folder navigation and tooltip text for the settings form. There are two directory trees:
' the BD tree for the database folder and the FI tree for the folder where photo and image
' searches start. Each tree pairs with a drive combo, an "up" button that cuts the path back to
' its parent, and a browse button that opens the shared FolderBrowserDialog and then syncs the
' combo and tree to the choice. On the BD side, the selection handler and the up button re-run
' VerificaArquivos; the FI side has no such call. ConfiguraToolTipText sets descriptive or
' "blocked" hints for the version and database controls, depending on vag_SISNOR, and fixed hints
' for every other control.
Imports System.IO
Partial Friend Class frm_Configuracoes
    Inherits Form

    ''' <summary>
    ''' Selects the first ComboDriveFI item whose first two characters, upper-cased, equal Drive.
    ''' Only the item side is upper-cased, so Drive must already be upper case: "C:" matches an item
    ''' "c:\" or "C:\", but "c:" matches nothing. When no item matches, the combo keeps its current
    ''' selection.
    ''' </summary>
    Private Sub LocalizaDriveFI(Drive As String)
        ' The counter is a Short, so the loop overflows if the combo ever holds more than 32767
        ' items.
        Dim cont As Short
        Dim LocDrive As Boolean = False

        For cont = 0 To ComboDriveFI.Items.Count - 1
            If Drive = Mid(UCase(ComboDriveFI.Items(cont)), 1, 2) Then
                ComboDriveFI.SelectedIndex = cont
                LocDrive = True
                ' Stopping at the first hit means duplicate drive entries resolve to the earliest
                ' one.
                Exit For
            End If
        Next cont

        If LocDrive = False Then
        End If
    End Sub

    ''' <summary>
    ''' Every time a folder is picked in the database tree, the file check re-runs against the new
    ''' selection.
    ''' </summary>
    Private Sub DirListBoxBD_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles DirListBoxBD.AfterSelect
        VerificaArquivos()
    End Sub

    Private Sub DirListBoxFI_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles DirListBoxFI.AfterSelect
    End Sub

    ''' <summary>
    ''' Moves the database tree one level up by dropping trailing characters until the path ends in
    ''' a directory separator. For "C:\Dados\BD" (length 11), the bound is 8, so there are at most 9
    ''' passes; "D" and then "B" are removed, and the loop exits at "C:\Dados\".
    ''' </summary>
    Private Sub cmd_SobeDiretorioBD_Click(sender As Object, e As EventArgs) Handles cmd_SobeDiretorioBD.Click
        Dim Cont As Integer
        Dim sgDirectoryPath As String = DirListBoxBD.GetAbsoluteDirectory
        ' The bound is evaluated once, so at most Len-2 characters go, which always leaves at
        ' least two characters, such as "C:". A root like "C:\" gets one pass and is kept as is. A
        ' path that already ends in a separator is also kept unchanged, because the first test
        ' exits.
        For Cont = 0 To Len(sgDirectoryPath) - 3
            If Mid(sgDirectoryPath, Len(sgDirectoryPath), 1) <> IO.Path.DirectorySeparatorChar Then
                sgDirectoryPath = Mid(sgDirectoryPath, 1, Len(sgDirectoryPath) - 1)
            Else
                Exit For
            End If
        Next Cont

        ' Reopens the tree rooted at the trimmed path and expands its first node. There is no
        ' error handler here, so if Open leaves no nodes, the Nodes(0) access throws to the
        ' caller.
        DirListBoxBD.Open("", sgDirectoryPath)
        DirListBoxBD.Nodes(0).Expand()
        ' Repeats the same file check the selection handler runs, so moving up behaves like
        ' picking the parent folder.
        VerificaArquivos()
    End Sub

    ''' <summary>
    ''' Same trimming as the database up button, applied to the photo/image tree, with no file check
    ''' afterwards.
    ''' </summary>
    Private Sub cmd_SobeDiretorioFI_Click(sender As Object, e As EventArgs) Handles cmd_SobeDiretorioFI.Click
        Dim Cont As Integer
        Dim sgDirectoryPath As String = DirListBoxFI.GetAbsoluteDirectory
        ' The same bound rule applies: at most Len-2 characters are removed, and a path ending in
        ' a separator stays unchanged.
        For Cont = 0 To Len(sgDirectoryPath) - 3
            If Mid(sgDirectoryPath, Len(sgDirectoryPath), 1) <> IO.Path.DirectorySeparatorChar Then
                sgDirectoryPath = Mid(sgDirectoryPath, 1, Len(sgDirectoryPath) - 1)
            Else
                Exit For
            End If
        Next Cont

        ' As in the database version, an empty tree after Open makes Nodes(0) throw, and nothing
        ' in this handler catches it.
        DirListBoxFI.Open("", sgDirectoryPath)
        DirListBoxFI.Nodes(0).Expand()
    End Sub

    ''' <summary>
    ''' Lets the user pick the database folder in the system folder dialog. It then points
    ''' ComboDriveBD and DirListBoxBD at that folder.
    ''' </summary>
    Private Sub cmd_DiretorioBD_Click(sender As Object, e As EventArgs) Handles cmd_DiretorioBD.Click
        Dim sgSelectedPath As String

        ' Any error from here on jumps to Trata_Erro, which shows the error message and ends the
        ' handler, leaving whatever was already applied.
        On Error GoTo Trata_Erro
        ' The dialog starts in the tree's current folder when that folder exists on disk.
        ' Otherwise it starts at the drive root taken from the first three characters of
        ' vag_PATHDB; for example, "D:\Dados\base.mdb" gives "D:\".
        If Directory.Exists(DirListBoxBD.GetAbsoluteDirectory()) Then
            FolderBrowserDialog.SelectedPath = DirListBoxBD.GetAbsoluteDirectory
        Else
            FolderBrowserDialog.SelectedPath = Mid(vag_PATHDB, 1, 3)
        End If
        ' FolderBrowserDialog is one component shared by both browse buttons. The description and
        ' the hidden new-folder button set here persist on it, so they also show in the
        ' photo/image dialog after this handler has run once.
        FolderBrowserDialog.Description = "Escolha o drive e diretório(pasta) desejada"
        FolderBrowserDialog.ShowNewFolderButton = False
        ' Cancel or close leaves both the combo and the tree untouched.
        If FolderBrowserDialog.ShowDialog = DialogResult.OK Then
            sgSelectedPath = FolderBrowserDialog.SelectedPath
            ' FindString looks for the first item that starts with the chosen drive root, such as
            ' "D:\", ignoring case. If no item matches, it returns -1, and assigning that clears
            ' the combo's selection instead of failing.
            ComboDriveBD.SelectedIndex = ComboDriveBD.FindString(Mid(sgSelectedPath, 1, 3))
            ' The tree is opened at the full chosen path, not just the drive, so the user lands
            ' directly in the selected folder.
            DirListBoxBD.Open("", sgSelectedPath)
            DirListBoxBD.Nodes(0).Expand()
        End If

        Exit Sub
Trata_Erro:
        MsgBox("Erro ao abrir o diretório: " & Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Photo/image counterpart of the database browse button. It uses the same seeding, selection
    ''' and error handling, applied to ComboDriveFI and DirListBoxFI.
    ''' </summary>
    Private Sub cmd_DiretorioFI_Click(sender As Object, e As EventArgs) Handles cmd_DiretorioFI.Click
        Dim sgSelectedPath As String

        ' As in the database handler, any error jumps to Trata_Erro, which reports it and leaves
        ' any earlier assignments in place.
        On Error GoTo Trata_Erro
        If Directory.Exists(DirListBoxFI.GetAbsoluteDirectory()) Then
            FolderBrowserDialog.SelectedPath = DirListBoxFI.GetAbsoluteDirectory
        Else
            ' The fallback start folder is the drive root of the database path vag_PATHDB, not a
            ' photo-specific setting.
            FolderBrowserDialog.SelectedPath = Mid(vag_PATHDB, 1, 3)
        End If

        ' Description and ShowNewFolderButton are not set in this handler, so the dialog shows
        ' whatever the database handler or the designer last left on the shared component.
        If FolderBrowserDialog.ShowDialog = DialogResult.OK Then
            sgSelectedPath = FolderBrowserDialog.SelectedPath
            ' If the chosen drive root is not in ComboDriveFI, FindString returns -1 and the
            ' combo's selection is cleared.
            ComboDriveFI.SelectedIndex = ComboDriveFI.FindString(Mid(sgSelectedPath, 1, 3))
            DirListBoxFI.Open("", sgSelectedPath)
            DirListBoxFI.Nodes(0).Expand()
        End If

        Exit Sub
Trata_Erro:
        MsgBox("Erro ao abrir o diretório: " & Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Assigns the hover help for every control on the form. Because it is Public and each
    ''' SetToolTip call replaces the previous text, it can be called again whenever vag_SISNOR
    ''' changes, and the hints will follow.
    ''' </summary>
    Public Sub ConfiguraToolTipText()
        ' When vag_SISNOR is True, the version-type and database-location controls get
        ' instructional hints. Otherwise the same seven controls all get the same "operation
        ' blocked, temporary mode" text.
        If vag_SISNOR = True Then
            ToolTip1.SetToolTip(fra_Versao, "Escolha o tipo de versão desta cópia, somente um micro do consultório/clínica deverá ser configurado como 'Servidor'")
            ToolTip1.SetToolTip(opt_VersaoTipoServidor, "Escolha esta opção somente em 1 (um) micro do consultório/clínica (aconselhamos o da recepção)")
            ToolTip1.SetToolTip(opt_VersaoTipoCliente, "Escolha esta opção no demais micros do consultório/clínica (aconselhamos os dos médicos)")

            ToolTip1.SetToolTip(fra_BDados, "Escolha o drive e diretório aonde está localizado o Banco de dados")
            ToolTip1.SetToolTip(ComboDriveBD, "Escolha o drive o qual está localizado o Banco de Dados")
            ' The default folder shown in this hint is the application directory read at the
            ' moment of the call.
            ToolTip1.SetToolTip(DirListBoxBD, "Escolha o diretório (pasta) aonde está localizado o Banco de Dados (default=" & My.Application.Info.DirectoryPath & ")")
            ToolTip1.SetToolTip(cmd_DiretorioBD, "Localiza drive e diretório(pasta)")
        Else
            ToolTip1.SetToolTip(fra_Versao, "Operação bloqueado, sistema operando em modo temporário")
            ToolTip1.SetToolTip(opt_VersaoTipoServidor, "Operação bloqueado, sistema operando em modo temporário")
            ToolTip1.SetToolTip(opt_VersaoTipoCliente, "Operação bloqueado, sistema operando em modo temporário")

            ToolTip1.SetToolTip(fra_BDados, "Operação bloqueado, sistema operando em modo temporário")
            ToolTip1.SetToolTip(ComboDriveBD, "Operação bloqueado, sistema operando em modo temporário")
            ToolTip1.SetToolTip(DirListBoxBD, "Operação bloqueado, sistema operando em modo temporário")
            ToolTip1.SetToolTip(cmd_DiretorioBD, "Operação bloqueado, sistema operando em modo temporário")
        End If
        ' From here on, hints are set the same way whatever vag_SISNOR holds.
        ToolTip1.SetToolTip(fra_PeriodoCopiaBD, "Escolha o intervalo de tempo entre as cópia do Banco de Dados para que o sistema lembre-o sempre que este for atingido")
        ToolTip1.SetToolTip(cbo_CopiaIntervalo, "Escolha o intervalo de tempo entre as cópia do Banco de Dados para que o sistema lembre-o sempre que este for atingido")

        ToolTip1.SetToolTip(fra_MsgHabilitar, "Habilite ou desabilite o recebimento de mensagens")
        ToolTip1.SetToolTip(opt_MsgHabilitaSim, "Escolha esta opção para habilitar o recebimento de mensagens")
        ToolTip1.SetToolTip(opt_MsgHabilitaNao, "Escolha esta opção para desabilitar o recebimento de mensagens")

        ToolTip1.SetToolTip(fra_MsgIntervalo, "Defina o intervalo de tempo para verificação de mensagens")
        ToolTip1.SetToolTip(tba_MsgIntervalo, "Defina o intervalo de tempo para verificação de mensagens")

        ToolTip1.SetToolTip(fra_FotosImagens, "Escolha o drive e diretório aonde o sistema deverá iniciar a buscar das fotos e imagens")
        ToolTip1.SetToolTip(ComboDriveFI, "Escolha o drive o qual o sistema deverá iniciar a buscar das fotos e imagens")
        ToolTip1.SetToolTip(DirListBoxFI, "Escolha o diretório o qual o sistema deverá iniciar a buscar das fotos e imagens")
        ToolTip1.SetToolTip(cmd_DiretorioFI, "Localiza drive e diretório(pasta)")

        ToolTip1.SetToolTip(fra_Orientacao, "Escolha o tipo de orientação do papel")
        ToolTip1.SetToolTip(opt_Retrato, "Escolha esta opção para definir a orientação retrato")
        ToolTip1.SetToolTip(opt_Paisagem, "Escolha esta opção para definir a orientação paisagem")

        ToolTip1.SetToolTip(fra_Tipo, "Escolha o formato(tamanho) do papel")
        ToolTip1.SetToolTip(cbo_TipoPapel, "Escolha o formato(tamanho) do papel")

        ToolTip1.SetToolTip(fra_Margens, "Escolha as margens do papel")
        ' The 5 to 99 mm range exists only in the hint text. The NumericUpDown limits are not set
        ' here, so keep both in agreement if either changes.
        ToolTip1.SetToolTip(nud_MargemSuperior0, "Defina a margem superior do papel (5 a 99mm)")
        ToolTip1.SetToolTip(nud_MargemInferior1, "Defina a margem inferior do papel (5 a 99mm)")
        ToolTip1.SetToolTip(nud_MargemEsquerda2, "Defina a margem esquerda do papel (5 a 99mm)")
        ToolTip1.SetToolTip(nud_MargemDireita3, "Defina a margem direita do papel (5 a 99mm)")

        ToolTip1.SetToolTip(fra_CabHabilita, "Defina se deverá ser impresso o cabeçalho")
        ToolTip1.SetToolTip(opt_CabHabilitaSim, "Escolha esta opção para que seja impresso o cabeçalho")
        ToolTip1.SetToolTip(opt_CabHabilitaNao, "Escolha esta opção para que não seja impresso o cabeçalho")

        ToolTip1.SetToolTip(fra_CabAlinhamento, "Defina qual alinhamento do cabeçalho")
        ToolTip1.SetToolTip(opt_CabAlinhamentoEsquerdo, "Escolha esta opção para que o cabeçalho seja impresso alinhado à esquerda")
        ToolTip1.SetToolTip(opt_CabAlinhamentoCentro, "Escolha esta opção para que o cabeçalho seja impresso no centro")
        ToolTip1.SetToolTip(opt_CabAlinhamentoDireita, "Escolha esta opção para que o cabeçalho seja impresso alinhado à direita")

        ' The header has three lines, each with a combo for the kind of content and a textbox for
        ' free text. Indexes 0 to 2 map to the first through third line in the hints.
        ToolTip1.SetToolTip(fra_CabLinhas, "Defina o que deseja ser impresso nas 3(três) linhas do cabeçalho")
        ToolTip1.SetToolTip(cbo_Cabecalho_0, "Escolha o que deseja que seja impresso na primeira linha do cabeçalho")
        ToolTip1.SetToolTip(cbo_Cabecalho_1, "Escolha o que deseja que seja impresso na segunda linha do cabeçalho")
        ToolTip1.SetToolTip(cbo_Cabecalho_2, "Escolha o que deseja que seja impresso na terçeira linha do cabeçalho")
        ToolTip1.SetToolTip(txt_Cabecalho_0, "Digite o texto que deseja que seja impresso na primeira linha do cabeçalho")
        ToolTip1.SetToolTip(txt_Cabecalho_1, "Digite o texto que deseja que seja impresso na segunda linha do cabeçalho")
        ToolTip1.SetToolTip(txt_Cabecalho_2, "Digite o texto que deseja que seja impresso na terçeira linha do cabeçalho")

        ToolTip1.SetToolTip(fra_CabBarra, "Defina que tipo de barra (borda inferior) deseja que seja impresso no cabeçalho")
        ToolTip1.SetToolTip(cbo_CabBarra, "Escolha que tipo de barra (borda inferior) deseja que seja impresso no cabeçalho")
        ' The 5 to 50 range is stated only in the text and must match the control's own limits.
        ' The footer bar thickness below uses the same range.
        ToolTip1.SetToolTip(nud_CabBarraEspessura, "Defina a espessura da barra que deseja que seja impresso no cabeçalho (5 à 50)")

        ToolTip1.SetToolTip(fra_RodHabilita, "Defina se deverá ser impresso rodapé")
        ToolTip1.SetToolTip(opt_RodHabilitaSim, "Escolha esta opção para que seja impresso o rodapé")
        ToolTip1.SetToolTip(opt_RodHabilitaNao, "Escolha esta opção para que não seja impresso o rodapé")

        ToolTip1.SetToolTip(fra_RodAlinhamento, "Defina qual alinhamento do rodapé")
        ToolTip1.SetToolTip(opt_RodAlinhamentoEsquerdo, "Escolha esta opção para que o rodapé seja impresso alinhado à esquerda")
        ToolTip1.SetToolTip(opt_RodAlinhamentoCentro, "Escolha esta opção para que o rodapé seja impresso no centro")
        ToolTip1.SetToolTip(opt_RodAlinhamentoDireita, "Escolha esta opção para que o rodapé seja impresso alinhado à direita")

        ' The footer mirrors the header layout: three combo/textbox pairs indexed 0 to 2, plus its
        ' own bar settings.
        ToolTip1.SetToolTip(fra_RodLinhas, "Defina o que deseja ser impresso nas 3(três) linhas do rodapé")
        ToolTip1.SetToolTip(cbo_Rodape_0, "Escolha o que deseja que seja impresso na primeira linha do rodapé")
        ToolTip1.SetToolTip(cbo_Rodape_1, "Escolha o que deseja que seja impresso na segunda linha do rodapé")
        ToolTip1.SetToolTip(cbo_Rodape_2, "Escolha o que deseja que seja impresso na terçeira linha do rodapé")
        ToolTip1.SetToolTip(txt_Rodape_0, "Digite o texto que deseja que seja impresso na primeira linha do rodapé")
        ToolTip1.SetToolTip(txt_Rodape_1, "Digite o texto que deseja que seja impresso na segunda linha do rodapé")
        ToolTip1.SetToolTip(txt_Rodape_2, "Digite o texto que deseja que seja impresso na terçeira linha do rodapé")

        ToolTip1.SetToolTip(fra_RodBarra, "Defina que tipo de barra (borda superior) deseja que seja impresso no rodapé")
        ToolTip1.SetToolTip(cbo_RodBarra, "Escolha que tipo de barra (borda superior) deseja que seja impresso no rodapé")
        ToolTip1.SetToolTip(nud_RodBarraEspessura, "Defina a espessura da barra que deseja que seja impresso no rodapé (5 à 50)")

        ToolTip1.SetToolTip(fra_LogHabilita, "Defina se deverá ser impresso logotipo")
        ToolTip1.SetToolTip(opt_LogHabilitaSim, "Escolha esta opção para que seja impresso o logotipo")
        ToolTip1.SetToolTip(opt_LogHabilitaNao, "Escolha esta opção para que não seja impresso o logotipo")

        ToolTip1.SetToolTip(fra_LogAlinhamento, "Defina qual alinhamento do logotipo")
        ToolTip1.SetToolTip(opt_LogPosicaoEsquerdo, "Escolha esta opção para que o logotipo seja impresso à esquerda")
        ToolTip1.SetToolTip(opt_LogPosicaoCentro, "Escolha esta opção para que o logotipo seja impresso no centro")
        ToolTip1.SetToolTip(opt_LogPosicaoDireita, "Escolha esta opção para que o logotipo seja impresso à direita")

        ToolTip1.SetToolTip(fra_LogVisualizaAltera, "Visualize o logotipo e altere-o")
        ' The hint tells the user that clicking the logo preview shows it at full size.
        ToolTip1.SetToolTip(img_Logoti, "Click no logotipo para visualiza-la em tamanho real")
        ToolTip1.SetToolTip(cmd_AlterarLogo, "Altera logotipo")

        ' Four font groups follow the same pattern: C1 for the first header line, C2 for the other
        ' header and footer lines, Ti for titles and Ge for body text. In each group, the name,
        ' size, style and colour fields carry hints saying they are changed through the group's
        ' button.
        ToolTip1.SetToolTip(fra_FonteC1, "Caracteristica da fonte a ser utilizada na 1a. linha do cabeçalho, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_FNomC1, "Nome da fonte, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_FTamC1, "Tamanho da fonte, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FBolC1, "Qdo ativa imprime em negrito, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FItaC1, "Qdo ativa imprime em itálico, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FUndC1, "Qdo ativa imprime em sublinhado, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FStrC1, "Qdo ativa imprime riscado, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_FColC1, "Cor da fonte, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_ExemploC1, "Exibe exemplo de como será impresso")
        ToolTip1.SetToolTip(cmd_AlteraFonteC1, "Altera a fonte da 1a. linha dos cabeçalhos")

        ToolTip1.SetToolTip(fra_FonteC2, "Caracteristica da fonte a ser utilizada nas demais linhas do cabeçalho e rodapé, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_FNomC2, "Nome da fonte, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_FTamC2, "Tamanho da fonte, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FBolC2, "Qdo ativa imprime em negrito, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FItaC2, "Qdo ativa imprime em itálico, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FUndC2, "Qdo ativa imprime em sublinhado, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FStrC2, "Qdo ativa imprime riscado, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_FColC2, "Cor da fonte, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_ExemploC2, "Exibe exemplo de como será impresso")
        ToolTip1.SetToolTip(cmd_AlteraFonteC2, "Altera a fonte das demais linhas dos cabeçalhos e rodapé")

        ToolTip1.SetToolTip(fra_FonteTi, "Caracteristica da fonte a ser utilizada para imprssão dos títulos, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_FNomTi, "Nome da fonte, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_FTamTi, "Tamanho da fonte, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FBolTi, "Qdo ativa imprime em negrito, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FItaTi, "Qdo ativa imprime em itálico, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FUndTi, "Qdo ativa imprime em sublinhado, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FStrTi, "Qdo ativa imprime riscado, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_FColTi, "Cor da fonte, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_ExemploTi, "Exibe exemplo de como será impresso")
        ToolTip1.SetToolTip(cmd_AlteraFonteTitulo, "Altera a fonte dos títulos")

        ToolTip1.SetToolTip(fra_FonteGe, "Caracteristica da fonte a ser utilizada para impressão dos textos, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_FNomGe, "Nome da fonte, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_FTamGe, "Tamanho da fonte, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FBolGe, "Qdo ativa imprime em negrito, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FItaGe, "Qdo ativa imprime em itálico, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FUndGe, "Qdo ativa imprime em sublinhado, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(chk_FStrGe, "Qdo ativa imprime riscado, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_FColGe, "Cor da fonte, para alterar clique no botão abaixo")
        ToolTip1.SetToolTip(txt_ExemploGe, "Exibe exemplo de como será impresso")
        ToolTip1.SetToolTip(cmd_AlteraFonteGeral, "Altera a fonte dos textos")

        ' Text vertical alignment offers top and centre only, and line spacing offers single, 1.5
        ' and double.
        ToolTip1.SetToolTip(opt_AlinhamentoVerticalSuperior, "Define que alinhamento dos textos será superior")
        ToolTip1.SetToolTip(opt_AlinhamentoVerticalCentral, "Define que alinhamento dos textos será centralizado")

        ToolTip1.SetToolTip(opt_EspacamentoLinhaSimples1, "Define que espaçamento entre as linhas do texto será simples")
        ToolTip1.SetToolTip(opt_EspacamentoLinha15, "Define que espaçamento entre as linhas do texto será 1,5 linhas")
        ToolTip1.SetToolTip(opt_EspacamentoLinhaDuplo2, "Define que espaçamento entre as linhas do texto será duplo")


        ' Startup program settings: the textbox holds the program or commands run when the system
        ' starts, and the button next to it locates that program.
        ToolTip1.SetToolTip(fra_Iniciar, "Defina o programa ou os comandos a serem executados ao iniciar o sistema")
        ToolTip1.SetToolTip(txt_Programa_1, "Define o programa ou os comandos a serem executados ao iniciar o sistema")
        ToolTip1.SetToolTip(cmd_LocalizarPRG_1, "Localiza programa a ser executado ao iniciar o sistema")

        ' Messaging settings: a phone DDI and number entered as digits only, a provider combo, and
        ' one frame per provider with that provider's credentials. Nice takes an ID, Mate takes an
        ' instance, ID and secret, and Chat API takes a URL and token.
        ToolTip1.SetToolTip(fra_DDI_DDD_Phone, "Defina o DDI, DDD, telefone de origem e Tipo/Provedor do envio das mensagens")
        ToolTip1.SetToolTip(txt_YourPhoneDDI, "Digite o DDI do telefone de origem do envio das mensagens (digite somente os números)")
        ToolTip1.SetToolTip(txt_YourPhone, "Digite o DDD e número do telefone de origem do envio das mensagens (digite somente os números)")
        ToolTip1.SetToolTip(cbo_TipoWhatsAppSMS, "Escoha o tipo/provedor de envio de mensagens via WhatsApp")
        ToolTip1.SetToolTip(lnk_niceapi, "Clique aqui para acessar o site e adquiri este produto através do provedor Nice")
        ToolTip1.SetToolTip(fra_WhatsAPP_Nice, "Defina o ID/Código para envio de mensagens através do provedor Nice")
        ToolTip1.SetToolTip(txt_YourIDNice, "Digite o ID/Código para envio de mensagens através do provedor Nice")
        ToolTip1.SetToolTip(lnk_whatsmate, "Clique aqui para acessar o site e adquirir este produto através do provedor Mate")
        ToolTip1.SetToolTip(fra_WhatsAPP_Mate, "Defina a Instance, ID e Secret para envio de mensagens através do provedor Mate")
        ToolTip1.SetToolTip(txt_YourInstanceMate, "Digite a Instance para envio de mensagens através do provedor Mate")
        ToolTip1.SetToolTip(txt_YourIDMate, "Digite o ID/Código para envio de mensagens através do provedor Mate")
        ToolTip1.SetToolTip(txt_YourSecretMate, "Digite o Secret para envio de mensagens através do provedor Mate")
        ToolTip1.SetToolTip(fra_WhatsAPP_ChatAPI, "Defina a URL e Token para envio de mensagens através do provedor Chat API")
        ToolTip1.SetToolTip(txt_YourUrlChatAPI, "Digite a URL para envio de mensagens através do provedor Chat API")
        ToolTip1.SetToolTip(txt_YourTokenChatAPI, "Digite o Token para envio de mensagens através do provedor Chat API")

        ToolTip1.SetToolTip(cmd_Salvar, "Salva as alterações das configurações")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela as alterações das configurações")

        ' Both up buttons get the same hint, although only the database one also re-runs the file
        ' check.
        ToolTip1.SetToolTip(cmd_SobeDiretorioBD, "Volta para diretorio imediatamente superior")
        ToolTip1.SetToolTip(cmd_SobeDiretorioFI, "Volta para diretorio imediatamente superior")
    End Sub
End Class
