' Handles the settings form's footer, header, font, paper, logo, program-path and drive controls
' by keeping related controls in step with whatever the user picks. The two footer combos build
' their text box content from the form-wide vag_ values, fetching one description from the
' database for the address. Bar and orientation handlers enable or recolour companion controls.
' Each font button seeds the shared FontDialog from a sample box and, on OK, copies the choice
' into that section's name, size, style and colour controls. The drive combos open a directory
' tree on the chosen drive, and LocalizaDriveBD selects a drive item programmatically so that the
' same handler runs.
Partial Friend Class frm_Configuracoes
    Inherits System.Windows.Forms.Form

    Private Sub cbo_Rodape_1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_Rodape_1.SelectedIndexChanged
        ' The box starts disabled on every change, so only the custom option (index 7) leaves it
        ' editable; every other option fills in a value the user cannot edit.
        txt_Rodape_1.Enabled = False
        Select Case cbo_Rodape_1.SelectedIndex
            Case 0 'brancos
                txt_Rodape_1.Text = ""
            Case 1 ' Empresa
                txt_Rodape_1.Text = vag_USULIC
            Case 2 ' Endereço
                Dim rst As DAO.Recordset
                Dim tipo As String
                ' The street-type description is looked up only when vag_ENDTIP holds a nonzero
                ' number; otherwise the address starts directly with vag_ENDLIC.
                If Not IsDBNull(vag_ENDTIP) And vag_ENDTIP <> 0 Then
                    rst = FuncoesBancoDeDados.mdg_LocalizaBDNumero("TipoLogradouro", vag_ENDTIP)
                    ' The lookup recordset is read for its Descricao field and closed straight
                    ' away, so no database handle outlives this branch.
                    tipo = rst.Fields("Descricao").Value
                    rst.Close()
                Else
                    tipo = ""
                End If

                ' Each optional part adds its own separator only when it is non-empty. For
                ' example, with type T, street S, number N, no complement, district B, no CEP,
                ' city C and state E, this gives "T S N  - B - C - E". The double space comes from
                ' the number's trailing space followed by the district's leading " - ".
                txt_Rodape_1.Text = IIf(tipo <> "", tipo & " ", "") & vag_ENDLIC & " " & IIf(vag_ENDNUM <> "", vag_ENDNUM & " ", "") & IIf(vag_ENDCOM <> "", vag_ENDCOM & " ", "") & IIf(vag_BAILIC <> "", " - " & vag_BAILIC, "") & IIf(vag_CEPLIC <> "", " - CEP: " & vag_CEPLIC, "") & IIf(vag_CIDLIC <> "", " - " & vag_CIDLIC, "") & IIf(vag_ESTLIC <> "", " - " & vag_ESTLIC, "")
            Case 3 ' Telefone
                ' The first phone is always printed; the second phone and the fax are appended
                ' with " / " only when present. For example, phone 1, no phone 2 and fax 3 give
                ' "Tel.: 1 / Fax.: 3".
                txt_Rodape_1.Text = "Tel.: " & vag_TE1LIC & IIf(Len(vag_TE2LIC) <> 0, " / " & vag_TE2LIC, "") & IIf(Len(vag_FAXLIC) <> 0, " / Fax.: " & vag_FAXLIC, "")
            Case 4 'mail/internet
                ' Both parts are optional. When only the home page is set, the text begins with "
                ' / home-page: ".
                txt_Rodape_1.Text = IIf(Len(vag_EMALIC) <> 0, "e-mail: " & vag_EMALIC, "") & IIf(Len(vag_HPGLIC) <> 0, " / home-page: " & vag_HPGLIC, "")
            Case 5 'cgc/cpf
                txt_Rodape_1.Text = "CGC/CPF: " & vag_CGCLIC
            Case 6 ' médico
                Dim Codigo As Short
                ' A vag_MEDUSU of 0 falls back to row 1 of vag_TITMED, so a row is always indexed.
                Codigo = CShort(IIf(vag_MEDUSU = 0, 1, vag_MEDUSU))
                ' Joins the three columns of the chosen vag_TITMED row with single spaces.
                txt_Rodape_1.Text = vag_TITMED(Codigo, 1) & " " & vag_TITMED(Codigo, 2) & " " & vag_TITMED(Codigo, 3)
            Case 7 'personalizado
                txt_Rodape_1.Enabled = True
                ' Custom text is loaded from slot 1 of vag_IRODTX; the second footer uses slot 2.
                txt_Rodape_1.Text = vag_IRODTX(1)
        End Select
    End Sub

    Private Sub cbo_Rodape_2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_Rodape_2.SelectedIndexChanged
        ' Mirrors the first footer handler exactly, but targets txt_Rodape_2 and reads slot 2 of
        ' vag_IRODTX for the custom option. Any change to one handler should be made to both.
        txt_Rodape_2.Enabled = False
        Select Case cbo_Rodape_2.SelectedIndex
            Case 0 'brancos
                txt_Rodape_2.Text = ""
            Case 1 ' Empresa
                txt_Rodape_2.Text = vag_USULIC
            Case 2 ' Endereço
                Dim rst As DAO.Recordset
                Dim tipo As String
                If Not IsDBNull(vag_ENDTIP) And vag_ENDTIP <> 0 Then
                    rst = FuncoesBancoDeDados.mdg_LocalizaBDNumero("TipoLogradouro", vag_ENDTIP)
                    tipo = rst.Fields("Descricao").Value
                    rst.Close()
                Else
                    tipo = ""
                End If
                txt_Rodape_2.Text = IIf(tipo <> "", tipo & " ", "") & vag_ENDLIC & " " & IIf(vag_ENDNUM <> "", vag_ENDNUM & " ", "") & IIf(vag_ENDCOM <> "", vag_ENDCOM & " ", "") & IIf(vag_BAILIC <> "", " - " & vag_BAILIC, "") & IIf(vag_CEPLIC <> "", " - CEP: " & vag_CEPLIC, "") & IIf(vag_CIDLIC <> "", " - " & vag_CIDLIC, "") & IIf(vag_ESTLIC <> "", " - " & vag_ESTLIC, "")
            Case 3 ' Telefone
                txt_Rodape_2.Text = "Tel.: " & vag_TE1LIC & IIf(Len(vag_TE2LIC) <> 0, " / " & vag_TE2LIC, "") & IIf(Len(vag_FAXLIC) <> 0, " / Fax.: " & vag_FAXLIC, "")
            Case 4 'mail/internet
                txt_Rodape_2.Text = IIf(Len(vag_EMALIC) <> 0, "e-mail: " & vag_EMALIC, "") & IIf(Len(vag_HPGLIC) <> 0, " / home-page: " & vag_HPGLIC, "")
            Case 5 'cgc/cpf
                txt_Rodape_2.Text = "CGC/CPF: " & vag_CGCLIC
            Case 6 ' médico
                Dim Codigo As Short
                Codigo = CShort(IIf(vag_MEDUSU = 0, 1, vag_MEDUSU))
                txt_Rodape_2.Text = vag_TITMED(Codigo, 1) & " " & vag_TITMED(Codigo, 2) & " " & vag_TITMED(Codigo, 3)
            Case 7 'personalizado
                txt_Rodape_2.Enabled = True
                txt_Rodape_2.Text = vag_IRODTX(2)
        End Select
    End Sub

    Private Sub cbo_CabBarra_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_CabBarra.SelectedIndexChanged
        ' Index 0 turns the header bar off, so its thickness cannot be edited. Any other choice
        ' copies the combo's own Enabled state, so the thickness stays disabled while the combo
        ' itself is disabled.
        If cbo_CabBarra.SelectedIndex = 0 Then
            nud_CabBarraEspessura.Enabled = False
        Else
            nud_CabBarraEspessura.Enabled = cbo_CabBarra.Enabled
        End If
    End Sub

    Private Sub cbo_RodBarra_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_RodBarra.SelectedIndexChanged
        ' Same rule as the header bar, applied to the footer bar and its thickness control.
        If cbo_RodBarra.SelectedIndex = 0 Then
            nud_RodBarraEspessura.Enabled = False
        Else
            nud_RodBarraEspessura.Enabled = cbo_RodBarra.Enabled
        End If
    End Sub

    Private Sub txt_CabBarraEspessura_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' mdg_NumeroInteiro returns the key code to keep. The returned character is written back,
        ' and a result of 0 marks the key as handled so the box never receives it.
        KeyAscii = mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_RodBarraEspessura_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Same key filter as the header thickness box: a code of 0 from mdg_NumeroInteiro discards
        ' the key.
        KeyAscii = mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cmd_AlterarLogo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_AlterarLogo.Click
        On Error GoTo TrataErro
        Cursor.Current = Cursors.WaitCursor
        frm_Logotipo.ShowDialog()
        ' The wait cursor is set again after the modal dialog closes, because the logo is
        ' re-applied next.
        Cursor.Current = Cursors.WaitCursor
        ' An empty vag_ILGNOM after the dialog means no logo is set. The preview image is then
        ' cleared and hidden instead of reloaded.
        If vag_ILGNOM <> "" Then
            ConfiguraImagemLogotipo()
        Else
            img_Logoti.Image = Nothing
            img_Logoti.Visible = False
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
TrataErro:
        ' When mdg_TrataErro returns True, execution resumes at the statement after the one that
        ' failed. Otherwise the saved error number and description are put back on Err.
        Dim NumError As Short = Err.Number : Dim DesError As String = Err.Description : If mdg_TrataErro(NumError, DesError, "Logotipo") Then Resume Next Else Err.Description = DesError : Err.Number = NumError
    End Sub

    Private Sub cmd_AlteraFonteC1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_AlteraFonteC1.Click
        On Error GoTo TrataErro
        ' Seeding the dialog from the sample box makes it open on the current font and colour.
        ' Cancelling leaves every control untouched.
        FontDialog.Font = txt_ExemploC1.Font
        FontDialog.Color = txt_ExemploC1.ForeColor
        If FontDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            txt_FNomC1.Text = FontDialog.Font.Name
            txt_FTamC1.Text = FontDialog.Font.Size
            ' Each style flag maps to a check state of 0 (unchecked) or 1 (checked).
            chk_FBolC1.CheckState = IIf(FontDialog.Font.Bold = False, 0, 1)
            chk_FItaC1.CheckState = IIf(FontDialog.Font.Italic = False, 0, 1)
            chk_FUndC1.CheckState = IIf(FontDialog.Font.Underline = False, 0, 1)
            chk_FStrC1.CheckState = IIf(FontDialog.Font.Strikeout = False, 0, 1)
            ' The colour is shown as the foreground colour of txt_FColC1, not as its text.
            txt_FColC1.ForeColor = FontDialog.Color
            txt_ExemploC1.Font = FontDialog.Font
            txt_ExemploC1.ForeColor = FontDialog.Color
        End If
        Exit Sub
