' Lot maintenance: a lot number typed in txt_Lote is looked up in GuiaLotes, its fields fill the
' display boxes and are copied back into the selection controls, and its number and guide type are
' kept in LoteManutencao and TipoLoteManutencao. The reprocess and delete buttons act on those two
' fields, so they are enabled only after ProcuraLeLote finds a lot. Reprocessing regenerates the
' XML by guide type and then reloads the lot. Deletion removes the guides before the lot row. The
' XML viewer finds the lot's file by its zero-padded number in the XML folder under vag_PATHDB.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.PowerPacks
Imports System.ComponentModel
Partial Friend Class frm_TISS_XML
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads one lot into the form. It is called on leaving txt_Lote, by the locate button and
    ''' after reprocessing, so the status label and fields reflect the current row.
    ''' </summary>
    Public Sub ProcuraLeLote()

        On Error GoTo ErrorHandler
        'Deixa cursor Ampulheta
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Val then CLng reduce the text to a whole number before it is joined into the SQL. For
        ' example, "12abc" becomes 12, and empty or non-numeric text becomes 0.
        SelGuiaLotes = "select * from GuiaLotes where NUMEROLOTE = " & CLng(Val(Trim(txt_Lote.Text)))
        tbc_GuiaLotes = dbg_Sistema.OpenRecordset(SelGuiaLotes)

        ' A DAO RecordCount above zero means at least one row matched. Only the current, first row
        ' is read.
        If tbc_GuiaLotes.RecordCount > 0 Then

            txt_Data.Text = Format(tbc_GuiaLotes.Fields("Data").Value, "dd/MM/yyyy")

            txt_Tipo.Text = VB.IIf(tbc_GuiaLotes.Fields("TipoGuia").Value = 1, "Consultas", "Honorários Individuais")

            ' Contratado 0 stands for the office itself rather than a doctor, so it is not looked
            ' up in vag_NOMMED.
            If tbc_GuiaLotes.Fields("Contratado").Value = 0 Then
                txt_Contratado.Text = "Consultório"
            Else
                txt_Contratado.Text = vag_NOMMED(tbc_GuiaLotes.Fields("Contratado").Value)
            End If

            ' The convenio code is turned into a combo position by ProcuraConvenio. The display
            ' text is read from that position, and the same position is selected in cbo_Convenios
            ' below.
            txt_Convenio.Text = GetItemStringCbox(cbo_Convenios, ProcuraConvenio(CShort(tbc_GuiaLotes.Fields("Convenio").Value)))

            txt_Inicio.Text = Format(tbc_GuiaLotes.Fields("PeriodoInicio").Value, "dd/MM/yyyy")

            txt_Termino.Text = Format(tbc_GuiaLotes.Fields("PeriodoFim").Value, "dd/MM/yyyy")

            txt_qtdGuias.Text = tbc_GuiaLotes.Fields("QtdGuias").Value

            txt_Valor.Text = Format(tbc_GuiaLotes.Fields("ValorTotal").Value, "##,###,##0.00")

            ' Revisado wins over Reprocessado. If neither flag is set, the label is cleared so a
            ' previous lot's status does not linger.
            If tbc_GuiaLotes.Fields("Revisado").Value Then lbl_StatusLote.Text = "Lote deve ser reprocessado !!" Else If tbc_GuiaLotes.Fields("Reprocessado").Value Then lbl_StatusLote.Text = "Lote reprocessado !!" Else lbl_StatusLote.Text = ""

            ' The stored Contratado value is used directly as the list position, so code 0 selects
            ' the first entry in cbo_Medicos.
            cbo_Medicos.SelectedIndex = tbc_GuiaLotes.Fields("Contratado").Value

            txt_DataInicio.Value = (tbc_GuiaLotes.Fields("PeriodoInicio").Value)

            txt_DataFim.Value = (tbc_GuiaLotes.Fields("PeriodoFim").Value)

            cbo_Convenios.SelectedIndex = ProcuraConvenio(CShort(tbc_GuiaLotes.Fields("Convenio").Value))

            ' TipoGuia 1 means consultations, and any other value is shown as fees. This matches
            ' the text set in txt_Tipo above.
            If tbc_GuiaLotes.Fields("TipoGuia").Value = 1 Then
                chk_Consultas.CheckState = System.Windows.Forms.CheckState.Checked
                chk_Honorarios.CheckState = System.Windows.Forms.CheckState.Unchecked
            Else
                chk_Consultas.CheckState = System.Windows.Forms.CheckState.Unchecked
                chk_Honorarios.CheckState = System.Windows.Forms.CheckState.Checked
            End If

            ' These two values are the state that cmd_Reprocessar and cmd_Excluir act on later.
            ' They are only updated when a lot is found.
            LoteManutencao = tbc_GuiaLotes.Fields("NumeroLote").Value
            TipoLoteManutencao = tbc_GuiaLotes.Fields("TipoGuia").Value
            cmd_VerXML.Enabled = True
            cmd_Reprocessar.Enabled = True
            cmd_Excluir.Enabled = True

        Else
            Call VariaveisLimpaManutencao()
            cmd_VerXML.Enabled = False
            cmd_Reprocessar.Enabled = False
            cmd_Excluir.Enabled = False
            ' The cursor is restored before the message box so the hourglass is not shown while
            ' the user reads it.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MsgBox("Lote inexistente.", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        'Deixa cursor Padrão
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Exit Sub

