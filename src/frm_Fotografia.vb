' Lets the user pick a photo, record image or consent-form scan for the form named in vag_FORCOR,
' from disk, the clipboard or a DirectShow camera, and hands the choice back to that form. Load
' fills the drive combo and folder tree, lists the image files and starts the camera. Activated
' copies the caller's current picture into the img_Foto preview. Camera frames reach the
' PictureBox preview through CAPTURAR, and Fotografar copies that frame into img_Foto. Selecting
' saves the preview as IMAGEM.<vag_FORCOR> in the application folder and points the caller's
' picture at it; the TCTD case instead copies it to its own .fot file.
Option Strict Off
Option Explicit On

Imports System.IO
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports RaltaZa.DirListBox

Friend Class frm_Fotografia
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Folder tree shown on the first tab; its current folder drives the file list through
    ''' AfterSelect and the up-folder and browse buttons.
    ''' </summary>
    Private WithEvents DirListBox As clsDirListBox
    ''' <summary>
    ''' Not placed on the form; holds the device moniker strings in the same order as the names in
    ''' cbo_ListaDispositivosCamera.
    ''' </summary>
    Public ListaDispositivosCamera As New System.Windows.Forms.ListBox
    ''' <summary>
    ''' True once carregaDispositivos found at least one camera; the camera combo handler and
    ''' LigaCamera do nothing while it is False.
    ''' </summary>
    Dim ExistemDispositivos As Boolean = False
    ''' <summary>
    ''' Set by LigaCamera and cleared by DesligaCamera; IniciaCamera returns it, so its value
    ''' depends on the combo event having started the camera.
    ''' </summary>
    Dim CameraIniciada As Boolean = False

    Dim DispositivosDeVideo As AForge.Video.DirectShow.FilterInfoCollection
    Dim VideoSource As AForge.Video.DirectShow.VideoCaptureDevice
    ''' <summary>
    ''' Latest camera frame, set by CAPTURAR on the form's thread.
    ''' </summary>
    Private BMP As Bitmap
    ''' <summary>
    ''' Destination of a consent scan: vag_PATHFO, then "\T", then vag_PCTCTD and ".fot"; rebuilt
    ''' before each use.
    ''' </summary>
    Dim TCTD As String
    ''' <summary>
    ''' Word used in the error messages ("foto", "imagem" or "TCTD"), set by Activated from
    ''' vag_FORCOR.
    ''' </summary>
    Dim TipImg As String

    ''' <summary>
    ''' Sets up browsing in the folder vag_PATHFI, or in vag_PATHDB when vag_PATHFI does not exist,
    ''' then detects and starts the camera and sets the tooltips.
    ''' </summary>
    Private Sub frm_Fotografia_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim X As Integer
        Dim Drv, Unidade_Selecionada As String
        Dim Usa_PathFI As Boolean
        Dim Drv_Selecionado As System.IO.DriveInfo
        Dim Unidades As System.IO.DriveInfo()

        FuncoesDiversas.mdg_CentralizaFormulario(Me, 1)

        cmd_Seleciona.Enabled = False
        cmd_Limpa.Enabled = False

        If Directory.Exists(DeclaraVariaveisGlobais.vag_PATHFI) Then
            ' The first three characters are taken as the drive root, e.g. "D:\Dados" gives "D:\",
            ' and LocalizaDrive later receives "D:".
            Drv = Mid(vag_PATHFI, 1, 3)
            Unidade_Selecionada = vag_PATHFI
            Usa_PathFI = True
        Else
            Drv = Mid(vag_PATHDB, 1, 3)
            Unidade_Selecionada = vag_PATHDB
            Usa_PathFI = False
        End If

        Drv_Selecionado = New System.IO.DriveInfo(Drv)

        Unidades = System.IO.DriveInfo.GetDrives

        ' Only drives whose root directory can be reached are listed, so drives that are not ready
        ' are left out.
        ComboDrive.Items.Clear()
        For X = 0 To Unidades.Length - 1
            If System.IO.Directory.Exists(Unidades(X).Name) Then ComboDrive.Items.Add((Unidades(X).Name))
        Next

        DirListBox = New clsDirListBox(RaltaZa.DirListBox.imIndex)

        ' The tree is created in code, so its position, size and icons are set here on the first
        ' tab page.
        _SSTab1_TabPage0.Controls.Add(DirListBox.TreeViewControl)
        With DirListBox.TreeViewControl
            .Top = 74
            .Left = 17
            .Height = 220
            .Width = 192
            .Visible = True
            .BringToFront()
            .ImageList = ImageList1
        End With
        ' Selecting the drive fires ComboDrive_SelectedIndexChanged, which opens the tree at the
        ' drive root; the Open call that follows must come after it so that the chosen folder
        ' wins.
        LocalizaDrive(Mid(Drv, 1, 2))
        DirListBox.Open("", Unidade_Selecionada)
        LocalizarImages(Unidade_Selecionada)
        DirListBox.Nodes.Item(0).Expand()

        DeclaraVariaveisGlobais.vag_TEMCAM = False
        DeclaraVariaveisGlobais.vag_LIGCAM = False

        img_Foto.Image = Nothing

        ' IniciaCamera fills the device list and, by selecting an entry, already starts the
        ' camera; LigaCamera then only confirms it, since it skips Start while the source runs.
        If IniciaCamera() Then
            LabelNenhumaCamera.Visible = False
            DeclaraVariaveisGlobais.vag_TEMCAM = True
            cmd_SalvaCameraPadrao.Visible = True
        Else
            LabelNenhumaCamera.Visible = True
            DeclaraVariaveisGlobais.vag_TEMCAM = False
            cmd_SalvaCameraPadrao.Visible = False
        End If

        If DeclaraVariaveisGlobais.vag_TEMCAM Then

            If LigaCamera() Then
                LabelNenhumaCamera.Visible = False
                DeclaraVariaveisGlobais.vag_LIGCAM = True
            Else
                LabelNenhumaCamera.Visible = True
                DeclaraVariaveisGlobais.vag_LIGCAM = False
            End If

        End If

        ConfiguraToolTipText()

    End Sub

    Private Sub frm_Fotografia_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        ' Runs on every activation, not only the first. The calling control's image fills the
        ' preview only while it is empty, as Load leaves it, so a picture the user chose stays
        ' after returning from the full-size viewer.
        Select Case DeclaraVariaveisGlobais.vag_FORCOR

            Case "PAC"
                Me.Text = "Fotografia do Paciente"
                Me.TipImg = "foto"
                frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Fotografia")
                SSTab1.SelectTab(1)
                If Not IsNothing(frm_Pacientes.img_FOTPAC.Image) And IsNothing(img_Foto.Image) Then
                    img_Foto.Image = frm_Pacientes.img_FOTPAC.Image
                End If

            Case "PR1"
                Me.Text = "Imagem do Paciente"
                Me.TipImg = "imagem"
                frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Imagem")
                SSTab1.SelectTab(0)
                If Not IsNothing(frm_Prontuarios1.img_IMAGEM.Image) And IsNothing(img_Foto.Image) Then
                    img_Foto.Image = frm_Prontuarios1.img_IMAGEM.Image
                End If

            Case "PR2"
                Me.Text = "Imagem do Paciente"
                Me.TipImg = "imagem"
                frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Imagem")
                SSTab1.SelectTab(0)
                If Not IsNothing(frm_Prontuarios2.img_IMAGEM.Image) And IsNothing(img_Foto.Image) Then
                    img_Foto.Image = frm_Prontuarios2.img_IMAGEM.Image
                End If

            Case "DIV"
                Me.Text = "Imagem Diversa"
                Me.TipImg = "imagem"
                frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Imagem Diversa")
                SSTab1.SelectTab(0)
                If Not IsNothing(frm_ImagensDiversas.img_IMAGEM.Image) And IsNothing(img_Foto.Image) Then
                    img_Foto.Image = frm_ImagensDiversas.img_IMAGEM.Image
                End If

            Case "TCTD"
                Me.Text = "Termo de Consentimento de Tratamento de Dados - TCTD"
                Me.TipImg = "TCTD"
                frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "TCTD")
                SSTab1.SelectTab(0)
                If Not IsNothing(frm_Pacientes.img_TCTD.Image) And IsNothing(img_Foto.Image) Then
                    img_Foto.Image = frm_Pacientes.img_TCTD.Image
                End If

        End Select

        ' Button states follow the preview: with no picture there is nothing to select, clear,
        ' copy or edit.
        If Not IsNothing(img_Foto.Image) Then
            lbl_Obs.Visible = False
            cmd_Limpa.Enabled = True
            cmd_Seleciona.Enabled = True
            cmd_Copiar.Enabled = True
            HabilitaDesbilitaControlesImagem(True)
        Else
            lbl_Obs.Visible = True
            cmd_Limpa.Enabled = False
            cmd_Seleciona.Enabled = False
            cmd_Copiar.Enabled = False
            HabilitaDesbilitaControlesImagem(False)
        End If

        ' Runs after HabilitaDesbilitaControlesImagem, which always turns Paste on, so here the
        ' clipboard content decides the Paste button.
        If My.Computer.Clipboard.ContainsImage() Then
            cmd_Colar.Enabled = True
        Else
            cmd_Colar.Enabled = False
        End If

        ' Capture needs both a detected and a running camera.
        If DeclaraVariaveisGlobais.vag_TEMCAM And DeclaraVariaveisGlobais.vag_LIGCAM Then
            cmd_Fotografar.Enabled = True
            cmd_Formatar.Enabled = True
        Else
            cmd_Fotografar.Enabled = False
            cmd_Formatar.Enabled = False
        End If

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' The camera is stopped only when it was found and started; otherwise the clipboard is left as
    ''' is.
    ''' </summary>
    Private Sub frm_Fotografia_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Cursor.Current = Cursors.Default

        If DeclaraVariaveisGlobais.vag_TEMCAM And DeclaraVariaveisGlobais.vag_LIGCAM Then
            My.Computer.Clipboard.Clear()
            DesligaCamera()
        End If

    End Sub

    ''' <summary>
    ''' Loads the clicked file into the preview.
    ''' </summary>
    Private Sub FileList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileList.SelectedIndexChanged

        Cursor.Current = Cursors.WaitCursor
        On Error GoTo Erro_Foto_SelectedIndexChanged

        Dim File, Dir, Pasta As String

        File = Trim(FileList.Items.Item(FileList.SelectedIndex))
        Dir = DirListBox.GetAbsoluteDirectory

        ' Adds the separator only when the folder lacks one, e.g. "C:\Fotos" plus "a.jpg" gives
        ' "C:\Fotos\a.jpg", while "C:\" gives "C:\a.jpg".
        If Mid(Dir, Len(Dir), 1) <> "\" Then
            Pasta = Dir & "\" & File
        Else
            Pasta = Dir & File
        End If

        ' A Bitmap built from a path keeps that file open while the image is alive. GDI+ takes
        ' the path as it is, so "\" becomes the system's separator.
        img_Foto.Image = New Bitmap(Pasta.Replace("\", Path.DirectorySeparatorChar))

        If Not IsNothing(img_Foto.Image.Height) Then
            lbl_Obs.Visible = False
            cmd_Limpa.Enabled = True
            cmd_Seleciona.Enabled = True
            HabilitaDesbilitaControlesImagem(True)
        Else
            lbl_Obs.Visible = True
            cmd_Limpa.Enabled = False
            cmd_Seleciona.Enabled = False
            HabilitaDesbilitaControlesImagem(False)
        End If

        Cursor.Current = Cursors.Default

        Exit Sub

Erro_Foto_SelectedIndexChanged:
        Cursor.Current = Cursors.Default
        ' When mdg_TrataErro returns True the failing statement is run again through Resume;
        ' otherwise the user gets a message and the preview keeps what it had.
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Foto/Imagem") Then
            Resume
        End If

        MsgBox(TipImg & " não recuperada.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Sub

    ''' <summary>
    ''' Double-click confirms the preview as the result and closes the form, following the same
    ''' steps as cmd_Seleciona_Click.
    ''' </summary>
    Private Sub FileList_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileList.DoubleClick

        On Error GoTo Erro_Foto_DobleClick

        Dim File, Diretorio, Pasta As String

        File = Trim(FileList.Items.Item(FileList.SelectedIndex))
        Diretorio = DirListBox.GetAbsoluteDirectory

        If Mid(Diretorio, Len(Diretorio), 1) <> "\" Then
            Pasta = Diretorio & "\" & File
        Else
            Pasta = Diretorio & File
        End If

        ' The file name carries the caller code as its extension, e.g. "PAC" gives IMAGEM.PAC in
        ' the application folder, so each calling form has its own file.
        img_Foto.Image.Save(Path.Combine(My.Application.Info.DirectoryPath, "IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR))

        Select Case DeclaraVariaveisGlobais.vag_FORCOR

            Case "PAC"
                frm_Pacientes.img_FOTPAC.ImageLocation = My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR

            Case "PR1"
                frm_Prontuarios1.img_IMAGEM.ImageLocation = My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR

            Case "PR2"
                frm_Prontuarios2.img_IMAGEM.ImageLocation = My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR

            Case "DIV"
                frm_ImagensDiversas.img_IMAGEM.ImageLocation = My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR

            Case "TCTD"
                ' The consent scan is not handed over by ImageLocation; the temporary file is
                ' copied to the patient's .fot file and then deleted.
                TCTD = DeclaraVariaveisGlobais.vag_PATHFO & "\T" & DeclaraVariaveisGlobais.vag_PCTCTD & ".fot"
                If Not IsNothing(img_Foto.Image) Then
                    If Dir(My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR, FileAttribute.Normal) <> "" Then
                        FileCopy(My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR, TCTD)
                        Kill(My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR)
                    End If
                Else
                    If Dir(TCTD, FileAttribute.Normal) <> "" Then
                        Kill(TCTD)
                    End If
                End If
        End Select
        Me.Close()

        Exit Sub

Erro_Foto_DobleClick:
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, TipImg) Then
            Resume
        End If

        MsgBox(TipImg & " não recuperada.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Sub

    Private Sub cmd_Formatar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Formatar.Click

        FormatarCamera()

    End Sub

    ''' <summary>
    ''' Switching cameras stops the current source, enumerates the devices again and opens the one
    ''' at the chosen combo position, wiring its frames to CAPTURAR.
    ''' </summary>
    Private Sub cbo_ListaDispositivosCamera_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbo_ListaDispositivosCamera.SelectedIndexChanged

        If ExistemDispositivos Then

            DesligaCamera()

            Dim DispositivosDeVideo As AForge.Video.DirectShow.FilterInfoCollection
            DispositivosDeVideo = New AForge.Video.DirectShow.FilterInfoCollection(AForge.Video.DirectShow.FilterCategory.VideoInputDevice)

            If Not IsDBNull(DispositivosDeVideo) And DispositivosDeVideo.Count > 0 Then

                ' The combo index is used directly as an index into the fresh device list, relying
                ' on both listing the devices in the same order.
                VideoSource = New AForge.Video.DirectShow.VideoCaptureDevice(DispositivosDeVideo(cbo_ListaDispositivosCamera.SelectedIndex).MonikerString)
                AddHandler VideoSource.NewFrame, AddressOf CAPTURAR

                LigaCamera()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Saves the chosen position; IniciaCamera reads vag_CAMPAD on the next start.
    ''' </summary>
    Private Sub cmd_SalvaCameraPadrao_Click(sender As Object, e As EventArgs) Handles cmd_SalvaCameraPadrao.Click

        vag_CAMPAD = cbo_ListaDispositivosCamera.SelectedIndex
        FuncoesInicializacao.mdg_ConfiguracoesSalvar()

    End Sub

    Private Sub cmd_Fotografar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fotografar.Click

        On Error GoTo Erro_Fotografar

        Cursor.Current = Cursors.WaitCursor

        ' Takes the frame currently shown in the live preview; CAPTURAR keeps that frame from
        ' being disposed.
        CopiarImagemCamera()

        If Not IsNothing(img_Foto.Image) Then
            lbl_Obs.Visible = False
            cmd_Limpa.Enabled = True
            cmd_Seleciona.Enabled = True
            cmd_Copiar.Enabled = True
            HabilitaDesbilitaControlesImagem(True)
        Else
            lbl_Obs.Visible = True
            cmd_Limpa.Enabled = False
            cmd_Seleciona.Enabled = False
            cmd_Copiar.Enabled = False
            HabilitaDesbilitaControlesImagem(False)
        End If

        Cursor.Current = Cursors.Default

        Exit Sub

Erro_Fotografar:
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, TipImg) Then
            Resume
        End If

        MsgBox(TipImg & " não recuperada.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Sub

    ''' <summary>
    ''' Errors are ignored; GetImage returns Nothing when the clipboard holds no image, which leads
    ''' to the empty-preview states below.
    ''' </summary>
    Private Sub cmd_Colar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Colar.Click

        On Error Resume Next

        img_Foto.Image = My.Computer.Clipboard.GetImage

        If Not IsNothing(img_Foto.Image) Then
            lbl_Obs.Visible = False
            cmd_Limpa.Enabled = True
            cmd_Seleciona.Enabled = True
            cmd_Copiar.Enabled = True
            HabilitaDesbilitaControlesImagem(True)
        Else
            lbl_Obs.Visible = True
            cmd_Limpa.Enabled = False
            cmd_Seleciona.Enabled = False
            cmd_Copiar.Enabled = False
            HabilitaDesbilitaControlesImagem(False)
        End If

    End Sub

    ''' <summary>
    ''' Clearing first leaves the clipboard empty when SetImage fails, for instance with no preview
    ''' image.
    ''' </summary>
    Private Sub cmd_Copiar_Click(sender As Object, e As EventArgs) Handles cmd_Copiar.Click

        On Error Resume Next
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetImage(img_Foto.Image)

    End Sub

    Private Sub cmd_Girar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Girar.Click

        On Error Resume Next

    End Sub

    Private Sub cmd_Reduzir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Reduzir.Click

        On Error Resume Next

    End Sub

    Private Sub cmd_Ampliar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Ampliar.Click

        On Error Resume Next

    End Sub

    Private Sub cmd_FlipVertical_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_FlipVertical.Click

        On Error Resume Next

    End Sub

    Private Sub cmd_FlipHorizontal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_FlipHorizontal.Click

        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Shows the preview full size by saving it to IMAGEM.VIS and passing that path through
    ''' vag_IMAGEM to frm_VisualizaImagens.
    ''' </summary>
    Private Sub img_Foto_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_Foto.Click

        On Error Resume Next

        Dim Arquivo_VIS As String

        img_Foto.Image.Save(Path.Combine(My.Application.Info.DirectoryPath, "IMAGEM.VIS"))
        Arquivo_VIS = My.Application.Info.DirectoryPath & "\IMAGEM.VIS"

        ' The viewer is opened only when the file exists; the save above may fail without notice
        ' under Resume Next.
        If Dir(Arquivo_VIS, FileAttribute.Normal) <> "" Then

            DeclaraVariaveisGlobais.vag_IMAGEM = Arquivo_VIS
            FuncoesDiversas.mdg_LerFormulario(frm_VisualizaImagens, 1, 9)

        End If

    End Sub

    ''' <summary>
    ''' Hands the preview back to the caller through IMAGEM.&lt;vag_FORCOR&gt; (or the .fot file for
    ''' TCTD) and closes the form.
    ''' </summary>
    Private Sub cmd_Seleciona_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Seleciona.Click

        On Error GoTo Erro_Seleciona

        img_Foto.Image.Save(Path.Combine(My.Application.Info.DirectoryPath, "IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR))

        Select Case DeclaraVariaveisGlobais.vag_FORCOR

            Case "PAC"
                frm_Pacientes.img_FOTPAC.ImageLocation = My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR

            Case "PR1"
                frm_Prontuarios1.img_IMAGEM.ImageLocation = My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR

            Case "PR2"
                frm_Prontuarios2.img_IMAGEM.ImageLocation = My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR

            Case "DIV"
                frm_ImagensDiversas.img_IMAGEM.ImageLocation = My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR

            ' With a preview the temporary file replaces the consent file; with none the existing
            ' consent file is deleted.
            Case "TCTD"
                TCTD = DeclaraVariaveisGlobais.vag_PATHFO & "\T" & DeclaraVariaveisGlobais.vag_PCTCTD & ".fot"
                If Not IsNothing(img_Foto.Image) Then
                    If Dir(My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR, FileAttribute.Normal) <> "" Then
                        FileCopy(My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR, TCTD)
                        Kill(My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR)
                    End If
                Else
                    If Dir(TCTD, FileAttribute.Normal) <> "" Then
                        Kill(TCTD)
                    End If
                End If
        End Select
        Me.Close()

        Exit Sub

Erro_Seleciona:
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, TipImg) Then
            Resume
        End If

        MsgBox(TipImg & " não recuperada.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Sub

    ''' <summary>
    ''' Clears the caller's picture and closes the form; the temporary IMAGEM.&lt;vag_FORCOR&gt;
    ''' file is deleted first whatever the caller.
    ''' </summary>
    Private Sub cmd_Limpa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Limpa.Click

        On Error GoTo Erro_Limpa

        If Dir(My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR, FileAttribute.Normal) <> "" Then
            Kill(My.Application.Info.DirectoryPath & "\IMAGEM." & DeclaraVariaveisGlobais.vag_FORCOR)
        End If

        Select Case DeclaraVariaveisGlobais.vag_FORCOR

            Case "PAC"
                frm_Pacientes.img_FOTPAC.Image = Nothing

            Case "PR1"
                frm_Prontuarios1.img_IMAGEM.Image = Nothing

            Case "PR2"
                frm_Prontuarios2.img_IMAGEM.Image = Nothing

            Case "DIV"
                frm_ImagensDiversas.img_IMAGEM.Image = Nothing

            ' The consent file is deleted only after the user confirms; No is the default button.
            ' The preview is cleared and repainted before the delete.
            Case "TCTD"
                TCTD = DeclaraVariaveisGlobais.vag_PATHFO & "\T" & DeclaraVariaveisGlobais.vag_PCTCTD & ".fot"
                If Dir(TCTD, FileAttribute.Normal) <> "" Then
                    If MsgBox("Confirma exclusão do Termo do Paciente ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                        img_Foto.ImageLocation = ""
                        img_Foto.Refresh()
                        Kill(TCTD)
                    End If
                End If
        End Select
        Me.Close()

        Exit Sub

Erro_Limpa:
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, TipImg) Then
            Resume
        End If

        MsgBox(TipImg & " não recuperada.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Sub

    Private Sub cmd_Cancela_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancela.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Turns the edit buttons on or off together; Paste is turned on regardless of the argument.
    ''' </summary>
    Public Sub HabilitaDesbilitaControlesImagem(ByRef Habilita As Boolean)

        cmd_Colar.Enabled = True
        cmd_Girar.Enabled = Habilita
        cmd_Reduzir.Enabled = Habilita
        cmd_Ampliar.Enabled = Habilita
        cmd_FlipVertical.Enabled = Habilita
        cmd_FlipHorizontal.Enabled = Habilita

    End Sub

    ''' <summary>
    ''' Returns True only when selecting a combo entry has started the camera, since the
    ''' SelectedIndexChanged handler runs LigaCamera and sets CameraIniciada.
    ''' </summary>
    Public Function IniciaCamera() As Boolean

        On Error GoTo Erro_IniciaCamera

        'inicia dispositivos de captura
        carregaDispositivos()

        'habilita dispositivos de câmera caso exisitam dispositivos

        If DispositivosDeVideo.Count > 0 Then

            ExistemDispositivos = True

            ' A saved default that is out of range falls back to the first camera, e.g. vag_CAMPAD
            ' = 2 with two cameras gives index 0. After carregaDispositivos cleared the combo its
            ' index is -1, so this assignment always fires the change event.
            If vag_CAMPAD < DispositivosDeVideo.Count Then

                cbo_ListaDispositivosCamera.SelectedIndex = vag_CAMPAD

            Else

                cbo_ListaDispositivosCamera.SelectedIndex = 0

            End If

        Else

            ExistemDispositivos = False
            ' With no camera both lists get one message line, and selecting it fires the combo
            ' handler, which does nothing because ExistemDispositivos is False.
            ListaDispositivosCamera.Items.Add("nao tem Dispositivo de Captura instalado.")

            cbo_ListaDispositivosCamera.Items.Add("nao tem Dispositivo de Captura instalado.")
            cbo_ListaDispositivosCamera.SelectedIndex = 0

            CameraIniciada = False

        End If

        ' Normal exit returns here, so the error label below runs only on an error.
        Return CameraIniciada

Erro_IniciaCamera:
        Return False

    End Function

    Private Sub VideoSource_Newframe(sender As Object, eventArgs As NewFrameEventArgs)

        CAPTURAR(sender, eventArgs)

    End Sub

    Private Sub CAPTURAR(sender As Object, eventArgs As NewFrameEventArgs)

        ' AForge reuses the frame after the handler returns, so each consumer keeps its own clone.
        ' The handler runs on the capture thread, so the clones are handed to the form's thread,
        ' which disposes the frames they replace (not the one img_Foto keeps as the photo).
        Dim Quadro As Bitmap = eventArgs.Frame.Clone, Imagem As Bitmap = eventArgs.Frame.Clone
        Me.BeginInvoke(Sub()
                           If BMP IsNot Nothing Then BMP.Dispose()
                           BMP = Quadro
                           If PictureBox.Image IsNot Nothing AndAlso PictureBox.Image IsNot img_Foto.Image Then PictureBox.Image.Dispose()
                           PictureBox.Image = Imagem
                       End Sub)

    End Sub

    ''' <summary>
    ''' Enumerates video input devices, filling the combo with names and ListaDispositivosCamera
    ''' with monikers at matching positions; the field DispositivosDeVideo keeps the list for
    ''' IniciaCamera's count.
    ''' </summary>
    Public Function carregaDispositivos() As Integer

        ListaDispositivosCamera.Items.Clear()
        cbo_ListaDispositivosCamera.Items.Clear()

        'INICIALIZA O OBJETO DispositivosDeVideo
        DispositivosDeVideo = New AForge.Video.DirectShow.FilterInfoCollection(AForge.Video.DirectShow.FilterCategory.VideoInputDevice)

        If DispositivosDeVideo.Count <> 0 Then

            Dim contador As Integer
            Dim NomeDispositivo As String

            ' The counter runs from 1 to Count, so each item is read at contador - 1.
            For contador = 1 To DispositivosDeVideo.Count
                NomeDispositivo = DispositivosDeVideo(contador - 1).Name
                cbo_ListaDispositivosCamera.Items.Add(NomeDispositivo)

                ListaDispositivosCamera.Items.Add(DispositivosDeVideo(contador - 1).MonikerString)
            Next

        End If

    End Function

    ''' <summary>
    ''' Starts the selected source when devices exist and records the outcome in CameraIniciada;
    ''' calling it while the source runs only returns True.
    ''' </summary>
    Function LigaCamera() As Boolean

        LigaCamera = False

        If ExistemDispositivos Then

            If VideoSource.IsRunning = False Then
                VideoSource.Start()
            End If

            LigaCamera = True

        End If

        CameraIniciada = LigaCamera

        Return LigaCamera

    End Function

    ''' <summary>
    ''' Stops the source only when it was started here and still runs; CameraIniciada is cleared in
    ''' every case.
    ''' </summary>
    Function DesligaCamera() As Boolean
        If ExistemDispositivos = True And CameraIniciada = True Then
            If VideoSource.IsRunning = True Then
                VideoSource.Stop()

            End If
        End If

        CameraIniciada = False

    End Function

    Sub FormatarCamera()

    End Sub

    ''' <summary>
    ''' Assigns the same Bitmap object the live preview shows, without a copy; CAPTURAR checks for
    ''' this and leaves that frame undisposed when the next one arrives.
    ''' </summary>
    Sub CopiarImagemCamera()

        img_Foto.Image = PictureBox.Image

    End Sub

    ''' <summary>
    ''' Lists the image files of one folder, one extension pattern at a time, so names are grouped
    ''' by type in the order bmp, gif, jpg, jpeg, ico, wmf, emf.
    ''' </summary>
    Sub LocalizarImages(ByVal Diretorio As String)

        Dim i As Integer
        Dim D_Imagen As DirectoryInfo
        Dim Lista_Fotos As FileInfo()

        D_Imagen = New DirectoryInfo(Diretorio)
        FileList.Items.Clear()

        Lista_Fotos = D_Imagen.GetFiles("*.bmp")
        For i = 0 To Lista_Fotos.Length - 1
            FileList.Items.Add(Lista_Fotos(i).Name)
        Next

        Lista_Fotos = D_Imagen.GetFiles("*.gif")
        For i = 0 To Lista_Fotos.Length - 1
            FileList.Items.Add(Lista_Fotos(i).Name)
        Next

        Lista_Fotos = D_Imagen.GetFiles("*.jpg")
        For i = 0 To Lista_Fotos.Length - 1
            FileList.Items.Add(Lista_Fotos(i).Name)
        Next

        Lista_Fotos = D_Imagen.GetFiles("*.jpeg")
        For i = 0 To Lista_Fotos.Length - 1
            FileList.Items.Add(Lista_Fotos(i).Name)
        Next

        Lista_Fotos = D_Imagen.GetFiles("*.ico")
        For i = 0 To Lista_Fotos.Length - 1
            FileList.Items.Add(Lista_Fotos(i).Name)
        Next

        Lista_Fotos = D_Imagen.GetFiles("*.wmf")
        For i = 0 To Lista_Fotos.Length - 1
            FileList.Items.Add(Lista_Fotos(i).Name)
        Next

        Lista_Fotos = D_Imagen.GetFiles("*.emf")
        For i = 0 To Lista_Fotos.Length - 1
            FileList.Items.Add(Lista_Fotos(i).Name)
        Next

        ' An empty folder disables Select and puts a hint in lbl_Obs naming the tree's current
        ' folder; a later folder with files does not change that text back.
        If FileList.Items.Count = 0 Then
            cmd_Seleciona.Enabled = False
            lbl_Obs.Text = "Observação: não existe nenhum logotipo, copie seu aquivo de logotipo (*.bmp;*.ico;*.wmf;*.emf;*.gif;*.jpg) para o diretorio " & DirListBox.GetAbsoluteDirectory

        End If

    End Sub

    ''' <summary>
    ''' Opens the tree at the selected drive's root and expands it.
    ''' </summary>
    Private Sub ComboDrive_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboDrive.SelectedIndexChanged

        On Error GoTo Erro_Combo_Drive

        DirListBox.Open("", CStr(ComboDrive.Items.Item(ComboDrive.SelectedIndex)))
        DirListBox.Nodes.Item(0).Expand()

        Exit Sub

' A drive that is not ready shows the error, and Resume Next carries on with the statement after
' the failing one.
Erro_Combo_Drive:
        MsgBox("Drive não está pronto!" & vbCr & "Erro: " & Err.Description & " (" & Err.Number & ")", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Resume Next

    End Sub

    ''' <summary>
    ''' Selects the combo entry whose first two characters, uppercased, equal the argument, e.g.
    ''' "D:" matches "D:\"; only the entry is uppercased, not the argument.
    ''' </summary>
    Private Sub LocalizaDrive(ByVal Drive As String)

        Dim i As Short
        Dim Achou As Boolean

        Achou = False

        For i = 0 To ComboDrive.Items.Count - 1
            If Drive = Mid(UCase(ComboDrive.Items(i)), 1, 2) Then
                ComboDrive.SelectedIndex = i
                Achou = True
                Exit For
            End If
        Next

        ' With no match the first drive is selected, which fires the combo handler and opens that
        ' drive.
        If Achou = False Then
            ComboDrive.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Refreshes the file list for the folder the user picked in the tree.
    ''' </summary>
    Private Sub DirListBox_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles DirListBox.AfterSelect

        Dim Arquivo As String

        Arquivo = DirListBox.GetAbsoluteDirectory

        ' A trailing "\" is added unless the path ends with ":\", e.g. "C:\Fotos" becomes
        ' "C:\Fotos\" and "C:\" stays as it is.
        If Mid(Arquivo, Len(Arquivo) - 1, 2) <> ":\" Then
            Arquivo = Arquivo & "\"
        Else
            Arquivo = Arquivo
        End If

        LocalizarImages(Arquivo)

    End Sub

    ''' <summary>
    ''' Goes to the parent folder by cutting characters from the end until the last one is "\".
    ''' </summary>
    Private Sub cmd_SobeDiretorio_Click(sender As Object, e As EventArgs) Handles cmd_SobeDiretorio.Click

        Dim Arquivo As String
        Dim i As Int32

        Arquivo = DirListBox.GetAbsoluteDirectory()
        ' Example: "C:\Fotos\Pac" loses "c", "a" and "P" and becomes "C:\Fotos\"; a path already
        ' ending in "\" is left unchanged. The loop bound keeps at least the first two characters.
        For i = 0 To Len(Arquivo) - 3
            If Mid(Arquivo, Len(Arquivo), 1) <> "\" Then
                Arquivo = Mid(Arquivo, 1, Len(Arquivo) - 1)
            Else
                Exit For
            End If
        Next

        DirListBox.Open("", Arquivo)
        DirListBox.Nodes.Item(0).Expand()
        LocalizarImages(Arquivo)

    End Sub

    ''' <summary>
    ''' Lets the user pick a file in a dialog, then moves the drive combo, tree and file list to its
    ''' folder and selects it; errors end the method without a message.
    ''' </summary>
    Private Sub cmd_Diretorio_Click(sender As Object, e As EventArgs) Handles cmd_Diretorio.Click

        On Error GoTo Erro_Diretorio

        Dim Arquivo As String
        Dim Arquivo_Setor As String

        If Directory.Exists(DirListBox.GetAbsoluteDirectory) Then
            OpenFileDialog.InitialDirectory = DirListBox.GetAbsoluteDirectory()
        Else
            OpenFileDialog.InitialDirectory = Mid(vag_PATHDB, 1, 3)
        End If

        ' Starts the dialog with the file name picked last time.
        OpenFileDialog.FileName = OpenFileDialog.SafeFileName
        OpenFileDialog.Filter = "Imagem (*.jpg;*.jpeg;*.ico;*.bmp;*.gif;*.wmf)|*.jpg;*.jpeg;*.ico;*.bmp;*.gif;*.wmf"
        OpenFileDialog.Title = "Escolha o drive, diretório e arquivo desejado"

        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' Removing the file-name length leaves the folder with its trailing "\", e.g.
            ' "C:\Fotos\a.jpg" gives "C:\Fotos\".
            Arquivo = Mid(OpenFileDialog.FileName, 1, Len(OpenFileDialog.FileName) - Len(OpenFileDialog.SafeFileName))

            If OpenFileDialog.SafeFileName <> "" Then

                ' Changing the drive fires its handler, which opens the drive root; the Open call
                ' right after it replaces that with the chosen folder.
                ComboDrive.SelectedIndex = ComboDrive.FindString(Mid(Arquivo, 1, 3))
                DirListBox.Open("", Arquivo)
                DirListBox.Nodes.Item(0).Expand()
                LocalizarImages(Arquivo)

                Arquivo_Setor = OpenFileDialog.SafeFileName

                ' FindString matches the first item that starts with the name; selecting it fires
                ' FileList_SelectedIndexChanged, which loads the preview.
                FileList.SelectedIndex = FileList.FindString(Arquivo_Setor)

            End If

        End If

        Exit Sub

Erro_Diretorio:

    End Sub

    ''' <summary>
    ''' Sets the hover text of every control on the form; it is called once from Load, after the
    ''' tree exists.
    ''' </summary>
    Public Sub ConfiguraToolTipText()

        'TOOLTIPTEXT DA TELA 
        ToolTip1.SetToolTip(img_Foto, "Click na fotografia/imagem/TCTD para visualiza-la em tamanho real")

        ToolTip1.SetToolTip(fra_Examinar, "Selecione o drive, diretório e arquivo da fotografia/imagem/TCTD")

        ToolTip1.SetToolTip(ComboDrive, "Selecione o drive onde está localizado o arquivo da fotografia/imagem/TCTD")
        ToolTip1.SetToolTip(DirListBox, "Selecione o diretório onde está localizado o arquivo da fotografia/imagem/TCTD")
        ToolTip1.SetToolTip(cmd_SobeDiretorio, "Volta para diretorio imediatamente superior")
        ToolTip1.SetToolTip(cmd_Diretorio, "Localiza drive, diretório e arquivo")
        ToolTip1.SetToolTip(FileList, "Escolha um dos arquivos de fotografia/imagem/TCTD")

        ToolTip1.SetToolTip(cbo_ListaDispositivosCamera, "Seleciona a câmera a qual deseja capturar as imagens")
        ToolTip1.SetToolTip(cmd_SalvaCameraPadrao, "Salva a câmera selecionada ao lado como padrão")
        ToolTip1.SetToolTip(cmd_Formatar, "Formatar câmera")
        ToolTip1.SetToolTip(cmd_Fotografar, "Fotografa imagem da câmera")

        ToolTip1.SetToolTip(fra_Visualizacao, "Visualização da fotografia/imagem/TCTD")
        ToolTip1.SetToolTip(cmd_Colar, "Cola image da area de transferência")
        ToolTip1.SetToolTip(cmd_Girar, "Gira imagem em 90º no sentido horário")
        ToolTip1.SetToolTip(cmd_Reduzir, "Reduz imagem em 5%")
        ToolTip1.SetToolTip(cmd_Ampliar, "Amplia imagem em 5%")
        ToolTip1.SetToolTip(cmd_FlipVertical, "Inverte imagem no sentido vertical")
        ToolTip1.SetToolTip(cmd_FlipHorizontal, "Inverte imagem no sentido horizontal")

        ToolTip1.SetToolTip(cmd_Seleciona, "Seleciona a fotografia/imagem/TCTD a qual esta sendo visualizada acima")
        ToolTip1.SetToolTip(cmd_Limpa, "Limpa seleção da fotografia/imagem/TCTD")
        ToolTip1.SetToolTip(cmd_Cancela, "Cancela seleção da fotografia/imagem/TCTD")


    End Sub

End Class