' Any error in this handler jumps here and the handler ends without a message.
TrataErro:
    End Sub
    Private Sub cmd_AlteraFonteC2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_AlteraFonteC2.Click
        On Error GoTo TrataErro
        ' Same flow as the first font button, applied to the C2 controls.
        FontDialog.Font = txt_ExemploC2.Font
        FontDialog.Color = txt_ExemploC2.ForeColor
        If FontDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            txt_FNomC2.Text = FontDialog.Font.Name
            txt_FTamC2.Text = FontDialog.Font.Size
            chk_FBolC2.CheckState = IIf(FontDialog.Font.Bold = False, 0, 1)
            chk_FItaC2.CheckState = IIf(FontDialog.Font.Italic = False, 0, 1)
            chk_FUndC2.CheckState = IIf(FontDialog.Font.Underline = False, 0, 1)
            chk_FStrC2.CheckState = IIf(FontDialog.Font.Strikeout = False, 0, 1)
            txt_FColC2.ForeColor = FontDialog.Color
            txt_ExemploC2.Font = FontDialog.Font
            txt_ExemploC2.ForeColor = FontDialog.Color
        End If
        Exit Sub
TrataErro:
    End Sub
    Private Sub cmd_AlteraFonteTitulo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_AlteraFonteTitulo.Click
        On Error GoTo TrataErro
        ' Same flow as the first font button, applied to the title (Ti) controls.
        FontDialog.Font = txt_ExemploTi.Font
        FontDialog.Color = txt_ExemploTi.ForeColor
        If FontDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            txt_FNomTi.Text = FontDialog.Font.Name
            txt_FTamTi.Text = FontDialog.Font.Size
            chk_FBolTi.CheckState = IIf(FontDialog.Font.Bold = False, 0, 1)
            chk_FItaTi.CheckState = IIf(FontDialog.Font.Italic = False, 0, 1)
            chk_FUndTi.CheckState = IIf(FontDialog.Font.Underline = False, 0, 1)
            chk_FStrTi.CheckState = IIf(FontDialog.Font.Strikeout = False, 0, 1)
            txt_FColTi.ForeColor = FontDialog.Color
            txt_ExemploTi.Font = FontDialog.Font
            txt_ExemploTi.ForeColor = FontDialog.Color
        End If
        Exit Sub
