' Copies the current rows of the patient, history, conduta and image recordsets into the chart
' form's controls, and resets the conduta and image entry fields. Each Recupera function stores
' the row's key in a form-level variable (NumPac, NumHis, NumCon or NumImg), fills the controls
' and returns True. On a runtime error it lets FuncoesTratarError.mdg_TrataErro decide whether to
' retry the failing statement; otherwise it returns False and shows a warning. Callers must
' position the recordset on the wanted row first. Photo and image files are found by zero-padded
' record number, either in a configured folder or under TEMP in the application directory.
Imports Microsoft.VisualBasic.PowerPacks


Partial Public Class frm_Prontuarios2
    Inherits System.Windows.Forms.Form


    Public Sub VariaveisLimpaConduta()
        ' The clear routine puts -1 in NumCon, whereas VariaveisRecuperaConduta puts the loaded
        ' row's NUMCON there.
        NumCon = -1
        txt_DATCON.Value = Today
        ' The physician initials come from vag_SIGMED, indexed by the item data of the entry
        ' selected in cbo_MEDPAC, so a new conduta defaults to that combo's choice.
        txt_MEDCON.Text = vag_SIGMED(FuncoesDiversas.GetItemDataCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex))
        txt_TIPCON.Text = ""
        txt_TEXCON.Text = ""
    End Sub
    Public Sub VariaveisLimpaImagem()
        NumImg = -1
        txt_TEXIMG.Text = ""
        img_IMAGEM.Image = Nothing
    End Sub
    Public Function VariaveisRecuperaPaciente() As Boolean
        ' Any runtime error below jumps to TrataErro, including an out-of-range combo index taken
        ' from a stored field.
        On Error GoTo TrataErro

        NumPac = tbc_Pacientes.Fields("NUMPAC").Value
        txt_NOMPAC.Text = Trim(tbc_Pacientes.Fields("NOMPAC").Value)

        If IsDBNull(tbc_Pacientes.Fields("ECIPAC").Value) Then
            cbo_ECIPAC.SelectedIndex = 0
        Else
            ' The stored field is trimmed and converted implicitly to a combo position, so a
            ' stored "2" selects the third entry; a null selects the first.
            cbo_ECIPAC.SelectedIndex = Trim(tbc_Pacientes.Fields("ECIPAC").Value)
        End If

        If IsDBNull(tbc_Pacientes.Fields("SEXPAC").Value) Then
            cbo_SEXPAC.SelectedIndex = 0
        Else
            cbo_SEXPAC.SelectedIndex = Trim(tbc_Pacientes.Fields("SEXPAC").Value)
        End If

        If IsDBNull(tbc_Pacientes.Fields("CORPAC").Value) Then
            cbo_CORPAC.SelectedIndex = 0
        Else
            cbo_CORPAC.SelectedIndex = Trim(tbc_Pacientes.Fields("CORPAC").Value)
        End If

        ' IsDate rather than IsDBNull is tested, so a null or a non-date value blanks both the
        ' birth date and the age; the age is computed against Today.
        If IsDate(tbc_Pacientes.Fields("DTNPAC").Value) Then
            txt_DTNPAC.Text = tbc_Pacientes.Fields("DTNPAC").Value
            lbl_Idade.Text = FuncoesDiversas.mdg_CalculaIdade(tbc_Pacientes.Fields("DTNPAC").Value, Today)
        Else
            txt_DTNPAC.Text = ""
            lbl_Idade.Text = ""
        End If

        If IsDBNull(tbc_Pacientes.Fields("PROPAC").Value) Then
            txt_PROPAC.Text = ""
        Else
            txt_PROPAC.Text = Trim(tbc_Pacientes.Fields("PROPAC").Value)
        End If

        If IsDBNull(tbc_Pacientes.Fields("CPFPAC").Value) Then
            txt_CPFPAC.Text = ""
        Else
            ' The CPF is trimmed and then passed through mdg_Limpa_CPF_CNPJ before display.
            txt_CPFPAC.Text = FuncoesControle.mdg_Limpa_CPF_CNPJ(Trim(tbc_Pacientes.Fields("CPFPAC").Value))
        End If

        If IsDBNull(tbc_Pacientes.Fields("RGGPAC").Value) Then
            txt_RGGPAC.Text = ""
        Else
            txt_RGGPAC.Text = Trim(tbc_Pacientes.Fields("RGGPAC").Value)
        End If

        If IsDBNull(tbc_Pacientes.Fields("PAIPAC").Value) Then
            txt_PAIPAC.Text = ""
        Else
            txt_PAIPAC.Text = Trim(tbc_Pacientes.Fields("PAIPAC").Value)
        End If

        If IsDBNull(tbc_Pacientes.Fields("NACPAC").Value) Then
            txt_NACPAC.Text = ""
        Else
            txt_NACPAC.Text = Trim(tbc_Pacientes.Fields("NACPAC").Value)
        End If

        If IsDBNull(tbc_Pacientes.Fields("ENDPAC").Value) Then
            txt_ENDPAC.Text = ""
        Else
            txt_ENDPAC.Text = Trim(tbc_Pacientes.Fields("ENDPAC").Value)
        End If

        If IsDBNull(tbc_Pacientes.Fields("BAIPAC").Value) Then
            txt_BAIPAC.Text = ""
        Else
            txt_BAIPAC.Text = Trim(tbc_Pacientes.Fields("BAIPAC").Value)
        End If

        If IsDBNull(tbc_Pacientes.Fields("CIDPAC").Value) Then
            txt_CIDPAC.Text = ""
        Else
            txt_CIDPAC.Text = Trim(tbc_Pacientes.Fields("CIDPAC").Value)
        End If

        If IsDBNull(tbc_Pacientes.Fields("ESTPAC").Value) Then
            txt_ESTPAC.Text = ""
        Else
            txt_ESTPAC.Text = Trim(tbc_Pacientes.Fields("ESTPAC").Value)
        End If

        If IsDBNull(tbc_Pacientes.Fields("CEPPAC").Value) Then
            txt_CEPPAC.Text = ""
        Else
            txt_CEPPAC.Text = Trim(tbc_Pacientes.Fields("CEPPAC").Value)
        End If

        If IsDBNull(tbc_Pacientes.Fields("TE1PAC").Value) Then
            txt_TE1PAC.Text = ""
        Else
            txt_TE1PAC.Text = Trim(tbc_Pacientes.Fields("TE1PAC").Value)
        End If

        If IsDBNull(tbc_Pacientes.Fields("TE2PAC").Value) Then
            txt_TE2PAC.Text = ""
        Else
            txt_TE2PAC.Text = Trim(tbc_Pacientes.Fields("TE2PAC").Value)
        End If

        If IsDBNull(tbc_Pacientes.Fields("FAXPAC").Value) Then
            txt_FAXPAC.Text = ""
        Else
            txt_FAXPAC.Text = Trim(tbc_Pacientes.Fields("FAXPAC").Value)
        End If

        If IsDBNull(tbc_Pacientes.Fields("EMAPAC").Value) Then
            txt_EMAPAC.Text = ""
        Else
            txt_EMAPAC.Text = Trim(tbc_Pacientes.Fields("EMAPAC").Value)
        End If

        ' With no referral key the box shows "<Nenhuma>"; otherwise the name comes from
        ' LocalizaIndicacaoPaciente.
        If Not IsDBNull(tbc_Pacientes.Fields("NUMIND").Value) Then
            txt_NOMIND.Text = LocalizaIndicacaoPaciente(tbc_Pacientes.Fields("NUMIND").Value)
        Else
            txt_NOMIND.Text = "<Nenhuma>"
        End If

        ' NUMCON is read without a null check, and CONPAC keeps the raw insurance key alongside
        ' the displayed text.
        txt_SIGCON.Text = LocalizaConvenioPaciente(tbc_Pacientes.Fields("NUMCON").Value)
        CONPAC = tbc_Pacientes.Fields("NUMCON").Value

        If IsDBNull(tbc_Pacientes.Fields("OBSPAC").Value) Then
            txt_OBSPAC.Text = ""
        Else
            txt_OBSPAC.Text = Trim(tbc_Pacientes.Fields("OBSPAC").Value)
        End If

        ' The last-consultation fields are filled only when DUCPAC holds a date. TUCPAC is stored
        ' 1-based and the combo is 0-based, so a stored 1 selects index 0.
        If IsDate(tbc_Pacientes.Fields("DUCPAC").Value) Then
            txt_DUCPAC.Text = tbc_Pacientes.Fields("DUCPAC").Value
            cbo_TUCPAC.SelectedIndex = Trim(tbc_Pacientes.Fields("TUCPAC").Value) - 1

            ' An MUCPAC of zero or less leaves the physician initials blank instead of indexing
            ' vag_SIGMED.
            If tbc_Pacientes.Fields("MUCPAC").Value > 0 Then
                txt_MUCPAC.Text = vag_SIGMED(tbc_Pacientes.Fields("MUCPAC").Value)
            Else
                txt_MUCPAC.Text = ""
            End If

            If IsDate(tbc_Pacientes.Fields("DTRPAC").Value) Then
                txt_DTRPAC.Text = tbc_Pacientes.Fields("DTRPAC").Value
            Else
                txt_DTRPAC.Text = ""
            End If
        Else
            ' Without a last-consultation date, all four related controls are cleared and the type
            ' combo gets -1 (no selection).
            txt_DUCPAC.Text = ""
            cbo_TUCPAC.SelectedIndex = -1
            txt_MUCPAC.Text = ""
            txt_DTRPAC.Text = ""
        End If

        ' A TIPMOD of 2 ticks the excluded box; OBTPAC and CANPAC are used as booleans.
        ' HabilitaObitoCanceladoExcluido runs after the three states are set, so it sees the
        ' values of this patient.
        chk_Excluido.CheckState = IIf(tbc_Pacientes.Fields("TIPMOD").Value = 2, 1, 0)
        Chk_Obito.CheckState = IIf(tbc_Pacientes.Fields("OBTPAC").Value, 1, 0)
        Chk_Cancela.CheckState = IIf(tbc_Pacientes.Fields("CANPAC").Value, 1, 0)
        HabilitaObitoCanceladoExcluido()

        ' vag_SISNOR selects the photo folder. For example, NumPac 42 gives the file name
        ' F000042.fot.
        If vag_SISNOR Then
            NomFot = vag_PATHFO & "\F" & Format(NumPac, "000000") & ".fot"
        Else
            NomFot = My.Application.Info.DirectoryPath & "\TEMP\FOTOS\F" & Format(NumPac, "000000") & ".fot"
        End If

        ' Dir returns an empty string when the file is absent, and then the picture box is emptied
        ' so the previous patient's photo is not left on screen.
        If Dir(NomFot) <> "" Then
            img_FOTPAC.ImageLocation = NomFot
        Else
            img_FOTPAC.Image = Nothing
        End If

        VariaveisRecuperaPaciente = True
        Exit Function