ErrorHandler:
        ' When mdg_TrataErro returns True, Resume re-executes the statement that raised the error,
        ' which retries the query or field read.
        If mdg_TrataErro(Err.Number, Err.Description, "Guia Lotes") Then
            Resume
        End If
        cmd_Reprocessar.Enabled = False
        cmd_Excluir.Enabled = False
        'Deixa cursor Padrão
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub txt_Lote_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Lote.KeyPress
        ' mdg_NumeroInteiro decides the key. Its result replaces the typed character, and 0 marks
        ' the key as rejected, so Handled stops it from reaching the text box.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_NumeroInteiro(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_Lote_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Lote.Leave
        ' Val of empty or non-numeric text is 0, so blanks and zero are both rejected here without
        ' querying the table.
        If Val(Trim(txt_Lote.Text)) < 1 Then
            MsgBox("Número Lote inválido.", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        Call ProcuraLeLote()
    End Sub

    Private Sub cmd_LocalizaLote_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_LocalizaLote.Click


        ' Only a blank box is refused here. Any other text is passed to ProcuraLeLote, which
        ' reports a missing lot itself.
        If Trim(txt_Lote.Text) <> "" Then
            Call ProcuraLeLote()
        Else
            MsgBox("Digite ao lado número do lote a localizar.", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub

    Private Sub cmd_VerXML_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_VerXML.Click
        Dim ArqXML As String
        Dim barra As String
        Dim path As String
        ' A backslash is added only when vag_PATHDB lacks one, so "C:\Dados" and "C:\Dados\" both
        ' lead to "C:\Dados\XML\".
        barra = IIf(Microsoft.VisualBasic.Right(vag_PATHDB, 1) = "\", "", "\")
        path = vag_PATHDB + barra + "XML\"
        ' The lot number is padded to twelve digits and followed by a wildcard. Lot 57 therefore
        ' matches "000000000057*.xml".
        ArqXML = path + Format(Val(txt_Lote.Text), "000000000000") + "*.xml"
        If Dir(ArqXML) <> "" Then
            ' Calling Dir with the pattern again restarts the search and returns the first
            ' matching file name. The full path is stored before the viewer is opened or
            ' activated.
            vag_ArquivoLoteCompleto = vag_PATHDB + barra + "XML\" + Dir(ArqXML)
            If Not frm_XML_Visualiza.Visible Then
                Call mdg_LerFormulario(frm_XML_Visualiza, 0, 9)
            Else
                frm_XML_Visualiza.Activate()
            End If
        Else
            MsgBox("Arquivo XML inexistente.", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If


    End Sub

    Private Sub cmd_Reprocessar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Reprocessar.Click
        If MsgBox("Antes de refazer o reprocessamento certifique-se de já ter efetuado todas as" & Chr(13) & "correçoes nas guias pertencentes ao respectivo lote, somente ao final faça o" + Chr(13) + "reprocessamento deste lote." + Chr(13) + "Registramos que este lote deve ser excluído junto  à operadora de convênio e" + Chr(13) + "somente após sua exclusão o mesmo deverá ser re-encaminhado." + Chr(13) + Chr(13) + "Confirma reprocessameto do lote e arquivo XML ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
            ' Type 1 regenerates the consultation XML and type 2 the fee XML. Any other value
            ' regenerates nothing, but the lot is still reloaded.
            Select Case TipoLoteManutencao
                Case 1
                    CriaXML_Consultas(LoteManutencao)
                Case 2
                    CriaXML_Honorarios(LoteManutencao)
            End Select
            ' Reloading refreshes the status label and totals from the updated GuiaLotes row.
            Call ProcuraLeLote()
            MsgBox("Lote reprocessado com sucesso. Atenção agora você deve excluir" & Chr(13) & "este lote junto à operadora do convênio e re-encaminhá-lo.", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
        Dim xRetorno As Boolean
        If MsgBox("Está  operação deve  ser  evitada, a melhor opção  é fazer os acertos das" & Chr(13) & "Guias e ao  final  fazer o reprocessamento do lote, mas caso esta seja a " + Chr(13) + "única solução, este lote deve ser excluído também junto à operadora do" + Chr(13) + "convênio." + Chr(13) + "Registramos  que  ao  gerar  um novo lote para este convênio o  número" + Chr(13) + "poderá  não  ser  o  mesmo, caso já tenha sido emitido  outro lote com" + Chr(13) + "número superior ao mesmo." + Chr(13) + Chr(13) + "Confirma exclusão do lote e arquivo XML ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
            'rotina para excluir lote e guias
            Select Case TipoLoteManutencao
                Case 1
                    xRetorno = ApagaLoteGuiaConsulta(LoteManutencao)
                Case 2
                    xRetorno = ApagaLoteGuiaHonorarios(LoteManutencao)
            End Select
            ' The lot row is deleted only after its guides were removed. If the guides fail,
            ' xRetorno stays False, so the lot error message follows the guide message and the lot
            ' row is left untouched.
            If xRetorno Then
                xRetorno = ApagaLote(LoteManutencao)
                Call VariaveisLimpaManutencao()
            Else
                MsgBox("Erro ao excluir guias, repita a operação.", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
            If xRetorno Then
                MsgBox("Lote excluído com sucesso. Atenção agora você deve" + Chr(13) + "excluir este lote junto à operadora do convênio.", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Else
                MsgBox("Erro ao excluir o lote, repita a operação.", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
            Call VariaveisLimpaManutencao()
        End If
    End Sub

    ''' <summary>
    ''' Assigns help texts to the selection, lot display and action controls through the shared
    ''' ToolTip1 component.
    ''' </summary>
    Sub ConfiguraToolTipText()
        ToolTip1.SetToolTip(cbo_Medicos, "Escolha o Médico ou Profissional o qual deseja imprimir, visualizar ou cria arquivo XML")
        ToolTip1.SetToolTip(txt_DataInicio, "Digite a data de início do período o qual deseja imprimir, visualizar ou cria arquivo XML")
        ToolTip1.SetToolTip(txt_DataFim, "Digite a data de termino do período o qual deseja imprimir, visualizar ou cria arquivo XML")
        ToolTip1.SetToolTip(cbo_Convenios, "Escolha o convênio/plano o qual deseja imprimir, visualizar ou cria arquivo XML")
        ToolTip1.SetToolTip(fra_Guia, "Escolha os tipos das guias (consultas e/ou honorários)")
        ToolTip1.SetToolTip(chk_Consultas, "Defina esta opção para imprimir, visualizar ou cria arquivo XML das guias de consultas")
        ToolTip1.SetToolTip(chk_Honorarios, "Defina esta opção para imprimir, visualizar ou cria arquivo XML das guias Honorários (exames e procedimentos)")
        ToolTip1.SetToolTip(cmd_Imprimir, "Imprime listagem das Guias")
        ToolTip1.SetToolTip(cmd_Visualizar, "Visualiza listagem das Guias")
        ToolTip1.SetToolTip(cmd_XML, "Gera arquivo(s) XML")
        ToolTip1.SetToolTip(cmd_Cancelar, "Finaliza impressão, visualização e criação de arquivo XML")
        ToolTip1.SetToolTip(txt_Lote, "Digite o número do lote a localizar")
        ToolTip1.SetToolTip(txt_Data, "Data de criação do lote")
        ToolTip1.SetToolTip(txt_Tipo, "Tipo de guias do lote")
        ToolTip1.SetToolTip(txt_Contratado, "Nome do contratado do lote")
        ToolTip1.SetToolTip(txt_Convenio, "Convênio do lote")
        ToolTip1.SetToolTip(txt_Inicio, "Início do período do lote")
        ToolTip1.SetToolTip(txt_Termino, "Término do período do lote")
        ToolTip1.SetToolTip(txt_qtdGuias, "Quantidade de guias do lote")
        ToolTip1.SetToolTip(txt_Valor, "Valor(R$) total do lote")
        ToolTip1.SetToolTip(lbl_StatusLote, "Identifica Status do lote")
        ToolTip1.SetToolTip(cmd_Reprocessar, "Reprocessa o lote acima")
        ToolTip1.SetToolTip(cmd_Excluir, "Exclui o lote acima")
        ToolTip1.SetToolTip(cmd_VerXML, "Exibe arquivo XML")
    End Sub

End Class