TrataErro:
    End Sub
    Private Sub cmd_AlteraFonteGeral_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_AlteraFonteGeral.Click
        On Error GoTo TrataErro
        ' Same flow as the first font button, applied to the general (Ge) controls.
        FontDialog.Font = txt_ExemploGe.Font
        FontDialog.Color = txt_ExemploGe.ForeColor
        If FontDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            txt_FNomGe.Text = FontDialog.Font.Name
            txt_FTamGe.Text = FontDialog.Font.Size
            chk_FBolGe.CheckState = IIf(FontDialog.Font.Bold = False, 0, 1)
            chk_FItaGe.CheckState = IIf(FontDialog.Font.Italic = False, 0, 1)
            chk_FUndGe.CheckState = IIf(FontDialog.Font.Underline = False, 0, 1)
            chk_FStrGe.CheckState = IIf(FontDialog.Font.Strikeout = False, 0, 1)
            txt_FColGe.ForeColor = FontDialog.Color
            txt_ExemploGe.Font = FontDialog.Font
            txt_ExemploGe.ForeColor = FontDialog.Color
        End If
        Exit Sub
TrataErro:
    End Sub

    Private Sub cbo_TipoPapel_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_TipoPapel.SelectedIndexChanged
        ' Fixed paper types write their size in millimetres, width then height: letter is 216 by
        ' 279 and A4 is 210 by 297. The variable option leaves whatever the user typed.
        Select Case cbo_TipoPapel.SelectedIndex
            Case 0 'carta
                txt_TamanhoLargura.Text = 216
                txt_TamanhoAltura.Text = 279
            Case 1 'a4
                txt_TamanhoLargura.Text = 210
                txt_TamanhoAltura.Text = 297
            Case 2 'variável
        End Select
    End Sub

    Private Sub opt_Paisagem_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opt_Paisagem.CheckedChanged
        ' CheckedChanged fires for both the button losing and the button gaining the check, so
        ' only the newly checked option repaints the two previews.
        If eventSender.Checked Then
            ' Landscape and portrait swap the same two colours between Picture2 and Picture3,
            ' highlighting the matching orientation icon.
            Picture2.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
            Picture3.ForeColor = System.Drawing.SystemColors.Window
        End If
    End Sub
    Private Sub opt_Retrato_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opt_Retrato.CheckedChanged
        If eventSender.Checked Then
            Picture2.ForeColor = System.Drawing.SystemColors.Window
            Picture3.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        End If
    End Sub

    Private Sub cmd_LocalizarPRG_1_Click(sender As Object, e As EventArgs) Handles cmd_LocalizarPRG_1.Click
        On Error GoTo trata_erro
        OpenFileDialog.Title = "Escolha o drive, diretório e arquivo desejado"
        ' The dialog starts in the application's own folder and lists only .exe, .com and .bat
        ' files.
        OpenFileDialog.InitialDirectory = My.Application.Info.DirectoryPath
        OpenFileDialog.Filter = "Executável (*.exe;*.com;*.bat)|*.exe;*.com;*.bat"
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The full path of the chosen file is stored. Cancelling or an error keeps the
            ' previous value.
            txt_Programa_1.Text = OpenFileDialog.FileName
        End If
        Exit Sub
