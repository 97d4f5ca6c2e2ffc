' Lets the user browse drives and folders for an image file and stores the chosen folder and file
' name in the shared vag_ILGLOC and vag_ILGNOM. On load it starts in vag_ILGLOC if that folder
' exists, otherwise in vag_PATHDB. It fills the drive list, builds the folder tree, lists the
' image files and tries to reselect the stored name. Choosing a folder, or moving up, reloads the
' file list, and clicking a file shows a scaled preview. Select writes the folder and name, Clear
' resets them, and Cancel leaves them unchanged.
Imports System.IO
Imports RaltaZa.DirListBox
Friend Class frm_Logotipo
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' WithEvents is what wires DirListBox_AfterSelect below to this runtime-created tree.
    ''' </summary>
    Private WithEvents DirListBox As clsDirListBox
    ''' <summary>
    ''' Full path of the stored logo, built during load only for the existence check and the warning
    ''' text.
    ''' </summary>
    Dim LOGOTI As String

    Private Sub frm_Logotipo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim CONTA As Integer
        Dim Drive1 As String
        Dim Logot As String
        Dim logoloc As Boolean
        Dim DriveInfo As DriveInfo
        mdg_CentralizaFormulario(Me, 1)
        ' Both buttons stay off until a file is clicked or the stored logo is found in the list.
        cmd_Seleciona.Enabled = False
        cmd_Limpa.Enabled = False
        If Directory.Exists(vag_ILGLOC) Then
            ' Mid(...,1,3) keeps the drive root, e.g. "C:\Logos" gives "C:\"; later
            ' Mid(Drive1,1,2) gives "C:" to match the drive list.
            Drive1 = Mid(vag_ILGLOC, 1, 3)
            Logot = vag_ILGLOC
            logoloc = True
        Else
            Drive1 = Mid(vag_PATHDB, 1, 3)
            Logot = vag_PATHDB
            logoloc = False
        End If

        DriveInfo = New DriveInfo(Drive1)

        Dim driveList() As DriveInfo = DriveInfo.GetDrives()
        ComboDrive.Items.Clear()
        ' A drive is listed only if its root directory exists, so drives that are not ready are
        ' left out.
        For CONTA = 0 To driveList.Length - 1
            If Directory.Exists(driveList(CONTA).Name) Then
                ComboDrive.Items.Add(driveList(CONTA).Name)
            End If
        Next
        ' The tree is created in code and placed with fixed pixel coordinates, so designer changes
        ' to the layout won't move it.
        Me.DirListBox = New clsDirListBox(imIndex)
        Me.Controls.Add(DirListBox.TreeViewControl)
        With DirListBox.TreeViewControl
            .Top = 57
            .Left = 18
            .Height = 199
            .Width = 238
            .Visible = True
            .BringToFront()
            .ImageList = ImageList1
        End With
        ' Selecting a combo entry fires ComboDrive_SelectedIndexChanged, which opens the drive
        ' root; the Open call that follows must come after it so the tree ends on the start
        ' folder.
        LocalizaDrive(Mid(Drive1, 1, 2))

        DirListBox.Open("", Logot)

        ' The list must be filled before LocalizarLogo runs, because it searches the list items.
        LocalizaImages(Logot)
        If logoloc = True Then
            If Trim(vag_ILGNOM) <> "" Then
                ' Adds a separator only when missing, e.g. "C:\Logos" with "LOGO.BMP" gives
                ' "C:\Logos\LOGO.BMP".
                LOGOTI = IIf(Mid(Logot, Len(Logot), 1) = "\", Logot, Logot & "\")
                LOGOTI = LOGOTI & vag_ILGNOM
                If File.Exists(LOGOTI) Then
                    ' The file can exist yet not be matched, e.g. when its extension is not one of
                    ' the seven patterns LocalizaImages lists.
                    If Not LocalizarLogo() Then
                        LBL_Obs.Text = "Observação: arquivo do logotipo " & LOGOTI & " inexistente, copie novamente o aquivo do logotipo (*.bmp;*.ico;*.wmf;*.emf;*.gif;*.jpg) para o diretorio " & Me.DirListBox.GetAbsoluteDirectory
                        MsgBox("Logotipo inexistente.", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    Else
                        cmd_Limpa.Enabled = True
                    End If
                Else
                    LBL_Obs.Text = "Observação: arquivo do logotipo " & LOGOTI & " inexistente, copie novamente o aquivo do logotipo (*.bmp;*.ico;*.wmf;*.emf;*.gif;*.jpg) para o diretorio " & Me.DirListBox.GetAbsoluteDirectory
                    MsgBox("Logotipo inexistente.", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If
            Else
                ' With no stored name, the hint is shown only when there is something to choose.
                If FileList.Items.Count <> 0 Then
                    LBL_Obs.Text = "Observação: não existe nenhum logotipo selecionado, escolha um dos logotipos acima."
                End If
            End If
        Else
            MsgBox("Pasta do logotipo inexistente.", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        DirListBox.Nodes(0).Expand()

        Call ConfiguraToolTipText()

    End Sub

    Private Sub frm_Logotipo_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Points the main window's help at the "Logotipo" keyword each time this dialog gets
        ' focus.
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Logotipo")
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmd_Cancela_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancela.Click
        Me.Close()
    End Sub

    Private Sub cmd_Limpa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Limpa.Click
        ' Clearing means no logo: the location falls back to vag_PATHFI and the name becomes
        ' empty.
        vag_ILGLOC = vag_PATHFI
        vag_ILGNOM = ""
        Me.Close()
    End Sub

    Private Sub cmd_Seleciona_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Seleciona.Click
        Dim DIR As String
        ' With nothing selected, nothing is stored and the dialog stays open.
        If FileList.SelectedIndex < 0 Then Exit Sub
        DIR = Me.DirListBox.GetAbsoluteDirectory
        ' Drops one trailing backslash, e.g. "C:\Logos\" becomes "C:\Logos".
        If Mid(DIR, Len(DIR), 1) = "\" Then
            DIR = Mid(DIR, 1, Len(DIR) - 1)
        End If
        vag_ILGLOC = DIR
        ' The name is stored in upper case because LocalizarLogo compares vag_ILGNOM, as it is,
        ' against upper-cased list items; where file names are case-sensitive ("/" separator) it
        ' is kept as listed.
        vag_ILGNOM = IIf(IO.Path.DirectorySeparatorChar = "\", UCase(FileList.Items(FileList.SelectedIndex)), FileList.Items(FileList.SelectedIndex))
        Me.Close()
    End Sub

    Private Sub FileList_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileList.SelectedIndexChanged
        On Error GoTo TrataErro
        Dim dir, myfile As String
        LBL_Obs.Visible = False
        cmd_Seleciona.Enabled = True
        cmd_Limpa.Enabled = True

        myfile = (Trim$(FileList.Items(FileList.SelectedIndex)))
        dir = Me.DirListBox.GetAbsoluteDirectory

        If Mid(dir, Len(dir), 1) <> IO.Path.DirectorySeparatorChar Then
            dir = dir & IO.Path.DirectorySeparatorChar & myfile
        Else
            dir = dir & myfile
        End If
        ' Every load goes through TrocaImagem, so each earlier image is disposed before the next
        ' replaces it.
        TrocaImagem(System.Drawing.Image.FromFile(dir))

        Dim Logo_Largura As Object
        Dim Fator As Double, tam_logo As Double
        Dim Logo_Altura As Integer

        If myfile <> "" Then
            ' AutoSize makes the picture box take the image's natural size, which is then measured
            ' below.
            img_Logo.SizeMode = PictureBoxSizeMode.AutoSize
            img_Logo.Visible = False
            TrocaImagem(System.Drawing.Image.FromFile(dir))
            Logo_Altura = mdg_PixelsToTwips(img_Logo.Height)
            Logo_Largura = mdg_PixelsToTwips(img_Logo.Width)
            ' Each ratio is the overshoot past 1500 twips high or 6500 wide, or 1 if within. For a
            ' 3000 x 3250 twip image, Fator is 2 and tam_logo is 1, so both sides are halved to
            ' 1500 x 1625 and the caption reads 50%. Using the larger ratio keeps both limits and
            ' the aspect ratio.
            Fator = IIf(Logo_Altura / 1500 > 1, Logo_Altura / 1500, 1)
            tam_logo = IIf(Logo_Largura / 6500 > 1, Logo_Largura / 6500, 1)

            If Fator > tam_logo Then
                img_Logo.SizeMode = PictureBoxSizeMode.StretchImage
                img_Logo.Height = mdg_TwipsToPixels(Logo_Altura / Fator)
                img_Logo.Width = mdg_TwipsToPixels(Logo_Largura / Fator)
                frm_Visualizacao.Text = "Visualização (" & Format(100 / Fator, "##0") & "%)"
            Else
                img_Logo.SizeMode = PictureBoxSizeMode.StretchImage
                img_Logo.Height = mdg_TwipsToPixels(Logo_Altura / tam_logo)
                img_Logo.Width = mdg_TwipsToPixels(Logo_Largura / tam_logo)
                frm_Visualizacao.Text = "Visualização (" & Format(100 / tam_logo, "##0") & "%)"
            End If
            img_Logo.Visible = True
            TrocaImagem(System.Drawing.Image.FromFile(dir))
        Else
            TrocaImagem(Nothing)
            cmd_Seleciona.Enabled = False
        End If
        Exit Sub
TrataErro:
        ' When mdg_TrataErro returns True, Resume reruns the statement that failed; otherwise the
        ' message below is shown and the handler ends.
        Select Case mdg_TrataErro(Err.Number, Err.Description, "Logo")
            Case True
                Resume
        End Select
        MsgBox("Logotipo não recuperada.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Sub

    ''' <summary>
    ''' Swaps the preview image and disposes the old one, which releases the file that
    ''' Image.FromFile keeps open.
    ''' </summary>
    Private Sub TrocaImagem(ByVal novaImagem As System.Drawing.Image)
        Dim anterior As System.Drawing.Image = img_Logo.Image
        img_Logo.Image = novaImagem
        If anterior IsNot Nothing Then anterior.Dispose()
    End Sub

    ''' <summary>
    ''' Looks for vag_ILGNOM in the list and selects the first match, which fires
    ''' FileList_SelectedIndexChanged and previews it. Where the separator is a backslash, items are
    ''' upper-cased before comparing, to match how cmd_Seleciona_Click stores the name. It returns
    ''' True only on a match, and Clear is enabled only then.
    ''' </summary>
    Function LocalizarLogo() As Boolean
        Dim I As Short
        Dim retorno As Boolean

        retorno = False
        cmd_Limpa.Enabled = False
        'coloca a lista no posição invalida
        FileList.SelectedItem = False
        For I = 0 To FileList.Items.Count - 1
            If vag_ILGNOM = IIf(IO.Path.DirectorySeparatorChar = "\", UCase(FileList.Items(I)), FileList.Items(I)) Then
                retorno = True
                cmd_Limpa.Enabled = True
                FileList.SelectedIndex = I
                FileList.SetSelected(I, True)
                Exit For
            End If
        Next I
        LocalizarLogo = retorno

    End Function

    ''' <summary>
    ''' Rebuilds the list with file names only, grouped by extension in the order bmp, gif, jpg,
    ''' jpeg, ico, wmf, emf. Any earlier selection is lost, so callers that need it must run
    ''' LocalizarLogo afterwards.
    ''' </summary>
    Sub LocalizaImages(ByVal Diretorio As String)
        Dim di As New IO.DirectoryInfo(Diretorio)
        Dim aryFi() As IO.FileInfo
        Dim intCntr As Integer

        Me.FileList.Items.Clear()
        'Carrega Arquivos BMP
        aryFi = di.GetFiles("*.bmp")
        For intCntr = 0 To aryFi.Length - 1
            Me.FileList.Items.Add(aryFi(intCntr).Name)
        Next
        'Carrega Arquivos GIF
        aryFi = di.GetFiles("*.gif")
        For intCntr = 0 To aryFi.Length - 1
            Me.FileList.Items.Add(aryFi(intCntr).Name)
        Next
        'Carrega Arquivos JPG
        aryFi = di.GetFiles("*.jpg")
        For intCntr = 0 To aryFi.Length - 1
            Me.FileList.Items.Add(aryFi(intCntr).Name)
        Next
        'Carrega Arquivos JPEG
        aryFi = di.GetFiles("*.jpeg")
        For intCntr = 0 To aryFi.Length - 1
            Me.FileList.Items.Add(aryFi(intCntr).Name)
        Next
        'Carrega Arquivos ICO
        aryFi = di.GetFiles("*.ico")
        For intCntr = 0 To aryFi.Length - 1
            Me.FileList.Items.Add(aryFi(intCntr).Name)
        Next
        'Carrega Arquivos WMF
        aryFi = di.GetFiles("*.wmf")
        For intCntr = 0 To aryFi.Length - 1
            Me.FileList.Items.Add(aryFi(intCntr).Name)
        Next
        'Carrega Arquivos EMF
        aryFi = di.GetFiles("*.emf")
        For intCntr = 0 To aryFi.Length - 1
            Me.FileList.Items.Add(aryFi(intCntr).Name)
        Next

        ' An empty folder disables Select and shows where logo files should be copied.
        If FileList.Items.Count = 0 Then
            cmd_Seleciona.Enabled = False
            LBL_Obs.Enabled = True
            LBL_Obs.Text = "Observação: não existe nenhum logotipo, copie seu aquivo de logotipo (*.bmp;*.ico;*.wmf;*.emf;*.gif;*.jpg) para o diretorio " & Me.DirListBox.GetAbsoluteDirectory
        Else
            LBL_Obs.Enabled = False
        End If


    End Sub


    Private Sub ComboDrive_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles ComboDrive.SelectedIndexChanged
        On Error GoTo TrataErro
        ' Opening a drive that is not ready raises an error, which is reported here without
        ' closing the dialog.
        Me.DirListBox.Open("", ComboDrive.Items(ComboDrive.SelectedIndex))
        DirListBox.Nodes(0).Expand()
        Exit Sub
