' Lets the user pick a drive and folder, then hands that folder to
' FuncoesBancoDeDados.mdg_AtualizarLicenca to update or recover the license database. On load it
' fills the drive combo, builds a clsDirListBox tree view at runtime and adds it to the form,
' selects the drive of the application folder, and opens the tree there. The drive combo, the
' up-one-level button and the tree all work through the shared DirListBox field: each move reopens
' the tree at a new path and expands its first node. The form closes only when the update reports
' success.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports RaltaZa.DirListBox
Friend Class frm_AtualizaLicenca
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in Load, so every handler that uses it relies on Load having run first.
    ''' </summary>
    Private WithEvents DirListBox As clsDirListBox

    Private Sub frm_AtualizaLicenca_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Indice As Integer
        Dim Caminho As String
        Dim WorkPath As String
        Dim DriveI As DriveInfo
        Dim WorkDrive() As DriveInfo
        Call FuncoesDiversas.mdg_CentralizaFormulario(Me, 1)

        ' Takes the first three characters of the application folder as its drive root, e.g.
        ' "C:\Clinica\Bin" gives "C:\"; where paths have no drive letter the root is "/".
        Caminho = Mid(My.Application.Info.DirectoryPath, 1, 3)
        WorkPath = IIf(IO.Path.DirectorySeparatorChar = "\", Mid(My.Application.Info.DirectoryPath, 1, 3), "/")
        DriveI = New DriveInfo(Caminho)

        WorkDrive = DriveInfo.GetDrives

        'Limpar a combo de drives
        ComboDrive.Items.Clear()

        For Indice = 0 To WorkDrive.Length - 1
            ' Only drives whose root directory can be reached are listed, so drives that are not
            ' ready are left out.
            If Directory.Exists(WorkDrive(Indice).Name) Then
                ComboDrive.Items.Add(WorkDrive(Indice).Name)
            End If
        Next Indice

        DirListBox = New clsDirListBox(RaltaZa.DirListBox.imIndex)
        Me.Controls.Add(DirListBox.TreeViewControl)

        With DirListBox.TreeViewControl
            .Top = 42
            .Left = 16
            .Height = 222
            .Width = 321
            .Visible = True
            .BringToFront()
            .ImageList = ImageList1
        End With

        ' Passes the drive letter and colon, e.g. "C:" from "C:\". Selecting an entry raises
        ' ComboDrive_SelectedIndexChanged, which already opens the tree; the next Open then
        ' reopens it at WorkPath.
        Call LocalizaDrive(Mid(Caminho, 1, 2))

        Call DirListBox.Open("", WorkPath)
        Call DirListBox.Nodes(0).Expand()

        Call ConfiguraToolTipText()

    End Sub
	
	Private Sub frm_AtualizaLicenca_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Atualiza ou Recupera Licença")
		' Runs each time the form is activated, so the MDI help keyword points at this screen and
		' the cursor is reset.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cmd_Recuperar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Recuperar.Click
		' Uses the path of the selected tree node. When the update returns False, the form stays
		' open so another folder can be chosen.
		Dim PathRecCopia As String = DirListBox.GetAbsoluteDirectory()
        Dim Retorno As Boolean = FuncoesBancoDeDados.mdg_AtualizarLicenca(PathRecCopia)
		If Retorno Then
			Me.Close()
		End If
	End Sub
	
	Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
		Me.Close()
	End Sub
	
	Private Sub ComboDrive_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboDrive.SelectedIndexChanged
		On Error GoTo ErrorHandler

		' If the drive is not ready, Open fails and control jumps to ErrorHandler, which shows the
		' error and leaves the tree as it was.
		Call DirListBox.Open("", ComboDrive.Items(ComboDrive.SelectedIndex))
		Call DirListBox.Nodes(0).Expand()
		Exit Sub

ErrorHandler: 
		MsgBox("Drive não está pronto!" & Chr(13) & "Erro: " & Err.Description & " (" & Err.Number & ")", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATENÇÃO")
		Exit Sub
		Resume
	End Sub
	
	Private Sub LocalizaDrive(ByVal Drive As String)
		Dim Indice As Short
		Dim Localizado As Boolean
		
		Localizado = False
		For Indice = 0 To ComboDrive.Items.Count - 1
			' Only the combo entry is upper-cased, so Drive must already be upper case to match.
			If Drive = Mid(UCase(ComboDrive.Items(Indice)), 1, 2) Then
				ComboDrive.SelectedIndex = Indice
				Localizado = True
				Exit For
			End If
		Next Indice
		
		If Localizado = False Then
			' If the application drive is not listed, the first listed drive is selected.
			ComboDrive.SelectedIndex = 0
		End If
	End Sub
	
	Private Sub DirListBox_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles DirListBox.AfterSelect
		Dim Sd As String
		Sd = DirListBox.GetAbsoluteDirectory()
		If VB.Right(Sd, 2) = ":\" Then
			'SENÃO ELE COLOCA MAIS UMA '\'
			Sd = Sd
		Else
			Sd = Sd & "\"
		End If
	End Sub


    Private Sub cmd_SobeDiretorio_Click(sender As Object, e As EventArgs) Handles cmd_SobeDiretorio.Click
        Dim Cont As Integer
        Dim Drive As String

        Drive = DirListBox.GetAbsoluteDirectory()
        ' Trims one character at a time until the path ends in a separator, e.g. "C:\Dados\Backup"
        ' becomes "C:\Dados\". A path such as "C:\" already ends in a separator, so it stays at
        ' the root.
        For Cont = 0 To Len(Drive) - 3
            If Mid(Drive, Len(Drive), 1) <> IO.Path.DirectorySeparatorChar Then
                Drive = Mid(Drive, 1, Len(Drive) - 1)
            Else
                Exit For
            End If
        Next Cont
        Call DirListBox.Open("", Drive)
        Call DirListBox.Nodes(0).Expand()

    End Sub

    Public Sub ConfiguraToolTipText()

        ToolTip1.SetToolTip(Me.ComboDrive, "Escolha o drive de origem da cópia a ser recuperada")
        ToolTip1.SetToolTip(Me.DirListBox, "Escolha o sub-diretório de origem da cópia a ser recuperada")
        ToolTip1.SetToolTip(Me.cmd_Recuperar, "Recupera BD de Licença")
        ToolTip1.SetToolTip(Me.cmd_Cancelar, "Cancela recuperação do BD de Licença")
        ToolTip1.SetToolTip(Me.cmd_SobeDiretorio, "Volta para diretorio imediatamente superior")
    End Sub

End Class