trata_erro:
    End Sub

    Private Sub txt_yourPhoneDDI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_YourPhoneDDI.KeyPress
        Dim KeyAscii As Short

        KeyAscii = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub txt_yourPhone_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_YourPhone.KeyPress
        Dim KeyAscii As Short

        KeyAscii = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub lnk_niceapi_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnk_niceapi.LinkClicked
        Process.Start("https://niceapi.net/")
    End Sub

    Private Sub lnk_whatsmate_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnk_whatsmate.LinkClicked
        Process.Start("https://www.whatsmate.net/")
    End Sub

    Private Sub lnk_whatschatapi_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnk_whatschatapi.LinkClicked
        Process.Start("https://app.chat-api.com/")
    End Sub
    Private Sub ComboDriveBD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboDriveBD.SelectedIndexChanged
        On Error GoTo trata_erro
        ' A negative index means nothing is selected, so no tree is opened.
        If ComboDriveBD.SelectedIndex < 0 Then
            MsgBox("Drive não está pronto!" & Chr(13) & "Erro: " & Err.Description & " (" & Err.Number & ")", vbExclamation, "ATENÇÃO")
        Else
            ' Opens the directory tree at the selected drive item and expands its first node,
            ' showing the drive's top-level folders.
            DirListBoxBD.Open("", ComboDriveBD.Items(ComboDriveBD.SelectedIndex))
            DirListBoxBD.Nodes(0).Expand()
        End If
        Exit Sub
