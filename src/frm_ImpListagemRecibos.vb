Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frm_ImpListagemRecibos
	Inherits System.Windows.Forms.Form
    'PROGRAMA
    'Impressão de Listagem de Recibos
    '
    'OBJETIVO
    'Imprimir lista de recibos dos médicos ou consultório dentro de um determinado período
    Public operacao As String
    '
    Private QtdVia As Short 'QUANTIDADE DE VIAS DE IMPRESSÃO DA LISTAGEM

	Private Sub frm_ImpListagemRecibos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		
		mdg_CentralizaFormulario(Me, 0)
		
		TabelaMedicos()
		
		VariaveisLimpa()
		
		ConfiguraToolTipText()
		
		' Activated passes this value to mdg_ObjetosEdicaoHabilita.
		operacao = "impressão"
		
		vag_SITFRM = True
		
	End Sub
	
	Private Sub frm_ImpListagemRecibos_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Impressão de Listagem de Recibos")
		
		
		' Edit objects are enabled on activation and disabled again on Deactivate and FormClosing;
		' keep these calls paired.
		Call mdg_ObjetosEdicaoHabilita("geral",  vag_ACIREC, operacao)
		
	End Sub
	
	Private Sub frm_ImpListagemRecibos_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		
		
		Call mdg_ObjetosEdicaoDesabilita()
		
	End Sub
	
    Private Sub frm_ImpListagemRecibos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call mdg_ObjetosEdicaoDesabilita()

    End Sub
    Private Sub Cbo_Vias_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cbo_Vias.SelectedIndexChanged
        ' Copy count comes from the item's position, not its stored value, so 1, 2 and 3 vias must
        ' stay in that order. For example, index 2 gives 3 copies.
        QtdVia = Cbo_Vias.SelectedIndex + 1
    End Sub

    Private Sub cmd_Imprimir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Imprimir.Click

		Call EditarImprimirCadastro()
		
	End Sub
	
	Private Sub cmd_Visualizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Visualizar.Click
		
		Call VisualizaListagem()
		
	End Sub
	
	Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
		
		Call EditarCancelarCadastro()
		
	End Sub

    '
    '                       FUNÇÃO QUE PROVÊ A LISTA DE MÉDICOS
    '                       ***********************************
    '
    'FUNÇÃO: PROVER LISTA DE MÉDICOS
    'OBJETIVO: MOSTRAR LISTA DE MÉDICOS CADASTRADOS NO SISTEMA NO COMBOX DE MÉDICOS
    '
    Public Sub TabelaMedicos()

        cbo_Medicos.Items.Clear()

        If vag_MEDUSU <> 0 Then
            cbo_Medicos.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))
        Else
            cbo_Medicos.Items.Add(New MeuItemData(0, "Todos"))
            Dim passo As Short

            For passo = 1 To vag_QTDMED
                If vag_CANMED(passo) = False Then
                    cbo_Medicos.Items.Add(New MeuItemData(vag_NUMMED(passo), vag_SIGMED(passo)))
                End If
            Next passo
        End If


    End Sub

    '
    '
    '                                   FUNÇÃO QUE DECLARA VALORES NAS VARIÁVEIS NA CARGA
    '                                   *************************************************
    '
    ' FUNÇÃO: DECLARAR VALORES NAS VARIÀVEIS PRIMÁRIAS
    ' OBJETIVO: COLOCAR VALOR INICIAL NAS VARIÁVEIS
    '
    Public Sub VariaveisLimpa()

        ' Index 0 always exists because TabelaMedicos always adds one item. This is why Load calls
        ' TabelaMedicos before VariaveisLimpa.
        cbo_Medicos.SelectedIndex = 0                                                            'DECLARANDO VALOR INICIAL DO COMBOBOX DE MÉDICOS
        ' CDate reads the built string with the current culture, so a first-of-month start date
        ' relies on a day-first date format. For example, month 3 builds "01/3/" followed by the
        ' year.
        txt_DataInicio.Value = CDate("01" & "/" & Month(Today) & "/" & Year(Today))             'DECLARANDO VALOR INICIAL DO CAMPO DE DATA EM QUE VAI INICIAR O PERIODO PARA LISTAR OS RECIBOS
        txt_DataFim.Value = Today                                                                'DECLARANDO VALOR INICIAL DO CAMPO DE DATA EM QUE VAI FINALIZAR O PERIODO PARA LISTAR OS RECIBOS
        ' Geral is the default, so a print without changes uses code 2.
        opt_Geral.Checked = True                                                                 'CHECANDO OPCAO QUE LISTA TODOS OS RECIBOS
        Cbo_Vias.Items.Clear()
        Cbo_Vias.Items.Add(New MeuItemData(1, "1 via"))
        Cbo_Vias.Items.Add(New MeuItemData(2, "2 vias"))
        Cbo_Vias.Items.Add(New MeuItemData(3, "3 vias"))
        ' Must come after the items are added. Selecting index 0 fires SelectedIndexChanged, which
        ' sets QtdVia to 1; without it QtdVia keeps its default of 0.
        Cbo_Vias.SelectedIndex = 0

    End Sub

    '
    '
    '                                                    FUNÇÃO PARA IMPRESSÃO LISTAGEM
    '                                                    *****************************
    '
    'FUNÇÃO: IMPRIMIR LISTAGEM DE RECIBOS
    'OBJETIVO: IMPRIMIR LISTAGEM DO RECIBOS EMITIDOS PELA PERSONALIDADE E NO PERIODO SELECIONADOS
    '
    Public Sub EditarImprimirCadastro()


        ' Only an end date before the start date is rejected, so a one-day period is accepted.
        If txt_DataFim.Value < txt_DataInicio.Value Then

            MsgBox("Período inválido, data de início maior que data de término !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            Call txt_DataInicio.Focus()

            Exit Sub
        End If

        '
        Dim Personalidade As Short    'CONTEM O TIPO DA PERSONALIDADE
        '
        If opt_Medico.Checked Then
            ' The codes are 0 for médico, 1 for consultório and 2 for geral. Keep this mapping the
            ' same as in VisualizaListagem.
            Personalidade = 0
        ElseIf opt_Consultorio.Checked Then
            Personalidade = 1
        Else
            Personalidade = 2
        End If

        If mdg_ListaRecibos(GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex) _
                            , txt_DataInicio.Value _
                            , txt_DataFim.Value _
                            , Personalidade, QtdVia) Then
            ' Clearing operacao marks the print as done, so EditarCancelarCadastro would no longer
            ' ask for confirmation.
            operacao = ""
            Close()
        Else
            ' The form stays open on failure so the user can retry with the same choices.
            MsgBox("Listagem não impressa corretamente !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If

    End Sub
    '
    '                                                      FUNÇÃO PARA VISUALIZAR LISTAGEM
    '                                                      ******************************
    '
    'FUNÇÃO: VISUALIZAR LISTAGEM DE RECIBOS
    'OBJETIVO: VISUALIZAR LISTAGEM EM VÍDEO DO RECIBOS EMITIDOS PELA PERSONALIDADE E NO PERIODO SELECIONADOS
    '
    Public Sub VisualizaListagem()
        '
        If txt_DataFim.Value < txt_DataInicio.Value Then

            MsgBox("Perído inválido, data de início maior que data de término !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            Call txt_DataInicio.Focus()

            Exit Sub
        End If
        '
        Dim Personalidade As Short    'CONTEM O TIPO DA PERSONALIDADE
        '
        If opt_Medico.Checked Then
            Personalidade = 0
        ElseIf opt_Consultorio.Checked Then
            Personalidade = 1
        Else
            Personalidade = 2
        End If

        ' The preview receives no copy count, and it is shown only when MostraRecibos returns
        ' True.
        If frm_VisListagemRecibos.MostraRecibos(GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex) _
                                               , txt_DataInicio.Value _
                                               , txt_DataFim.Value _
                                               , Personalidade) Then
            frm_VisListagemRecibos.Show()

        Else
            MsgBox("Não há nenhum recibo emitido no período !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If
        '
    End Sub

    '
    '                                                   FUNÇÃO PARA CANCELAMENTO DA IMPRESSÃO.
    '                                                   **************************************
    '
    'FUNÇÃO: CANCELAR IMPRESSÃO DA LISTAGEM
    'OBJETIVO: NÃO IMPRIMIR A LISTAGEM
    '
    Public Sub EditarCancelarCadastro()

        ' operacao is "impressão" from Load onward, so Cancel asks for confirmation until a print
        ' succeeds.
        If Not operacao = "" Then
            Dim UserResponse As MsgBoxResult
            ' DefaultButton2 makes No the default, so pressing Enter keeps the form open.
            UserResponse = MsgBox("Abandona impressão da listagem dos recibos ?", MsgBoxStyle.Question +
                                                                                  MsgBoxStyle.DefaultButton2 +
                                                                                  MsgBoxStyle.YesNo, "ATENÇÃO")
            If UserResponse = MsgBoxResult.Yes Then
                operacao = ""
                Call Close()
            End If
            Exit Sub
        End If
        '
        Call Close()
        '

    End Sub
    '
    '
    '                                 PROCEDIMENTO QUE CONFIGURA O TEXTO DOS TOOL TIPS DOS ELEMENTOS DO FORMULÁRIO
    '                                 ***************************************************************************
    '
    'FUNÇÃO: CONFIGURA O TEXTO DOS TOOL TIPS
    'OBJETIVO: ESTE PROCEDIMENTO ATRIBUI O TEXTO DOS TOOL TIPS CONTROL DE FORMA AUTÔMATICA
    '
    Public Sub ConfiguraToolTipText()
        '
        With Me
            .ToolTip1.SetToolTip(.cbo_Medicos, "Escolha o Médico ou Profissional o qual deseja listar os recibos")
            .ToolTip1.SetToolTip(.txt_DataInicio, "Digite a data de início do período o qual deseja a listagem dos recibos")
            .ToolTip1.SetToolTip(.txt_DataFim, "Digite a data de termino do período o qual deseja a listagem dos recibos")
            .ToolTip1.SetToolTip(.fra_ReciboEmNome, "Escolha quais recibos deseja listar")
            .ToolTip1.SetToolTip(.opt_Medico, "Selecione esta opção para listar os recibos emitidos em nome do médico ou Profissional")
            .ToolTip1.SetToolTip(.opt_Consultorio, "Selecione esta opção para listar os recibos emitidos em nome do consultório")
            .ToolTip1.SetToolTip(.opt_Geral, "Selecione esta opção para listar os recibos emitidos em nome do médico/profissional e consultório")
            .ToolTip1.SetToolTip(.fra_QuantidadeVias, "Escolha a quantidade de vias a ser impressa da listagem dos recibos")
            .ToolTip1.SetToolTip(.Cbo_Vias, "Selecione a quantidade de vias para impressão da listagem dos recibos")
            .ToolTip1.SetToolTip(.cmd_Imprimir, "Imprime listagem")
            .ToolTip1.SetToolTip(.cmd_Visualizar, "Visualiza listagem simplificada em vídeo")
            .ToolTip1.SetToolTip(.cmd_Cancelar, "Cancela impressão da listagem")
        End With
        '
    End Sub
End Class
