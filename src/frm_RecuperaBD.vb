Imports System.IO

''' <summary>
''' Dialog that restores the database from a backup folder chosen in the directory tree;
''' VerificaArquivos re-checks the folder whenever it changes.
''' </summary>
Friend Class frm_RecuperaBD
	Inherits System.Windows.Forms.Form
	
    Private WithEvents DirListBox As DirListBox.clsDirListBox
    Dim Fotos() As String
    Dim Imagens() As String
	
	
	Private Sub frm_RecuperaBD_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mdg_CentralizaFormulario(Me, 1)
		
        ' These defaults only last until VerificaArquivos runs at the end of Load, which checks
        ' and enables each box by what the folder holds.
        chk_Fotos.CheckState = System.Windows.Forms.CheckState.Checked
        chk_Imagens.CheckState = System.Windows.Forms.CheckState.Checked
		
		Dim PathBD As String
		Dim PathCopiaSeg As String
		' First three characters of the program folder give its drive root, e.g. "C:\Sistema"
		' gives "C:\".
		PathBD = Mid(My.Application.Info.DirectoryPath, 1, 3)
        PathCopiaSeg = My.Application.Info.DirectoryPath & "\COPIA"
		
		Dim DriveLogado As IO.DriveInfo = New IO.DriveInfo(PathBD)
		Dim Drives() As IO.DriveInfo = IO.DriveInfo.GetDrives
		
		Dim intcount As Integer
		
		ComboDrive.Items.Clear()
		For intcount = 0 To Drives.Length - 1
			' Only drives whose root can be reached are listed, so a drive that is not ready is
			' left out.
			If IO.Directory.Exists(Drives(intcount).Name) Then
				ComboDrive.Items.Add(Drives(intcount).Name)     'Verifica todos os drives disponíveis no microcomputador
			End If
		Next intcount

        DirListBox = New DirListBox.clsDirListBox(RaltaZa.DirListBox.imIndex)
		
		'NOTA: Dim... New não pode ser inicializado antes de AddControl
		Me.Controls.Add(DirListBox.TreeViewControl)
		With Me.DirListBox.TreeViewControl
			.Top = 49
			.Left = 24
            .Height = 153
            .Width = 321
            .Visible = True
			.BringToFront()
			.ImageList = ImageList1
		End With

        ' Selecting the drive raises SelectedIndexChanged, which opens the drive root in the tree,
        ' so DirListBox must already exist here.
        LocalizaDrive(Mid(PathBD, 1, 2))
		
		' This must follow LocalizaDrive, or the drive root opened by the selection event would
		' replace the COPIA folder.
		DirListBox.Open("", PathCopiaSeg)
		DirListBox.Nodes(0).Expand()

        'Chama função que verifica se no diretório requerido tem arquivos fot/DIN_FOTO
        VerificaArquivos()

        'Preenche o ToolTipText dos componentes do formuário
        ConfiguraToolTipText()
	End Sub
	
	''' <summary>
	''' Runs each time the form gains focus, so the help keyword is set again after switching back
	''' from another window.
	''' </summary>
	Private Sub frm_RecuperaBD_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Recupera Banco de Dados")
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	
    Private Sub chk_Fotos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Fotos.CheckedChanged
    End Sub

    Private Sub chk_Imagens_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Imagens.CheckedChanged
    End Sub

	Private Sub cmd_Recuperar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Recuperar.Click
		' A missing FOTOS or IMAGENS folder makes GetFiles throw and lands on L1; from there the
		' database alone is restored through L0.
		On Error GoTo L1
		Dim Contador As Integer
		Dim Diretorio As String
        ' Separator before the subfolder name: none when the path already ends in "\", e.g. "D:\"
        ' gives "D:\FOTOS\" and "D:\COPIA" gives "D:\COPIA\FOTOS\".
        Diretorio = IIf(Microsoft.VisualBasic.Right(DirListBox.GetAbsoluteDirectory, 1) = "\", "", "\")

        ' An empty list means mdg_RecuperaFotosImagens gets no photos to restore.
        If chk_Fotos.CheckState = System.Windows.Forms.CheckState.Unchecked Then        'Se não optou por recuperar os arquivo de fotos, limpa o FileListFotos
            FileListFotos.Items.Clear()
        Else

            Dim FileDirectoryFotos As New System.IO.DirectoryInfo(DirListBox.GetAbsoluteDirectory & Diretorio & "FOTOS\") 'Carrega na variável FileDirectoryFotos o diretório onde estão os arquivos a serem carregados
            Dim FileFotos() As System.IO.FileInfo = FileDirectoryFotos.GetFiles("*.fot")  'Carrega na variável FileFotos todos os arquivos com extensão *.fot

            FileListFotos.Items.Clear() 'Limpa o FileListFotos - que é o controle que receberá os arquivos a serem recuperados

            For Contador = 0 To FileFotos.Length - 1  'Roda para toda a quantidade de arquivos achados em FileFotos
                FileListFotos.Items.Add(FileFotos(Contador).Name)   'Porl fim, adiciona todos os arquivos *.fot na FileListFotos
            Next Contador
        End If

        If chk_Imagens.CheckState = System.Windows.Forms.CheckState.Unchecked Then  'Se não optou por recuperar os arquivo de imagens, limpa o FileListImagens
            FileListImagens.Items.Clear()
        Else
            Dim FileDirectoryImagens As New System.IO.DirectoryInfo(DirListBox.GetAbsoluteDirectory & Diretorio & "IMAGENS\") 'Carrega na variável FileDirectoryImagens o diretório onde estão os arquivos a serem carregados
            Dim FileImagens() As System.IO.FileInfo = FileDirectoryImagens.GetFiles("*.ima")    'Carrega na variável FileImagens todos os arquivos com extensão *.ima

            FileListImagens.Items.Clear()   'Limpa o FileListImagens - que é o controle que receberá os arquivos a serem recuperados

            For Contador = 0 To FileImagens.Length - 1    'Roda para toda a quantidade de arquivos achados em FileImagens
                FileListImagens.Items.Add(FileImagens(Contador).Name)   'Porl fim, adiciona todos os arquivos *.ima na FileListImagens
            Next Contador
        End If

        ' The dialog closes only when the restore returns True; otherwise it stays open for
        ' another try.
        If mdg_RecuperarBD(DirListBox.GetAbsoluteDirectory) Then  'Chama função para recuperarar o BD

            ' Photos and images are restored only after the database restore succeeded.
            If FileListFotos.Items.Count > 0 Or FileListImagens.Items.Count > 0 Then    'Se tem arquivos para recuperar, então chama a funçao mdg_RecuperaFotosImagens que recebe como parâmetro a 
                If mdg_RecuperaFotosImagens(DirListBox.GetAbsoluteDirectory, FileListFotos, FileListImagens) Then Me.Close() 'busca de arquivos *.ima/*.fot e os dois FileListBox que recebém essa relação - FileListFotos e FileListImagens
            Else
                Me.Close()
            End If
        End If
        Exit Sub
L0:
        Err.Clear()

        If mdg_RecuperarBD(DirListBox.GetAbsoluteDirectory) Then Me.Close()
        Exit Sub
L1:
		MsgBox("Não existe diretório/arquivos de fotos ou imagem na origem" & Chr(13) & "informada, portanto não será recuperado nenhum destes arquivos.")
        GoTo L0
	End Sub
	
	Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        'No ID do formulário o botão Cancelar está com a propriedade CancelButton
		Me.Close()
	End Sub
	
    Private Sub Dir_Renamed_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

        VerificaArquivos()
        'Verifica os arquivos fot/DIN_FOTO
    End Sub

    Sub VerificaArquivos()
        Dim dir As New System.IO.DirectoryInfo(DirListBox.GetAbsoluteDirectory())
        Dim FilesFot() As System.IO.FileInfo
        Dim ExistFot As Boolean = False
        Dim ExistBMP As Boolean = False

        Dim ExistFotos As Boolean = False
        Dim ExistImagens As Boolean = False

        'Roda pelos arquivos existentes do diretório escolhido e verifica se existem arquivos BD
        Dim CountFiles As Integer = 0
        FileListMDB.Items.Clear()

        ' ExistBMP comes from CONREG.BCK, which the messages below treat as the licence file;
        ' ExistFot comes from SISCON.BCK, the data file.
        FilesFot = dir.GetFiles("conreg.bck")
        ExistBMP = IIf(FilesFot.Length > 0, True, False)
        For CountFiles = 0 To FilesFot.Length - 1
            FileListFotos.Items.Add(FilesFot(CountFiles).Name)
        Next

        FilesFot = dir.GetFiles("siscon.bck")
        ExistFot = IIf(FilesFot.Length > 0, True, False)
        For CountFiles = 0 To FilesFot.Length - 1
            FileListFotos.Items.Add(FilesFot(CountFiles).Name)
        Next

        'Roda pelos arquivos existentes do diretório escolhido e verifica se existem arquivos fot/DIN_FOTO
        FileListFotos.Items.Clear()
        If System.IO.Directory.Exists(DirListBox.GetAbsoluteDirectory() & "\FOTOS") Then
            Dim DirFolder As New System.IO.DirectoryInfo(DirListBox.GetAbsoluteDirectory() & "\FOTOS\")    'Carrega as Fotos se existir
            FilesFot = DirFolder.GetFiles("*.fot")

            ' An empty folder disables the box, so cmd_Recuperar never looks for files there.
            If FilesFot.Length = 0 Then
                chk_Fotos.Checked = False
                chk_Fotos.Enabled = False
                ExistFotos = False
            Else
                chk_Fotos.Checked = True
                chk_Fotos.Enabled = True
                ExistFotos = True
            End If

            For CountFiles = 0 To FilesFot.Length - 1
                FileListFotos.Items.Add(FilesFot(CountFiles).Name)
            Next
        Else
            chk_Fotos.Checked = False
            chk_Fotos.Enabled = False
            ExistFotos = False
        End If

        'Roda pelos arquivos existentes do diretório escolhido e verifica se existe IMAGENS
        FileListImagens.Items.Clear()
        If System.IO.Directory.Exists(DirListBox.GetAbsoluteDirectory() & "\IMAGENS\") Then
            Dim DirFolder As New System.IO.DirectoryInfo(DirListBox.GetAbsoluteDirectory() & "\IMAGENS\")
            FilesFot = DirFolder.GetFiles("*.ima")

            If FilesFot.Length = 0 Then
                chk_Imagens.Checked = False
                chk_Imagens.Enabled = False
                ExistImagens = False
            Else
                chk_Imagens.Checked = True
                chk_Imagens.Enabled = True
                ExistImagens = True
            End If

            For CountFiles = 0 To FilesFot.Length - 1
                FileListImagens.Items.Add(FilesFot(CountFiles).Name)
            Next
        Else
            chk_Imagens.Checked = False
            chk_Imagens.Enabled = False
            ExistImagens = False
        End If

        ' Restore is allowed when either backup file is present and disabled only when both are
        ' missing.
        If ExistBMP And ExistFot Then
            cmd_Recuperar.Enabled = True
        ElseIf Not ExistBMP And Not ExistFot Then
            cmd_Recuperar.Enabled = False
            MsgBox("Na pasta/diretório selecionado não tem arquivo de dados para recuperar.")
        Else
            If ExistBMP Then
                cmd_Recuperar.Enabled = True
                MsgBox("Na pasta/diretório selecionado só tem o arquivo da licença, portanto neste caso só será recuperado o mesmo.")
            Else
                cmd_Recuperar.Enabled = True
                MsgBox("Na pasta/diretório selecionado só tem o arquivo da dados, portanto neste caso só será recuperado o mesmo.")
            End If
        End If
    End Sub

    Private Sub ComboDrive_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboDrive.SelectedIndexChanged
        On Error GoTo L0
            DirListBox.Open("", CStr(ComboDrive.Items(ComboDrive.SelectedIndex)))
            DirListBox.Nodes(0).Expand()
            Exit Sub

L0:
            MsgBox("Drive não está pronto!" & Chr(13) & "Erro: " & Err.Description & " (" & Err.Number & ")", MsgBoxStyle.Exclamation, "ATENÇÃO")
            ' Resume Next continues with the statement after the one that failed, so a failed Open
            ' still runs the Expand.
            Resume Next
    End Sub


    ''' <summary>
    ''' Matches the first two characters of each entry in upper case, e.g. "D:\" against "D:", so
    ''' the argument must already be upper case to match.
    ''' </summary>
    Private Sub LocalizaDrive(ByVal Drive As String)
        Dim Itens As Short
        Dim Achou As Boolean = False

        For Itens = 0 To ComboDrive.Items.Count - 1
            If Drive = Mid(UCase(ComboDrive.Items.Item(Itens)), 1, 2) Then
                ComboDrive.SelectedIndex = Itens
                Achou = True
                Exit For
            End If
        Next

        If Not Achou Then
            ' Falls back to the first drive; with an empty list this assignment throws.
            ComboDrive.SelectedIndex = 0
        End If
    End Sub

    Private Sub DirListBox_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles DirListBox.AfterSelect
        Dim directorio As String = DirListBox.GetAbsoluteDirectory

        If Microsoft.VisualBasic.Right(directorio, 2) = ":\" Then
            directorio = directorio
        Else
            directorio = directorio & "\"
        End If

        ' Every selection in the tree re-checks the backup files and the check boxes.
        VerificaArquivos()
    End Sub

    Private Sub cmd_SobeDiretorio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_SobeDiretorio.Click
        Dim counter As Integer
        Dim directorio As String

        directorio = DirListBox.GetAbsoluteDirectory

        ' Strips characters from the end until the last one is "\", leaving the parent with its
        ' trailing backslash, e.g. "D:\COPIA\BK" becomes "D:\COPIA\". At most Len - 2 characters
        ' are removed, so the drive letter and colon always stay.
        For counter = 0 To Len(directorio) - 3
            If Mid(directorio, Len(directorio), 1) = IO.Path.DirectorySeparatorChar Then
                Exit For
            Else
                directorio = Mid(directorio, 1, Len(directorio) - 1)
            End If
        Next

        DirListBox.Open("", directorio)
        DirListBox.Nodes(0).Expand()

        'Chama função que verifica se no diretório requerido tem arquivos fot/DIN_FOTO
        VerificaArquivos()
    End Sub

    Private Sub cmd_Diretorio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Diretorio.Click
        Dim result As DialogResult
        Dim Diretorio As String

        On Error GoTo errolocalizadiretorio

        ' The browser starts at the folder shown in the tree, or at the root of vag_PATHDB when
        ' that folder no longer exists.
        If Directory.Exists(DirListBox.GetAbsoluteDirectory) Then
            FolderBrowserDialog.SelectedPath = DirListBox.GetAbsoluteDirectory
        Else
            FolderBrowserDialog.SelectedPath = Mid(vag_PATHDB, 1, 3)
        End If
        FolderBrowserDialog.Description = "Escolha o drive e diretório(pasta) desejada"
        FolderBrowserDialog.ShowNewFolderButton = False
        result = FolderBrowserDialog.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            Diretorio = FolderBrowserDialog.SelectedPath

            ' Setting the drive opens its root through SelectedIndexChanged, so the chosen folder
            ' must be opened after it.
            ComboDrive.SelectedIndex = ComboDrive.FindString(Mid(Diretorio, 1, 3))

            DirListBox.Open("", Diretorio)
            DirListBox.Nodes(0).Expand()
        End If
        Exit Sub

' Any error while browsing ends the click without a message.
errolocalizadiretorio:
    End Sub

    Sub ConfiguraToolTipText()
        Me.ToolTip1.SetToolTip(Me.fra_DriveDiretorio, "Escolha o drive e diretório de origem da cópia a ser recuperada")
        Me.ToolTip1.SetToolTip(Me.ComboDrive, "Escolha o drive de origem da cópia a ser recuperada")
        Me.ToolTip1.SetToolTip(Me.DirListBox, "Escolha o sub-diretório de origem da cópia a ser recuperada")
        Me.ToolTip1.SetToolTip(Me.cmd_Diretorio, "Localiza drive e diretório(pasta)")
        Me.ToolTip1.SetToolTip(Me.fra_FotosImagens, "Escolha quais os arquivos deseja incluir nesta recuperação")
        Me.ToolTip1.SetToolTip(Me.chk_Fotos, "Selecione esta opção para recuperar os arquivos de fotografia")
        Me.ToolTip1.SetToolTip(Me.chk_Imagens, "Selecione esta opção para recuperar os arquivos de imagens")
        Me.ToolTip1.SetToolTip(Me.cmd_Recuperar, "Recupera o Banco de Dados")
        Me.ToolTip1.SetToolTip(Me.cmd_Cancelar, "Cancela recuperação do Banco de Dados")
        Me.ToolTip1.SetToolTip(Me.cmd_SobeDiretorio, "Volta para diretorio imediatamente superior")
    End Sub
End Class
