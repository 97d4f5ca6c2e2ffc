' Handles the field-level events of the patient registration form and resets it for a new record.
' Keystroke handlers filter or change each typed character. Leave handlers reformat dates or check
' the CPF, and TextChanged handlers turn the address, CEP and e-mail buttons on or off. Image
' handlers build a ".fot" path from the patient number, using vag_PATHFO when vag_SISNOR is True
' and the application's TEMP\FOTOS folder otherwise, then put it in vag_IMAGEM before opening
' frm_VisualizaImagens. The shared operacao field decides between those stored files and the
' in-progress capture.
#Region "Option and Imports"
Option Explicit On
Imports System.Management
#End Region


Partial Friend Class frm_Pacientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a plain-text patient summary, one "Label: value" pair per line, and passes it to
    ''' mdg_EnvioEmail. The recipient name and address are empty strings, and the returned result is
    ''' not acted on.
    ''' </summary>
    Private Sub cmd_EnvioEmail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_EnvioEmail.Click
        Dim Texto As String
        Texto = "Nome: " & txt_NOMPAC.Text & vbCrLf
        Texto = Texto & vbCrLf & "Médico: " & GetItemStringCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex)
        ' The three combo indexes are used directly as indexes into vag_ESTCIV, vag_SEXOOO and
        ' vag_CORRRR, so each array must follow its combo's item order.
        Texto = Texto & vbCrLf & "Estado Civil: " & vag_ESTCIV(cbo_ECIPAC.SelectedIndex)
        Texto = Texto & vbCrLf & "Sexo: " & vag_SEXOOO(cbo_SEXPAC.SelectedIndex)
        Texto = Texto & vbCrLf & "Cor: " & vag_CORRRR(cbo_CORPAC.SelectedIndex)
        ' Dates are written as OLE Automation serial numbers, not as dates: "01/01/2000" becomes
        ' 36526, and Str adds a leading space, giving " 36526". An invalid or empty date omits the
        ' whole line.
        If IsDate(txt_DTNPAC.Text) Then
            Texto = Texto & vbCrLf & "Data Nascimento: " & Str(CDate(txt_DTNPAC.Text).ToOADate)
        End If
        Texto = Texto & vbCrLf & "Profissão: " & txt_PROPAC.Text
        Texto = Texto & vbCrLf & "CPF: " & txt_CPFPAC.Text
        Texto = Texto & vbCrLf & "RG: " & txt_RGGPAC.Text
        Texto = Texto & vbCrLf & "CNS: " & txt_CNSPAC.Text
        Texto = Texto & vbCrLf & "Responsával: " & txt_PAIPAC.Text
        Texto = Texto & vbCrLf & "Nacionalidade: " & txt_NACPAC.Text
        Texto = Texto & vbCrLf & "Endereço: " & txt_ENDPAC.Text
        Texto = Texto & vbCrLf & "Bairro: " & txt_BAIPAC.Text
        Texto = Texto & vbCrLf & "Cidade: " & txt_CIDPAC.Text
        Texto = Texto & vbCrLf & "Estado: " & txt_ESTPAC.Text
        Texto = Texto & vbCrLf & "CEP: " & txt_CEPPAC.Text
        Texto = Texto & vbCrLf & "Telefone(1): " & txt_TE1PAC.Text
        Texto = Texto & vbCrLf & "Telefone(2): " & txt_TE2PAC.Text
        Texto = Texto & vbCrLf & "Fax: " & txt_FAXPAC.Text
        Texto = Texto & vbCrLf & "e-mail: " & txt_EMAPAC.Text
        Texto = Texto & vbCrLf & "Convênio: " & GetItemStringCbox(cbo_NUMCON, cbo_NUMCON.SelectedIndex)

        Texto = Texto & vbCrLf & "Carteira: " & txt_RGCPAC.Text
        If IsDate(txt_DVCPAC.Text) Then
            Texto = Texto & vbCrLf & "Validade: " & Str(CDate(txt_DVCPAC.Text).ToOADate)
        End If
        Texto = Texto & vbCrLf & "Observações: " & txt_OBSPAC.Text

        Dim Contato As String = "", Titulo As String, Endereco As String = ""
        ' The patient name goes into the subject so each message can be told apart.
        Titulo = "Ficha de cadastro para Reembolso (" & txt_NOMPAC.Text & ")"

        ' False makes mdg_EnvioEmail treat Texto as plain text, which keeps the vbCrLf line breaks
        ' meaningful.
        Dim eh_html = False

        If mdg_EnvioEmail(Contato,
                      Endereco, Titulo, Texto, "", eh_html, True) = True Then
        End If

    End Sub

    ''' <summary>
    ''' Shows a term image that is already on file. Otherwise prints a new LGPD consent term for the
    ''' selected doctor and patient.
    ''' </summary>
    Private Sub cmd_ImprimeTermoLGPD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ImprimeTermoLGPD.Click

        Dim NomeArquivo As String
        ' The term file is "T" plus the patient number padded to six digits: number 42 gives
        ' T000042.fot. CLng is applied to txt_NUMPAC, so that box must hold a number.
        If vag_SISNOR = True Then
            NomeArquivo = vag_PATHFO & "\T" & Format(CLng(txt_NUMPAC.Text), "000000") & ".fot"
        Else
            NomeArquivo = My.Application.Info.DirectoryPath & "\TEMP\FOTOS\" & "T" & Format(CLng(txt_NUMPAC.Text), "000000") & ".fot"
        End If

        ' An existing term file takes priority. The Exit Sub means nothing is printed in that
        ' case.
        If Dir(NomeArquivo) <> "" Then
            vag_IMAGEM = NomeArquivo
            Call mdg_LerFormulario(frm_VisualizaImagens, 1, 9)
            Exit Sub
        End If

        ' A blank CPF is replaced by an underline, so the printed term has a space to fill in by
        ' hand.
        If Trim(txt_CPFPAC.Text) <> "" Then
            If mdg_ImprimirTermoLGPD(vag_TTLGPD, vag_TXLGPD, Now,
                                     MedPac(cbo_MEDPAC.SelectedIndex), txt_NOMPAC.Text,
                         txt_CPFPAC.Text, 1) = True Then

            End If
        Else
            If mdg_ImprimirTermoLGPD(vag_TTLGPD, vag_TXLGPD, Now,
                                     MedPac(cbo_MEDPAC.SelectedIndex), txt_NOMPAC.Text, "________________", 1) = True Then

            End If

        End If

    End Sub

    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        EditarFecharCadastro()
    End Sub

    ''' <summary>
    ''' Opens the patient's photo in the image viewer, but only when the picture box holds an image.
    ''' </summary>
    Private Sub img_FOTPAC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_FOTPAC.Click

        If IsNothing(img_FOTPAC.Image) Then
            Exit Sub
        End If

        ' When operacao is empty, the stored "F" photo file for this patient number is shown.
        ' Otherwise IMAGEM.PAC in the application folder is shown.
        If operacao = "" Then
            If vag_SISNOR = True Then
                NomFot = vag_PATHFO & "\F" & Format(CLng(txt_NUMPAC.Text), "000000") & ".fot"
            Else
                NomFot = My.Application.Info.DirectoryPath & "\TEMP\FOTOS\" & "F" & Format(CLng(txt_NUMPAC.Text), "000000") & ".fot"
            End If
        Else
            NomFot = My.Application.Info.DirectoryPath & "\IMAGEM.PAC"
        End If

        ' Dir returns an empty string for a missing file, so the viewer opens only if the file
        ' exists.
        If Dir(NomFot) <> "" Then
            vag_IMAGEM = NomFot
            Call mdg_LerFormulario(frm_VisualizaImagens, 1, 9)
        End If

    End Sub

    ''' <summary>
    ''' Whatever mdg_NumeroInteiro returns replaces the typed key. A result of zero marks the event
    ''' as handled, so no character is inserted.
    ''' </summary>
    Private Sub txt_NUMPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NUMPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        KeyAscii = mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txt_NOMPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' The apostrophe is rejected with a message. Every other key is upper-cased, so the name
        ' is stored in capitals.
        If KeyAscii = Asc("'") Then
            Call mdg_MensagemApostrofo()
            KeyAscii = 0
        Else
            KeyAscii = Asc(UCase(Chr(KeyAscii)))
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub chk_TCTD_CheckedChanged(sender As Object, e As EventArgs) Handles chk_TCTD.CheckedChanged
        Call HabilitaConfigura_TCTD()
    End Sub

    ''' <summary>
    ''' With operacao empty, this shows the stored "T" term file, the same name the LGPD print
    ''' checks. Otherwise it sets vag_FORCOR to "TCTD" and vag_PCTCTD to the six-digit patient
    ''' number, then opens frm_Fotografia. Both values are set first so they are in place when that
    ''' form is opened.
    ''' </summary>
    Private Sub cmd_ArquivaTermoTCTD_Click(sender As Object, e As EventArgs) Handles cmd_ArquivaTermoTCTD.Click
        If operacao = "" Then
            If vag_SISNOR = True Then
                NomFot = vag_PATHFO & "\T" & Format(CLng(txt_NUMPAC.Text), "000000") & ".fot"
            Else
                NomFot = My.Application.Info.DirectoryPath & "\TEMP\FOTOS\" & "T" & Format(CLng(txt_NUMPAC.Text), "000000") & ".fot"
            End If
            If Dir(NomFot) <> "" Then
                vag_IMAGEM = NomFot
                Call mdg_LerFormulario(frm_VisualizaImagens, 1, 9)
            End If
        Else
            vag_FORCOR = "TCTD"
            vag_PCTCTD = Format(CLng(txt_NUMPAC.Text), "000000")
            Call mdg_LerFormulario(frm_Fotografia, 1, 9)
        End If
    End Sub

    Private Sub txt_DTNPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_DTNPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' mdg_Data decides which keys a date box accepts. As with the number filters, zero
        ' suppresses the key.
        KeyAscii = mdg_Data(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txt_DTNPAC_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_DTNPAC.Leave

        ' Assigning the CDate value back to Text rewrites the date in the current culture's
        ' format. Age is computed against Today, and the age label is cleared when the date is not
        ' valid.
        If IsDate(txt_DTNPAC.Text) = True Then
            txt_DTNPAC.Text = CDate(txt_DTNPAC.Text)
            lbl_Idade.Text = mdg_CalculaIdade(CDate(txt_DTNPAC.Text), Today)
        Else
            lbl_Idade.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' A change of doctor reapplies the filters first, then reloads the convênio and indicação
    ''' lists, in that order.
    ''' </summary>
    Private Sub cbo_MEDPAC_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_MEDPAC.SelectedIndexChanged
        Call AtivarFiltros()
        Call AtualizaConvenios()
        Call AtualizaIndicacoes()
    End Sub
    Private Sub txt_PROPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_PROPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)


        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' A non-blank CPF that fails mdg_VerificaCPF shows a warning and puts focus back on the box. A
    ''' blank CPF is accepted without checking.
    ''' </summary>
    Private Sub txt_CPFPAC_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_CPFPAC.Leave
        If Trim(txt_CPFPAC.Text) <> "" Then
            If Not mdg_VerificaCPF(txt_CPFPAC.Text) Then
                MsgBox("CPF do paciente inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                txt_CPFPAC.Focus()
            End If
        End If
    End Sub
    Private Sub txt_CNSPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CNSPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        KeyAscii = mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txt_PAIPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_PAIPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txt_NACPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NACPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txt_ENDPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_ENDPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' The address lookup button is enabled only when the address is not blank and operacao is not
    ''' empty. VB's And evaluates both sides.
    ''' </summary>
    Private Sub txt_ENDPAC_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_ENDPAC.TextChanged
        If Len(Trim(txt_ENDPAC.Text)) > 0 And operacao <> "" Then
            cmd_Endereco.Enabled = True
        Else
            cmd_Endereco.Enabled = False
        End If
    End Sub
    Private Sub txt_BAIPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_BAIPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txt_CIDPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CIDPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txt_ESTPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_ESTPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txt_CEPPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CEPPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        KeyAscii = mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Applies the same rule as the address button, here to the CEP lookup button.
    ''' </summary>
    Private Sub txt_CEPPAC_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_CEPPAC.TextChanged
        If Len(Trim(txt_CEPPAC.Text)) > 0 And operacao <> "" Then
            cmd_CEP.Enabled = True
        Else
            cmd_CEP.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The filtered character is written back, but Handled is not set here, unlike the other
    ''' numeric boxes.
    ''' </summary>
    Private Sub txt_TE1PAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_TE1PAC.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        eventArgs.KeyChar = Chr(mdg_NumeroInteiro(KeyAscii))
    End Sub

    Private Sub txt_TE2PAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_TE2PAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        eventArgs.KeyChar = Chr(mdg_NumeroInteiro(KeyAscii))
    End Sub
    ''' <summary>
    ''' E-mail addresses are forced to lower case as they are typed.
    ''' </summary>
    Private Sub txt_EMAPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_EMAPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        KeyAscii = Asc(LCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' The e-mail button follows mdg_VerificaEmail on every edit, so it is disabled as soon as the
    ''' text stops passing that check.
    ''' </summary>
    Private Sub txt_EMAPAC_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_EMAPAC.TextChanged
        If mdg_VerificaEmail(txt_EMAPAC.Text) Then
            cmd_Email.Enabled = True
        Else
            cmd_Email.Enabled = False
        End If
    End Sub
    Private Sub txt_DVCPAC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_DVCPAC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_Data(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txt_DVCPAC_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_DVCPAC.Leave

        If IsDate(txt_DVCPAC.Text) Then
            ' Reformats a valid validity date the same way as the birth date. Invalid text is left
            ' as typed.
            txt_DVCPAC.Text = CDate(txt_DVCPAC.Text)
        End If

    End Sub

    Private Sub chk_Excluido_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Excluido.CheckStateChanged
        Call HabilitaExcluido()
    End Sub

    ''' <summary>
    ''' Death and cancellation share one handler, HabilitaCanceladoObito, so a change to either box
    ''' re-evaluates both.
    ''' </summary>
    Private Sub chk_Obito_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Obito.CheckStateChanged
        Call HabilitaCanceladoObito()
    End Sub
    Private Sub Chk_Cancela_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Cancela.CheckStateChanged
        Call HabilitaCanceladoObito()
    End Sub

    ''' <summary>
    ''' Resets every field for a new patient. The number comes from ProximoNumero, and the admission
    ''' date is set to Today.
    ''' </summary>
    Public Sub VariaveisLimpa()
        txt_NUMPAC.Text = ProximoNumero()
        txt_DTCPAC.Value = Today
        cbo_MEDPAC.SelectedIndex = 0
        txt_NOMPAC.Text = ""

        ' Unchecking here raises CheckedChanged, which already calls HabilitaConfigura_TCTD. The
        ' explicit call near the end still runs after all the other fields are set.
        chk_TCTD.CheckState = CheckState.Unchecked

        cbo_ECIPAC.SelectedIndex = 0
        cbo_SEXPAC.SelectedIndex = 0
        cbo_CORPAC.SelectedIndex = 0
        ' The mask is removed before the text is cleared and restored afterwards. This way the
        ' empty text is assigned while no mask is in force.
        txt_DTNPAC.Mask = ""
        txt_DTNPAC.Text = ""
        txt_DTNPAC.Mask = "99/99/9999"
        txt_PROPAC.Text = ""
        txt_CPFPAC.Text = ""
        txt_RGGPAC.Text = ""
        txt_CNSPAC.Text = ""
        txt_PAIPAC.Text = ""
        ' Nationality, city and state start with defaults rather than blanks. City and state come
        ' from vag_CIDLIC and vag_ESTLIC in upper case.
        txt_NACPAC.Text = "BRASILEIRA"
        txt_ENDPAC.Text = ""
        txt_BAIPAC.Text = ""
        txt_CIDPAC.Text = UCase(vag_CIDLIC)
        txt_ESTPAC.Text = UCase(vag_ESTLIC)
        txt_CEPPAC.Text = ""

        txt_TE1PAC.Text = ""
        txt_TE2PAC.Text = ""
        txt_FAXPAC.Text = ""
        txt_EMAPAC.Text = ""

        ' The indicação and convênio combos are positioned by searching for code 0 instead of
        ' setting index 0, so the entry for that code is selected wherever it sits in the list.
        cbo_NUMIND.SelectedIndex = ProcuraIndicacao(0)

        cbo_NUMCON.SelectedIndex = ProcuraConvenio(0)

        txt_RGCPAC.Text = ""
        txt_DVCPAC.Mask = ""
        txt_DVCPAC.Text = ""
        txt_DVCPAC.Mask = "99/99/9999"
        txt_OBSPAC.Text = ""

        txt_DUCPAC.Text = ""
        cbo_TUCPAC.Text = ""
        cbo_MUCPAC.Text = ""
        txt_DTRPAC.Text = ""

        chk_Obito.CheckState = CheckState.Unchecked
        chk_Cancela.CheckState = CheckState.Unchecked

        ' Clearing the image also makes img_FOTPAC_Click do nothing until a new photo is loaded.
        img_FOTPAC.Image = Nothing
        lbl_Idade.Text = ""

        HabilitaConfigura_TCTD()

        ' vag_NUMPAC is reset last, after all the field assignments and their change events have
        ' run.
        vag_NUMPAC = 0
    End Sub

End Class
