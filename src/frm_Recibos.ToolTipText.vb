' Attaches Portuguese hover help texts to the receipt form's navigation buttons, data fields and
' print options, all through the form's single ToolTip1 component. ConfiguraToolTipText must run
' after ToolTip1 and every control it names exist, since each call reads those fields directly.
' Calling it again replaces the text already set on each control.
Imports RaltaZa.Modules
Partial Friend Class frm_Recibos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only assigns texts. ToolTip1's delay and activation settings stay as they already are.
    ''' </summary>
    Public Sub ConfiguraToolTipText()
        ToolTip1.SetToolTip(Me.cmd_Paciente, "Localiza Paciente cadastrado, para agilizar consulta digite parte do nome ao lado")
        ToolTip1.SetToolTip(Me.cmd_Anterior, "Move para o cadastro anterior")
        ToolTip1.SetToolTip(Me.cmd_Proximo, "Move para o próximo cadastro")
        ToolTip1.SetToolTip(Me.cmd_Primeiro, "Move para o primeiro cadastro")
        ToolTip1.SetToolTip(Me.cmd_Ultimo, "Move para o último cadastro")
        ToolTip1.SetToolTip(Me.cmd_Incluir, "Inclui novo cadastro")
        ToolTip1.SetToolTip(Me.cmd_Modificar, "Modifica cadastro atual")
        ' The Excluir button's tip describes annulling the current record rather than deleting it.
        ToolTip1.SetToolTip(Me.cmd_Excluir, "Anula cadastro atual")
        ' The save tip ties saving to printing with the copy count chosen in Cbo_Vias, whose own
        ' tip below says that choosing Nenhuma saves without printing.
        ToolTip1.SetToolTip(Me.cmd_Salvar, "Salva e imprime recibo na quantidade de vias selecionada acima")
        ToolTip1.SetToolTip(Me.cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        ToolTip1.SetToolTip(Me.cmd_Fechar, "Fecha cadastro")
        ToolTip1.SetToolTip(Me.txt_NUMREC, "Mostra o número do recibo")
        ToolTip1.SetToolTip(Me.txt_DATREC, "Digite a data de emissão do recibo (dia/mês/ano)")
        ToolTip1.SetToolTip(Me.cbo_MEDPAC, "Escolha o Médico(a) ou Profissional autor do recibo")
        ToolTip1.SetToolTip(Me.txt_NOMPAC, "Digite o nome do Paciente")
        ToolTip1.SetToolTip(Me.cbo_CONREC, "Escolha o Convênio/Plano do Paciente")
        ' cbo_SNTERC picks whether the receipt is issued to a third party. The name and CPF/CNPJ
        ' tips that follow describe that payer, used when it is not the patient.
        ToolTip1.SetToolTip(Me.cbo_SNTERC, "Escolha se o recibo é em nome de terceiro (Pagante, qdo não o Paciente)")
        ToolTip1.SetToolTip(Me.txt_NOMTER, "Digite o nome o qual o recibo será emitido (Pagante, qdo não o Paciente)")
        ToolTip1.SetToolTip(Me.txt_CPFTER, "Digite o CPF ou CNPJ o qual o recibo será emitido (Pagante, qdo não o Paciente)")
        ' Procedure rows run from index 0 to 2, and each column repeats the same tip for every
        ' row. The diagnosis combos below run from 0 to 3, one more.
        ToolTip1.SetToolTip(Me.cbo_TIPPRO0, "Escolha o tipo de procedimento")
        ToolTip1.SetToolTip(Me.cbo_TIPPRO1, "Escolha o tipo de procedimento")
        ToolTip1.SetToolTip(Me.cbo_TIPPRO2, "Escolha o tipo de procedimento")
        ToolTip1.SetToolTip(Me.cbo_NUMPRO0, "Escolha o procedimento")
        ToolTip1.SetToolTip(Me.cbo_NUMPRO1, "Escolha o procedimento")
        ToolTip1.SetToolTip(Me.cbo_NUMPRO2, "Escolha o procedimento")
        ToolTip1.SetToolTip(Me.txt_VALPRO0, "Digite o valor do procedimento")
        ToolTip1.SetToolTip(Me.txt_VALPRO1, "Digite o valor do procedimento")
        ToolTip1.SetToolTip(Me.txt_VALPRO2, "Digite o valor do procedimento")
        ToolTip1.SetToolTip(Me.cbo_NUMDIA0, "Escolha o diagnóstico")
        ToolTip1.SetToolTip(Me.cbo_NUMDIA1, "Escolha o diagnóstico")
        ToolTip1.SetToolTip(Me.cbo_NUMDIA2, "Escolha o diagnóstico")
        ToolTip1.SetToolTip(Me.cbo_NUMDIA3, "Escolha o diagnóstico")
        ' Each pair of checkboxes offers two alternatives: the receipt author, doctor or office,
        ' and the layout, simplified or detailed. Each tip names one option of its pair.
        ToolTip1.SetToolTip(Me.chk_AutRecMedico, "Escolha esta opção para imprimir recibo em nome do Médico ou Profissional")
        ToolTip1.SetToolTip(Me.chk_AutRecConsultorio, "Escolha esta opção para imprimir recibo em nome do Consultório")
        ToolTip1.SetToolTip(Me.chk_SimRecSim, "Escolha esta opção para imprimir recibo simplicifado")
        ToolTip1.SetToolTip(Me.chk_SimRecNao, "Escolha esta opção para imprimir recibo detalhado")
        ToolTip1.SetToolTip(Me.Cbo_Vias, "Selecione a quantidade de vias para imprimir recibo, para não imprimir e somente salva-lo escolha Nenhuma")
    End Sub

    Private Sub txt_VALPRO2_VisibleChanged(sender As Object, e As EventArgs) Handles txt_VALPRO2.VisibleChanged

    End Sub
End Class