TrataErro:
        ' When mdg_TrataErro returns True, Resume executes the failing statement again; otherwise
        ' the function returns False and warns the user.
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Pacientes") Then
            Resume
        End If

        VariaveisRecuperaPaciente = False
        MsgBox("Paciente não foi recuperado.", vbExclamation, "ATENÇÃO")
    End Function

    Public Function VariaveisRecuperaHistorico() As Boolean
        On Error GoTo TrataErro

        NumHis = tbm_Historicos.Fields("NUMHIS").Value
        txt_DATHIS.Value = tbm_Historicos.Fields("DATHIS").Value
        ' TIPCON is stored 1-based and shifted to the 0-based combo, while MODCON is used as the
        ' index directly.
        cbo_TIPCON.SelectedIndex = tbm_Historicos.Fields("TIPCON").Value - 1
        cbo_Modo.SelectedIndex = tbm_Historicos.Fields("MODCON").Value
        txt_MEDHIS.Text = vag_SIGMED(tbm_Historicos.Fields("MEDICO").Value)
        cbo_CONHIS.SelectedIndex = ProcuraConvenioHistorico(tbm_Historicos.Fields("NUMCON").Value)
        cbo_TIPPRO0.SelectedIndex = tbm_Historicos.Fields("TI1PRO").Value
        cbo_TIPPRO1.SelectedIndex = tbm_Historicos.Fields("TI2PRO").Value
        cbo_TIPPRO2.SelectedIndex = tbm_Historicos.Fields("TI3PRO").Value
        ' Each procedure combo is filled for its type before ProcuraProcedimento searches it, so
        ' these calls must follow the three type selections and precede the number selections.
        TabelaProcedimentos(0, cbo_TIPPRO0.SelectedIndex)
        TabelaProcedimentos(1, cbo_TIPPRO1.SelectedIndex)
        TabelaProcedimentos(2, cbo_TIPPRO2.SelectedIndex)

        ' Only types 2 to 4 look up a procedure number; other types leave the number combo as
        ' TabelaProcedimentos left it.
        If cbo_TIPPRO0.SelectedIndex > 1 And cbo_TIPPRO0.SelectedIndex < 5 Then cbo_NUMPRO0.SelectedIndex = ProcuraProcedimento(0, tbm_Historicos.Fields("NU1PRO").Value)
        If cbo_TIPPRO1.SelectedIndex > 1 And cbo_TIPPRO1.SelectedIndex < 5 Then cbo_NUMPRO1.SelectedIndex = ProcuraProcedimento(1, tbm_Historicos.Fields("NU2PRO").Value)
        If cbo_TIPPRO2.SelectedIndex > 1 And cbo_TIPPRO2.SelectedIndex < 5 Then cbo_NUMPRO2.SelectedIndex = ProcuraProcedimento(2, tbm_Historicos.Fields("NU3PRO").Value)

        ' Format uses the locale separators, so 1234.5 shows as 1,234.50 in a locale with comma
        ' grouping.
        txt_VALPRO0.Text = Format(tbm_Historicos.Fields("VL1PRO").Value, "###,###,##0.00")
        txt_VALPRO1.Text = Format(tbm_Historicos.Fields("VL2PRO").Value, "###,###,##0.00")
        txt_VALPRO2.Text = Format(tbm_Historicos.Fields("VL3PRO").Value, "###,###,##0.00")
        txt_TEXHIS.Text = Trim(tbm_Historicos.Fields("TXTHIS").Value)

        ' A null diagnosis selects the first entry of its combo.
        If Not IsDBNull(tbm_Historicos.Fields("NU1DIA").Value) Then
            cbo_NUMDIA0.SelectedIndex = ProcuraDiagnostico(0, tbm_Historicos.Fields("NU1DIA").Value)
        Else
            cbo_NUMDIA0.SelectedIndex = 0
        End If

        If Not IsDBNull(tbm_Historicos.Fields("NU2DIA").Value) Then
            cbo_NUMDIA1.SelectedIndex = ProcuraDiagnostico(1, tbm_Historicos.Fields("NU2DIA").Value)
        Else
            cbo_NUMDIA1.SelectedIndex = 0
        End If

        If Not IsDBNull(tbm_Historicos.Fields("NU3DIA").Value) Then
            cbo_NUMDIA2.SelectedIndex = ProcuraDiagnostico(2, tbm_Historicos.Fields("NU3DIA").Value)
        Else
            cbo_NUMDIA2.SelectedIndex = 0
        End If

        If Not IsDBNull(tbm_Historicos.Fields("NU4DIA").Value) Then
            cbo_NUMDIA3.SelectedIndex = ProcuraDiagnostico(3, tbm_Historicos.Fields("NU4DIA").Value)
        Else
            cbo_NUMDIA3.SelectedIndex = 0
        End If

        If IsDate(tbm_Historicos.Fields("DATRET").Value) Then
            txt_DATRET.Text = tbm_Historicos.Fields("DATRET").Value
        Else
            ' The mask is removed, the text emptied and the mask restored, so the field ends blank
            ' with the 99/99/9999 pattern back in place.
            txt_DATRET.Mask = ""
            txt_DATRET.Text = ""
            txt_DATRET.Mask = "99/99/9999"
        End If

        txt_NUMREC.Text = tbm_Historicos.Fields("NUMREC").Value
        ' The total adds the three raw field values, not the formatted boxes; for example, 100 +
        ' 50 + 0 shows 150.00. A null in any of the three raises an error, which goes to
        ' TrataErro.
        txt_VALTOT.Text = Format(tbm_Historicos.Fields("VL1PRO").Value + tbm_Historicos.Fields("VL2PRO").Value + tbm_Historicos.Fields("VL3PRO").Value, "###,###,##0.00")
        ' The guides are looked up with NumHis, which was set from this row at the start.
        LocalizaGuias(NumHis)
        VariaveisRecuperaHistorico = True
        Exit Function


