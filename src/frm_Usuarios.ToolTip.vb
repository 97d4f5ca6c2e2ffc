' Attaches Portuguese hover texts to the controls of the user form through the form's ToolTip1
' component. ConfiguraToolTipText makes one SetToolTip call per control and does nothing else, so
' it reads no record and changes no value, layout or enabled state. It dereferences ToolTip1 and
' every named control, so it must be called after all of them exist; otherwise the first field
' still Nothing raises a NullReferenceException and the later calls never run.
Partial Friend Class frm_Usuarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Safe to call more than once, because SetToolTip replaces a control's earlier text rather
    ''' than adding a second one. To change what the user sees on hover, edit the string paired with
    ''' that control here; the call order has no effect on the result.
    ''' </summary>
    Public Sub ConfiguraToolTipText()

        ' The eight cmd_Acesso buttons fall into three groups by their texts. Buttons 0 to 2 cover
        ' the record screens (no access, view, edit), 3 to 5 the lookup tables (no access, view,
        ' full), and 6 and 7 the printouts (none, full).
        ToolTip1.SetToolTip(Me.cmd_Acesso_0, "Define nenhum acesso a todos cadastros acima")
        ToolTip1.SetToolTip(Me.cmd_Acesso_1, "Define acesso à nivil de consulta a todos cadastros acima")
        ToolTip1.SetToolTip(Me.cmd_Acesso_2, "Define acesso edição a todos cadastros acima")
        ' The index continues from the first group. A maintainer adding a button to one group must
        ' keep these texts matched to the right button numbers.
        ToolTip1.SetToolTip(Me.cmd_Acesso_3, "Define nenhum acesso a todas tabela acima")
        ToolTip1.SetToolTip(Me.cmd_Acesso_4, "Define acesso à nivel de consulta a todas tabelas acima")
        ToolTip1.SetToolTip(Me.cmd_Acesso_5, "Define acesso total a todas tabelas acima")
        ' Only two levels are described for printouts, none and full, matching the on/off check
        ' boxes set further down.
        ToolTip1.SetToolTip(Me.cmd_Acesso_6, "Define nenhum acesso as impressões acima")
        ToolTip1.SetToolTip(Me.cmd_Acesso_7, "Define acesso total as impressões acima")
        ' These texts describe record navigation, moving to the previous, next, first or last user
        ' record.
        ToolTip1.SetToolTip(Me.cmd_Anterior, "Move para o cadastro anterior")
        ToolTip1.SetToolTip(Me.cmd_Proximo, "Move para o próximo cadastro")
        ToolTip1.SetToolTip(Me.cmd_Primeiro, "Move para o primeiro cadastro")
        ToolTip1.SetToolTip(Me.cmd_Ultimo, "Move para o último cadastro")
        ' The editing buttons get their texts here: include, modify, delete, find, save, cancel
        ' and close.
        ToolTip1.SetToolTip(Me.cmd_Incluir, "Inclui novo cadastro")
        ToolTip1.SetToolTip(Me.cmd_Modificar, "Modifica cadastro atual")
        ToolTip1.SetToolTip(Me.cmd_Excluir, "Exclui cadastro atual")
        ToolTip1.SetToolTip(Me.cmd_Localizar, "Localiza cadastro")
        ToolTip1.SetToolTip(Me.cmd_Salvar, "Salva cadastro atual")
        ToolTip1.SetToolTip(Me.cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        ToolTip1.SetToolTip(Me.cmd_Fechar, "Fecha cadastro")

        ' From here on, the texts describe the fields of the user record itself: group or profile,
        ' linked professional, name, password and the notice option.
        ToolTip1.SetToolTip(Me.cbo_GRPUSU, "Escolha o grupo(perfil) o qual o Usuário pertence")
        ToolTip1.SetToolTip(Me.cbo_NOMMED, "Escolha o nome do Médico ou Profissional")
        ToolTip1.SetToolTip(Me.txt_NOMUSU, "Digite o nome do Usuário")
        ToolTip1.SetToolTip(Me.txt_SENUSU, "Digite a senha de acesso do Usuário")
        ToolTip1.SetToolTip(Me.cbo_RECAVI, "Habilita o recebimento de mensagem avisando a inclusão de um recado/compromisso")
        ToolTip1.SetToolTip(Me.cbo_MEDUSU, "Escolha o Médico ou Profissional o qual o Usuário terá acesso")
        ' The TCTD check box text says whether specific data-processing consent terms apply to
        ' this user.
        ToolTip1.SetToolTip(Me.chk_TCTD, "Defina se os TCTD (Termo de concentimento de tratamento de dados) específos abrangem ele")

        ' Each access combo box below gets the same sentence pattern, changing only the area named
        ' at the end. The record screens come first: patients, histories, conducts and images.
        ToolTip1.SetToolTip(Me.cbo_ACEPAC, "Escolha o tipo de acesso que o Usuário terá ao cadastro de Pacientes")
        ToolTip1.SetToolTip(Me.cbo_ACEPRH, "Escolha o tipo de acesso que o Usuário terá ao cadastro de Históricos")
        ToolTip1.SetToolTip(Me.cbo_ACEPRC, "Escolha o tipo de acesso que o Usuário terá ao cadastro de Condutas")
        ToolTip1.SetToolTip(Me.cbo_ACEPRI, "Escolha o tipo de acesso que o Usuário terá ao cadastro de Imagens")

        ' The agenda combos cover consultations, commitments, messages, waiting list, secretaries
        ' and the phone book, in that order.
        ToolTip1.SetToolTip(Me.cbo_ACEAGE, "Escolha o tipo de acesso que o Usuário terá a Agenda de Consultas")
        ToolTip1.SetToolTip(Me.cbo_ACEAGC, "Escolha o tipo de acesso que o Usuário terá a Agenda de Compromissos")
        ToolTip1.SetToolTip(Me.cbo_ACEAGR, "Escolha o tipo de acesso que o Usuário terá a Agenda de Recados")
        ToolTip1.SetToolTip(Me.cbo_ACEAGL, "Escolha o tipo de acesso que o Usuário terá a Agenda de Esperas")
        ToolTip1.SetToolTip(Me.cbo_ACEAGS, "Escolha o tipo de acesso que o Usuário terá a Agenda das Secretarias(os)")
        ToolTip1.SetToolTip(Me.cbo_ACEAGT, "Escolha o tipo de acesso que o Usuário terá a Agenda Telefônica")

        ' The system-level combos cover licence, professionals, users, database copy and export,
        ' and database recovery.
        ToolTip1.SetToolTip(Me.cbo_ACELIC, "Escolha o tipo de acesso que o Usuário terá ao cadastro de Licença")
        ToolTip1.SetToolTip(Me.cbo_ACEMED, "Escolha o tipo de acesso que o Usuário terá ao cadastro de Médicos ou Profissionais")
        ToolTip1.SetToolTip(Me.cbo_ACEUSU, "Escolha o tipo de acesso que o Usuário terá ao cadastro de Usuários")
        ToolTip1.SetToolTip(Me.cbo_ACECOP, "Escolha o tipo de acesso que o Usuário terá a opção de Copia BD e Exportação")
        ToolTip1.SetToolTip(Me.cbo_ACEREC, "Escolha o tipo de acesso que o Usuário terá a opção de Recupera BD")

        ' The table combos match the group that buttons 3 to 5 act on, from agreements through
        ' images.
        ToolTip1.SetToolTip(Me.cbo_ACECON, "Escolha o tipo de acesso que o Usuário terá a tabela de Convênio")
        ToolTip1.SetToolTip(Me.cbo_ACEIND, "Escolha o tipo de acesso que o Usuário terá a tabela de Indicações")
        ToolTip1.SetToolTip(Me.cbo_ACEESP, "Escolha o tipo de acesso que o Usuário terá a tabela de Especialidades")
        ToolTip1.SetToolTip(Me.cbo_ACEDIA, "Escolha o tipo de acesso que o Usuário terá a tabela de Diagnosticos")
        ToolTip1.SetToolTip(Me.cbo_ACECLI, "Escolha o tipo de acesso que o Usuário terá a tabela de Trat.Clínicos")
        ToolTip1.SetToolTip(Me.cbo_ACECIR, "Escolha o tipo de acesso que o Usuário terá a tabela de Trat.Cirúrgicos")
        ToolTip1.SetToolTip(Me.cbo_ACEEXA, "Escolha o tipo de acesso que o Usuário terá a tabela de Exames")
        ToolTip1.SetToolTip(Me.cbo_ACEREM, "Escolha o tipo de acesso que o Usuário terá a tabela de Remédios")
        ToolTip1.SetToolTip(Me.cbo_ACEDIE, "Escolha o tipo de acesso que o Usuário terá a tabela de Dietas")
        ToolTip1.SetToolTip(Me.cbo_ACEORI, "Escolha o tipo de acesso que o Usuário terá a tabela de Orientações")
        ToolTip1.SetToolTip(Me.cbo_ACELAU, "Escolha o tipo de acesso que o Usuário terá a tabela de Laudos")
        ToolTip1.SetToolTip(Me.cbo_ACEANA, "Escolha o tipo de acesso que o Usuário terá a tabela de Anamneses")
        ToolTip1.SetToolTip(Me.cbo_ACEANO, "Escolha o tipo de acesso que o Usuário terá a tabela de Anotações")
        ToolTip1.SetToolTip(Me.cbo_ACEIMG, "Escolha o tipo de acesso que o Usuário terá a tabela de Imagens")

        ' The print-permission check boxes use a yes/no sentence pattern, unlike the combo boxes
        ' above, which pick an access level.
        ToolTip1.SetToolTip(Me.chk_ACIPRO, "Defina se o Usuário terá acesso a impressão do Prontuário")
        ToolTip1.SetToolTip(Me.chk_ACIAGE, "Defina se o Usuário terá acesso a impressão da Agenda de Consultas")
        ToolTip1.SetToolTip(Me.chk_ACIAGC, "Defina se o Usuário terá acesso a impressão da Agenda de Compromissos")
        ToolTip1.SetToolTip(Me.chk_ACIAGR, "Defina se o Usuário terá acesso a impressão da Agenda de Recados")
        ToolTip1.SetToolTip(Me.chk_ACIAGL, "Defina se o Usuário terá acesso a impressão da Agenda de Esperas")
        ToolTip1.SetToolTip(Me.chk_ACIAGS, "Defina se o Usuário terá acesso a impressão da Agenda da Secretária")
        ToolTip1.SetToolTip(Me.chk_ACIAGT, "Defina se o Usuário terá acesso a impressão da Agenda de Telefônica")
        ToolTip1.SetToolTip(Me.chk_ACIEXA, "Defina se o Usuário terá acesso a impressão de Solicitação de Exames")
        ToolTip1.SetToolTip(Me.chk_ACIRTA, "Defina se o Usuário terá acesso a impressão de Receita")
        ToolTip1.SetToolTip(Me.chk_ACIDIE, "Defina se o Usuário terá acesso a impressão de Dieta")
        ToolTip1.SetToolTip(Me.chk_ACIORI, "Defina se o Usuário terá acesso a impressão de Orientação")
        ToolTip1.SetToolTip(Me.chk_ACILAU, "Defina se o Usuário terá acesso a impressão de Laudo")
        ToolTip1.SetToolTip(Me.chk_ACIREL, "Defina se o Usuário terá acesso a impressão de Relatório Médico")
        ToolTip1.SetToolTip(Me.chk_ACIATE, "Defina se o Usuário terá acesso a impressão de Atestados")
        ToolTip1.SetToolTip(Me.chk_ACIREC, "Defina se o Usuário terá acesso a impressão de Recibo")
        ToolTip1.SetToolTip(Me.chk_ACIMOV, "Defina se o Usuário terá acesso a impressão do Movimento Financeiro")
        ' The last call sets the listings text. A new print check box needs its own line added to
        ' this block.
        ToolTip1.SetToolTip(Me.chk_ACILIS, "Defina se o Usuário terá acesso a impressão das Listagens")

    End Sub
End Class
