' Adds search, cancel, image check, current-patient and tooltip routines to the patient record
' form, with behaviour chosen by the SSTab1 tab index. EditarLocalizarCadastro fills the shared
' vag_*PES globals (table, patient filter, ordering columns, returned fields) before opening
' frm_Localizar through mdg_LerFormulario. It then loads the record whose key comes back in
' vag_RETPES(0). EditarCancelarCadastro discards a pending edit by reloading the current record
' and resetting the operation strings and control states. PacienteCorrente copies the open patient
' into globals for other forms, and ConfiguraToolTipText sets the hover help for the form's
' controls.
Partial Public Class frm_Prontuarios2
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Tab 1 searches Historicos, tab 2 Condutas and tab 3 Imagens; any other index does nothing.
    ''' Each vag_ORDPES row holds a caption in column 1, a field name in column 2 and a type code in
    ''' column 3, and column 0 is left empty here.
    ''' </summary>
    Public Sub EditarLocalizarCadastro()
        Dim CampoOrd As Object
        Dim Campos As Object
        Select Case SSTab1.SelectedIndex
            Case 1
                ' ReDim (2, 3) gives rows 0 to 2 and columns 0 to 3, so three ordering choices
                ' fit.
                ReDim CampoOrd(2, 3)
                ReDim Campos(2)
                ' Arrays are reference types, so vag_ORDPES and CampoOrd refer to one array, and
                ' the row assignments below fill it through the global.
                vag_ORDPES = CampoOrd
                vag_CAMPES = Campos
                vag_TABPES = "Historicos"
                ' Limits the search to the open patient; for example, a NumPac of 42 gives the
                ' filter "NUMPAC=42".
                vag_FILPES = "NUMPAC=" & NumPac
                vag_ORDPES(0, 1) = "Número do Histórico" : vag_ORDPES(0, 2) = "NUMHIS" : vag_ORDPES(0, 3) = "CN"
                vag_ORDPES(1, 1) = "Data do Histórico" : vag_ORDPES(1, 2) = "DATHIS" : vag_ORDPES(1, 3) = "D"
                vag_ORDPES(2, 1) = "Texto do Histórico" : vag_ORDPES(2, 2) = "TXTHIS" : vag_ORDPES(2, 3) = "M"
                vag_CAMPES(0) = "NUMHIS" : vag_CAMPES(1) = "DATHIS" : vag_CAMPES(2) = "TXTHIS"
                vag_MULPES = False
                ' -1 marks that nothing was chosen, so a search closed without a pick leaves it
                ' negative and the load below is skipped.
                vag_RETPES(0) = -1
                mdg_LerFormulario(frm_Localizar, 1, 9)
                If vag_RETPES(0) >= 0 Then LocalizarHistorico(vag_RETPES(0))
            Case 2
                ReDim CampoOrd(2, 3)
                ' Four returned fields against three ordering rows: TEXCON is returned but is not
                ' offered as a sort choice.
                ReDim Campos(3)
                vag_ORDPES = CampoOrd
                vag_CAMPES = Campos
                vag_TABPES = "Condutas"
                vag_FILPES = "NUMPAC=" & NumPac
                vag_ORDPES(0, 1) = "Número da Conduta" : vag_ORDPES(0, 2) = "NUMCON" : vag_ORDPES(0, 3) = "CN"
                vag_ORDPES(1, 1) = "Data da Conduta" : vag_ORDPES(1, 2) = "DATCON" : vag_ORDPES(1, 3) = "D"
                vag_ORDPES(2, 1) = "Tipo da Conduta" : vag_ORDPES(2, 2) = "TIPCON" : vag_ORDPES(2, 3) = "A"
                vag_CAMPES(0) = "NUMCON" : vag_CAMPES(1) = "DATCON" : vag_CAMPES(2) = "TIPCON" : vag_CAMPES(3) = "TEXCON"
                vag_MULPES = False
                vag_RETPES(0) = -1
                mdg_LerFormulario(frm_Localizar, 1, 9)
                If vag_RETPES(0) >= 0 Then LocalizarConduta(vag_RETPES(0))
            Case 3
                ' The image search has only two ordering rows, number and comments, so both arrays
                ' are sized one smaller.
                ReDim CampoOrd(1, 3)
                ReDim Campos(1)
                vag_ORDPES = CampoOrd
                vag_CAMPES = Campos
                vag_TABPES = "Imagens"
                vag_FILPES = "NUMPAC=" & NumPac
                vag_ORDPES(0, 1) = "Número da Imagem" : vag_ORDPES(0, 2) = "NUMIMG" : vag_ORDPES(0, 3) = "CN"
                vag_ORDPES(1, 1) = "Comentários da Imagem" : vag_ORDPES(1, 2) = "TEXIMG" : vag_ORDPES(1, 3) = "M"
                vag_CAMPES(0) = "NUMIMG" : vag_CAMPES(1) = "TEXIMG"
                vag_MULPES = False
                vag_RETPES(0) = -1
                mdg_LerFormulario(frm_Localizar, 1, 9)
                If vag_RETPES(0) >= 0 Then LocalizarImagem(vag_RETPES(0))
        End Select
    End Sub

    ''' <summary>
    ''' Only tabs 1 and 3 are handled here. An empty ophistoricos or opimagens means no edit is
    ''' pending, and then nothing happens.
    ''' </summary>
    Public Sub EditarCancelarCadastro()
        Select Case SSTab1.SelectedIndex
            Case 1
                If ophistoricos <> "" Then
                    ' DefaultButton2 makes No the default, so pressing Enter keeps the edit
                    ' instead of discarding it.
                    If MsgBox("Abandona " & ophistoricos & " do cadastro do Histórico ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                        ' Reloading record NumHis overwrites the unsaved field values with the
                        ' stored ones before the controls are locked.
                        LocalizarHistorico(NumHis)
                        ' operacao is cleared before it is passed to mdg_ObjetosEdicaoHabilita, so
                        ' that call sees the form as no longer editing.
                        operacao = ""
                        ophistoricos = ""
                        HabilitaObjetosdeDadosHistorico(False)
                        HabilitaObjetosComandos()
                        mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRH, operacao)
                    Else
                        ' On No the edit stays open and focus returns to the tab's first data
                        ' field.
                        txt_DATHIS.Focus()
                    End If
                End If
            Case 3
                If opimagens <> "" Then
                    If MsgBox("Abandona " & opimagens & " do cadastro de imagem ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                        LocalizarImagem(NumImg)
                        operacao = ""
                        opimagens = ""
                        HabilitaObjetosdeDadosImagem(False)
                        HabilitaObjetosComandos()
                        mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRI, operacao)
                    Else
                        txt_TEXIMG.Focus()
                    End If
                End If
        End Select
    End Sub

    Public Sub EditarFecharCadastro()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns False with a warning when img_IMAGEM has no picture loaded, and True otherwise.
    ''' </summary>
    Public Function VerificaImagem() As Boolean
        If IsNothing(img_IMAGEM.Image) Then
            MsgBox("Imagem não selecionada, selecione-a !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Publishes the open patient's number, name and doctor into globals for use outside this form.
    ''' </summary>
    Public Sub PacienteCorrente()
        vag_NUMPAC = NumPac
        vag_NOMPAC = txt_NOMPAC.Text
        ' The doctor number is the item data of the selected entry in cbo_MEDPAC, not the text
        ' shown.
        vag_MEDNUM = GetItemDataCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex)
        ' When either the Obito or the Cancela box is checked, all three globals are blanked to 0
        ' or "", so no current patient is published.
        If Chk_Obito.CheckState = System.Windows.Forms.CheckState.Checked Or Chk_Cancela.CheckState = System.Windows.Forms.CheckState.Checked Then
            vag_NUMPAC = 0
            vag_NOMPAC = ""
            vag_MEDNUM = 0
        End If
    End Sub

    Private Sub cmd_TISS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_TISS.Click
        ' Stores the NUMHIS of the history row the recordset is on before the conduct and guide
        ' lists are loaded.
        vag_HistoricoGuia = tbm_Historicos.Fields("NUMHIS").Value
        LocalizaCondutas(NumPac)
        ' Guides are looked up by NumHis, the form's history number, while vag_HistoricoGuia comes
        ' from the recordset field.
        LocalizaGuias(NumHis)
    End Sub

    ''' <summary>
    ''' SetToolTip replaces any text a control already had, so calling this again only resets the
    ''' same texts.
    ''' </summary>
    Public Sub ConfiguraToolTipText()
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
        ToolTip1.SetToolTip(txt_NOMPAC, "Digite o nome do Paciente")
        ToolTip1.SetToolTip(img_FOTPAC, "Click na fotografia para visualiza-la em tamanho real")
        ToolTip1.SetToolTip(cbo_MEDPAC, "Escolha o Médico ou Profissional do Paciente")
        ToolTip1.SetToolTip(txt_DATHIS, "Digite a data da consulta/procedimentos (dia/mês/ano)")
        ToolTip1.SetToolTip(cbo_TIPCON, "Escolha o tipo de consulta")
        ToolTip1.SetToolTip(cbo_Modo, "Escolha o modo da consulta")
        ToolTip1.SetToolTip(txt_MEDHIS, "Digite o Médico ou Profissional da consulta")
        ToolTip1.SetToolTip(cbo_CONHIS, "Escolha o Convênio/Plano do Paciente")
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
        ToolTip1.SetToolTip(cbo_NUMDIA0, "Escolha o diagnóstico principal")
        ToolTip1.SetToolTip(cbo_NUMDIA1, "Escolha o diagnóstico secundário")
        ToolTip1.SetToolTip(cbo_NUMDIA2, "Escolha o diagnóstico secundário")
        ToolTip1.SetToolTip(cbo_NUMDIA3, "Escolha o diagnóstico secundário")
        ToolTip1.SetToolTip(txt_DATRET, "Digite a data de retorno prevista para o Paciente")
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
        ToolTip1.SetToolTip(txt_ListaHistoricos, "Mostra lista dos historicos do Paciente")
        ToolTip1.SetToolTip(txt_ListaCondutas, "Mostra lista das condutas do Paciente")
        ToolTip1.SetToolTip(cmd_TISS, "Imprime Guias padrão TISS")
        ToolTip1.SetToolTip(lbl_Guias, "Número da(s) Guia(s) TISS e número do lote XML entre parênteses, quando for o caso")
    End Sub
End Class
