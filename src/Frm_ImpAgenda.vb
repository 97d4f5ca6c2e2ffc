' Lets the user choose a doctor or professional, a date and which agendas to print, then hands
' those choices to mdg_ImprimirAgenda. Loading fills the doctor combo, sets the calendar to today
' and enables each agenda checkbox only when its matching vag_ACI value is positive. The public
' field operacao is the shared state that links the methods: while it is non-empty, closing the
' form asks for confirmation. EditarImprimirCadastro and EditarCancelarCadastro clear operacao
' before calling Me.Close, so FormClosing then closes without asking again.
Partial Friend Class frm_ImpAgenda
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds "impressão" from Load until printing succeeds or the user abandons; FormClosing and
    ''' EditarCancelarCadastro test it for emptiness to decide whether to prompt.
    ''' </summary>
    Public operacao As String
    Private Sub frm_ImpAgenda_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call mdg_CentralizaFormulario(Me, 0)
        Call TabelaMedicos()
        ' Setting the date before AtualizaData makes the frame caption show today as soon as the
        ' form opens.
        Call cal_DataAgenda.SetDate(System.DateTime.Today)
        Call AtualizaData()
        ' Index 0 is selected only when TabelaMedicos added at least one entry.
        If cbo_MEDICO.Items.Count > 0 Then cbo_MEDICO.SelectedIndex = 0
        Call ConfiguraToolTipText()
        operacao = "impressão"
        ' A checkbox whose vag_ACI value is zero or negative stays disabled, so the user cannot
        ' tick it and its state is not added into the total checked in EditarImprimirCadastro.
        chk_AgConsultas.Enabled = CBool(IIf(vag_ACIAGE > 0, True, False))
        chk_AgEsperas.Enabled = CBool(IIf(vag_ACIAGL > 0, True, False))
        chk_AgCompromissos.Enabled = CBool(IIf(vag_ACIAGC > 0, True, False))
        chk_AgRecados.Enabled = CBool(IIf(vag_ACIAGR > 0, True, False))
        chk_AgSecretaria.Enabled = CBool(IIf(vag_ACIAGS > 0, True, False))
        vag_SITFRM = True
    End Sub
    Private Sub frm_ImpAgenda_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Impressão de Agendas")
        ' On every activation, passes the sum of the five vag_ACI values and the current operacao
        ' to mdg_ObjetosEdicaoHabilita.
        Call mdg_ObjetosEdicaoHabilita("geral", vag_ACIAGE + vag_ACIAGL + vag_ACIAGC + vag_ACIAGR + vag_ACIAGS, operacao)
    End Sub
    Private Sub frm_ImpAgenda_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub
    Private Sub frm_ImpAgenda_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' An empty operacao means printing already finished or was abandoned, so the form closes
        ' without a prompt.
        If operacao <> "" Then
            Select Case CShort(MsgBox("Imprime Agendas ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, "ATENÇÃO"))
                Case vbCancel
                    vag_JanelasFechadas = False
                    e.Cancel = True
                Case vbYes
                    ' A failed print keeps the form open by cancelling the close. A successful
                    ' print has already cleared operacao and closed the form.
                    If EditarImprimirCadastro() = False Then
                        vag_JanelasFechadas = False
                        e.Cancel = True
                    End If
                Case vbNo
                    Call mdg_ObjetosEdicaoDesabilita()
            End Select
        Else
            Call mdg_ObjetosEdicaoDesabilita()
        End If
    End Sub
    Private Sub chk_AgConsultas_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_AgConsultas.CheckStateChanged
        ' A CheckState of 1 is Checked. The three sub-options only make sense for the
        ' consultations agenda, so they are enabled only while it is checked.
        If chk_AgConsultas.CheckState = 1 Then
            chk_Resumida.Enabled = True
            chk_HorarioVago.Enabled = True
            chk_EspacamentoDuplo.Enabled = True
        Else
            chk_Resumida.Enabled = False
            chk_HorarioVago.Enabled = False
            chk_EspacamentoDuplo.Enabled = False
            ' The sub-options are also reset, so stale ticks are not sent to mdg_ImprimirAgenda
            ' while consultations is off.
            chk_Resumida.CheckState = 0
            chk_HorarioVago.CheckState = 0
            chk_EspacamentoDuplo.CheckState = 0
        End If
    End Sub
    Private Sub cal_DataAgenda_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles cal_DataAgenda.DateChanged
        Call AtualizaData()
    End Sub
    Private Sub cmd_Imprimir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Imprimir.Click
        Call EditarImprimirCadastro()
    End Sub
    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        Call EditarCancelarCadastro()
    End Sub
    Public Sub EditarCancelarCadastro()
        ' Asks for confirmation only while an operation is pending. Clearing operacao before
        ' Me.Close stops FormClosing from asking a second time.
        If operacao <> "" Then
            If MsgBox("Abandona impressão das Agendas ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = vbYes Then
                operacao = ""
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when mdg_ImprimirAgenda reports success. In every other case it shows a
    ''' warning and returns False, which FormClosing uses to cancel the close.
    ''' </summary>
    Public Function EditarImprimirCadastro() As Boolean
        Dim mensagem As Boolean
        EditarImprimirCadastro = False
        ' Unchecked is 0, so the sum is above zero when at least one agenda box is not unchecked.
        ' For example, with only consultations ticked the sum is 1 and printing goes ahead; with
        ' nothing ticked it is 0 and the warning appears.
        If chk_AgConsultas.CheckState + chk_AgEsperas.CheckState + chk_AgCompromissos.CheckState + chk_AgRecados.CheckState + chk_AgSecretaria.CheckState > 0 Then
            ' The doctor number comes from the item data stored by TabelaMedicos for the selected
            ' combo entry, and the date is the start of the calendar selection.
            mensagem = mdg_ImprimirAgenda(chk_AgConsultas.CheckState, chk_Resumida.CheckState, chk_HorarioVago.CheckState, chk_EspacamentoDuplo.CheckState, chk_AgEsperas.CheckState, chk_AgCompromissos.CheckState, chk_AgRecados.CheckState, chk_AgSecretaria.CheckState, cal_DataAgenda.SelectionRange.Start, CShort(GetItemDataCbox(cbo_MEDICO, cbo_MEDICO.SelectedIndex)))
            If mensagem Then
                EditarImprimirCadastro = True
                ' operacao is cleared before closing so FormClosing does not prompt again after a
                ' successful print.
                operacao = ""
                Me.Close()
            Else
                Call MsgBox("Agendas não impressa corretamente !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        Else
            Call MsgBox("Não há nenhuma agenda selecionada para impressão !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function
    Public Sub TabelaMedicos()
        Dim mdl_Indice As Short
        Dim vag_QTDMDC As Short
        cbo_MEDICO.Items.Clear()
        ' When vag_MEDUSU is 0, the combo lists every doctor not flagged in vag_CANMED. Otherwise
        ' it lists only the one entry at index vag_MEDUSU.
        If vag_MEDUSU = 0 Then
            vag_QTDMDC = 0
            ' The loop index is zero-based but the vag_ arrays are read from position 1. For
            ' example, vag_QTDMED = 3 reads entries 1 to 3.
            For mdl_Indice = 0 To vag_QTDMED - 1
                If vag_CANMED(mdl_Indice + 1) = False Then
                    Call cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(mdl_Indice + 1), vag_SIGMED(mdl_Indice + 1)))
                    vag_QTDMDC = vag_QTDMDC + 1
                End If
            Next mdl_Indice
        Else
            Call cbo_MEDICO.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        End If
    End Sub
    Public Sub AtualizaData()
        ' The frame caption shows the day, the full month name and the four-digit year. It is
        ' refreshed both on load and on every calendar change.
        fra_DataAgenda.Text = "Data: " & Format(cal_DataAgenda.SelectionRange.Start, "dd/MMMM/yyyy")
    End Sub
    ''' <summary>
    ''' Called once from Load to attach a help tooltip to each input control and button.
    ''' </summary>
    Public Sub ConfiguraToolTipText()
        ToolTip1.SetToolTip(cbo_MEDICO, "Escolha o Médico ou Profissional para impressão das agendas")
        ToolTip1.SetToolTip(fra_AgMedicas, "Escolha o Médico ou Profissional e as agendas a serem impressas")
        ToolTip1.SetToolTip(fra_AgSecretaria, "Defina se a agenda da secretária deverá ser impressa")
        ToolTip1.SetToolTip(fra_DataAgenda, "Defina a data para a impressão das agendas")
        ToolTip1.SetToolTip(chk_AgConsultas, "Selecione esta opção para imprimir agenda de consultas do Médico ou Profissional selecionado acima")
        ToolTip1.SetToolTip(chk_Resumida, "Selecione esta opção para imprimir agenda de consultas resumida (somente horário, tipo e mome do paciente) do Médico ou Profissional selecionado acima")
        ToolTip1.SetToolTip(chk_HorarioVago, "Selecione esta opção para imprimir agenda de consultas com os horários vagos do Médico ou Profissional selecionado acima")
        ToolTip1.SetToolTip(chk_EspacamentoDuplo, "Selecione esta opção para imprimir a agenda de consultas com espaçamento duplo")
        ToolTip1.SetToolTip(chk_AgEsperas, "Selecione esta opção para imprimir agenda de esperas Médico ou Profissional selecionado acima")
        ToolTip1.SetToolTip(chk_AgCompromissos, "Selecione esta opção para imprimir agenda de compromissos do Médico ou Profissional selecionado acima")
        ToolTip1.SetToolTip(chk_AgRecados, "Selecione esta opção para imprimir agenda de recados do Médico ou Profissional selecionado")
        ToolTip1.SetToolTip(chk_AgSecretaria, "Selecione esta opção para imprimir agenda de recados/compromissos das secretárias")
        ToolTip1.SetToolTip(cal_DataAgenda, "Escolha a data para impressão das agendas")
        ToolTip1.SetToolTip(cmd_Imprimir, "Imprime agendas")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela a impressão das agendas")
    End Sub
End Class
