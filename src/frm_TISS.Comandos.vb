' Loads, edits, saves, prints and deletes the TISS guides (consultation, fees and expenses) of the
' single history number held in vag_HistoricoGuia. Load opens the recordsets through AbreTabelas
' and fills the option lists. For each guide type it then either recovers the stored values or
' clears the fields. Both the save and print buttons run VerificaGuias and then SalvaGuias, and
' print adds ImprimeGuias. The recordsets opened in AbreTabelas are shared state that the delete
' handler and the other guide methods read and change.
Option Strict Off
Option Explicit On

Imports DAO

Partial Friend Class frm_TISS
    Inherits System.Windows.Forms.Form

#Region "Código gerado pelo Windows Form Designer "
    Public WithEvents cmd_Excluir As System.Windows.Forms.Button
    Public WithEvents txt_Data As System.Windows.Forms.DateTimePicker
    Public WithEvents lbl_QtdViasConsulta As System.Windows.Forms.Label
    Public WithEvents lbl_ContratadoConsulta As System.Windows.Forms.Label
    Public WithEvents lbl_CNES_H As System.Windows.Forms.Label
    Public WithEvents lbl_CNPJ_H As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lbl_ContratadoHonorarios As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
#End Region

    '------> LIGAÇÃO COM AS TABELAS --- INÍCIO

    Private Sub frm_TISS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mdg_CentralizaFormulario(Me, 1)
        AbreTabelas()
        OpcoesConselhoRegional()
        TabelaTipoAcomodacao()

        VariaveisPreenche()

        cmd_Excluir.Enabled = False

        ' Each tbm_ recordset is filtered by the history number, so a count above zero means this
        ' history already has that guide. If recovering its values returns False, the fields are
        ' cleared instead of left partly filled.
        If tbm_GuiaConsulta.RecordCount > 0 Then
            cmd_Excluir.Enabled = True

            If VariaveisRecuperaConsulta() = False Then
                VariaveisLimpaConsulta()
            End If
        Else
            VariaveisLimpaConsulta()
        End If

        If tbm_GuiaHonorarios.RecordCount > 0 Then
            cmd_Excluir.Enabled = True

            If VariaveisRecuperaHonorarios() = False Then
                VariaveisLimpaHonorarios()
            End If
        Else
            VariaveisLimpaHonorarios()
        End If

        If tbm_GuiaDespesas.RecordCount > 0 Then
            cmd_Excluir.Enabled = True

            If VariaveisRecuperaDespesas() = False Then
                VariaveisLimpaDespesas()
            End If
        Else
            VariaveisLimpaDespesas()
        End If

        ' Solicitations are not recovered from a table here; their fields always start empty.
        VariaveisLimpaSolicitacoes()
        VariaveisHabilita()
        ConfiguraToolTipText()

        'IMPRIME TODAS AS GUIAS
        operacao = "impressão"

        ' GuiaConsultas True opens the consultation tab (index 0); otherwise the form opens on the
        ' tab at index 1.
        tab_Guias.SelectedIndex = IIf(GuiaConsultas = True, 0, 1)
        tab_Honorarios.SelectedIndex = 0

        txt_Data.Value = Today
    End Sub

    Private Sub frm_TISS_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        My.Forms.frmMDI_Sistema.HelpProvider1.SetHelpKeyword(My.Forms.frmMDI_Sistema, "Guias TISS")

        ' The range is built by appending "00" and "40" to the history number, so history 12 gives
        ' the title "Guia TISS (Guias: 1200 a 1240)".
        Me.Text = "Guia TISS" & " " & "(Guias:" & " " & vag_HistoricoGuia & "00" & " " & "a" & " " & vag_HistoricoGuia & "40" & ")"
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the guides once every enabled one passes VerificaGuias, then closes the form so that
    ''' frm_Prontuarios1 shows the new guide numbers.
    ''' </summary>
    Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
        If VerificaGuias() = True Then
            ' The form stays open when the save returns False, so the user keeps the entered data
            ' and can correct it.
            If SalvaGuias() = True Then Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs the same checks and save as cmd_Salvar, then prints the guides (ImprimeGuias) before
    ''' it closes the form.
    ''' </summary>
    Private Sub cmd_Imprimir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Imprimir.Click
        If VerificaGuias() = True Then
            If SalvaGuias() = True Then
                ' Printing runs only after a successful save, so the printed guides match what was
                ' stored.
                ImprimeGuias()
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the consultation, fee and expense guides of this history after the user confirms,
    ''' and closes the form. Load enables the button only when one of them exists.
    ''' </summary>
    Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
        On Error GoTo TrataErro

        If MsgBox("Confirma exclusão da(s) guia(s) TISS deste histórico ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
            ' Checking RecordCount first avoids calling Delete on an empty recordset. Delete
            ' removes the current record, which is the first matching row right after AbreTabelas
            ' opened it.
            If tbm_GuiaConsulta.RecordCount > 0 Then tbm_GuiaConsulta.Delete()
            If tbm_GuiaHonorarios.RecordCount > 0 Then tbm_GuiaHonorarios.Delete()
            If tbm_GuiaDespesas.RecordCount > 0 Then tbm_GuiaDespesas.Delete()
            Me.Close()
        End If

        Exit Sub
TrataErro:
        ' When mdg_TrataErro returns True, Resume retries the line that failed. Otherwise the sub
        ' ends without closing the form.
        If mdg_TrataErro(Err.Number, Err.Description, "Guias TISS") = True Then
            Resume
        End If
    End Sub

    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        Me.Close()
    End Sub

    Sub AbreTabelas()
        On Error GoTo TrataErro

        ' The history number is concatenated straight into the SQL filter, so it must be a plain
        ' numeric value.
        SelectGuiaConsulta = "select all * from GuiaConsultaTISS" & " where NumeroHistorico=" & vag_HistoricoGuia
        tbm_GuiaConsulta = dbg_Sistema.OpenRecordset(SelectGuiaConsulta)

        SelectGuiaHonorarios = "select all * from GuiaHonorariosTISS" & " where NumeroHistorico=" & vag_HistoricoGuia
        tbm_GuiaHonorarios = dbg_Sistema.OpenRecordset(SelectGuiaHonorarios)
        ' The same variable is reused to open a read-only copy of the whole table with no history
        ' filter. This tbc_ recordset is separate from the filtered tbm_ one used for editing.
        SelectGuiaHonorarios = "select all * from GuiaHonorariosTISS"
        tbc_GuiaHonorarios = dbg_Sistema.OpenRecordset(SelectGuiaHonorarios, , RecordsetOptionEnum.dbReadOnly)

        SelectGuiaDespesas = "select all * from GuiaDespesasTISS" & " where NumeroHistorico=" & vag_HistoricoGuia
        tbm_GuiaDespesas = dbg_Sistema.OpenRecordset(SelectGuiaDespesas)
        SelectGuiaDespesas = "select all * from GuiaDespesasTISS"
        tbc_GuiaDespesas = dbg_Sistema.OpenRecordset(SelectGuiaDespesas, , RecordsetOptionEnum.dbReadOnly)

        SelectHis = "select all * from Historicos" & " where NUMHIS=" & vag_HistoricoGuia
        tbc_Historicos = dbg_Sistema.OpenRecordset(SelectHis, , RecordsetOptionEnum.dbReadOnly)

        ' The patient and insurer keys come from the history row just opened. If no history row
        ' matches, reading these fields raises an error and control jumps to TrataErro.
        SelectPac = "select all * from Pacientes where NUMPAC=" & tbc_Historicos("NUMPAC").Value
        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectPac, , RecordsetOptionEnum.dbReadOnly)

        SelectCon = "select all * from Convenios where NUMCON=" & tbc_Historicos("NUMCON").Value
        tbc_Convenios = dbg_Sistema.OpenRecordset(SelectCon, , RecordsetOptionEnum.dbReadOnly)

        ' Condutas is opened append-only, so through this recordset rows can only be added, not
        ' read or edited.
        tbm_Condutas = dbg_Sistema.OpenRecordset("Condutas", , RecordsetOptionEnum.dbAppendOnly)

        Exit Sub
TrataErro:
        ' Same retry convention as the delete handler, with the error shown under the history,
        ' patient and insurer context.
        If mdg_TrataErro(Err.Number, Err.Description, "Histórico, Paciente e Convênio") = True Then
            Resume
        End If
    End Sub

End Class
