' Saves the patient-record form's history and image entries into their open recordsets, sets which
' command buttons and data controls are enabled, and finds a patient and loads that patient's
' records. The save functions pick AddNew or Edit from the mode strings ophistoricos and
' opimagens, then copy the controls into the field buffer. They never call Update on
' tbm_Historicos or tbm_Imagens, so the caller has to commit or cancel the pending row. A lookup
' runs from LocalizarPaciente, which fills the shared vag_* globals and shows frm_Localizar, to
' LocalizaPaciente, which reopens tbc_Pacientes, checks the TCTD flag, fills the form and calls
' LocalizaProntuarios. The methods share state through form-level fields such as operacao, NumPac,
' FiltroMed, FiltroPac and EXIPAC.
Partial Public Class frm_Prontuarios1
    Inherits Form

    ''' <summary>
    ''' Returns True once every field is assigned. If ophistoricos holds neither mode string, no
    ''' edit mode is opened, so DAO rejects the first field assignment and control jumps to
    ''' TrataErro.
    ''' </summary>
    Public Function VariaveisSalvaHistorico() As Boolean
        On Error GoTo TrataErro
        Select Case ophistoricos
            Case "inclusão"
                tbm_Historicos.AddNew()
            Case "alteração"
                tbm_Historicos.Edit()
        End Select
        tbm_Historicos.Fields("DATHIS").Value = txt_DATHIS.Value
        ' TIPCON is stored one-based, so list entry 0 is saved as 1. MODCON and the procedure
        ' types below keep the zero-based index.
        tbm_Historicos.Fields("TIPCON").Value = cbo_TIPCON.SelectedIndex + 1
        tbm_Historicos.Fields("MODCON").Value = cbo_Modo.SelectedIndex
        ' Saves the value GetItemDataCbox returns for the selected entry rather than its position
        ' in the list, and NUMCON below does the same.
        tbm_Historicos.Fields("MEDICO").Value = GetItemDataCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex)
        tbm_Historicos.Fields("NUMPAC").Value = NumPac
        tbm_Historicos.Fields("NUMCON").Value = GetItemDataCbox(cbo_CONHIS, cbo_CONHIS.SelectedIndex)
        ' Each of the three procedure slots has a type index (TI), a number (NU) and a value (VL),
        ' and is saved from its own set of combos and text box.
        tbm_Historicos.Fields("TI1PRO").Value = cbo_TIPPRO0.SelectedIndex
        tbm_Historicos.Fields("TI2PRO").Value = cbo_TIPPRO1.SelectedIndex
        tbm_Historicos.Fields("TI3PRO").Value = cbo_TIPPRO2.SelectedIndex
        ' A procedure number is kept only for type indexes 2 through 4. For example, index 1 or 5
        ' stores 0 whatever cbo_NUMPRO0 shows.
        If cbo_TIPPRO0.SelectedIndex > 1 And cbo_TIPPRO0.SelectedIndex < 5 Then
            tbm_Historicos.Fields("NU1PRO").Value = GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
        Else
            tbm_Historicos.Fields("NU1PRO").Value = 0
        End If
        If cbo_TIPPRO1.SelectedIndex > 1 And cbo_TIPPRO1.SelectedIndex < 5 Then
            tbm_Historicos.Fields("NU2PRO").Value = GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
        Else
            tbm_Historicos.Fields("NU2PRO").Value = 0
        End If
        If cbo_TIPPRO2.SelectedIndex > 1 And cbo_TIPPRO2.SelectedIndex < 5 Then
            tbm_Historicos.Fields("NU3PRO").Value = GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
        Else
            tbm_Historicos.Fields("NU3PRO").Value = 0
        End If

        ' Blank or non-numeric text is stored as 0. CSng parses the text with the current culture,
        ' and because VB's And does not short-circuit, IsNumeric runs even on blank text.
        If Trim(txt_VALPRO0.Text) <> "" And IsNumeric(txt_VALPRO0.Text) Then
            tbm_Historicos.Fields("VL1PRO").Value = CSng(txt_VALPRO0.Text)
        Else
            tbm_Historicos.Fields("VL1PRO").Value = 0
        End If
        If Trim(txt_VALPRO1.Text) <> "" And IsNumeric(txt_VALPRO1.Text) Then
            tbm_Historicos.Fields("VL2PRO").Value = CSng(txt_VALPRO1.Text)
        Else
            tbm_Historicos.Fields("VL2PRO").Value = 0
        End If
        If Trim(txt_VALPRO2.Text) <> "" And IsNumeric(txt_VALPRO2.Text) Then
            tbm_Historicos.Fields("VL3PRO").Value = CSng(txt_VALPRO2.Text)
        Else
            tbm_Historicos.Fields("VL3PRO").Value = 0
        End If

        tbm_Historicos.Fields("TXTHIS").Value = txt_TEXHIS.Text

        ' Entry 0 of each diagnosis combo means none and is stored as Null. IIf evaluates both
        ' branches, so GetItemDataCbox is called even when index 0 is selected.
        tbm_Historicos.Fields("NU1DIA").Value = IIf(cbo_NUMDIA0.SelectedIndex = 0, DBNull.Value, GetItemDataCbox(cbo_NUMDIA0, cbo_NUMDIA0.SelectedIndex))
        tbm_Historicos.Fields("NU2DIA").Value = IIf(cbo_NUMDIA1.SelectedIndex = 0, DBNull.Value, GetItemDataCbox(cbo_NUMDIA1, cbo_NUMDIA1.SelectedIndex))
        tbm_Historicos.Fields("NU3DIA").Value = IIf(cbo_NUMDIA2.SelectedIndex = 0, DBNull.Value, GetItemDataCbox(cbo_NUMDIA2, cbo_NUMDIA2.SelectedIndex))
        tbm_Historicos.Fields("NU4DIA").Value = IIf(cbo_NUMDIA3.SelectedIndex = 0, DBNull.Value, GetItemDataCbox(cbo_NUMDIA3, cbo_NUMDIA3.SelectedIndex))

        ' A return date that IsDate does not accept is saved as Null instead of raising an error.
        If IsDate(txt_DATRET.Text) Then
            tbm_Historicos.Fields("DATRET").Value = CDate(txt_DATRET.Text)
        Else
            tbm_Historicos.Fields("DATRET").Value = DBNull.Value
        End If

        tbm_Historicos.Fields("NUMREC").Value = txt_NUMREC.Text

        tbm_Historicos.Fields("CRIPTO").Value = 0

        ' This tests the form-level operacao, not ophistoricos. When a new record is being added
        ' and the first procedure type index is not 5, the patient's last-consultation fields are
        ' copied from the history buffer just filled, so this must run after those assignments.
        ' The patient row is committed here while the history row is still pending.
        If operacao = "inclusão" Then
            If cbo_TIPPRO0.SelectedIndex <> 5 Then
                tbc_Pacientes.Edit()
                tbc_Pacientes.Fields("DUCPAC").Value = tbm_Historicos.Fields("DATHIS").Value
                tbc_Pacientes.Fields("TUCPAC").Value = tbm_Historicos.Fields("TIPCON").Value
                tbc_Pacientes.Fields("MUCPAC").Value = tbm_Historicos.Fields("MEDICO").Value
                tbc_Pacientes.Fields("DTRPAC").Value = tbm_Historicos.Fields("DATRET").Value
                tbc_Pacientes.Update(1)
            End If
        End If

        VariaveisSalvaHistorico = True
        Exit Function
' If mdg_TrataErro returns True, Resume retries the statement that failed, and keeps retrying for
' as long as the handler returns True. Otherwise the function returns False and warns that the
' history was not saved.
TrataErro:
        Select Case True
            Case mdg_TrataErro(Err.Number, Err.Description, "Históricos")
                Resume
            Case Else
                VariaveisSalvaHistorico = False
                MsgBox("Histórico não foi salvo.", vbExclamation + vbOKOnly, "ATENÇÃO")
        End Select
    End Function

    ''' <summary>
    ''' Works like VariaveisSalvaHistorico, using opimagens. Only the patient code and the caption
    ''' text are written here, and the row is left pending for the caller.
    ''' </summary>
    Public Function VariaveisSalvaImagem() As Boolean
        On Error GoTo TrataErro
        Select Case opimagens
            Case "inclusão"
                tbm_Imagens.AddNew()
            Case "alteração"
                tbm_Imagens.Edit()
        End Select

        tbm_Imagens.Fields("NUMPAC").Value = NumPac

        tbm_Imagens.Fields("TEXIMG").Value = txt_TEXIMG.Text

        VariaveisSalvaImagem = True
        Exit Function
TrataErro:
        Select Case True
            Case mdg_TrataErro(Err.Number, Err.Description, "Imagens")
                Resume
            Case Else
                VariaveisSalvaImagem = False
                MsgBox("Imagem não foi salvo.", vbExclamation + vbOKOnly, "ATENÇÃO")
        End Select
    End Function

    ''' <summary>
    ''' While a record is being added or changed, only Salvar and Cancelar are enabled. Otherwise
    ''' those two are disabled and the other buttons follow the selected tab and its record count.
    ''' On tab 0 or any tab above 3, the other buttons keep whatever state they had.
    ''' </summary>
    Public Sub HabilitaObjetosComandos()
        Select Case operacao
            Case "inclusão", "alteração"
                cmd_Anterior.Enabled = False
                cmd_Proximo.Enabled = False
                cmd_Primeiro.Enabled = False
                cmd_Ultimo.Enabled = False
                cmd_Incluir.Enabled = False
                cmd_Modificar.Enabled = False
                cmd_Excluir.Enabled = False
                cmd_Localizar.Enabled = False
                cmd_Salvar.Enabled = True
                cmd_Cancelar.Enabled = True
            Case Else
                cmd_Salvar.Enabled = False
                cmd_Cancelar.Enabled = False
                Select Case SSTab1.SelectedIndex
                    Case 1 'Históricos
                        cmd_Incluir.Enabled = True
                        If QtdHis > 0 Then
                            cmd_Modificar.Enabled = True
                            cmd_Excluir.Enabled = True
                            cmd_Localizar.Enabled = True
                            cmd_Anterior.Enabled = True
                            cmd_Proximo.Enabled = True
                            cmd_Primeiro.Enabled = True
                            cmd_Ultimo.Enabled = True
                        Else
                            cmd_Modificar.Enabled = False
                            cmd_Excluir.Enabled = False
                            cmd_Localizar.Enabled = False
                            cmd_Anterior.Enabled = False
                            cmd_Proximo.Enabled = False
                            cmd_Primeiro.Enabled = False
                            cmd_Ultimo.Enabled = False
                            ' cmd_TISS is switched off when there are no histories or condutas,
                            ' but this method never switches it back on.
                            cmd_TISS.Enabled = False
                        End If
                    ' On the Condutas tab, Incluir and Modificar stay disabled even when records
                    ' exist, so only delete, find and navigation are offered.
                    Case 2 'Condutas
                        cmd_Incluir.Enabled = False
                        If QtdCon > 0 Then
                            cmd_Modificar.Enabled = False
                            cmd_Excluir.Enabled = True
                            cmd_Localizar.Enabled = True
                            cmd_Anterior.Enabled = True
                            cmd_Proximo.Enabled = True
                            cmd_Primeiro.Enabled = True
                            cmd_Ultimo.Enabled = True
                        Else
                            cmd_Modificar.Enabled = False
                            cmd_Excluir.Enabled = False
                            cmd_Localizar.Enabled = False
                            cmd_TISS.Enabled = False
                            cmd_Anterior.Enabled = False
                            cmd_Proximo.Enabled = False
                            cmd_Primeiro.Enabled = False
                            cmd_Ultimo.Enabled = False
                        End If
                    Case 3 'Imagens
                        cmd_Incluir.Enabled = True
                        If QtdImg > 0 Then
                            cmd_Modificar.Enabled = True
                            cmd_Excluir.Enabled = True
                            cmd_Localizar.Enabled = True
                            cmd_Anterior.Enabled = True
                            cmd_Proximo.Enabled = True
                            cmd_Primeiro.Enabled = True
                            cmd_Ultimo.Enabled = True
                        Else
                            cmd_Modificar.Enabled = False
                            cmd_Excluir.Enabled = False
                            cmd_Localizar.Enabled = False
                            cmd_Anterior.Enabled = False
                            cmd_Proximo.Enabled = False
                            cmd_Primeiro.Enabled = False
                            cmd_Ultimo.Enabled = False
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' CON is a String that is used as a Boolean, so it must convert, as "True" or "False" do. Any
    ''' other text raises a conversion error. txt_MEDHIS is disabled whatever CON holds.
    ''' </summary>
    Public Sub HabilitaObjetosdeDadosHistorico(ByRef CON As String)
        txt_DATHIS.Enabled = CON
        cbo_TIPCON.Enabled = CON
        cbo_Modo.Enabled = CON
        txt_MEDHIS.Enabled = False

        cbo_CONHIS.Enabled = CON

        cbo_TIPPRO0.Enabled = CON
        cbo_TIPPRO1.Enabled = CON
        cbo_TIPPRO2.Enabled = CON

        ' The number combo follows CON only for type indexes 2 and up, except 5. For example,
        ' index 1 keeps it disabled even while editing.
        If cbo_TIPPRO0.SelectedIndex < 2 Or cbo_TIPPRO0.SelectedIndex = 5 Then
            cbo_NUMPRO0.Enabled = False
        Else
            cbo_NUMPRO0.Enabled = CON
        End If

        If cbo_TIPPRO1.SelectedIndex < 2 Or cbo_TIPPRO1.SelectedIndex = 5 Then
            cbo_NUMPRO1.Enabled = False
        Else
            cbo_NUMPRO1.Enabled = CON
        End If

        If cbo_TIPPRO2.SelectedIndex < 2 Or cbo_TIPPRO2.SelectedIndex = 5 Then
            cbo_NUMPRO2.Enabled = False
        Else
            cbo_NUMPRO2.Enabled = CON
        End If

        ' The value box is blocked only for type indexes 0 and 5, so type 1 accepts a value with
        ' no procedure number.
        If cbo_TIPPRO0.SelectedIndex = 0 Or cbo_TIPPRO0.SelectedIndex = 5 Then
            txt_VALPRO0.Enabled = False
        Else
            txt_VALPRO0.Enabled = CON
        End If

        If cbo_TIPPRO1.SelectedIndex = 0 Or cbo_TIPPRO1.SelectedIndex = 5 Then
            txt_VALPRO1.Enabled = False
        Else
            txt_VALPRO1.Enabled = CON
        End If

        If cbo_TIPPRO2.SelectedIndex = 0 Or cbo_TIPPRO2.SelectedIndex = 5 Then
            txt_VALPRO2.Enabled = False
        Else
            txt_VALPRO2.Enabled = CON
        End If

        ' The text box is made read-only instead of disabled, so it can still be scrolled. Its
        ' colour is copied from txt_NOMPAC while editing and set to GrayText otherwise, converting
        ' through OLE colour values.
        txt_TEXHIS.ReadOnly = IIf(CON, False, True)
        txt_TEXHIS.ForeColor = ColorTranslator.FromOle(IIf(CON, ColorTranslator.ToOle(txt_NOMPAC.ForeColor), ColorTranslator.ToOle(SystemColors.GrayText)))
        cbo_NUMDIA0.Enabled = CON
        cbo_NUMDIA1.Enabled = CON
        cbo_NUMDIA2.Enabled = CON
        cbo_NUMDIA3.Enabled = CON
        txt_DATRET.Enabled = CON
        ' txt_VALTOT is enabled here, but VariaveisSalvaHistorico does not write it.
        txt_VALTOT.Enabled = CON
        txt_NUMREC.Enabled = CON
        cmd_Anamneses.Enabled = CON
    End Sub

    Public Sub HabilitaObjetosdeDadosConduta(ByRef CON As String)
        txt_DATCON.Enabled = CON
        txt_MEDCON.Enabled = CON
        txt_TIPCON.Enabled = CON
        txt_TEXCON.ReadOnly = IIf(CON, False, True)
        txt_TEXCON.ForeColor = ColorTranslator.FromOle(IIf(CON, ColorTranslator.ToOle(txt_NOMPAC.ForeColor), ColorTranslator.ToOle(SystemColors.GrayText)))
    End Sub

    ''' <summary>
    ''' The placeholder label depends only on whether an image is loaded, not on CON.
    ''' </summary>
    Public Sub HabilitaObjetosdeDadosImagem(ByRef CON As String)

        If Not (IsNothing(img_IMAGEM.Image)) Then
            lbl_Imagem.Visible = False
        Else
            lbl_Imagem.Visible = True
        End If

        txt_TEXIMG.ReadOnly = IIf(CON, False, True)
        txt_TEXIMG.ForeColor = ColorTranslator.FromOle(IIf(CON, ColorTranslator.ToOle(txt_NOMPAC.ForeColor), ColorTranslator.ToOle(SystemColors.GrayText)))
        cmd_Imagem.Enabled = CON
    End Sub

    ''' <summary>
    ''' Checks the three status boxes in order, so the last checked one sets the text. For example,
    ''' Óbito and Excluído together show "Excluído". Any checked status disables the MDI include,
    ''' modify and delete controls and hides both frames. The else branch only hides the status and
    ''' does not enable them again.
    ''' </summary>
    Private Sub HabilitaObitoCanceladoExcluido()

        If Chk_Obito.CheckState = CheckState.Checked Or Chk_Cancela.CheckState = CheckState.Checked Or chk_Excluido.CheckState = CheckState.Checked Then
            If Chk_Obito.CheckState = CheckState.Checked Then
                txt_Status.Text = "Óbito"
            End If
            If Chk_Cancela.CheckState = CheckState.Checked Then
                txt_Status.Text = "Cancelado"
            End If
            If chk_Excluido.CheckState = CheckState.Checked Then
                txt_Status.Text = "Excluído"
            End If
            txt_Status.Visible = True
            frmMDI_Sistema.ToolStripButtonNovo.Enabled = False
            frmMDI_Sistema.ToolStripButtonModifica.Enabled = False
            frmMDI_Sistema.ToolStripButtonExclui.Enabled = False
            frmMDI_Sistema.mnu_EdiInc.Enabled = False
            frmMDI_Sistema.mnu_EdiMod.Enabled = False
            frmMDI_Sistema.mnu_EdiExc.Enabled = False
            cmd_TISS.Enabled = False
            fra_Manutencao.Visible = False
            fra_Impressoes.Visible = False
        Else
            txt_Status.Visible = False
            If SSTab1.SelectedIndex > 0 And SSTab1.SelectedIndex < 4 Then
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the shared search globals, opens frm_Localizar and reads the chosen code back from
    ''' vag_RETPES(0). That entry starts at -1, so if nothing is chosen, LocalizaPaciente is not
    ''' called and the function returns False.
    ''' </summary>
    Public Function LocalizarPaciente() As Boolean
        ReDim vag_ORDPES(2, 3)
        ReDim vag_CAMPES(2)
        'ÚLTIMA CHAVE SERÁ TABELA PRINCIPAL DE PESQUISA
        vag_TABPES = "Pacientes"
        vag_FILPES = FiltroMed
        ' The name already typed in the form becomes the starting search text.
        vag_TXTPES = Trim(txt_NOMPAC.Text)
        'PESQUISA PACIENTE PELO CÓDIGO
        vag_ORDPES(0, 1) = "Código do Paciente"
        vag_ORDPES(0, 2) = "NUMPAC"
        vag_ORDPES(0, 3) = "CN"
        'PESQUISA PACIENTE PELO NOME
        vag_ORDPES(1, 1) = "Nome do Paciente"
        vag_ORDPES(1, 2) = "NOMPAC"
        vag_ORDPES(1, 3) = "A"
        'PESQUISA PACIENTE PELO SOBRENOME
        vag_ORDPES(2, 1) = "Sobrenome do Paciente"
        vag_ORDPES(2, 2) = "NOMPAC"
        vag_ORDPES(2, 3) = "S"

        vag_CAMPES(0) = "NUMPAC"
        vag_CAMPES(1) = "NOMPAC"
        vag_CAMPES(2) = "DTNPAC"
        vag_MULPES = False
        vag_RETPES(0) = -1

        mdg_LerFormulario(frm_Localizar, 1, 9)

        If vag_RETPES(0) >= 0 Then
            LocalizarPaciente = LocalizaPaciente(vag_RETPES(0))
        End If
    End Function

    ''' <summary>
    ''' Adds FiltroMed to every lookup, so a code outside that filter finds no record and takes the
    ''' "deleted by another user" branch.
    ''' </summary>
    Public Function LocalizaPaciente(ByRef Num As Integer) As Boolean
        SelectPac = "select * from Pacientes where " & _
        FiltroMed & " and NUMPAC = " & Trim(Num)

        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectPac)

        If tbc_Pacientes.RecordCount > 0 Then
            ' Refuses a patient whose TCTD flag is False and whose DTCPAC is later than
            ' vag_DTLGPD. It clears the form, resets the tab counts to zero and disables the data
            ' tabs.
            If (tbc_Pacientes.Fields("TCTD").Value = False) And (tbc_Pacientes.Fields("DTCPAC").Value > vag_DTLGPD) Then
                MsgBox("Operação não autorizada em função da falta TCTD exigida na LGPD !", _
                        vbExclamation + vbOKOnly, "ATENÇÃO")
                vag_NUMPAC = 0
                txt_NOMPAC.Text = ""
                VariaveisLimpaPaciente()
                SSTab1.TabPages(1).Text = "Históricos (0)"
                SSTab1.TabPages(2).Text = "Condutas (0)"
                SSTab1.TabPages(3).Text = "Imagens (0)"
                LocalizaPaciente = False
                EXIPAC = False
                Me.Text = "Cadastro de Prontuário"
                ' Tabs 1 to 5 are toggled and tab 0 stays enabled, so SSTab1 must have at least
                ' six pages.
                For y As Integer = 1 To 5
                    SSTab1.TabPages(y).Enabled = False
                Next

            Else
                VariaveisRecuperaPaciente()

                ' FiltroPac is built after VariaveisRecuperaPaciente, so it uses the NumPac that
                ' call leaves.
                FiltroPac = "NUMPAC = " & NumPac

                PacienteCorrente()

                LocalizaPaciente = True
                EXIPAC = True

                ' SEXPAC 1 gives "do Paciente", 2 gives "da Paciente" and any other value gives
                ' "do(a)". The finished title reads like "Prontuário da Paciente: <name> - Idade
                ' 40 (Código: 12)", and the age part is left out when lbl_Idade is empty.
                Select Case tbc_Pacientes.Fields("SEXPAC").Value
                    Case 1
                        Me.Text = "Prontuário do Paciente: " & txt_NOMPAC.Text
                    Case 2
                        Me.Text = "Prontuário da Paciente: " & txt_NOMPAC.Text
                    Case Else
                        Me.Text = "Prontuário do(a) Paciente: " & txt_NOMPAC.Text
                End Select

                If lbl_Idade.Text <> "" Then
                    Me.Text = Me.Text & " - Idade " & lbl_Idade.Text
                End If

                Me.Text = Me.Text & " (Código: " & Trim(NumPac) & ")"

                For y As Integer = 1 To 5
                    SSTab1.TabPages(y).Enabled = True
                Next

                ' The records are loaded only after the tabs are enabled and the title is set.
                LocalizaProntuarios()
            End If
        Else
            VariaveisLimpaPaciente()
            MsgBox("Paciente excluído por outro usuário !", vbExclamation + vbOKOnly, "ATENÇÃO")
            LocalizaPaciente = False
            EXIPAC = False
            Me.Text = "Cadastro de Prontuário"
            For y As Integer = 1 To 5
                SSTab1.TabPages(y).Enabled = False
            Next
        End If

    End Function

    ''' <summary>
    ''' Looks for an exact match on the trimmed name, doubling single quotes so they survive inside
    ''' the SQL literal. If several patients share the name, the first record's code is used. The
    ''' read-only recordset is then replaced when LocalizaPaciente reopens tbc_Pacientes by code.
    ''' The function returns True even if LocalizaPaciente refuses the patient.
    ''' </summary>
    Public Function VerificaPaciente(ByRef NOM As String) As Boolean
        ' FiltroPac begins with " and " here, but a successful LocalizaPaciente overwrites it with
        ' "NUMPAC = n", which has no leading "and".
        FiltroPac = " and TRIM(NOMPAC) = '" & Replace(Trim(NOM), "'", "''") & "'"

        SelectPac = "select * from Pacientes where " & _
        FiltroMed & FiltroPac

        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectPac, , DAO.RecordsetOptionEnum.dbReadOnly)

        If tbc_Pacientes.RecordCount > 0 Then
            LocalizaPaciente(CInt(tbc_Pacientes.Fields("NUMPAC").Value))
            VerificaPaciente = True
        Else
            VariaveisLimpaPaciente()
            EXIPAC = False
            MsgBox("Paciente inexistente !", vbExclamation + vbOKOnly, "ATENÇÃO")
            VerificaPaciente = False
            Me.Text = "Cadastro de Prontuário"
        End If
    End Function

    ''' <summary>
    ''' Shows the wait cursor while it loads the lookup tables (procedure types, health plans,
    ''' diagnoses) first, then the history, conduta and image lists for NumPac, so the lists can
    ''' rely on the lookup data.
    ''' </summary>
    Public Sub LocalizaProntuarios()

        Cursor.Current = Cursors.WaitCursor

        OpcoesTipoProcedimento()

        TabelaConveniosHistorico()

        TabelaDiagnosticos()

        LocalizaHistoricos(NumPac)

        LocalizaCondutas(NumPac)

        LocalizaImagens(NumPac)

        Cursor.Current = Cursors.Default

    End Sub

End Class
