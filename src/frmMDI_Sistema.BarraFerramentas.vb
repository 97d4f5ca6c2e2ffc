' Wires each toolbar button of the main form to a handler that opens a screen through
' mdg_LerFormulario, passing the target form, a zero and either a vag_ACE variable or the literal
' 9. Most handlers do nothing beyond that call. The medical-message and send-message buttons run
' only when vag_SISNOR is true and otherwise show a warning. The medical-message button also fills
' shared globals before opening frm_CadRecados. Remote support and help call their own module
' routines instead.
Partial Class frmMDI_Sistema
    Inherits System.Windows.Forms.Form

    'Declaração de Procedimentos conectados aos Programas correspondentes ao Menu

    Private Sub ToolStripButtonPaciente_Click(sender As Object, e As EventArgs) Handles ToolStripButtonPaciente.Click
        mdg_LerFormulario(frm_Pacientes, 0, vag_ACEPAC)
    End Sub

    Private Sub ToolStripButtonProntuario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonProntuario.Click
        ' The record button passes the same third value as the patient button, vag_ACEPAC, rather
        ' than a separate one.
        mdg_LerFormulario(frm_Prontuarios1, 0, vag_ACEPAC)
    End Sub

    Private Sub ToolStripButtonAgendaConsulta_Click(sender As Object, e As EventArgs) Handles ToolStripButtonAgendaConsulta.Click
        mdg_LerFormulario(frm_AgendaConsultas, 0, vag_ACEAGE)
    End Sub

    Private Sub ToolStripButtonAgendaCompromisso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAgendaCompromisso.Click
        mdg_LerFormulario(frm_AgendaCompromissos, 0, vag_ACEAGC)
    End Sub

    Private Sub ToolStripButtonAgendaRecado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAgendaRecado.Click
        mdg_LerFormulario(frm_AgendaRecados, 0, vag_ACEAGR)
    End Sub

    Private Sub ToolStripButtonAgendaRecadoMedico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAgendaRecadoMedico.Click
        If vag_SISNOR Then
            ' These globals are set before the form opens so it starts as an inclusion with
            ' vag_MEDNUM at 0, today's date and the current time as 24-hour text, e.g. 14:05.
            vag_OPERAC = "inclusão"
            vag_MEDNUM = 0
            vag_DATAGE = Today
            vag_HORAGE = Format(TimeOfDay, "HH:mm")
            mdg_LerFormulario(frm_CadRecados, 0, vag_ACEAGR)
        Else
            ' When vag_SISNOR is false nothing opens and no globals change; only this warning
            ' appears.
            MsgBox("Operação não autorizada !", +MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    Private Sub ToolStripButtonAgendaSecretaria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAgendaSecretaria.Click
        mdg_LerFormulario(frm_AgendaSecretaria, 0, vag_ACEAGS)
    End Sub

    Private Sub ToolStripButtonAgendaTelefonica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAgendaTelefonica.Click
        mdg_LerFormulario(frm_AgendaTelefonica, 0, vag_ACEAGT)
    End Sub

    Private Sub ToolStripButtonEnvioMsg_Click(sender As Object, e As EventArgs) Handles ToolStripButtonEnvioMsg.Click
        If vag_SISNOR Then
            ' A fixed 9 takes the place of a vag_ACE variable here, as with the calculator and
            ' browser buttons.
            mdg_LerFormulario(frm_Mensagem, 0, 9)
        Else
            MsgBox("Operação não autorizada !", +MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    Private Sub ToolStripButtonCalculadora_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonCalculadora.Click
        mdg_LerFormulario(frm_Calculadora, 0, 9)
    End Sub

    Private Sub ToolStripButtonInternet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonInternet.Click
        mdg_LerFormulario(frm_Browser, 0, 9)
    End Sub

    Private Sub ToolStripButtonSuporteRemoto_Click(sender As Object, e As EventArgs) Handles ToolStripButtonSuporteRemoto.Click
        mdg_SuporteRemoto()
    End Sub

    Private Sub ToolStripButtonAjuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAjuda.Click
        mdg_AjudaContexto()
    End Sub

End Class