TrataErro:
        MsgBox("Drive não está pronto!" & vbCrLf & "Erro: " & Err.Description & " (" & Err.Number & ")", _
         MsgBoxStyle.Critical, "ATENÇÃO")
        Exit Sub

    End Sub

    ''' <summary>
    ''' Compares the first two characters of each upper-cased entry, e.g. "C:" against "C:\", and
    ''' falls back to the first drive when none matches.
    ''' </summary>
    Private Sub LocalizaDrive(ByVal Drive As String)
        Dim Conta As Short
        Dim drive_achado As Boolean

        drive_achado = False
        For Conta = 0 To ComboDrive.Items.Count - 1
            If Drive = Mid(UCase(ComboDrive.Items(Conta)), 1, 2) Then
                ComboDrive.SelectedIndex = Conta
                drive_achado = True
                Exit For
            End If
        Next
        If drive_achado = False Then
            ComboDrive.SelectedIndex = 0
        End If
    End Sub

    Private Sub DirListBox_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles DirListBox.AfterSelect
        Dim direct As String
        direct = Me.DirListBox.GetAbsoluteDirectory

        ' Makes sure the path ends in a separator before the list is reloaded and the stored logo
        ' is searched for again.
        If Microsoft.VisualBasic.Right(direct, 1) = IO.Path.DirectorySeparatorChar Then
            direct = direct
        Else
            direct = direct & "\"
        End If

        LocalizaImages(direct)

        Call LocalizarLogo()
    End Sub

    ''' <summary>
    ''' Moves up one folder by trimming characters from the end until the path ends with a
    ''' separator. For example, "C:\Logos\Novos" becomes "C:\Logos\". At most Len-2 characters are
    ''' removed, so at least two are kept.
    ''' </summary>
    Private Sub cmd_SobeDiretorio_Click(sender As Object, e As EventArgs) Handles cmd_SobeDiretorio.Click
        Dim direct As String
        Dim CONTA As Integer

        direct = Me.DirListBox.GetAbsoluteDirectory
        For CONTA = 0 To Len(direct) - 3
            If Mid(direct, Len(direct), 1) <> IO.Path.DirectorySeparatorChar Then
                direct = Mid(direct, 1, Len(direct) - 1)
            Else
                Exit For
            End If
        Next

        Me.DirListBox.Open("", direct)
        DirListBox.Nodes(0).Expand()

        ' Only the list is reloaded here; the stored logo is not reselected, unlike in
        ' DirListBox_AfterSelect.
        LocalizaImages(direct)

    End Sub

    Sub ConfiguraToolTipText()
        ToolTip1.SetToolTip(ComboDrive, "Escolha o drive o qual está localizado o logotipo")
        ToolTip1.SetToolTip(DirListBox, "Escolha o diretório aonde está localizado o logotipo")
        ToolTip1.SetToolTip(FileList, "Escolha um dos arquivos de logotipo")
        ToolTip1.SetToolTip(cmd_Cancela, "Cancela seleção do logotipo")
        ToolTip1.SetToolTip(cmd_Limpa, "Limpa seleção do logotipo")
        ToolTip1.SetToolTip(cmd_Seleciona, "Seleciona logotipo escolhido")
        ToolTip1.SetToolTip(cmd_SobeDiretorio, "Volta para diretorio imediatamente superior")
    End Sub

End Class
