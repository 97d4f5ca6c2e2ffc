''' <summary>
''' Copies the two database files, plus optional photo (*.fot) and image (*.ima) files, to a folder
''' the user picks, and first shows how much free space the copy will need. TamBDS, TamFot and
''' TamImg hold byte counts shared by the load and checkbox handlers, and MostraMensagemEspaco adds
''' them up. The file lists FileListFotos and FileListImagens are both the estimate's source and the
''' input to the copy, so a cleared checkbox means an empty list. The drive combo and the DirListBox
''' tree stay in step: selecting a combo index opens that drive's root in the tree, and callers then
''' open a specific folder.
''' </summary>
Friend Class frm_CopiaBD
    Inherits System.Windows.Forms.Form

    Private Fotos As String()
    Private Imagens As String()
    Private TamBDS As Double
    Private TamFot As Double
    Private TamImg As Double

    Private Sub frm_CopiaBD_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call mdg_CentralizaFormulario(Me, 1)
        Dim Index As Integer
        Dim pva_Subdiretorio As String
        Dim pva_DriveAplicacao As String, pva_DiretorioCopia As String
        Dim pva_UnidadeAplicacao As System.IO.DriveInfo
        Dim pva_UnidadeAplicacaoDisco As System.IO.DriveInfo()

        ' Adds a backslash only when vag_PATHDB lacks one, so both "D:\BD" and "D:\BD\" resolve to
        ' "D:\BD\conreg.mdb".
        pva_Subdiretorio = IIf(Mid(vag_PATHDB, Len(vag_PATHDB), 1) = "\", "", "\")
        TamBDS = FileLen(vag_PATHDB & pva_Subdiretorio & "conreg.mdb")
        TamBDS += FileLen(vag_PATHDB & pva_Subdiretorio & "siscon.mdb")

        'localizar unidade da aplicação
        pva_DriveAplicacao = Mid(My.Application.Info.DirectoryPath, 1, 3)

        'definir diretório para copia
        pva_DiretorioCopia = My.Application.Info.DirectoryPath & "\COPIA"
        pva_UnidadeAplicacao = New System.IO.DriveInfo(pva_DriveAplicacao)
        pva_UnidadeAplicacaoDisco = System.IO.DriveInfo.GetDrives
        ComboDrive.Items.Clear()
        For Index = 0 To pva_UnidadeAplicacaoDisco.Length - 1
            ' Lists only drives whose root directory can be reached, so drives that are not ready
            ' at load time are left out of the combo.
            If IO.Directory.Exists(pva_UnidadeAplicacaoDisco(Index).Name) Then
                ComboDrive.Items.Add(pva_UnidadeAplicacaoDisco(Index).Name)
            End If
        Next Index
        DirListBox = New DirListBox.clsDirListBox(RaltaZa.DirListBox.imIndex)
        Me.Controls.Add(DirListBox.TreeViewControl)
        With DirListBox.TreeViewControl
            .Top = 49
            .Left = 24
            .Height = 118
            .Width = 321
            .Visible = True
            .BringToFront()
            .ImageList = ImageList1
        End With
        ' Passes only "C:", since LocalizaDrive compares two characters. Its index change opens
        ' the drive root, and the next line then moves the tree to the COPIA folder.
        Call LocalizaDrive(Mid(pva_DriveAplicacao, 1, 2))
        DirListBox.Open("", pva_DiretorioCopia)
        DirListBox.Nodes(0).Expand()

        pba__BarraProgressoBD.Value = 0
        pba__BarraProgressoFotos.Value = 0
        pba__BarraProgressoImagens.Value = 0
        ' Checking both boxes is what fills the file lists and size totals, through the
        ' CheckStateChanged handlers, whenever the state actually changes.
        chk_Fotos.CheckState = CheckState.Checked
        chk_Imagens.CheckState = CheckState.Checked
        Call ConfiguraToolTipText()
    End Sub

    Private Sub frm_CopiaBD_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Runs on every activation, so the parent's help keyword points to this form whenever it
        ' is in front.
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Copia Banco de Dados")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub chk_Fotos_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Fotos.CheckStateChanged
        Dim pvs_Index As Integer, pva_Msg As String
        Dim DirInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(vag_PATHFO & "\")
        Dim FileInfo As System.IO.FileInfo() = DirInfo.GetFiles("*.fot")
        ' Clears the list and total first, so an unchecked box leaves zero photos in both the
        ' estimate and the copy.
        FileListFotos.Items.Clear()
        TamFot = 0
        pva_Msg = " Calculando espaço para fotos"
        Call mdg_MostraMensagem(pva_Msg)
        If Me.chk_Fotos.CheckState = CheckState.Checked Then
            For pvs_Index = 0 To FileInfo.Length - 1
                FileListFotos.Items.Add(FileInfo(pvs_Index).Name)
                ' Reads the name back from the list at the same index, which matches FileInfo
                ' because the list was just cleared.
                TamFot += FileLen(vag_PATHFO & "\" & FileListFotos.Items(pvs_Index))
            Next pvs_Index
        Else
        End If
        pva_Msg = ""
        Call mdg_MostraMensagem(pva_Msg)
        Call MostraMensagemEspaco()
    End Sub


    Private Sub chk_Imagens_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Imagens.CheckStateChanged
        Dim pvs_Index As Integer, pva_Msg As String
        Dim DirInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(vag_PATHIM & "\")
        Dim FileInfo As System.IO.FileInfo() = DirInfo.GetFiles("*.ima")
        ' Same pattern as the photos handler, applied to *.ima files under vag_PATHIM.
        FileListImagens.Items.Clear()
        TamImg = 0

        pva_Msg = " Calculando espaço para imagens"
        Call mdg_MostraMensagem(pva_Msg)

        If Me.chk_Imagens.CheckState = CheckState.Checked Then
            For pvs_Index = 0 To FileInfo.Length - 1
                FileListImagens.Items.Add(FileInfo(pvs_Index).Name)
                TamImg += FileLen(vag_PATHIM & "\" & FileListImagens.Items(pvs_Index))
            Next pvs_Index
        End If

        pva_Msg = ""
        Call mdg_MostraMensagem(pva_Msg)
        Call MostraMensagemEspaco()
    End Sub

    Private Sub cmd_Copiar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Copiar.Click
        Dim pvl_BDCopiado As Boolean
        Dim pvs_DiretorioCopia As String
        pvs_DiretorioCopia = DirListBox.GetAbsoluteDirectory
        pvl_BDCopiado = mdg_CopiarBD(pvs_DiretorioCopia)
        If pvl_BDCopiado Then
            ' Empty lists mean their boxes were unchecked or the folders held no matching files,
            ' so only the database goes.
            If FileListFotos.Items.Count > 0 Or FileListImagens.Items.Count > 0 Then
                If mdg_CopiaFotosImagens(DirListBox.GetAbsoluteDirectory, FileListFotos, FileListImagens) Then
                    If FileListFotos.Items.Count > 0 And FileListImagens.Items.Count > 0 Then
                        MsgBox("Cópia do BD, Fotos e Imagens realizada com sucesso.")
                    Else
                        ' Reached when exactly one list has files. The checkbox test matches the
                        ' list count, because unchecking clears the list.
                        If FileListFotos.Items.Count > 0 And chk_Fotos.CheckState = CheckState.Checked Then
                            MsgBox("Cópia do BD e Fotos realizada com sucesso.")
                        End If
                        If FileListImagens.Items.Count > 0 And chk_Imagens.CheckState = CheckState.Checked Then
                            MsgBox("Cópia do BD e Imagens realizada com sucesso.")
                        End If
                    End If
                    ' The form closes only after a successful photo/image copy; on failure it
                    ' stays open for another attempt.
                    Me.Close()
                End If
            Else
                MsgBox("Cópia do BD realizada com sucesso.")
                Me.Close()
            End If
        End If

    End Sub

    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        Me.Close()
    End Sub

    Public Sub MostraMensagemEspaco()
        Dim pva_MSGEspaco As String, pvd_Tamanho As Double

        ' Worked example: 3,145,728 bytes in total shows "3.072 KB (3,0 MB)" or "3,072 KB (3.0
        ' MB)", depending on the regional separators.
        pvd_Tamanho = TamBDS + TamFot + TamImg
        pva_MSGEspaco = "Para efetuar esta operação o sistema necessitará " & _
                        "de um espaço de aproximadamente " & _
                        Format(pvd_Tamanho / 1024, "#,###,##0") & " KB (" & _
                        Format((pvd_Tamanho / 1024) / 1024, "#,##0.0") & " MB) livre" & _
                        " na unidade de destino da cópia."
        lbl_MsgEspaco.Text = pva_MSGEspaco

    End Sub

    Private Sub ComboDrive_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboDrive.SelectedIndexChanged

        ' Opening a drive that is not ready raises an error, which is routed to the dialog below.
        On Error GoTo Trata_Erro

        DirListBox.Open("", ComboDrive.Items(ComboDrive.SelectedIndex))
        DirListBox.Nodes(0).Expand()

        Exit Sub
Trata_Erro:
        ' Retry runs Open again; Cancel leaves the tree as it is.
        If MsgBox("Drive não está pronto!" & Chr(13) & "Erro: " & Err.Description & " (" & Err.Number & ")", MsgBoxStyle.Exclamation Or MsgBoxStyle.RetryCancel, "ATENÇÃO") = MsgBoxResult.Retry Then
            Resume
        End If

    End Sub

    Private Sub LocalizaDrive(ByVal Drive As String)
        Dim i As Short
        Dim pva_ACHOU As Boolean

        pva_ACHOU = False
        For i = 0 To ComboDrive.Items.Count - 1


            ' Upper-cases the item's first two characters, e.g. "c:\" becomes "C:", so the match
            ' does not depend on case.
            If Drive = Mid(UCase(ComboDrive.Items(i)), 1, 2) Then

                ComboDrive.SelectedIndex = i
                pva_ACHOU = True
                Exit For
            End If
        Next i

        If pva_ACHOU = False Then
            ' Falls back to the first drive. Setting SelectedIndex fires SelectedIndexChanged,
            ' which opens that drive in the tree.
            ComboDrive.SelectedIndex = 0
        End If

    End Sub

    Private Sub DirListBox_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles DirListBox.AfterSelect
        Dim pva_Path As String
        pva_Path = DirListBox.GetAbsoluteDirectory
        If Microsoft.VisualBasic.Right(pva_Path, 2) = ":\" Then
            pva_Path = pva_Path
        Else
            pva_Path &= "\"
        End If
    End Sub

    Private Sub cmd_SobeDiretorio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_SobeDiretorio.Click
        Dim i As Integer
        Dim pva_Path As String

        pva_Path = DirListBox.GetAbsoluteDirectory

        ' Trims characters from the end until the path ends in a separator, e.g. "C:\Dados\Copia"
        ' becomes "C:\Dados\". The loop runs at most Len-2 times, so a bare root is never cut
        ' below "C:".
        For i = 0 To Len(pva_Path) - 3
            If Mid(pva_Path, Len(pva_Path), 1) <> IO.Path.DirectorySeparatorChar Then
                pva_Path = Mid(pva_Path, 1, Len(pva_Path) - 1)
            Else
                Exit For
            End If
        Next i
        DirListBox.Open("", pva_Path)
        DirListBox.Nodes(0).Expand()
    End Sub

    Private Sub cmd_Diretorio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Diretorio.Click
        Dim pva_diretorio As String
        On Error GoTo Falhou

        ' Starts the dialog at the tree's current folder when it exists, otherwise at the database
        ' drive root, e.g. "D:\".
        If IO.Directory.Exists(DirListBox.GetAbsoluteDirectory) Then
            FolderBrowserDialog.SelectedPath = DirListBox.GetAbsoluteDirectory
        Else
            FolderBrowserDialog.SelectedPath = Mid(vag_PATHDB, 1, 3)
        End If

        FolderBrowserDialog.Description = "Escolha o drive e diretório(pasta) desejada"
        'Decidi deixa-lo ATIVADO, para pode-se criar novos diretórios para os backups

        FolderBrowserDialog.ShowNewFolderButton = True
        'FolderBrowserDialog.ShowDialog() permanece aberto, até que se selecione um 
        'diretório, utilizando o botão OK, ou até que ocorra um erro. 

        If FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pva_diretorio = FolderBrowserDialog.SelectedPath

            'Encontrar valor correspondente o nome do drive

            ComboDrive.SelectedIndex = ComboDrive.FindString(Mid(pva_diretorio, 1, 3))

            'Localizar nó a partir do diretório obtido
            DirListBox.Open("", pva_diretorio)
            DirListBox.Nodes(0).Expand()
        End If
        Exit Sub
' Any error shows its message and ends the handler.
Falhou:
        MsgBox("Erro ao abrir o diretório: " & Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    Public Sub ConfiguraToolTipText()
        ToolTip1.SetToolTip(fra_DriveDiretorio, "Escolha o drive e diretório de destino da cópia")
        ToolTip1.SetToolTip(ComboDrive, "Escolha o drive de destino da cópia")
        ToolTip1.SetToolTip(DirListBox, "Escolha o sub-diretorio de destino da cópia")
        ToolTip1.SetToolTip(cmd_Diretorio, "Localiza drive e diretório(pasta)")
        ToolTip1.SetToolTip(fra_FotosImagens, "Escolha quais os arquivos deseja incluir nesta cópia")
        ToolTip1.SetToolTip(chk_Fotos, "Selecione esta opção para copiar os arquivos de fotografia")
        ToolTip1.SetToolTip(chk_Imagens, "Selecione esta opção para copiar os arquivos de imagens")
        ToolTip1.SetToolTip(fra_MsgEspaco, "Leia com atenção esta mensagem")
        ToolTip1.SetToolTip(lbl_MsgEspaco, "Leia com atenção esta mensagem")
        ToolTip1.SetToolTip(cmd_Copiar, "Copia o Banco de Dados ")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela cópia do Banco de Dados")
        ToolTip1.SetToolTip(cmd_SobeDiretorio, "Volta para diretorio imediatamente superior")
    End Sub

End Class
