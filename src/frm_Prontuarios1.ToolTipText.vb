' Attaches Portuguese hover-help texts to the buttons, text boxes, combo boxes, pictures and one
' label of the patient record form, all through the single ToolTip1 component.
' ConfiguraToolTipText holds every assignment. It only sets text and reads no record data, so it
' can run whenever ToolTip1 and the named controls exist. Calling it again is harmless, because
' SetToolTip replaces a control's existing tooltip text instead of adding another.
Imports System.Security.Cryptography
Imports System.Xml
Imports System.Math
Imports Word = Microsoft.Office.Interop.Word

Partial Public Class frm_Prontuarios1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must run after the designer code has created ToolTip1 and every control named below, because
    ''' SetToolTip throws ArgumentNullException when it is given a Nothing control.
    ''' </summary>
    Public Sub ConfiguraToolTipText()
        ' The hint tells the user that typing part of the patient name in the box beside this
        ' button narrows the search and makes it quicker.
        ToolTip1.SetToolTip(cmd_Paciente, "Localiza Paciente cadastrado, para agilizar consulta digite parte do nome ao lado")
        ToolTip1.SetToolTip(cmd_Anterior, "Move para o cadastro anterior")
        ToolTip1.SetToolTip(cmd_Proximo, "Move para o próximo cadastro")
        ToolTip1.SetToolTip(cmd_Primeiro, "Move para o primeiro cadastro")
        ToolTip1.SetToolTip(cmd_Ultimo, "Move para o último cadastro")
        ToolTip1.SetToolTip(cmd_Incluir, "Inclui novo cadastro")
        ToolTip1.SetToolTip(cmd_Modificar, "Modifica cadastro atual")
        ToolTip1.SetToolTip(cmd_Excluir, "Exclui cadastro atual")
        ToolTip1.SetToolTip(cmd_Salvar, "Salva cadastro atual")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        ToolTip1.SetToolTip(cmd_Receita, "Impressão de receita para paciente atual")
        ToolTip1.SetToolTip(cmd_SolExames, "Impressão de receita para paciente atual")
        ToolTip1.SetToolTip(cmd_Orientacao, "Impressão de orientação para paciente atual")
        ToolTip1.SetToolTip(cmd_Dieta, "Impressão de dieta para paciente atual")
        ToolTip1.SetToolTip(cmd_Laudo, "Impressão de laudo para paciente atual")
        ToolTip1.SetToolTip(cmd_Recibo, "Impressão de recibo para paciente atual")
        ToolTip1.SetToolTip(cmd_Fechar, "Fecha cadastro")
        ToolTip1.SetToolTip(cmd_Prontuario, "Acessa prontuário de outro paciente mantendo o atual")
        ToolTip1.SetToolTip(txt_NOMPAC, "Digite o nome do Paciente")
        ' Both picture boxes, this one and img_IMAGEM further down, advertise the same click
        ' action: opening the picture at full size.
        ToolTip1.SetToolTip(img_FOTPAC, "Click na fotografia para visualiza-la em tamanho real")
        ToolTip1.SetToolTip(cbo_MEDPAC, "Escolha o Médico ou Profissional do Paciente")
        ToolTip1.SetToolTip(txt_DATHIS, "Digite a data da consulta/procedimentos (dia/mês/ano)")
        ToolTip1.SetToolTip(cbo_TIPCON, "Escolha o tipo de consulta")
        ToolTip1.SetToolTip(cbo_Modo, "Escolha o modo de consulta")
        ToolTip1.SetToolTip(txt_MEDHIS, "Digite o Médico ou Profissional da consulta")
        ToolTip1.SetToolTip(cbo_CONHIS, "Escolha o Convênio/Plano do Paciente")
        ' The three procedure rows, suffixes 0 to 2, share one text per column for type, procedure
        ' and value, so the tooltip does not say which row the user is on. A fourth row would need
        ' its own three lines here.
        ToolTip1.SetToolTip(cbo_TIPPRO0, "Escolha o tipo de procedimento")
        ToolTip1.SetToolTip(cbo_TIPPRO1, "Escolha o tipo de procedimento")
        ToolTip1.SetToolTip(cbo_TIPPRO2, "Escolha o tipo de procedimento")
        ToolTip1.SetToolTip(cbo_NUMPRO0, "Escolha o procedimento")
        ToolTip1.SetToolTip(cbo_NUMPRO1, "Escolha o procedimento")
        ToolTip1.SetToolTip(cbo_NUMPRO2, "Escolha o procedimento")
        ToolTip1.SetToolTip(txt_VALPRO0, "Digite o valor do procedimento")
        ToolTip1.SetToolTip(txt_VALPRO1, "Digite o valor do procedimento")
        ToolTip1.SetToolTip(txt_VALPRO2, "Digite o valor do procedimento")
        ToolTip1.SetToolTip(txt_TEXHIS, "Digite o texto do histórico")
        ' Index 0 is labelled as the main diagnosis and indexes 1 to 3 as secondary ones, so the
        ' order of these controls carries meaning.
        ToolTip1.SetToolTip(cbo_NUMDIA0, "Escolha o diagnóstico principal")
        ToolTip1.SetToolTip(cbo_NUMDIA1, "Escolha o diagnóstico secundário")
        ToolTip1.SetToolTip(cbo_NUMDIA2, "Escolha o diagnóstico secundário")
        ToolTip1.SetToolTip(cbo_NUMDIA3, "Escolha o diagnóstico secundário")
        ToolTip1.SetToolTip(txt_DATRET, "Digite a data de retorno prevista para o Paciente")
        ' The text presents this field as display-only, filled with a number only after a receipt
        ' has been issued.
        ToolTip1.SetToolTip(txt_NUMREC, "Mostra o número do recibo, quando emitido")
        ToolTip1.SetToolTip(cmd_Anamneses, "Localiza e insere anamneses cadastradas")
        ToolTip1.SetToolTip(txt_DATCON, "Data da conduta")
        ToolTip1.SetToolTip(txt_MEDCON, "Médico ou Profissional da conduta")
        ToolTip1.SetToolTip(txt_TIPCON, "Tipo de conduta")
        ToolTip1.SetToolTip(txt_TEXCON, "Texto da conduta")
        ToolTip1.SetToolTip(cmd_Replica, "Cria uma réplica da conduta atual")
        ToolTip1.SetToolTip(img_IMAGEM, "Click na imagem para visualiza-la em tamanho real")
        ToolTip1.SetToolTip(txt_TEXIMG, "Digite os comentários da imagem")
        ToolTip1.SetToolTip(cmd_Imagem, "Inclui, altera ou exclui imagem")
        ' These two boxes are described as lists of the patient's histories and conducts, not as
        ' places to type.
        ToolTip1.SetToolTip(txt_ListaHistoricos, "Mostra lista dos historicos do Paciente")
        ToolTip1.SetToolTip(txt_ListaCondutas, "Mostra lista das condutas do Paciente")
        ToolTip1.SetToolTip(cmd_TISS, "Imprime Guias padrão TISS")
        ' A label can hold a tooltip too. This text explains that it shows the TISS guide numbers,
        ' followed by the XML batch number in parentheses when there is one.
        ToolTip1.SetToolTip(lbl_Guias, "Número da(s) Guia(s) TISS e número do lote XML entre parênteses, quando for o caso")
    End Sub

    Private Sub frm_Prontuarios1_ContextMenuStripChanged(sender As Object, e As EventArgs) Handles Me.ContextMenuStripChanged

    End Sub

End Class
