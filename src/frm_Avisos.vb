Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frm_Avisos
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Win32 ShellExecute in its ANSI form, used to hand the download address to the shell's
	''' default handler for "open".
	''' </summary>
	Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal Hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer

	Private Sub frm_Avisos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Call FuncoesDiversas.mdg_CentralizaFormulario(Me, 1)

		' When vag_ERRNET is True, no downloaded text is shown: each label gets a fixed failure
		' message and the update button is hidden.
		If vag_ERRNET = False Then
			' A vag_ULVNOT of two characters or fewer counts as "no newer version". Above 350
			' characters the font drops to 8.5 so long text fits, e.g. 400 characters gives 8.5
			' and 200 gives 9.5.
			If VB.Len(vag_ULVNOT) > 2 Then
				If VB.Len(vag_ULVNOT) > 350 Then
					' The lbl_avisos font set here is always replaced further down, so its size
					' depends only on the length of vag_AVINOT.
					lbl_atualizacao.Font = New System.Drawing.Font(lbl_atualizacao.Font.FontFamily, 8.5, FontStyle.Bold)
					lbl_avisos.Font = New System.Drawing.Font(lbl_avisos.Font.FontFamily, 8.5, FontStyle.Bold)
				Else
					lbl_atualizacao.Font = New System.Drawing.Font(lbl_atualizacao.Font.FontFamily, 9.5, FontStyle.Bold)
					lbl_avisos.Font = New System.Drawing.Font(lbl_avisos.Font.FontFamily, 9.5, FontStyle.Bold)
				End If
				lbl_atualizacao.Text = vag_ULVNOT
				cmd_Atualizar.Enabled = True
				cmd_Atualizar.Visible = True
			Else
				lbl_atualizacao.Text = "Sua versão já está atualizada."
				cmd_Atualizar.Enabled = False
				cmd_Atualizar.Visible = False
			End If

			' The trimmed length decides whether a notice exists, but the untrimmed length picks
			' the font size.
			If VB.Len(Trim(vag_AVINOT)) > 2 Then
				If VB.Len(vag_AVINOT) > 350 Then
					lbl_avisos.Font = New System.Drawing.Font(lbl_avisos.Font.FontFamily, 8.5, FontStyle.Bold)
				Else
					lbl_avisos.Font = New System.Drawing.Font(lbl_avisos.Font.FontFamily, 9.5, FontStyle.Bold)
				End If
				lbl_avisos.Text = vag_AVINOT
			Else
				lbl_avisos.Text = "Nenhuma notificação ou aviso recente."
			End If

            ' The installed-version half is fixed text; only the latest-version half comes from
            ' the vag_ULV* globals.
            lbl_revisao.Text = "Versão Instalada: 2021  Revisão: 4.0 (Dez/21)" & vbCr & "Última versão.....: " & vag_ULVANO & "  Revisão: " & vag_ULVRNU & " (" & vag_ULVRMA & ")"
        Else
			lbl_atualizacao.Text = "Por motivo de falha na internet na abertura do sistema não conseguimos identificar a existência ou não de versão atualizada, aconselhamos re-iniciar o sistema, caso o problema permaneça verfique sua conexão com a Internet."
			lbl_revisao.Text = ""
			lbl_avisos.Text = "Idem."
			cmd_Atualizar.Enabled = False
			cmd_Atualizar.Visible = False
		End If
	End Sub
	''' <summary>
	''' Runs each time this form gains focus, clearing the main form's help keyword and restoring
	''' the normal cursor.
	''' </summary>
	Private Sub frm_Avisos_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "")

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	Private Sub cmd_Atualizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Atualizar.Click
		' DefaultButton2 makes "No" the default, so pressing Enter alone never starts the
		' download.
		If MsgBox("Será iniciado o download da nova versão e o RaltaZa será fechado, você confirma ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
			Dim x As Integer

			x = ShellExecute(0, "open", "https://www.atualizacoes.example/downloads/Atualizacao.exe", "https://www.atualizacoes.example/", 0, 1)

			' The user's access is recorded before this form closes and then the main MDI form
			' closes.
			Call FuncoesUsuarios.mdg_RegistraAcessoUsuario(vag_NOMUSU, False, False, False)
			Me.Close()
			frmMDI_Sistema.Close()
		End If
	End Sub
	Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
		Me.Close()
	End Sub
End Class
