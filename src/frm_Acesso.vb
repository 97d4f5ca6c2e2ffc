''' <summary>
''' Login, shown modal by mdg_Iniciar and by Arquivos/Usuários/Trocar Usuário. A user of the
''' Usuarios table who types the right password becomes the current user: mdg_LerUsuario loads
''' vag_NOMUSU, vag_DATSEN and the access levels, and vag_USULOG tells the callers it succeeded.
''' </summary>
Friend Class frm_Acesso
	Inherits System.Windows.Forms.Form

	Private Sub frm_Acesso_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		mdg_CentralizaFormulario(Me, 1)
	End Sub

	Private Sub cmd_Entrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Entrar.Click
		Dim NOM As String

		NOM = Trim(txt_NOMUSU.Text)
		If NOM = "" Then
			MsgBox("Digite o nome do usuário !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
			txt_NOMUSU.Focus()
			Exit Sub
		End If

		' An unknown name is refused here, because mdg_LerUsuario closes the main form for it.
		tbg_Usuarios.Index = "NOMUSU"
		tbg_Usuarios.Seek("=", NOM)
		If tbg_Usuarios.NoMatch Then
			mdg_RegistraAcessoUsuario(NOM, False, False, True)
			MsgBox("Usuário não cadastrado !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
			txt_NOMUSU.Focus()
			Exit Sub
		End If

		' Compared as frm_AlteraSenha compares the current password.
		If Trim(tbg_Usuarios.Fields("SENUSU").Value) <> txt_SENUSU.Text Then
			mdg_RegistraAcessoUsuario(NOM, True, False, True)
			MsgBox("Senha errada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
			txt_SENUSU.Text = ""
			txt_SENUSU.Focus()
			Exit Sub
		End If

		' Trocar Usuário: the user who was in logs out first, as mdg_FecharBD does.
		If vag_USULOG And Not vag_USUADM And vag_NOMUSU <> "" Then
			mdg_UsuarioLogar(vag_NOMUSU, False)
			mdg_RegistraAcessoUsuario(vag_NOMUSU, True, True, False)
		End If

		' mdg_LerUsuario runs the table's tamper check before the user is marked as logged in.
		mdg_LerUsuario(NOM)
		mdg_UsuarioLogar(NOM, True)
		mdg_RegistraAcessoUsuario(NOM, True, True, True)
		vag_LOGUSU = True
		vag_USUADM = False
		vag_USULOG = True
		mdg_MostrarUsuario()

		' The form instance is shown again by Trocar Usuário, so the password is not kept.
		txt_SENUSU.Text = ""
		Me.Close()
	End Sub

	Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Closing without a logged user (at start, or after a database operation reopened the
	''' databases) ends the program; from Trocar Usuário the current user stays.
	''' </summary>
	Private Sub frm_Acesso_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		If Not vag_USULOG Then
			FileClose()
			End
		End If
	End Sub

End Class