TrataErro:
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Históricos") Then
            Resume
        End If

        VariaveisRecuperaHistorico = False
        MsgBox("Histórico não foi recuperado.", vbExclamation, "ATENÇÃO")
    End Function

    Public Function VariaveisRecuperaConduta() As Boolean
        On Error GoTo TrataErro

        NumCon = tbm_Condutas.Fields("NUMCON").Value
        txt_DATCON.Value = tbm_Condutas.Fields("DATCON").Value
        txt_MEDCON.Text = vag_SIGMED(tbm_Condutas.Fields("MEDICO").Value)
        ' TIPCON and TEXCON are assigned without null checks, so a null goes to TrataErro.
        txt_TIPCON.Text = tbm_Condutas.Fields("TIPCON").Value
        txt_TEXCON.Text = tbm_Condutas.Fields("TEXCON").Value
        VariaveisRecuperaConduta = True
        Exit Function


TrataErro:
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Condutas") Then
            Resume
        End If

        VariaveisRecuperaConduta = False
        MsgBox("Conduta não foi recuperado.", vbExclamation, "ATENÇÃO")
    End Function

    Public Function VariaveisRecuperaImagem() As Boolean
        On Error GoTo TrataErro

        NumImg = tbm_Imagens.Fields("NUMIMG").Value
        txt_TEXIMG.Text = tbm_Imagens.Fields("TEXIMG").Value

        If vag_SISNOR Then
            ' vag_SISNOR selects the image folder. For example, NUMIMG 7 gives the file name
            ' I000007.ima.
            NomImg = vag_PATHIM & "\I" & Format(tbm_Imagens.Fields("NUMIMG").Value, "000000") & ".ima"
        Else
            NomImg = My.Application.Info.DirectoryPath & "\TEMP\IMAGENS\I" & Format(tbm_Imagens.Fields("NUMIMG").Value, "000000") & ".ima"
        End If

        ' A missing file clears the picture and warns, but the function still returns True because
        ' the text data was loaded.
        If Dir(NomImg) <> "" Then
            img_IMAGEM.ImageLocation = NomImg
        Else
            img_IMAGEM.Image = Nothing
            MsgBox("Arquivo de imagem inexistente !", vbExclamation, "ATENÇÃO")
        End If

        VariaveisRecuperaImagem = True
        Exit Function


TrataErro:
        ' Error 53 is the runtime's "file not found". It is handled here by clearing the picture
        ' and then Resume Next, which skips the failing statement so the function can still reach
        ' the True result.
        If Err.Number = 53 Then
            img_IMAGEM.Image = Nothing
            MsgBox("Arquivo de imagem inexistente !" & vbCr & "Erro: " & Err.Description & " (" & Err.Number & ")", vbExclamation, "ATENÇÃO")
            Resume Next
        End If

        ' Any other error goes to the shared handler, which may retry the statement; otherwise
        ' False is returned.
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Imagens") Then
            Resume
        End If

        VariaveisRecuperaImagem = False
        MsgBox("Imagem não foi recuperado.", vbExclamation, "ATENÇÃO")
    End Function
End Class
