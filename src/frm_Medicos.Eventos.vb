' Event handlers for the form that registers doctors and other professionals. They refresh the
' specialty list and the admin frame when the form is activated, ask about unsaved work on close,
' and pass the record-navigation and edit buttons to the Editar* routines. They also filter
' keystrokes and keep the weekly schedule grid consistent. The schedule has seven days, each with
' start and end times and an optional pause with its own times. The shared field operacao gates
' all of this: when it is non-empty an insert or change is in progress and fields may be enabled,
' otherwise they are cleared and locked. A day checkbox change runs AjustaDiaUtil, and unchecking
' that day's pause box there in turn fires AjustaPausa.
Imports DAO
Partial Friend Class frm_Medicos
    Inherits System.Windows.Forms.Form
#Enable Warning BC42105 ' O valor da função nunca é utilizado
#Enable Warning BC42105 ' O valor da função nunca é utilizado

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Runs each time the form regains focus, so the specialty list and the edit buttons are
    ''' resynchronised with whatever changed in other windows meanwhile.
    ''' </summary>
    Private Sub frm_Medicos_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Holds the item data (the specialty code), not the list position, because positions can
        ' shift when the list is rebuilt.
        Dim EspecialidadeMedico As Short
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Médicos e Profissionais")
        ' salva ultima espec.sele
        EspecialidadeMedico = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
        ' refresca a tabela de especialidades
        Call TabelaEspecialidades()
        ' TabelaEspecialidades repopulates the combo and loses the selection, so the saved code is
        ' looked up again to find its new position.
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(EspecialidadeMedico)
        ' Re-enables the edit controls according to the table, the user's access level and the
        ' operation in progress.
        Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEMED, operacao)
        ' The admin frame shows only when the level is at least 9 and the user is an
        ' administrator. Level 9 with vag_USUADM True shows it, while level 8, or any level with
        ' vag_USUADM False, hides it.
        If vag_ACEMED < 9 Or Not vag_USUADM Then
            fra_Administracao.Visible = False
        Else
            fra_Administracao.Visible = True
        End If
    End Sub

    Private Sub frm_Medicos_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        ' Edit controls are switched off while another window is active; the Activated handler
        ' turns them back on.
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub


    Private Sub frm_Medicos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A non-empty operacao means an insert or change is still open, so closing must ask before
        ' discarding it.
        If operacao <> "" Then
            ' AbortRetryIgnore (2) Or OkCancel (1) gives style value 3, which is YesNoCancel, so
            ' the answers handled below are Yes, No and Cancel.
            Select Case MsgBox("Salva " & operacao & " do cadastro do Médico(a) ou Profissional ?", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "ATENÇÃO")
                Case MsgBoxResult.Cancel
                    ' Clearing vag_JanelasFechadas tells callers closing several windows that this
                    ' one stayed open.
                    vag_JanelasFechadas = False
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    ' The form closes only if the save succeeds; a failed save keeps it open with
                    ' the data still on screen.
                    If EditarSalvarCadastro Then
                        Call mdg_ObjetosEdicaoDesabilita()
                    Else
                        vag_JanelasFechadas = False
                        e.Cancel = True
                    End If
                Case MsgBoxResult.No
                    ' No discards the pending operation and lets the form close.
                    Call mdg_ObjetosEdicaoDesabilita()
            End Select
        Else
            Call mdg_ObjetosEdicaoDesabilita()
        End If
    End Sub

    ''' <summary>
    ''' Each day checkbox passes its zero-based position, so day 1 maps to index 0 and day 7 to
    ''' index 6 in the control arrays of AjustaDiaUtil.
    ''' </summary>
    Private Sub chk_UTIMED_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_UTIMED_1.CheckedChanged
        Call AjustaDiaUtil(chk_UTIMED_1.Checked, 0)
    End Sub
    Private Sub chk_UTIMED_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_UTIMED_2.CheckedChanged
        Call AjustaDiaUtil(chk_UTIMED_2.Checked, 1)
    End Sub
    Private Sub chk_UTIMED_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_UTIMED_3.CheckedChanged
        Call AjustaDiaUtil(chk_UTIMED_3.Checked, 2)
    End Sub
    Private Sub chk_UTIMED_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_UTIMED_4.CheckedChanged
        Call AjustaDiaUtil(chk_UTIMED_4.Checked, 3)
    End Sub
    Private Sub chk_UTIMED_5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_UTIMED_5.CheckedChanged
        Call AjustaDiaUtil(chk_UTIMED_5.Checked, 4)
    End Sub
    Private Sub chk_UTIMED_6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_UTIMED_6.CheckedChanged
        Call AjustaDiaUtil(chk_UTIMED_6.Checked, 5)
    End Sub
    Private Sub chk_UTIMED_7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_UTIMED_7.CheckedChanged
        Call AjustaDiaUtil(chk_UTIMED_7.Checked, 6)
    End Sub
    ' Ajusta edição de hora de inicio e termino de cada dia util
    Private Sub AjustaDiaUtil(ByVal SimNao As Boolean, ByVal Index As Integer)
        Dim chkUTIMED() As System.Windows.Forms.CheckBox = {chk_UTIMED_1, chk_UTIMED_2, chk_UTIMED_3, chk_UTIMED_4, chk_UTIMED_5, chk_UTIMED_6, chk_UTIMED_7}
        Dim txtICOMED() As System.Windows.Forms.MaskedTextBox = {txt_ICOMED_1, txt_ICOMED_2, txt_ICOMED_3, txt_ICOMED_4, txt_ICOMED_5, txt_ICOMED_6, txt_ICOMED_7}
        Dim txtTCOMED() As System.Windows.Forms.MaskedTextBox = {txt_TCOMED_1, txt_TCOMED_2, txt_TCOMED_3, txt_TCOMED_4, txt_TCOMED_5, txt_TCOMED_6, txt_TCOMED_7}
        Dim chkPAUMED() As System.Windows.Forms.CheckBox = {chk_PAUMED_1, chk_PAUMED_2, chk_PAUMED_3, chk_PAUMED_4, chk_PAUMED_5, chk_PAUMED_6, chk_PAUMED_7}
        Dim txtIPAMED() As System.Windows.Forms.MaskedTextBox = {txt_IPAMED_1, txt_IPAMED_2, txt_IPAMED_3, txt_IPAMED_4, txt_IPAMED_5, txt_IPAMED_6, txt_IPAMED_7}
        Dim txtTPAMED() As System.Windows.Forms.MaskedTextBox = {txt_TPAMED_1, txt_TPAMED_2, txt_TPAMED_3, txt_TPAMED_4, txt_TPAMED_5, txt_TPAMED_6, txt_TPAMED_7}
        ' Both conditions are needed, so merely browsing a record with a checked day leaves its
        ' times read-only.
        If SimNao And operacao <> "" Then
            txtICOMED(Index).Enabled = True
            txtTCOMED(Index).Enabled = True
            chkPAUMED(Index).Enabled = True
            ' The pause times open only if the pause box is already checked; otherwise they stay
            ' blank and locked until AjustaPausa opens them.
            If chkPAUMED(Index).CheckState = CheckState.Checked Then
                txtIPAMED(Index).Enabled = True
                txtTPAMED(Index).Enabled = True
            Else
                ' The mask is dropped before blanking and restored after, so each field ends empty
                ' with its HH:MM mask back in place.
                txtIPAMED(Index).Mask = ""
                txtIPAMED(Index).Text = ""
                txtIPAMED(Index).Mask = "99:99"
                txtTPAMED(Index).Mask = ""
                txtTPAMED(Index).Text = ""
                txtTPAMED(Index).Mask = "99:99"
                txtIPAMED(Index).Enabled = False
                txtTPAMED(Index).Enabled = False
            End If
        Else
            txtICOMED(Index).Mask = ""
            txtICOMED(Index).Text = ""
            txtICOMED(Index).Mask = "99:99"
            txtTCOMED(Index).Mask = ""
            txtTCOMED(Index).Text = ""
            txtTCOMED(Index).Mask = "99:99"
            ' Unchecking the pause box raises its CheckedChanged event when it was checked, so
            ' AjustaPausa also clears that day's pause times.
            chkPAUMED(Index).CheckState = CheckState.Unchecked
            txtIPAMED(Index).Mask = ""
            txtIPAMED(Index).Text = ""
            txtIPAMED(Index).Mask = "99:99"
            txtTPAMED(Index).Mask = ""
            txtTPAMED(Index).Text = ""
            txtTPAMED(Index).Mask = "99:99"
            txtICOMED(Index).Enabled = False
            txtTCOMED(Index).Enabled = False
            chkPAUMED(Index).Enabled = False
            txtIPAMED(Index).Enabled = False
            txtTPAMED(Index).Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Like the day boxes, each pause box passes its zero-based day index to AjustaPausa.
    ''' </summary>
    Private Sub chk_PAUMED_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_PAUMED_1.CheckedChanged
        Call AjustaPausa(chk_PAUMED_1.Checked, 0)
    End Sub
    Private Sub chk_PAUMED_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_PAUMED_2.CheckedChanged
        Call AjustaPausa(chk_PAUMED_2.Checked, 1)
    End Sub
    Private Sub chk_PAUMED_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_PAUMED_3.CheckedChanged
        Call AjustaPausa(chk_PAUMED_3.Checked, 2)
    End Sub
    Private Sub chk_PAUMED_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_PAUMED_4.CheckedChanged
        Call AjustaPausa(chk_PAUMED_4.Checked, 3)
    End Sub
    Private Sub chk_PAUMED_5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_PAUMED_5.CheckedChanged
        Call AjustaPausa(chk_PAUMED_5.Checked, 4)
    End Sub
    Private Sub chk_PAUMED_6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_PAUMED_6.CheckedChanged
        Call AjustaPausa(chk_PAUMED_6.Checked, 5)
    End Sub
    Private Sub chk_PAUMED_7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_PAUMED_7.CheckedChanged
        Call AjustaPausa(chk_PAUMED_7.Checked, 6)
    End Sub
    ' Ajusta edição de hora de inicio e termino de cada pausa
    Private Sub AjustaPausa(ByVal SimNao As Boolean, ByVal Index As Integer)
        Dim chkPAUMED() As System.Windows.Forms.CheckBox = {chk_PAUMED_1, chk_PAUMED_2, chk_PAUMED_3, chk_PAUMED_4, chk_PAUMED_5, chk_PAUMED_6, chk_PAUMED_7}
        Dim txtIPAMED() As System.Windows.Forms.MaskedTextBox = {txt_IPAMED_1, txt_IPAMED_2, txt_IPAMED_3, txt_IPAMED_4, txt_IPAMED_5, txt_IPAMED_6, txt_IPAMED_7}
        Dim txtTPAMED() As System.Windows.Forms.MaskedTextBox = {txt_TPAMED_1, txt_TPAMED_2, txt_TPAMED_3, txt_TPAMED_4, txt_TPAMED_5, txt_TPAMED_6, txt_TPAMED_7}
        If SimNao And operacao <> "" Then
            txtIPAMED(Index).Enabled = True
            txtTPAMED(Index).Enabled = True
        Else
            txtIPAMED(Index).Mask = ""
            txtIPAMED(Index).Text = ""
            txtIPAMED(Index).Mask = "99:99"
            txtTPAMED(Index).Mask = ""
            txtTPAMED(Index).Text = ""
            txtTPAMED(Index).Mask = "99:99"
            txtIPAMED(Index).Enabled = False
            txtTPAMED(Index).Enabled = False
        End If
    End Sub

    Private Sub cmd_Anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Anterior.Click
        EditarAnteriorCadastro()
    End Sub

    Private Sub cmd_Primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Primeiro.Click
        EditarPrimeiroCadastro()
    End Sub

    Private Sub cmd_Proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Proximo.Click
        EditarProximoCadastro()
    End Sub

    Private Sub cmd_Ultimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Ultimo.Click
        EditarUltimoCadastro()
    End Sub

    Private Sub cmd_OrdNome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdNome.Click
        ' Setting Index on the table switches the order used by the navigation buttons to the
        ' SIGMED index.
        tbm_Medicos.Index = "SIGMED"
        ' The two order buttons toggle, so only the order not currently in use can be chosen.
        cmd_OrdCodigo.Enabled = True
        cmd_OrdNome.Enabled = False
    End Sub

    Private Sub cmd_OrdCodigo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdCodigo.Click
        ' Switches navigation back to the NUMMED index.
        tbm_Medicos.Index = "NUMMED"
        cmd_OrdCodigo.Enabled = False
        cmd_OrdNome.Enabled = True
    End Sub

    Private Sub cmd_Incluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Incluir.Click
        EditarIncluirCadastro()
    End Sub

    Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
        EditarExcluirCadastro()
    End Sub

    Private Sub cmd_Modificar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Modificar.Click
        EditarModificarCadastro()
    End Sub

    Private Sub cmd_Localizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Localizar.Click
        EditarLocalizarCadastro()
    End Sub

    Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
        EditarSalvarCadastro()
    End Sub

    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        EditarCancelarCadastro()
    End Sub

    Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
        ' Integer division turns the button flags into small codes: Left (&H100000) becomes 1 and
        ' Right (&H200000) becomes 2.
        Dim Button As Short = eventArgs.Button \ &H100000
        ' Shift (&H10000), Control (&H20000) and Alt (&H40000) become 1, 2 and 4, and combined
        ' keys add up, so Shift plus Control gives 3.
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = mdg_PixelsToTwips(eventArgs.X)
        Dim Y As Single = mdg_PixelsToTwips(eventArgs.Y)
        ' The tooltip is rebuilt on every hover so its text names the operation in progress at
        ' that moment.
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
    End Sub

    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        EditarFecharCadastro()
    End Sub

    Private Sub txt_SIGMED_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_SIGMED.KeyPress
        ' Each typed character is forced to upper case before the control receives it.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        ' A code of 0 marks the key as rejected, so Handled stops it from reaching the text box.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txt_CUFMED_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CUFMED.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txt_EMAMED_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_EMAMED.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Unlike the other text fields, this field is forced to lower case.
        KeyAscii = Asc(LCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ' ajusta para aceitar números positivos com 2 casas decimais
    Private Sub txt_PPAMED_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_PPAMED.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' mdg_NumeroPositivo returns the key code to keep, or 0 to reject it, which the check
        ' below turns into a suppressed key.
        KeyAscii = mdg_NumeroPositivo(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txt_PPAMED_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_PPAMED.Leave
        ' Non-numeric text is left as typed. Numeric text is rounded to two decimals with
        ' thousands grouping, so with comma as the decimal separator "1234,5" becomes "1.234,50".
        If IsNumeric(txt_PPAMED.Text) Then
            txt_PPAMED.Text = Format(CSng(txt_PPAMED.Text), "###,##0.00")
        End If
    End Sub
    ' ajusta para aceitar números positivos com 2 casas decimais
    Private Sub txt_PCOMED_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_PCOMED.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_NumeroPositivo(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txt_PCOMED_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_PCOMED.Leave
        ' Same two-decimal formatting as the field above, applied when focus leaves.
        If IsNumeric(txt_PCOMED.Text) Then
            txt_PCOMED.Text = Format(CSng(txt_PCOMED.Text), "###,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Resets every field to a blank record: combos go to their first item, the interval to 30 and
    ''' both percentages to 100,00. Each of the seven days ends unchecked with empty times. The
    ''' combos need at least one item each for index 0 to be valid.
    ''' </summary>
    Public Sub VariaveisLimpa()
        Dim chkUTIMED() As System.Windows.Forms.CheckBox = {chk_UTIMED_1, chk_UTIMED_2, chk_UTIMED_3, chk_UTIMED_4, chk_UTIMED_5, chk_UTIMED_6, chk_UTIMED_7}
        Dim txtICOMED() As System.Windows.Forms.MaskedTextBox = {txt_ICOMED_1, txt_ICOMED_2, txt_ICOMED_3, txt_ICOMED_4, txt_ICOMED_5, txt_ICOMED_6, txt_ICOMED_7}
        Dim txtTCOMED() As System.Windows.Forms.MaskedTextBox = {txt_TCOMED_1, txt_TCOMED_2, txt_TCOMED_3, txt_TCOMED_4, txt_TCOMED_5, txt_TCOMED_6, txt_TCOMED_7}
        Dim chkPAUMED() As System.Windows.Forms.CheckBox = {chk_PAUMED_1, chk_PAUMED_2, chk_PAUMED_3, chk_PAUMED_4, chk_PAUMED_5, chk_PAUMED_6, chk_PAUMED_7}
        Dim txtIPAMED() As System.Windows.Forms.MaskedTextBox = {txt_IPAMED_1, txt_IPAMED_2, txt_IPAMED_3, txt_IPAMED_4, txt_IPAMED_5, txt_IPAMED_6, txt_IPAMED_7}
        Dim txtTPAMED() As System.Windows.Forms.MaskedTextBox = {txt_TPAMED_1, txt_TPAMED_2, txt_TPAMED_3, txt_TPAMED_4, txt_TPAMED_5, txt_TPAMED_6, txt_TPAMED_7}
        txt_NUMMED.Text = ""
        txt_SIGMED.Text = ""
        txt_NOMMED.Text = ""
        cbo_CRGMED.SelectedIndex = 0
        txt_CUFMED.Text = ""
        txt_CRMMED.Text = ""
        txt_CPFMED.Text = ""
        cbo_SEXMED.SelectedIndex = 0
        cbo_ESPECI.SelectedIndex = 0
        txt_CNEMED.Text = ""
        txt_TREMED.Text = ""
        txt_TCEMED.Text = ""
        txt_TBIMED.Text = ""
        txt_CBIMED.Text = ""
        txt_TITMED_1.Text = ""
        txt_TITMED_2.Text = ""
        txt_TITMED_3.Text = ""
        txt_EMAMED.Text = ""
        cbo_CTPMED.SelectedIndex = 0
        ' 30 must lie within the control's Minimum and Maximum, or setting Value fails.
        nud_INTMED.Value = 30
        For Loopchk As Short = 0 To 6
            ' Unchecking fires AjustaDiaUtil only for days that were checked, so the loop also
            ' clears every time field directly to cover days whose box was already off.
            chk_UTIMED_1.Checked = False
            chk_UTIMED_2.Checked = False
            chk_UTIMED_3.Checked = False
            chk_UTIMED_4.Checked = False
            chk_UTIMED_5.Checked = False
            chk_UTIMED_6.Checked = False
            chk_UTIMED_7.Checked = False
            ' Masks are removed before blanking and restored afterwards, matching the clearing
            ' done in AjustaDiaUtil.
            txtICOMED(Loopchk).Mask = ""
            txtICOMED(Loopchk).Text = ""
            txtICOMED(Loopchk).Mask = "99:99"
            txtICOMED(Loopchk).Mask = ""
            txtICOMED(Loopchk).Text = ""
            txtICOMED(Loopchk).Mask = "99:99"
            txtTCOMED(Loopchk).Mask = ""
            txtTCOMED(Loopchk).Text = ""
            txtTCOMED(Loopchk).Mask = "99:99"
            chkPAUMED(Loopchk).CheckState = CheckState.Unchecked
            txtIPAMED(Loopchk).Mask = ""
            txtIPAMED(Loopchk).Text = ""
            txtIPAMED(Loopchk).Mask = "99:99"
            txtTPAMED(Loopchk).Mask = ""
            txtTPAMED(Loopchk).Text = ""
            txtTPAMED(Loopchk).Mask = "99:99"
        Next Loopchk
        ' The default percentages are written with a comma decimal, the same form the Leave
        ' handlers produce.
        txt_PPAMED.Text = "100,00"
        txt_PCOMED.Text = "100,00"
        chk_CANMED.CheckState = CheckState.Unchecked
    End Sub

End Class
