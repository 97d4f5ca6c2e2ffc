Partial Friend Class frm_TISS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the council list of the six participants from vag_CONREG. Each list index equals its
    ''' array index, which is the code SalvaGuiaHonorarios stores in ConselhoRegional and the XML
    ''' maps back through vag_CONREG.
    ''' </summary>
    Public Sub OpcoesConselhoRegional()

        ' Short holds every index here, since the loop runs from 0 to UBound(vag_CONREG)
        ' inclusive; an array of 10 names gives cot 0 to 9.
        Dim cot As Short

        ' The six participant rows get the same list of councils. Each list is emptied first, so
        ' calling this again rebuilds the list instead of adding a second copy of every name.
        For Each Combo As System.Windows.Forms.ComboBox In New System.Windows.Forms.ComboBox() {cbo_CRGPAR0, cbo_CRGPAR1, cbo_CRGPAR2, cbo_CRGPAR3, cbo_CRGPAR4, cbo_CRGPAR5}
            Combo.Items.Clear()
            For cot = 0 To UBound(vag_CONREG)
                ' The list holds exactly cot items when item cot is inserted, so Insert at cot
                ' appends at the end and the combo's order ends up the same as the array's order.
                Combo.Items.Insert(cot, vag_CONREG(cot))
            Next
        Next

    End Sub

    ''' <summary>
    ''' Sets the hover hint of the command buttons and of the fields on each guide tab. SetToolTip
    ''' keeps one text per control, so a second call replaces the hints rather than stacking them.
    ''' Every control named here must already be created before this is called.
    ''' </summary>
    Public Sub ConfiguraToolTipText()

        ' Comandos
        ToolTip1.SetToolTip(txt_Data, "Data de emissão das guias")
        ToolTip1.SetToolTip(cmd_Salvar, "Salva as guias")
        ToolTip1.SetToolTip(cmd_Imprimir, "Imprime e salva as guias")
        ToolTip1.SetToolTip(cmd_Excluir, "Exclui as guias deste atendimento")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela emissão das guias")
        ' This hint belongs to the tab control as a whole, not to any single page.
        ToolTip1.SetToolTip(tab_Guias, "Escolha o tipo de guia")

        ' Guia de Consulta
        ToolTip1.SetToolTip(cbo_NomeContratadoConsulta, "Escolha o contratado (consultório ou médico) da guia de consulta")
        ToolTip1.SetToolTip(cbo_ViasConsulta, "Escolha a quantidade de vias da guia de consulta")
        ToolTip1.SetToolTip(txt_ValConsulta, "Valor (R$) da consulta")
        ToolTip1.SetToolTip(cbo_TipoDoenca, "Escolha o tipo de doença (aguda ou crônica)")
        ' VerificaGuias reads this box with Val and rejects anything under 1, which matches the
        ' numbers-only advice of the hint.
        ToolTip1.SetToolTip(txt_TempoDoenca, "Digite o tempo de doença referido pelo paciente (só números)")
        ToolTip1.SetToolTip(cbo_EscalaTempo, "Escolha a unidade do tempo de doença (anos, meses ou dias)")
        ToolTip1.SetToolTip(cbo_IndicacaoAcidente, "Escolha a indicação de acidente")
        ToolTip1.SetToolTip(cbo_TipoSaida, "Escolha o tipo de saída da consulta")
        ToolTip1.SetToolTip(txt_ObservacaoConsulta, "Digite observação da guia de consulta (opcional)")

        ' Guia de Honorários Individuais
        ToolTip1.SetToolTip(cbo_NomeContratadoHonorario, "Escolha o contratado (consultório ou médico) da guia de honorários")
        ToolTip1.SetToolTip(cbo_ViasHonorario, "Escolha a quantidade de vias da guia de honorários")
        ToolTip1.SetToolTip(txt_LocalNome, "Nome do contratado onde foi executado o procedimento")
        ' The numbers-only advice for CNPJ and CNES is only a hint; VerificaGuias rejects these
        ' boxes only when they are empty.
        ToolTip1.SetToolTip(txt_LocalCNPJ, "C.N.P.J. do contratado onde foi executado o procedimento (só números)")
        ToolTip1.SetToolTip(txt_LocalCNES, "C.N.E.S. do contratado onde foi executado o procedimento (só números)")
        ToolTip1.SetToolTip(cmd_LocalizaContratado, "Localiza o contratado já informado em guias anteriores")
        ' VerificaGuias rejects only an exactly empty text here, without trimming.
        ToolTip1.SetToolTip(txt_Senha, "Digite o número da guia solicitante ou senha de autorização")
        ' The dia/mês/ano order in the hint is not enforced by this box; validity is left to the
        ' IsDate check in VerificaGuias.
        ToolTip1.SetToolTip(txt_SenhaData, "Digite a data da guia solicitante ou senha (dia/mês/ano)")
        ' VerificaGuias rejects index 0 of this list, so the user must pick a later entry.
        ToolTip1.SetToolTip(cbo_TipoAcomodacao, "Escolha o tipo de acomodação")
        ToolTip1.SetToolTip(txt_ValTotal, "Valor total (R$) dos exames e procedimentos")
        ToolTip1.SetToolTip(txt_ValParticipantes, "Valor total (R$) de referência para os participantes")
        ToolTip1.SetToolTip(txt_ObservacaoHonorario, "Digite observação da guia de honorários (opcional)")
        ' Only three participation check boxes exist, unlike the six-row groups that follow.
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {chk_Participantes0, chk_Participantes1, chk_Participantes2}
            ToolTip1.SetToolTip(Ctl, "Defina se o procedimento faz parte do escopo dos participantes")
        Next
        ' The chosen index drives VerificaGuias: 0 skips the row, 1 to 4 require a percentage, and
        ' 5 and above require a value.
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {cbo_TIPPAR0, cbo_TIPPAR1, cbo_TIPPAR2, cbo_TIPPAR3, cbo_TIPPAR4, cbo_TIPPAR5}
            ToolTip1.SetToolTip(Ctl, "Escolha o grau de participação do participante")
        Next
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {txt_NOMPAR0, txt_NOMPAR1, txt_NOMPAR2, txt_NOMPAR3, txt_NOMPAR4, txt_NOMPAR5}
            ToolTip1.SetToolTip(Ctl, "Nome do participante")
        Next
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {cmd_LocalizaParticipante0, cmd_LocalizaParticipante1, cmd_LocalizaParticipante2, cmd_LocalizaParticipante3, cmd_LocalizaParticipante4, cmd_LocalizaParticipante5}
            ToolTip1.SetToolTip(Ctl, "Localiza o participante já informado em guias anteriores")
        Next
        ' These lists are filled by OpcoesConselhoRegional; only the hint is set here.
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {cbo_CRGPAR0, cbo_CRGPAR1, cbo_CRGPAR2, cbo_CRGPAR3, cbo_CRGPAR4, cbo_CRGPAR5}
            ToolTip1.SetToolTip(Ctl, "Escolha o conselho regional do participante")
        Next
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {txt_CUFPAR0, txt_CUFPAR1, txt_CUFPAR2, txt_CUFPAR3, txt_CUFPAR4, txt_CUFPAR5}
            ToolTip1.SetToolTip(Ctl, "Digite a UF do conselho regional do participante")
        Next
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {txt_CRMPAR0, txt_CRMPAR1, txt_CRMPAR2, txt_CRMPAR3, txt_CRMPAR4, txt_CRMPAR5}
            ToolTip1.SetToolTip(Ctl, "Digite o número no conselho regional do participante")
        Next
        ' Only one of the percentage or value boxes is checked for a row, depending on its
        ' participation type.
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {txt_PERPAR0, txt_PERPAR1, txt_PERPAR2, txt_PERPAR3, txt_PERPAR4, txt_PERPAR5}
            ToolTip1.SetToolTip(Ctl, "Digite o percentual (%) de participação do participante")
        Next
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {txt_VALPAR0, txt_VALPAR1, txt_VALPAR2, txt_VALPAR3, txt_VALPAR4, txt_VALPAR5}
            ToolTip1.SetToolTip(Ctl, "Digite o valor (R$) de participação do participante")
        Next

        ' Guia de Outras Despesas
        ToolTip1.SetToolTip(cbo_NomeContratadoDespesas, "Escolha o contratado (consultório ou médico) da guia de outras despesas")
        ToolTip1.SetToolTip(cbo_ViasDespesas, "Escolha a quantidade de vias da guia de outras despesas")
        ' A nature above index 0 marks the expense row as in use and makes its description,
        ' quantity, percentage and unit value required.
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {cbo_NATDES0, cbo_NATDES1, cbo_NATDES2, cbo_NATDES3, cbo_NATDES4, cbo_NATDES5}
            ToolTip1.SetToolTip(Ctl, "Escolha a natureza da despesa")
        Next
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {txt_DESDES0, txt_DESDES1, txt_DESDES2, txt_DESDES3, txt_DESDES4, txt_DESDES5}
            ToolTip1.SetToolTip(Ctl, "Descrição da despesa")
        Next
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {cmd_LocalizaDespesas0, cmd_LocalizaDespesas1, cmd_LocalizaDespesas2, cmd_LocalizaDespesas3, cmd_LocalizaDespesas4, cmd_LocalizaDespesas5}
            ToolTip1.SetToolTip(Ctl, "Localiza a despesa já informada em guias anteriores")
        Next
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {txt_QTDDES0, txt_QTDDES1, txt_QTDDES2, txt_QTDDES3, txt_QTDDES4, txt_QTDDES5}
            ' Quantity, percentage and unit value are read with Val, which takes a period as
            ' decimal separator, so "1,5" counts as 1.
            ToolTip1.SetToolTip(Ctl, "Digite a quantidade da despesa")
        Next
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {txt_PERDES0, txt_PERDES1, txt_PERDES2, txt_PERDES3, txt_PERDES4, txt_PERDES5}
            ToolTip1.SetToolTip(Ctl, "Digite o percentual (%) da despesa")
        Next
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {txt_VLUDES0, txt_VLUDES1, txt_VLUDES2, txt_VLUDES3, txt_VLUDES4, txt_VLUDES5}
            ToolTip1.SetToolTip(Ctl, "Digite o valor unitário (R$) da despesa")
        Next
        ' VerificaGuias never checks this total, unlike the unit value above it.
        For Each Ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {txt_VLTDES0, txt_VLTDES1, txt_VLTDES2, txt_VLTDES3, txt_VLTDES4, txt_VLTDES5}
            ToolTip1.SetToolTip(Ctl, "Valor total (R$) da despesa")
        Next

        ' Solicitação de Exames e Procedimentos (SE) e de Internação (SI)
        ToolTip1.SetToolTip(cbo_CaraterSolicitacao, "Escolha o caráter da solicitação")
        ToolTip1.SetToolTip(cbo_TipoAtendimento, "Escolha o tipo de atendimento")
        ToolTip1.SetToolTip(txt_IndicacaoClinicaSE, "Digite a indicação clínica da solicitação de exames e procedimentos")
        ToolTip1.SetToolTip(txt_ObservacaoSE, "Digite observação da solicitação de exames e procedimentos (opcional)")
        ToolTip1.SetToolTip(cbo_CaraterInternacao, "Escolha o caráter da internação")
        ToolTip1.SetToolTip(cbo_TipoInternacao, "Escolha o tipo de internação")
        ToolTip1.SetToolTip(cbo_RegimeInternacao, "Escolha o regime de internação")
        ToolTip1.SetToolTip(txt_QtdDiarias, "Digite a quantidade de diárias solicitadas")
        ' VariaveisLimpaSolicitacoes restores the 99/99/9999 mask on this box, which keeps input
        ' in the dia/mês/ano shape the hint asks for.
        ToolTip1.SetToolTip(txt_DataAdmissao, "Digite a data provável da admissão hospitalar (dia/mês/ano)")
        ToolTip1.SetToolTip(txt_IndicacaoClinicaSI, "Digite a indicação clínica da solicitação de internação")
        ' A control with no SetToolTip call here shows no hint, so any new field needs its own
        ' line in this method.
        ToolTip1.SetToolTip(txt_ObservacaoSI, "Digite observação da solicitação de internação (opcional)")

    End Sub

End Class
