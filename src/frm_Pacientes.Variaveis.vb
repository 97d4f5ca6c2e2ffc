' Moves one patient record between the DAO recordset tbm_Pacientes and the form's controls, in
' both directions. VariaveisRecupera copies the current row into text boxes, combo indexes, check
' boxes and picture boxes, then refreshes the form's dependent state. VariaveisSalva does the
' reverse inside an AddNew or Edit chosen by the form-level string operacao, and moves or deletes
' the photo file. Neither function calls Update, so the pending DAO edit still has to be committed
' after a True return. Both send errors to mdg_TrataErro, which may ask for the failing statement
' to be retried.
Imports DAO
Imports Microsoft.Office.Interop.Word
Partial Class frm_Pacientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True once every control reflects the current row of tbm_Pacientes, which must
    ''' already be positioned on that row.
    ''' </summary>
    Function VariaveisRecupera() As Boolean
        On Error GoTo Trata_Erro

        txt_NUMPAC.Text = tbm_Pacientes.Fields("NUMPAC").Value
        ' When DTCPAC is not a date, txt_DTCPAC is not assigned and keeps whatever it already
        ' holds.
        If IsDate(tbm_Pacientes.Fields("DTCPAC").Value) = True Then txt_DTCPAC.Value = tbm_Pacientes.Fields("DTCPAC").Value
        cbo_MEDPAC.SelectedIndex = ProcuraMedico(tbm_Pacientes.Fields("MEDICO").Value)
        txt_NOMPAC.Text = Trim(tbm_Pacientes.Fields("NOMPAC").Value)

        ' Any nonzero value checks the box, including DAO's True of -1.
        If tbm_Pacientes.Fields("TCTD").Value = 0 Then chk_TCTD.CheckState = CheckState.Unchecked Else chk_TCTD.CheckState = CheckState.Checked

        ' These columns hold the combo's list index itself, as VariaveisSalva writes
        ' SelectedIndex. A null selects the first item, and the trimmed text is converted
        ' implicitly to an Integer.
        If IsDBNull(tbm_Pacientes.Fields("ECIPAC").Value) Then cbo_ECIPAC.SelectedIndex = 0 Else cbo_ECIPAC.SelectedIndex = Trim(tbm_Pacientes.Fields("ECIPAC").Value)
        If IsDBNull(tbm_Pacientes.Fields("SEXPAC").Value) Then cbo_SEXPAC.SelectedIndex = 0 Else cbo_SEXPAC.SelectedIndex = Trim(tbm_Pacientes.Fields("SEXPAC").Value)
        If IsDBNull(tbm_Pacientes.Fields("CORPAC").Value) Then cbo_CORPAC.SelectedIndex = 0 Else cbo_CORPAC.SelectedIndex = Trim(tbm_Pacientes.Fields("CORPAC").Value)

        If IsDate(tbm_Pacientes.Fields("DTNPAC").Value) Then
            txt_DTNPAC.Text = Format(tbm_Pacientes.Fields("DTNPAC").Value, "dd/MM/yyyy")
            ' The age label comes from the birth date and today's date, through mdg_CalculaIdade.
            lbl_Idade.Text = mdg_CalculaIdade(tbm_Pacientes.Fields("DTNPAC").Value, Today)
        Else
            ' The mask is removed before the text is emptied and put back afterwards, so the box
            ' ends up blank with its date pattern ready for input.
            txt_DTNPAC.Mask = ""
            txt_DTNPAC.Text = ""
            txt_DTNPAC.Mask = "99/99/9999"
            lbl_Idade.Text = ""
        End If
        If IsDBNull(tbm_Pacientes.Fields("PROPAC").Value) Then txt_PROPAC.Text = "" Else txt_PROPAC.Text = Trim(tbm_Pacientes.Fields("PROPAC").Value)
        ' The CPF goes through mdg_Limpa_CPF_CNPJ for display. On save, the trimmed text box
        ' content is written back.
        If IsDBNull(tbm_Pacientes.Fields("CPFPAC").Value) Then txt_CPFPAC.Text = "" Else txt_CPFPAC.Text = mdg_Limpa_CPF_CNPJ(Trim(tbm_Pacientes.Fields("CPFPAC").Value))
        If IsDBNull(tbm_Pacientes.Fields("RGGPAC").Value) Then txt_RGGPAC.Text = "" Else txt_RGGPAC.Text = Trim(tbm_Pacientes.Fields("RGGPAC").Value)
        If IsDBNull(tbm_Pacientes.Fields("CNSPAC").Value) Then txt_CNSPAC.Text = "" Else txt_CNSPAC.Text = Trim(tbm_Pacientes.Fields("CNSPAC").Value)
        If IsDBNull(tbm_Pacientes.Fields("PAIPAC").Value) Then txt_PAIPAC.Text = "" Else txt_PAIPAC.Text = Trim(tbm_Pacientes.Fields("PAIPAC").Value)
        If IsDBNull(tbm_Pacientes.Fields("NACPAC").Value) Then txt_NACPAC.Text = "" Else txt_NACPAC.Text = Trim(tbm_Pacientes.Fields("NACPAC").Value)
        If IsDBNull(tbm_Pacientes.Fields("ENDPAC").Value) Then txt_ENDPAC.Text = "" Else txt_ENDPAC.Text = Trim(tbm_Pacientes.Fields("ENDPAC").Value)
        If IsDBNull(tbm_Pacientes.Fields("BAIPAC").Value) Then txt_BAIPAC.Text = "" Else txt_BAIPAC.Text = Trim(tbm_Pacientes.Fields("BAIPAC").Value)
        If IsDBNull(tbm_Pacientes.Fields("CIDPAC").Value) Then txt_CIDPAC.Text = "" Else txt_CIDPAC.Text = Trim(tbm_Pacientes.Fields("CIDPAC").Value)
        If IsDBNull(tbm_Pacientes.Fields("ESTPAC").Value) Then txt_ESTPAC.Text = "" Else txt_ESTPAC.Text = Trim(tbm_Pacientes.Fields("ESTPAC").Value)
        If IsDBNull(tbm_Pacientes.Fields("CEPPAC").Value) Then txt_CEPPAC.Text = "" Else txt_CEPPAC.Text = Trim(tbm_Pacientes.Fields("CEPPAC").Value)
        If IsDBNull(tbm_Pacientes.Fields("TE1PAC").Value) Then txt_TE1PAC.Text = "" Else txt_TE1PAC.Text = Trim(tbm_Pacientes.Fields("TE1PAC").Value)
        If IsDBNull(tbm_Pacientes.Fields("TE2PAC").Value) Then txt_TE2PAC.Text = "" Else txt_TE2PAC.Text = Trim(tbm_Pacientes.Fields("TE2PAC").Value)
        If IsDBNull(tbm_Pacientes.Fields("FAXPAC").Value) Then txt_FAXPAC.Text = "" Else txt_FAXPAC.Text = Trim(tbm_Pacientes.Fields("FAXPAC").Value)
        If IsDBNull(tbm_Pacientes.Fields("EMAPAC").Value) Then txt_EMAPAC.Text = "" Else txt_EMAPAC.Text = Trim(tbm_Pacientes.Fields("EMAPAC").Value)

        ' A null referral selects index 0, and VariaveisSalva turns index 0 back into a null.
        If IsDBNull(tbm_Pacientes.Fields("NUMIND").Value) = False Then
            cbo_NUMIND.SelectedIndex = ProcuraIndicacao(tbm_Pacientes.Fields("NUMIND").Value)
        Else
            cbo_NUMIND.SelectedIndex = 0
        End If
        cbo_NUMCON.SelectedIndex = ProcuraConvenio(tbm_Pacientes.Fields("NUMCON").Value)
        If IsDBNull(tbm_Pacientes.Fields("RGCPAC").Value) Then txt_RGCPAC.Text = "" Else txt_RGCPAC.Text = Trim(tbm_Pacientes.Fields("RGCPAC").Value)
        If IsDate(tbm_Pacientes.Fields("DVCPAC").Value) Then
            txt_DVCPAC.Text = Format(tbm_Pacientes.Fields("DVCPAC").Value, "dd/MM/yyyy")
        Else
            txt_DVCPAC.Mask = ""
            txt_DVCPAC.Text = ""
            txt_DVCPAC.Mask = "99/99/9999"
        End If
        If IsDBNull(tbm_Pacientes.Fields("OBSPAC").Value) Then txt_OBSPAC.Text = "" Else txt_OBSPAC.Text = Trim(tbm_Pacientes.Fields("OBSPAC").Value)

        ' The last-visit group loads only when DUCPAC is a date. TUCPAC is stored 1-based, so a
        ' stored 3 selects index 2. New records get a null DUCPAC from VariaveisSalva, so they
        ' take the Else branch.
        If IsDate(tbm_Pacientes.Fields("DUCPAC").Value) Then
            txt_DUCPAC.Text = tbm_Pacientes.Fields("DUCPAC").Value
            cbo_TUCPAC.SelectedIndex = Trim(tbm_Pacientes.Fields("TUCPAC").Value) - 1
            ' An MUCPAC above zero is used directly as the index. Zero or the -1 written for new
            ' records blanks the combo text instead.
            If tbm_Pacientes.Fields("MUCPAC").Value > 0 Then cbo_MUCPAC.SelectedIndex = tbm_Pacientes.Fields("MUCPAC").Value Else cbo_MUCPAC.Text = ""
            If IsDate(tbm_Pacientes.Fields("DTRPAC").Value) Then txt_DTRPAC.Text = tbm_Pacientes.Fields("DTRPAC").Value Else txt_DTRPAC.Text = ""
        Else
            txt_DUCPAC.Text = ""
            cbo_TUCPAC.Text = ""
            cbo_MUCPAC.Text = ""
            txt_DTRPAC.Text = ""
        End If

        If IsDBNull(tbm_Pacientes.Fields("TIPMOD").Value) = False Then
            ' Only TIPMOD = 2 marks the record as excluded. Any other value, or a null, leaves the
            ' box unchecked.
            chk_Excluido.CheckState = IIf(tbm_Pacientes.Fields("TIPMOD").Value = 2, CheckState.Checked, CheckState.Unchecked)
        Else
            chk_Excluido.CheckState = CheckState.Unchecked
        End If

        ' OBTPAC and CANPAC are read as booleans here; VariaveisSalva stores them as 0 or -1.
        chk_Obito.CheckState = IIf(tbm_Pacientes.Fields("OBTPAC").Value, CheckState.Checked, CheckState.Unchecked)
        chk_Cancela.CheckState = IIf(tbm_Pacientes.Fields("CANPAC").Value, CheckState.Checked, CheckState.Unchecked)

        Dim NomFotTCTD As String

        ' vag_SISNOR picks the photo folder: vag_PATHFO, or TEMP\FOTOS under the application
        ' folder. The "F" file is the photo and the "T" file is the TCTD term. For example, NUMPAC
        ' 42 gives F000042.fot and T000042.fot. A non-numeric NUMPAC makes CLng raise an error,
        ' which goes to Trata_Erro.
        If vag_SISNOR Then
            'Se estiver na configuração manual
            NomFot = vag_PATHFO & "\" & "F" & Format(CLng(txt_NUMPAC.Text), "000000") & ".fot"
            NomFotTCTD = vag_PATHFO & "\" & "T" & Format(CLng(txt_NUMPAC.Text), "000000") & ".fot"
        Else
            'Se a configuração for automática
            NomFot = My.Application.Info.DirectoryPath & "\TEMP\FOTOS\" & "F" & Format(CLng(txt_NUMPAC.Text), "000000") & ".fot"
            NomFotTCTD = My.Application.Info.DirectoryPath & "\TEMP\FOTOS\" & "T" & Format(CLng(txt_NUMPAC.Text), "000000") & ".fot"
        End If
        ' Dir returns an empty string when no file matches, so this tests whether the file exists.
        If Dir(NomFot, FileAttribute.Normal) <> "" Then img_FOTPAC.ImageLocation = NomFot Else img_FOTPAC.Image = Nothing

        ' When a filed TCTD term exists, both buttons switch to labels for viewing it instead of
        ' filing or printing it.
        If Dir(NomFotTCTD, FileAttribute.Normal) <> "" Then
            img_TCTD.ImageLocation = NomFotTCTD
            cmd_ArquivaTermoTCTD.Text = "Ver"
            cmd_ImprimeTermoLGPD.Text = "Ver TCTD"
        Else
            img_TCTD.ImageLocation = ""
            cmd_ArquivaTermoTCTD.Text = "Arquivar"
            cmd_ImprimeTermoLGPD.Text = "Imprime TCTD"
        End If

        ' These run last, after every control has been filled from the row.
        Call PacienteCorrente()
        Call HabilitaExcluido()
        Call HabilitaCanceladoObito()
        Call HabilitaConfigura_TCTD()

        VariaveisRecupera = True

        Exit Function

