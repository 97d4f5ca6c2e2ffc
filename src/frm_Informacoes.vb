' Fills an about/licence window when it loads: fixed product texts, contact links and the
' licensee's registration line, with an expiry notice derived from the registration string. The
' registration, licensee name, address and phone values come from shared vag_ variables that must
' be set before the form opens. The email and WhatsApp links each build the same support message
' from the licensee's data and hand it to a helper for sending, the site link opens a browser, and
' activation updates the parent window's help keyword.
Option Strict Off
Option Explicit On

Friend Class frm_Informacoes
	Inherits System.Windows.Forms.Form
	
	Private Sub frm_Informacoes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim vl_DATLIC As Date
		Dim vl_QTMLIC As Integer
		Dim vl_Expira As String
		
		vl_Expira = ""
		
		Me.Text = "Informações do RaltaZa"
		Call FuncoesDiversas.mdg_CentralizaFormulario(Me, 1)
		
		lbl_Descricao.Text = "Sistema para Consultórios e Clínicas Médicas"
		lbl_Versao.Text = "Versão 2021 for Windows Vista, 7, 8 e 10"
		lbl_Revisao.Text = "Revisão 4.0 (Dez/21)"
		lbl_Copyright.Text = "Copyright 1995-2021 Carlos Exemplo Moura"

		'Mostrar site, email e whatsApp
        Dim Mostrar As Boolean = True
        lbl_RegistroINPI.Text = "Registro INPI no. 99002204"
        If Trim("www.sistemaclinico.example") <> "" Then
            lnk_site.Text = Trim("www.sistemaclinico.example")
        End If
        If Trim("suporte@sistemaclinico.example") <> "" Then
            lnk_email.Text = Trim("suporte@sistemaclinico.example")
        End If
        If Trim("+55 11 90000-0000") <> "" Then
            lnk_whatsapp.Text = Trim("+55 11 90000-0000")
        End If

		' Only a registration longer than six characters whose first six are not all zeros gets an
		' expiry text; otherwise vl_Expira stays empty and the number is shown alone.
		lbl_NomeLicenca.Text = Trim(vag_USULIC)
		If Len(vag_REGLIC) > 6 And Mid(vag_REGLIC, 1, 6) <> "000000" Then
			' The first six characters hold the start date as YYMMDD and are rearranged to
			' DD/MM/YY for CDate, so parsing follows the current culture; e.g. "211201" becomes
			' "01/12/21".
			vl_DATLIC = CDate(Mid(vag_REGLIC, 5, 2) & "/" & Mid(vag_REGLIC, 3, 2) & "/" & Mid(vag_REGLIC, 1, 2))
			' Characters 9 to 11 hold the licence length in months; a zero length skips the expiry
			' text entirely.
			vl_QTMLIC = CInt(Mid(vag_REGLIC, 9, 3))
			If vl_QTMLIC <> 0 Then
				' With a start of 01/12/21 and 012 months the licence ends 01/12/22: after that
				' date it reads expired with a warning, and from 01/11/22 (one month earlier) it
				' reads will expire with a warning.
				If vl_DATLIC.AddMonths(vl_QTMLIC) < Now() Then
					vl_Expira = "  Expirada em: " & vl_DATLIC.AddMonths(vl_QTMLIC) & " Atenção"
				Else
					If vl_DATLIC.AddMonths(vl_QTMLIC - 1) < Now() Then
						vl_Expira = "  Expirará em: " & vl_DATLIC.AddMonths(vl_QTMLIC) & " Atenção"
					Else
						vl_Expira = "  Expirará em: " & vl_DATLIC.AddMonths(vl_QTMLIC)
					End If
				End If
			End If
		End If
		
		' The two-digit suffix comes from the shared vag_QTMLIC, not from the month count read out
		' of the registration.
		lbl_RegistroLicenca.Text = "No.: " & Trim(vag_REGLIC) & "/" & Format(vag_QTMLIC, "00") & vl_Expira
		
	End Sub
	
	Private Sub frm_Informacoes_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' The help keyword is set on the MDI parent, so help opened there follows whichever window
		' was last activated.
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Informações do RALTAZA")
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
    Private Sub lnk_site_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk_site.LinkClicked
        ' Process.Start on a URL opens it in the default browser.
        Process.Start("http://www.sistemaclinico.example/")
    End Sub

    Private Sub lnk_email_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk_email.LinkClicked
        Dim wnome, wemail, wassunto, wmensagem, wanexo As String
        ' Any error in building or sending jumps to Trata_Erro.
        On Error GoTo Trata_Erro
        wnome = "Equipe Suporte RaltaZa"
        wemail = "suporte@sistemaclinico.example"

        wassunto = "Suporte - " & vag_USULIC
        ' The message is a greeting, blank lines for the user's own text, then a signature with
        ' the licensee's name, street and number, optional complement and district, postal code
        ' with city and state, and one or two phones.
        wmensagem = "Prezada Equipe de Suporte,"
        wmensagem = wmensagem & " " & vbCrLf & vbCrLf
        wmensagem = wmensagem & " " & vbCrLf & vbCrLf
        wmensagem = wmensagem & " " & vbCrLf & vbCrLf
        wmensagem = wmensagem & "Atenciosamente, " & vbCrLf & vbCrLf

        wmensagem = wmensagem & vag_USULIC & vbCrLf

        wmensagem = wmensagem & Trim(vag_ENDLIC) & " "
        wmensagem = wmensagem & Trim(vag_ENDNUM)

        If Trim(vag_ENDCOM) <> "" Then
            wmensagem = wmensagem & " - " & Trim(vag_ENDCOM)
        End If
        If Trim(vag_BAILIC) <> "" Then
            wmensagem = wmensagem & " - " & Trim(vag_BAILIC)
        End If
        wmensagem = wmensagem & vbCrLf
        wmensagem = wmensagem & Trim(vag_CEPLIC) & " - " & Trim(vag_CIDLIC) & " - " & Trim(vag_ESTLIC)

        wmensagem = wmensagem & vbCrLf

        wmensagem = wmensagem & Trim(vag_TE1LIC)

        If Trim(vag_TE2LIC) <> "" Then
            wmensagem = wmensagem & " / " & Trim(vag_TE2LIC)
        End If

        wanexo = ""
        If FuncoesDiversas.mdg_EnvioEmail(wnome, wemail, wassunto, wmensagem, wanexo, False, True) = True Then
        End If
        Exit Sub