' After the message, the handler ends. A drive that failed to open
' therefore does not reach the expand call.
trata_erro:
        MsgBox("Drive não está pronto!" & Chr(13) & "Erro: " & Err.Description & " (" & Err.Number & ")", vbExclamation, "ATENÇÃO")
        Exit Sub
    End Sub

    Private Sub ComboDriveFI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboDriveFI.SelectedIndexChanged
        On Error GoTo trata_erro
        If ComboDriveFI.SelectedIndex < 0 Then
            MsgBox("Drive não está pronto!" & Chr(13) & "Erro: " & Err.Description & " (" & Err.Number & ")", vbExclamation, "ATENÇÃO")
        Else
            ' Same drive handling as the database tree, applied to the FI combo and tree.
            DirListBoxFI.Open("", ComboDriveFI.Items(ComboDriveFI.SelectedIndex))
            DirListBoxFI.Nodes(0).Expand()
        End If
        Exit Sub
trata_erro:
        MsgBox("Drive não está pronto!" & Chr(13) & "Erro: " & Err.Description & " (" & Err.Number & ")", vbExclamation, "ATENÇÃO")
        Exit Sub
    End Sub
    Private Sub LocalizaDriveBD(ByVal Drive As String)
        Dim i As Short
        Dim achei As Boolean = False
        For i = 0 To ComboDriveBD.Items.Count - 1
            ' Matches the caller's value against the first two characters of each upper-cased
            ' item, for example "C:". Drive itself is not upper-cased here, so callers must pass
            ' it in that form.
            If Drive = Mid(UCase(ComboDriveBD.Items(i)), 1, 2) Then
                ' Setting SelectedIndex raises ComboDriveBD_SelectedIndexChanged, which opens the
                ' tree on that drive. The loop stops at the first match.
                ComboDriveBD.SelectedIndex = i
                achei = True
                Exit For
            End If
        Next i
        If Not achei Then
        End If
    End Sub
End Class