Trata_Erro:
        ' When mdg_TrataErro returns True, Resume reruns the failing statement. Otherwise the
        ' function returns False and warns the user.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume

        VariaveisRecupera = False
        MsgBox("Paciente não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function

    ''' <summary>
    ''' Returns True once the form's values are written into the recordset's pending row.
    ''' </summary>
    Function VariaveisSalva() As Boolean
        On Error GoTo Trata_Erro

        ' "inclusão" starts a new row and "alteração" edits the current one. Any other value
        ' starts neither, and DAO then raises an error on the first field assignment.
        Select Case operacao
            Case "inclusão"
                tbm_Pacientes.AddNew()
            Case "alteração"
                tbm_Pacientes.Edit()
        End Select
        tbm_Pacientes.Fields("NUMPAC").Value = txt_NUMPAC.Text
        ' An empty or invalid date is stored as null rather than rejected.
        If IsDate(txt_DTCPAC.Value) Then tbm_Pacientes.Fields("DTCPAC").Value = txt_DTCPAC.Value Else tbm_Pacientes.Fields("DTCPAC").Value = DBNull.Value
        tbm_Pacientes.Fields("MEDICO").Value = MedPac(cbo_MEDPAC.SelectedIndex)
        tbm_Pacientes.Fields("NOMPAC").Value = Trim(txt_NOMPAC.Text)
        ' The Else branch holds both statements after the colon. An indeterminate box is therefore
        ' set to Checked and saved as True.
        If chk_TCTD.CheckState = CheckState.Unchecked Then tbm_Pacientes.Fields("TCTD").Value = False Else chk_TCTD.CheckState = CheckState.Checked : tbm_Pacientes.Fields("TCTD").Value = True

        ' The list index is stored as-is, so an empty selection writes -1.
        tbm_Pacientes.Fields("ECIPAC").Value = cbo_ECIPAC.SelectedIndex
        tbm_Pacientes.Fields("SEXPAC").Value = cbo_SEXPAC.SelectedIndex
        tbm_Pacientes.Fields("CORPAC").Value = cbo_CORPAC.SelectedIndex
        If IsDate(txt_DTNPAC.Text) Then tbm_Pacientes.Fields("DTNPAC").Value = CDate(txt_DTNPAC.Text) Else tbm_Pacientes.Fields("DTNPAC").Value = DBNull.Value
        tbm_Pacientes.Fields("PROPAC").Value = Trim(txt_PROPAC.Text)
        tbm_Pacientes.Fields("CPFPAC").Value = Trim(txt_CPFPAC.Text)
        tbm_Pacientes.Fields("RGGPAC").Value = Trim(txt_RGGPAC.Text)
        tbm_Pacientes.Fields("CNSPAC").Value = Trim(txt_CNSPAC.Text)
        tbm_Pacientes.Fields("PAIPAC").Value = Trim(txt_PAIPAC.Text)
        tbm_Pacientes.Fields("NACPAC").Value = Trim(txt_NACPAC.Text)
        tbm_Pacientes.Fields("ENDPAC").Value = Trim(txt_ENDPAC.Text)
        tbm_Pacientes.Fields("BAIPAC").Value = Trim(txt_BAIPAC.Text)
        tbm_Pacientes.Fields("CIDPAC").Value = Trim(txt_CIDPAC.Text)
        tbm_Pacientes.Fields("ESTPAC").Value = Trim(txt_ESTPAC.Text)
        tbm_Pacientes.Fields("CEPPAC").Value = Trim(txt_CEPPAC.Text)
        tbm_Pacientes.Fields("TE1PAC").Value = Trim(txt_TE1PAC.Text)
        tbm_Pacientes.Fields("TE2PAC").Value = Trim(txt_TE2PAC.Text)
        tbm_Pacientes.Fields("FAXPAC").Value = Trim(txt_FAXPAC.Text)
        tbm_Pacientes.Fields("EMAPAC").Value = Trim(txt_EMAPAC.Text)
        ' Index 0 means no referral and stores a null. IIf evaluates both arguments, so
        ' GetItemDataCbox is called even when index 0 is selected.
        tbm_Pacientes.Fields("NUMIND").Value = IIf(cbo_NUMIND.SelectedIndex <> 0, GetItemDataCbox(cbo_NUMIND, cbo_NUMIND.SelectedIndex), DBNull.Value)
        tbm_Pacientes.Fields("NUMCON").Value = GetItemDataCbox(cbo_NUMCON, cbo_NUMCON.SelectedIndex)
        tbm_Pacientes.Fields("RGCPAC").Value = Trim(txt_RGCPAC.Text)
        If IsDate(txt_DVCPAC.Text) Then tbm_Pacientes.Fields("DVCPAC").Value = CDate(txt_DVCPAC.Text) Else tbm_Pacientes.Fields("DVCPAC").Value = DBNull.Value
        tbm_Pacientes.Fields("OBSPAC").Value = Trim(txt_OBSPAC.Text)
        ' Only new rows get their last-visit fields initialised, to null and -1. An edit leaves
        ' them as stored.
        If operacao = "inclusão" Then
            tbm_Pacientes.Fields("DUCPAC").Value = DBNull.Value
            tbm_Pacientes.Fields("TUCPAC").Value = -1
            tbm_Pacientes.Fields("MUCPAC").Value = -1
            tbm_Pacientes.Fields("DTRPAC").Value = DBNull.Value
        End If

        ' -1 is the value DAO and Access use for True.
        tbm_Pacientes.Fields("OBTPAC").Value = IIf(chk_Obito.CheckState = CheckState.Unchecked, 0, -1)
        tbm_Pacientes.Fields("CANPAC").Value = IIf(chk_Cancela.CheckState = CheckState.Unchecked, 0, -1)
        tbm_Pacientes.Fields("CRIPTO").Value = 0
        ' The photo path uses the same F plus six-digit pattern, always under vag_PATHFO.
        NomFot = vag_PATHFO & "\" & "F" & Format(CInt(txt_NUMPAC.Text), "000000") & ".fot"  'Verifica se existe a foto
        ' With an image shown, a waiting IMAGEM.PAC in the application folder is copied over the
        ' stored photo. With an image shown but no IMAGEM.PAC, the stored file is left as it is.
        ' With no image, any stored photo file is deleted.
        If IsNothing(img_FOTPAC.Image) = False Then
            'Se tem foto
            If Dir(My.Application.Info.DirectoryPath & "\IMAGEM.PAC", FileAttribute.Normal) <> "" Then
                'Se tem o arquivo temporário
                FileCopy(My.Application.Info.DirectoryPath & "\IMAGEM.PAC", NomFot)
                ' The temporary file is deleted after copying, so a later save does not copy it
                ' again.
                Kill(My.Application.Info.DirectoryPath & "\IMAGEM.PAC")
            End If
        Else
            'Se não tem foto
            If Dir(NomFot, FileAttribute.Normal) <> "" Then
                'Mas tem foto gravada, então apaga o arquivo da foto
                Kill(NomFot)
            End If
        End If

        VariaveisSalva = True

        Exit Function

Trata_Erro:
        ' This uses the same retry-or-fail handling as VariaveisRecupera. On failure the DAO edit
        ' stays open.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume

        VariaveisSalva = False
        MsgBox("Paciente não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function

End Class
