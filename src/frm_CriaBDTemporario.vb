''' <summary>
''' Utilitários/Temporário BD, shown modal with the databases closed. mdg_CriarBDTemporario
''' copies the databases into the TEMP folder and mdg_CopiaFotosImagens the photos and images
''' into TEMP\FOTOS and TEMP\IMAGENS, the set mdg_LerConfiguracaoInicial falls back on; both
''' move this form's progress bars.
''' </summary>
Friend Class frm_CriaBDTemporario
	Inherits System.Windows.Forms.Form

	Private Sub frm_CriaBDTemporario_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		mdg_CentralizaFormulario(Me, 1)
	End Sub

	Private Sub cmd_Criar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Criar.Click
		Dim DirTemp As String
		Dim Arquivo As String

		cmd_Criar.Enabled = False
		cmd_Cancelar.Enabled = False

		pba__BarraProgressoBD.Value = 0
		pba__BarraProgressoFotos.Value = 0
		pba__BarraProgressoImagens.Value = 0

		' Every photo and image goes into the copy; a missing folder just gives an empty list.
		FileListFotos.Items.Clear()
		FileListImagens.Items.Clear()
		If IO.Directory.Exists(vag_PATHFO) Then
			For Each Arquivo In IO.Directory.GetFiles(vag_PATHFO, "*.fot")
				FileListFotos.Items.Add(IO.Path.GetFileName(Arquivo))
			Next
		End If
		If IO.Directory.Exists(vag_PATHIM) Then
			For Each Arquivo In IO.Directory.GetFiles(vag_PATHIM, "*.ima")
				FileListImagens.Items.Add(IO.Path.GetFileName(Arquivo))
			Next
		End If

		' Same folder that mdg_CriarBDTemporario copies the databases into.
		DirTemp = My.Application.Info.DirectoryPath & IIf(Microsoft.VisualBasic.Right(My.Application.Info.DirectoryPath, 1) = "\", "", "\") & "TEMP"

		' Both functions show their own message when they fail; the dialog then stays open.
		If mdg_CriarBDTemporario() Then
			If FileListFotos.Items.Count = 0 And FileListImagens.Items.Count = 0 Then
				MsgBox("Banco de Dados temporário criado com sucesso.")
				Me.Close()
			ElseIf mdg_CopiaFotosImagens(DirTemp, FileListFotos, FileListImagens) Then
				MsgBox("Banco de Dados temporário, Fotos e Imagens criados com sucesso.")
				Me.Close()
			End If
		End If

		cmd_Criar.Enabled = True
		cmd_Cancelar.Enabled = True
	End Sub

	Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
		Me.Close()
	End Sub

End Class
