' Main MDI window: on load it sets up the help file and runs startup routines, plus password,
' notice and Windows checks for a logged-in session; on closing it releases the photo window.
Partial Friend Class frmMDI_Sistema
    Inherits System.Windows.Forms.Form

	Public WithEvents ImageListPrincipal As System.Windows.Forms.ImageList

    Private Sub frmMDI_Sistema_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load

        Me.HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\medical.chm"
        Me.HelpProvider1.SetHelpKeyword(Me, "Apresentação")

        mdg_DeclaraVariaveis()
        mdg_Iniciar()


        ' Password, notice and version checks run only when vag_LOGUSU is set; the edit-object
        ' call below runs either way.
        If vag_LOGUSU Then
            ' A False result sets vag_SENTRO and opens the password-change form; otherwise the
            ' flag is cleared.
            If Not mdg_VerificaTrocaSenha(vag_DATSEN) Then
                vag_SENTRO = True
                mdg_LerFormulario(frm_AlteraSenha, 1, 9)
            Else
                vag_SENTRO = False
            End If

            If mdg_VerificaUltimaVersaoAvisosSite() Then
                mdg_LerFormulario(frm_Avisos, 1, 9)
            End If

            mdg_VerWindowsVersion()

        End If

        mdg_ObjetosEdicaoDesabilita()

    End Sub

    Private Sub frmMDI_Sistema_Activated(eventSender As Object, eventArgs As EventArgs) Handles Me.Activated
        If Corretor Then
        End If

    End Sub

    Public Sub frmMDI_Sistema_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing


        Me.HelpProvider1.ResetShowHelp(Me)

        vag_JanelasFechadas = True

        If Not vag_JanelasFechadas Then
            e.Cancel = True
        Else
            ' Clears the camera flag before closing frm_Fotografia; nothing is closed when the
            ' flag is unset.
            If vag_TEMCAM Then
                vag_TEMCAM = False
                frm_Fotografia.Close()
            End If
        End If

    End Sub


    Private Sub frmMDI_Sistema_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate

        If Corretor Then

        End If

    End Sub

End Class
