' Copies form values into the history and image recordsets, enables and disables commands and data
' fields according to the current operation and the selected tab, and loads a patient by code. The
' save functions pick AddNew or Edit from ophistoricos or opimagens and then write fields. They
' never call Update on tbm_Historicos or tbm_Imagens, so the record is left pending for the
' caller. LocalizarPaciente fills the shared vag_ search variables, opens frm_Localizar and passes
' the chosen code to LocalizaPaciente. LocalizaPaciente reopens tbc_Pacientes, sets EXIPAC and the
' window title, and enables or disables tabs 1 to 5.
Imports System.Reflection
Imports Microsoft.Office.Interop
Partial Public Class frm_Prontuarios2
    Inherits System.Windows.Forms.Form

    ' Variáveis utilizadas para trabalhar com o Histórico
    Public Function VariaveisSalvaHistorico() As Boolean
        ' Any error goes to mdg_TrataErro. If it returns True, Resume re-runs the failing
        ' statement, so a lasting error repeats for as long as it keeps returning True. Otherwise
        ' the function returns False and warns that the history was not saved.
        On Error GoTo TrataErro
        Select Case ophistoricos
            Case "inclusão"
                tbm_Historicos.AddNew()
            Case "alteração"
                tbm_Historicos.Edit()
        End Select
        tbm_Historicos.Fields("DATHIS").Value = txt_DATHIS.Value
        ' TIPCON is stored 1-based, so the first item (index 0) is saved as 1. MODCON and the
        ' three TIxPRO fields below store the raw 0-based index.
        tbm_Historicos.Fields("TIPCON").Value = cbo_TIPCON.SelectedIndex + 1
        tbm_Historicos.Fields("MODCON").Value = cbo_Modo.SelectedIndex
        ' The doctor and the conduct are saved as the value GetItemDataCbox associates with the
        ' selected entry, not as the list position.
        tbm_Historicos.Fields("MEDICO").Value = GetItemDataCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex)
        tbm_Historicos.Fields("NUMPAC").Value = NumPac
        tbm_Historicos.Fields("NUMCON").Value = GetItemDataCbox(cbo_CONHIS, cbo_CONHIS.SelectedIndex)
        tbm_Historicos.Fields("TI1PRO").Value = cbo_TIPPRO0.SelectedIndex
        tbm_Historicos.Fields("TI2PRO").Value = cbo_TIPPRO1.SelectedIndex
        tbm_Historicos.Fields("TI3PRO").Value = cbo_TIPPRO2.SelectedIndex
        ' A procedure number is kept only for type indexes 2, 3 and 4; index 1 or 5 stores 0. VB's
        ' And evaluates both comparisons, which is harmless here.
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
        ' A value is converted with CSng only when the text is non-blank and numeric; otherwise 0
        ' is stored. IsNumeric and CSng follow the current culture, so "12,50" becomes 12.5 under
        ' a comma-decimal culture.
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
        ' Diagnosis index 0 means no selection and is stored as DBNull. IIf evaluates both
        ' branches, so GetItemDataCbox runs even when index 0 is selected.
        tbm_Historicos.Fields("NU1DIA").Value = IIf(cbo_NUMDIA0.SelectedIndex = 0, System.DBNull.Value, GetItemDataCbox(cbo_NUMDIA0, cbo_NUMDIA0.SelectedIndex))
        tbm_Historicos.Fields("NU2DIA").Value = IIf(cbo_NUMDIA1.SelectedIndex = 0, System.DBNull.Value, GetItemDataCbox(cbo_NUMDIA1, cbo_NUMDIA1.SelectedIndex))
        tbm_Historicos.Fields("NU3DIA").Value = IIf(cbo_NUMDIA2.SelectedIndex = 0, System.DBNull.Value, GetItemDataCbox(cbo_NUMDIA2, cbo_NUMDIA2.SelectedIndex))
        tbm_Historicos.Fields("NU4DIA").Value = IIf(cbo_NUMDIA3.SelectedIndex = 0, System.DBNull.Value, GetItemDataCbox(cbo_NUMDIA3, cbo_NUMDIA3.SelectedIndex))
        ' An unparseable or empty return date becomes DBNull. That null is also copied into the
        ' patient's DTRPAC below.
        If IsDate(txt_DATRET.Text) Then
            tbm_Historicos.Fields("DATRET").Value = CDate(txt_DATRET.Text)
        Else
            tbm_Historicos.Fields("DATRET").Value = System.DBNull.Value
        End If
        tbm_Historicos.Fields("NUMREC").Value = txt_NUMREC.Text
        ' CRIPTO is always written as 0 by this routine.
        tbm_Historicos.Fields("CRIPTO").Value = 0
        ' ** Altera o Paciente somente se Consulta Nova
        If operacao = "inclusão" Then
            tbc_Pacientes.Edit()
            tbc_Pacientes.Fields("DUCPAC").Value = tbm_Historicos.Fields("DATHIS").Value
            tbc_Pacientes.Fields("TUCPAC").Value = tbm_Historicos.Fields("TIPCON").Value
            tbc_Pacientes.Fields("MUCPAC").Value = tbm_Historicos.Fields("MEDICO").Value
            tbc_Pacientes.Fields("DTRPAC").Value = tbm_Historicos.Fields("DATRET").Value
            tbc_Pacientes.Update()
        End If
        ' Exit Function keeps a successful run from falling into the error handler.
        VariaveisSalvaHistorico = True
        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Históricos") Then
            Resume
        End If
        VariaveisSalvaHistorico = False
        MsgBox("Histórico não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function
    ''' <summary>
    ''' Only the patient code and the caption text are written; no image data is set here. Error
    ''' handling works as in VariaveisSalvaHistorico.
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
        If mdg_TrataErro(Err.Number, Err.Description, "Imagens") Then
            Resume
        End If
        VariaveisSalvaImagem = False
        MsgBox("Imagem não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function
    ''' <summary>
    ''' During an inclusion or an alteration, only Save and Cancel are enabled, and the method exits
    ''' early. Otherwise Save and Cancel are disabled and the other buttons depend on the tab: 1
    ''' histories, 2 conducts, 3 images. Any other tab leaves them as they were.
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
                Exit Sub
        End Select
        cmd_Salvar.Enabled = False
        cmd_Cancelar.Enabled = False
        Select Case SSTab1.SelectedIndex
            Case 1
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
                    ' cmd_TISS is only ever disabled in this method, never enabled.
                    cmd_TISS.Enabled = False
                End If
            ' On the conducts tab, Incluir and Modificar are always off; only deletion, search and
            ' navigation follow QtdCon > 0.
            Case 2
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
            Case 3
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
    End Sub
    ''' <summary>
    ''' CON is a String used as a Boolean. Each assignment converts it implicitly, so "True" or
    ''' "False" work, but other text raises a conversion error.
    ''' </summary>
    Public Sub HabilitaObjetosdeDadosHistorico(ByRef CON As String)
        txt_DATHIS.Enabled = CON
        cbo_TIPCON.Enabled = CON
        cbo_Modo.Enabled = CON
        ' The doctor text box stays disabled whatever CON is.
        txt_MEDHIS.Enabled = False
        cbo_CONHIS.Enabled = CON
        cbo_TIPPRO0.Enabled = CON
        cbo_TIPPRO1.Enabled = CON
        cbo_TIPPRO2.Enabled = CON
        ' The procedure-number combo is enabled only for type indexes of 2 or more other than 5.
        ' Indexes 2 to 4 match the ones whose numbers VariaveisSalvaHistorico keeps.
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
        ' The value box is disabled only for index 0 and 5. With index 1 a value can be typed but
        ' no procedure number chosen.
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
        txt_TEXHIS.ReadOnly = IIf(CON, False, True)
        ' When editable, the text takes the patient-name box's fore color; when read-only, it
        ' turns GrayText. The conversion goes through OLE color values because IIf returns Object.
        txt_TEXHIS.ForeColor = System.Drawing.ColorTranslator.FromOle(IIf(CON, ColorTranslator.ToOle(txt_NOMPAC.ForeColor), ColorTranslator.ToOle(SystemColors.GrayText)))
        cbo_NUMDIA0.Enabled = CON
        cbo_NUMDIA1.Enabled = CON
        cbo_NUMDIA2.Enabled = CON
        cbo_NUMDIA3.Enabled = CON
        txt_DATRET.Enabled = CON
        txt_VALTOT.Enabled = CON
        txt_NUMREC.Enabled = CON
        cmd_Anamneses.Enabled = CON
    End Sub
    ''' <summary>
    ''' Applies the same editable or read-only pattern to the conduct fields.
    ''' </summary>
    Public Sub HabilitaObjetosdeDadosConduta(ByRef CON As String)
        txt_DATCON.Enabled = CON
        txt_MEDCON.Enabled = CON
        txt_TIPCON.Enabled = CON
        txt_TEXCON.ReadOnly = IIf(CON, False, True)
        txt_TEXCON.ForeColor = System.Drawing.ColorTranslator.FromOle(IIf(CON, ColorTranslator.ToOle(txt_NOMPAC.ForeColor), ColorTranslator.ToOle(SystemColors.GrayText)))
    End Sub
    Public Sub HabilitaObjetosdeDadosImagem(ByRef CON As String)
        ' The placeholder label shows only when no picture is loaded, whatever CON is.
        If Not IsNothing(img_IMAGEM.Image) Then
            lbl_Imagem.Visible = False
        Else
            lbl_Imagem.Visible = True
        End If
        txt_TEXIMG.ReadOnly = IIf(CON, False, True)
        txt_TEXIMG.ForeColor = System.Drawing.ColorTranslator.FromOle(IIf(CON, ColorTranslator.ToOle(txt_NOMPAC.ForeColor), ColorTranslator.ToOle(SystemColors.GrayText)))
        cmd_Imagem.Enabled = CON
    End Sub
    ''' <summary>
    ''' If any of the death, cancelled or excluded boxes is checked, shows the status and blocks the
    ''' MDI toolbar and menu edit commands, TISS and the two frames. The later checks overwrite the
    ''' earlier ones, so with death and excluded both checked the status reads "Excluído". The else
    ''' branch only hides the status; it does not re-enable the MDI commands.
    ''' </summary>
    Private Sub HabilitaObitoCanceladoExcluido()
        If Chk_Obito.CheckState = System.Windows.Forms.CheckState.Checked Or Chk_Cancela.CheckState = System.Windows.Forms.CheckState.Checked Or chk_Excluido.CheckState = System.Windows.Forms.CheckState.Checked Then
            If Chk_Obito.CheckState = System.Windows.Forms.CheckState.Checked Then
                txt_Status.Text = "Óbito"
            End If
            If Chk_Cancela.CheckState = System.Windows.Forms.CheckState.Checked Then
                txt_Status.Text = "Cancelado"
            End If
            If chk_Excluido.CheckState = System.Windows.Forms.CheckState.Checked Then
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
    ''' Each row of vag_ORDPES holds one sort option: label, field and mode code. vag_CAMPES lists
    ''' the columns to show, and vag_MULPES = False asks for a single pick. vag_RETPES(0) is preset
    ''' to -1, so a search that ends without a choice leaves it negative and the function returns
    ''' False.
    ''' </summary>
    Public Function LocalizarPaciente() As Boolean
        ' ReDim (2, 3) gives indexes 0 to 2 and 0 to 3; column 0 of vag_ORDPES is not filled.
        ReDim vag_ORDPES(2, 3)
        ReDim vag_CAMPES(2)
        vag_TABPES = "Pacientes"
        vag_FILPES = FiltroMed
        vag_TXTPES = Trim(txt_NOMPAC.Text)
        vag_ORDPES(0, 1) = "Código do Paciente"
        vag_ORDPES(0, 2) = "NUMPAC"
        vag_ORDPES(0, 3) = "CN"
        vag_ORDPES(1, 1) = "Nome do Paciente"
        vag_ORDPES(1, 2) = "NOMPAC"
        vag_ORDPES(1, 3) = "A"
        vag_ORDPES(2, 1) = "Sobrenome do Paciente"
        vag_ORDPES(2, 2) = "NOMPAC"
        vag_ORDPES(2, 3) = "S"
        vag_CAMPES(0) = "NUMPAC"
        vag_CAMPES(1) = "NOMPAC"
        vag_CAMPES(2) = "DTNPAC"
        vag_MULPES = False
        vag_RETPES(0) = -1
        Call mdg_LerFormulario(frm_Localizar, 1, 9)
        If vag_RETPES(0) >= 0 Then
            Return LocalizaPaciente(vag_RETPES(0))
        End If
        Return False
    End Function
    ''' <summary>
    ''' Num is converted with CLng, so non-numeric input raises an error. The code is appended to
    ''' SQL after FiltroMed, so only patients that pass that filter are found.
    ''' </summary>
    Public Function LocalizaPaciente(ByRef Num) As Boolean
        ' Função utilizada para localizar o Paciente Desejado
        ' Entradas: Num    - Código do paciente desejado
        ' Saídas:   True   - localizado com sucesso
        '           False  - não localizado com sucesso
        Dim i As Short
        SelectPac = "select * from Pacientes where " & FiltroMed & " and NUMPAC = " & Trim(CStr(CLng(Num)))
        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectPac, Missing.Value, Missing.Value)
        ' ** Verifica se o resultado possui dados, caso não possua é encerrada a rotina retornando Falso
        If tbc_Pacientes.RecordCount > 0 Then
            ' A patient is refused when TCTD is False and DTCPAC is later than vag_DTLGPD. The
            ' form is then cleared, tabs 1 to 3 show a count of zero, EXIPAC is False and tabs 1
            ' to 5 are disabled.
            If tbc_Pacientes.Fields("TCTD").Value = False And tbc_Pacientes.Fields("DTCPAC").Value > vag_DTLGPD Then
                MsgBox("Operação não autorizada em função da falta TCTD exigida na LGPD !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                vag_NUMPAC = 0
                txt_NOMPAC.Text = ""
                ' ** Limpa as variáveis
                Call VariaveisLimpaPaciente()
                ' ** Atualiza descrição para Qtd "0" quando inicia (Não Preparado para trabalhar com queries próprias)
                SSTab1.TabPages(1).Text = "Históricos (0)"
                SSTab1.TabPages(2).Text = "Condutas (0)"
                SSTab1.TabPages(3).Text = "Imagens (0)"
                LocalizaPaciente = False
                ' ** Seta como Falso conforme não ter Paciente
                EXIPAC = False
                ' ** Preenche título para cadastro de Prontuários
                Text = "Cadastro de Prontuário"
                ' ** Não libera o cadastro de Exames e Receitas
                For i = 1 To 5
                    SSTab1.TabPages(i).Enabled = False
                Next i
                Exit Function
            Else
                ' ** Recupera as variáveis
                Call VariaveisRecuperaPaciente()
                ' FiltroPac is built after VariaveisRecuperaPaciente, so it uses NumPac as that
                ' call leaves it. PacienteCorrente is then called.
                FiltroPac = "NUMPAC = " & NumPac
                Call PacienteCorrente()
                ' ** Seta como Verdadeiro existir Paciente retornado
                LocalizaPaciente = True
                ' ** Seta como Verdadeiro conforme ter Paciente
                EXIPAC = True
                ' ** Preenche título para cadastro de Prontuários
                Select Case tbc_Pacientes.Fields("SEXPAC").Value
                    ' SEXPAC 1 gives "do", 2 gives "da", any other value "do(a)". For example,
                    ' with an age shown and code 42, the title ends in " - Idade " plus the age,
                    ' then " (Código: 42)".
                    Case 1
                        Text = "Prontuário(secundário) do Paciente: " & txt_NOMPAC.Text
                    Case 2
                        Text = "Prontuário(secundário) da Paciente: " & txt_NOMPAC.Text
                    Case Else
                        Text = "Prontuário(secundário) do(a) Paciente: " & txt_NOMPAC.Text
                End Select
                If lbl_Idade.Text <> "" Then
                    Text = Text & " - Idade " & lbl_Idade.Text
                End If
                Text = Text & " (Código: " & Trim(NumPac) & ")"
                ' ** Libera cadastro de Exames e Receitas
                For i = 1 To 5
                    SSTab1.TabPages(i).Enabled = True
                Next i
                ' ** Mostra o Prontuário do Paciente corrente ou vazio
                Call LocalizaProntuarios()
            End If
        Else
            ' ** Limpa as variáveis
            Call VariaveisLimpaPaciente()
            ' No row means the code no longer matches under FiltroMed. Tabs 1 to 5 are disabled,
            ' but unlike the consent branch the tab titles are not reset.
            MsgBox("Paciente excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            LocalizaPaciente = False
            ' ** Seta como Falso conforme não ter Paciente
            EXIPAC = False
            ' ** Preenche título para cadastro de Prontuários
            Text = "Cadastro de Prontuário"
            ' ** Não libera o cadastro de Exames e Receitas
            For i = 1 To 5
                SSTab1.TabPages(i).Enabled = False
            Next i
        End If
    End Function

End Class