Trata_Erro:
        'Verifica o erro que ocorreu
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Suporte") = True Then
            ' When the error handler returns True, Resume retries the statement that failed;
            ' otherwise the sub ends without sending.
            Resume
        End If

    End Sub

    Private Sub lnk_whatsapp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk_whatsapp.LinkClicked
        Dim wnome, wemail, wassunto, wmensagem, wanexo As String
        wnome = "Equipe Suporte RaltaZa"

        wassunto = "Suporte - " & vag_USULIC
        ' Same body as the email link, but this handler has no error trap, so a failure in the
        ' send call propagates to the caller.
        wmensagem = "Prezada Equipe de Suporte,"
        wmensagem = wmensagem & " " & vbCrLf & vbCrLf
        wmensagem = wmensagem & " " & vbCrLf & vbCrLf
        wmensagem = wmensagem & " " & vbCrLf & vbCrLf
        wmensagem = wmensagem & "Atenciosamente, " & vbCrLf & vbCrLf

        wmensagem = wmensagem & vag_USULIC & vbCrLf

        wmensagem = wmensagem & Trim(vag_ENDLIC) & " "
        wmensagem = wmensagem & Trim(vag_ENDNUM)

        If Trim(vag_ENDCOM) <> "" Then
            wmensagem = wmensagem & " - " & Trim(vag_ENDCOM)
        End If
        If Trim(vag_BAILIC) <> "" Then
            wmensagem = wmensagem & " - " & Trim(vag_BAILIC)
        End If
        wmensagem = wmensagem & vbCrLf
        wmensagem = wmensagem & Trim(vag_CEPLIC) & " - " & Trim(vag_CIDLIC) & " - " & Trim(vag_ESTLIC)

        wmensagem = wmensagem & vbCrLf

        wmensagem = wmensagem & Trim(vag_TE1LIC)

        If Trim(vag_TE2LIC) <> "" Then
            wmensagem = wmensagem & " / " & Trim(vag_TE2LIC)
        End If

        'Código WhatsApp
        Call WhatsAppSMS.SendMessageWhatsAPPorSMS(vag_yourTipMessage, "+55 11 90000-0000", wmensagem)
    End Sub

    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_fechar.Click
        Me.Close()
    End Sub
End Class
