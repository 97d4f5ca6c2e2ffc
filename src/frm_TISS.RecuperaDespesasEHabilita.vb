' Fills the expense tab of a TISS form from the current guide-expense record, and switches whole
' groups of controls on or off based on the current history record. VariaveisRecuperaDespesas
' copies up to six expense rows (record fields suffixed 1 to 6) into control sets suffixed 0 to 5.
' VariaveisHabilita sets the flags GuiaConsultas, GuiaHonorarios and GuiaDespesas and applies them
' to the Enabled state of the matching controls and tab pages; the expense flag simply follows the
' honorarios flag. The contractor lookup fills the vag_ search variables, opens frm_Localizar
' through mdg_LerFormulario, then reopens tbc_GuiaHonorarios on the chosen history number. Each
' participant lookup button hands its row index to LocalizaParticipante.
Imports RaltaZa.DeclaraVariaveisGlobais
Imports RaltaZa.FuncoesTratarError
Imports RaltaZa.FuncoesDiversas
Partial Friend Class frm_TISS
    Inherits System.Windows.Forms.Form

#Region "Variaveis Detalhe Guia Despesas"
    ''' <summary>
    ''' Returns True once the tab is selected and all six expense rows are filled. tbm_GuiaDespesas
    ''' must already be positioned on the guide to show.
    ''' </summary>
    Function VariaveisRecuperaDespesas() As Boolean

        ' Any runtime error in the body jumps to the handler, such as a SelectedIndex outside the
        ' combo's item range or a failed value conversion.
        On Error GoTo Erro_Recupera_Guia_Despesas

        ' Index 2 is the same tab page whose Enabled state VariaveisHabilita ties to GuiaDespesas.
        tab_Guias.SelectedIndex = 2

        ' The guide number is added to the tab control's existing Text rather than replacing it.
        tab_Guias.Text = tab_Guias.Text & " " & tbm_GuiaDespesas.Fields("NumeroGuia").Value

        ' The stored Contratado value is used directly as the combo's item index, so it must lie
        ' within the combo's item count or the error handler runs.
        cbo_NomeContratadoDespesas.SelectedIndex = tbm_GuiaDespesas.Fields("Contratado").Value

        ' i builds the record field suffix. Record fields are numbered 1 to 6 while the controls
        ' are numbered 0 to 5, so record row i always fills the controls with suffix i-1.
        Dim i As Short

        i = 1

        ' Example: TipoDespesa1 = 3 sets cbo_NATDES0 to item 3 and fills the four text boxes from
        ' DescricaoDespesa1, Quantidade1, Percentual1 and Valor1. A null, zero or negative type
        ' clears the row instead, so values left from a previously shown guide do not remain.
        If Not IsDBNull(tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value) Then
            If tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value > 0 Then
                cbo_NATDES0.SelectedIndex = tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value
                ' Only TipoDespesa is checked for null. The other four fields are assigned as they
                ' are, and a failed conversion of any of them goes to the error handler.
                txt_DESDES0.Text = tbm_GuiaDespesas.Fields("DescricaoDespesa" & i).Value
                txt_QTDDES0.Text = tbm_GuiaDespesas.Fields("Quantidade" & i).Value
                txt_PERDES0.Text = tbm_GuiaDespesas.Fields("Percentual" & i).Value
                txt_VLUDES0.Text = tbm_GuiaDespesas.Fields("Valor" & i).Value
            Else
                cbo_NATDES0.SelectedIndex = 0
                txt_DESDES0.Text = ""
                txt_QTDDES0.Text = ""
                txt_PERDES0.Text = ""
                txt_VLUDES0.Text = ""
            End If
        Else
            ' A null type is handled exactly like a zero type: combo back to item 0 and empty text
            ' boxes.
            cbo_NATDES0.SelectedIndex = 0
            txt_DESDES0.Text = ""
            txt_QTDDES0.Text = ""
            txt_PERDES0.Text = ""
            txt_VLUDES0.Text = ""
        End If

        ' Record row 2 maps to the controls with suffix 1, using the same tests as row 1.
        i = 2

        If Not IsDBNull(tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value) Then
            If tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value > 0 Then
                cbo_NATDES1.SelectedIndex = tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value
                txt_DESDES1.Text = tbm_GuiaDespesas.Fields("DescricaoDespesa" & i).Value
                txt_QTDDES1.Text = tbm_GuiaDespesas.Fields("Quantidade" & i).Value
                txt_PERDES1.Text = tbm_GuiaDespesas.Fields("Percentual" & i).Value
                txt_VLUDES1.Text = tbm_GuiaDespesas.Fields("Valor" & i).Value
            Else
                cbo_NATDES1.SelectedIndex = 0
                txt_DESDES1.Text = ""
                txt_QTDDES1.Text = ""
                txt_PERDES1.Text = ""
                txt_VLUDES1.Text = ""
            End If
        Else
            cbo_NATDES1.SelectedIndex = 0
            txt_DESDES1.Text = ""
            txt_QTDDES1.Text = ""
            txt_PERDES1.Text = ""
            txt_VLUDES1.Text = ""
        End If

        i = 3

        If Not IsDBNull(tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value) Then
            If tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value > 0 Then
                cbo_NATDES2.SelectedIndex = tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value
                txt_DESDES2.Text = tbm_GuiaDespesas.Fields("DescricaoDespesa" & i).Value
                txt_QTDDES2.Text = tbm_GuiaDespesas.Fields("Quantidade" & i).Value
                txt_PERDES2.Text = tbm_GuiaDespesas.Fields("Percentual" & i).Value
                txt_VLUDES2.Text = tbm_GuiaDespesas.Fields("Valor" & i).Value
            Else
                cbo_NATDES2.SelectedIndex = 0
                txt_DESDES2.Text = ""
                txt_QTDDES2.Text = ""
                txt_PERDES2.Text = ""
                txt_VLUDES2.Text = ""
            End If
        Else
            cbo_NATDES2.SelectedIndex = 0
            txt_DESDES2.Text = ""
            txt_QTDDES2.Text = ""
            txt_PERDES2.Text = ""
            txt_VLUDES2.Text = ""
        End If

        i = 4

        If Not IsDBNull(tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value) Then
            If tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value > 0 Then
                cbo_NATDES3.SelectedIndex = tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value
                txt_DESDES3.Text = tbm_GuiaDespesas.Fields("DescricaoDespesa" & i).Value
                txt_QTDDES3.Text = tbm_GuiaDespesas.Fields("Quantidade" & i).Value
                txt_PERDES3.Text = tbm_GuiaDespesas.Fields("Percentual" & i).Value
                txt_VLUDES3.Text = tbm_GuiaDespesas.Fields("Valor" & i).Value
            Else
                cbo_NATDES3.SelectedIndex = 0
                txt_DESDES3.Text = ""
                txt_QTDDES3.Text = ""
                txt_PERDES3.Text = ""
                txt_VLUDES3.Text = ""
            End If
        Else
            cbo_NATDES3.SelectedIndex = 0
            txt_DESDES3.Text = ""
            txt_QTDDES3.Text = ""
            txt_PERDES3.Text = ""
            txt_VLUDES3.Text = ""
        End If

        i = 5

        If Not IsDBNull(tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value) Then
            If tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value > 0 Then
                cbo_NATDES4.SelectedIndex = tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value
                txt_DESDES4.Text = tbm_GuiaDespesas.Fields("DescricaoDespesa" & i).Value
                txt_QTDDES4.Text = tbm_GuiaDespesas.Fields("Quantidade" & i).Value
                txt_PERDES4.Text = tbm_GuiaDespesas.Fields("Percentual" & i).Value
                txt_VLUDES4.Text = tbm_GuiaDespesas.Fields("Valor" & i).Value
            Else
                cbo_NATDES4.SelectedIndex = 0
                txt_DESDES4.Text = ""
                txt_QTDDES4.Text = ""
                txt_PERDES4.Text = ""
                txt_VLUDES4.Text = ""
            End If
        Else
            cbo_NATDES4.SelectedIndex = 0
            txt_DESDES4.Text = ""
            txt_QTDDES4.Text = ""
            txt_PERDES4.Text = ""
            txt_VLUDES4.Text = ""
        End If

        ' Row 6 (controls suffix 5) is the last row read. The record has no further expense
        ' columns that this code visits.
        i = 6

        If Not IsDBNull(tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value) Then
            If tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value > 0 Then
                cbo_NATDES5.SelectedIndex = tbm_GuiaDespesas.Fields("TipoDespesa" & i).Value
                txt_DESDES5.Text = tbm_GuiaDespesas.Fields("DescricaoDespesa" & i).Value
                txt_QTDDES5.Text = tbm_GuiaDespesas.Fields("Quantidade" & i).Value
                txt_PERDES5.Text = tbm_GuiaDespesas.Fields("Percentual" & i).Value
                txt_VLUDES5.Text = tbm_GuiaDespesas.Fields("Valor" & i).Value
            Else
                cbo_NATDES5.SelectedIndex = 0
                txt_DESDES5.Text = ""
                txt_QTDDES5.Text = ""
                txt_PERDES5.Text = ""
                txt_VLUDES5.Text = ""
            End If
        Else
            cbo_NATDES5.SelectedIndex = 0
            txt_DESDES5.Text = ""
            txt_QTDDES5.Text = ""
            txt_PERDES5.Text = ""
            txt_VLUDES5.Text = ""
        End If

        ' This line is reached only when every one of the six rows was loaded without an error.
        VariaveisRecuperaDespesas = True

        Exit Function

Erro_Recupera_Guia_Despesas:

        ' mdg_TrataErro receives the error number, the description and a context title. If it
        ' returns True, Resume runs the failing statement again; otherwise the code falls through
        ' to return False and warn the user.
        If mdg_TrataErro(Err.Number, Err.Description, "Guia Outras Despesas TISS") Then Resume

        VariaveisRecuperaDespesas = False

        ' The caller gets False and can decide whether to keep showing the form after this
        ' message.
        MsgBox("Guia de Despesas não foi recuperado.", vbExclamation, "ATENÇÃO")

    End Function

#End Region

#Region "Variaveis Habilita Guia Xml"
    ''' <summary>
    ''' Sets the enabled state of the three guide tabs from tbc_Historicos. The honorarios block
    ''' must run before the expense block because GuiaDespesas is copied from GuiaHonorarios.
    ''' </summary>
    Sub VariaveisHabilita()

        ' Consultas are off only when none of TI1PRO, TI2PRO or TI3PRO equals 1. Example:
        ' TI1PRO=2, TI2PRO=1, TI3PRO=0 makes the second test False, so the whole And is False and
        ' GuiaConsultas becomes True.
        If tbc_Historicos.Fields("TI1PRO").Value <> 1 And tbc_Historicos.Fields("TI2PRO").Value <> 1 And tbc_Historicos.Fields("TI3PRO").Value <> 1 Then
            GuiaConsultas = False
        Else
            GuiaConsultas = True
        End If
        cbo_NomeContratadoConsulta.Enabled = GuiaConsultas
        cbo_TipoDoenca.Enabled = GuiaConsultas
        txt_TempoDoenca.Enabled = GuiaConsultas
        cbo_EscalaTempo.Enabled = GuiaConsultas
        cbo_IndicacaoAcidente.Enabled = GuiaConsultas
        cbo_TipoSaida.Enabled = GuiaConsultas
        txt_ObservacaoConsulta.Enabled = GuiaConsultas
        cbo_ViasConsulta.Enabled = GuiaConsultas
        ' Disabling the tab page as well as its controls affects the whole consultation page at
        ' index 0.
        tab_Guias.TabPages(0).Enabled = GuiaConsultas

        ' Honorarios are on when any of NU1PRO, NU2PRO or NU3PRO is 1 or more. Example: 0, 0, 2
        ' gives True; 0, 0, 0 gives False.
        If tbc_Historicos.Fields("NU1PRO").Value < 1 And tbc_Historicos.Fields("NU2PRO").Value < 1 And tbc_Historicos.Fields("NU3PRO").Value < 1 Then
            GuiaHonorarios = False
        Else
            GuiaHonorarios = True
        End If
        ' The six participant rows 0 to 5, each with its lookup button, all follow this one flag
        ' together with the contractor and location fields.
        cbo_NomeContratadoHonorario.Enabled = GuiaHonorarios
        txt_Senha.Enabled = GuiaHonorarios
        txt_SenhaData.Enabled = GuiaHonorarios
        txt_LocalNome.Enabled = GuiaHonorarios
        txt_LocalCNPJ.Enabled = GuiaHonorarios
        txt_LocalCNES.Enabled = GuiaHonorarios
        cmd_LocalizaContratado.Enabled = GuiaHonorarios
        cbo_TIPPAR0.Enabled = GuiaHonorarios
        txt_NOMPAR0.Enabled = GuiaHonorarios
        cbo_CRGPAR0.Enabled = GuiaHonorarios
        txt_CUFPAR0.Enabled = GuiaHonorarios
        txt_CRMPAR0.Enabled = GuiaHonorarios
        txt_PERPAR0.Enabled = GuiaHonorarios
        txt_VALPAR0.Enabled = GuiaHonorarios
        cmd_LocalizaParticipante0.Enabled = GuiaHonorarios
        cbo_TIPPAR1.Enabled = GuiaHonorarios
        txt_NOMPAR1.Enabled = GuiaHonorarios
        cbo_CRGPAR1.Enabled = GuiaHonorarios
        txt_CUFPAR1.Enabled = GuiaHonorarios
        txt_CRMPAR1.Enabled = GuiaHonorarios
        txt_PERPAR1.Enabled = GuiaHonorarios
        txt_VALPAR1.Enabled = GuiaHonorarios
        cmd_LocalizaParticipante1.Enabled = GuiaHonorarios
        cbo_TIPPAR2.Enabled = GuiaHonorarios
        txt_NOMPAR2.Enabled = GuiaHonorarios
        cbo_CRGPAR2.Enabled = GuiaHonorarios
        txt_CUFPAR2.Enabled = GuiaHonorarios
        txt_CRMPAR2.Enabled = GuiaHonorarios
        txt_PERPAR2.Enabled = GuiaHonorarios
        txt_VALPAR2.Enabled = GuiaHonorarios
        cmd_LocalizaParticipante2.Enabled = GuiaHonorarios
        cbo_TIPPAR3.Enabled = GuiaHonorarios
        txt_NOMPAR3.Enabled = GuiaHonorarios
        cbo_CRGPAR3.Enabled = GuiaHonorarios
        txt_CUFPAR3.Enabled = GuiaHonorarios
        txt_CRMPAR3.Enabled = GuiaHonorarios
        txt_PERPAR3.Enabled = GuiaHonorarios
        txt_VALPAR3.Enabled = GuiaHonorarios
        cmd_LocalizaParticipante3.Enabled = GuiaHonorarios
        cbo_TIPPAR4.Enabled = GuiaHonorarios
        txt_NOMPAR4.Enabled = GuiaHonorarios
        cbo_CRGPAR4.Enabled = GuiaHonorarios
        txt_CUFPAR4.Enabled = GuiaHonorarios
        txt_CRMPAR4.Enabled = GuiaHonorarios
        txt_PERPAR4.Enabled = GuiaHonorarios
        txt_VALPAR4.Enabled = GuiaHonorarios
        cmd_LocalizaParticipante4.Enabled = GuiaHonorarios
        cbo_TIPPAR5.Enabled = GuiaHonorarios
        txt_NOMPAR5.Enabled = GuiaHonorarios
        cbo_CRGPAR5.Enabled = GuiaHonorarios
        txt_CUFPAR5.Enabled = GuiaHonorarios
        txt_CRMPAR5.Enabled = GuiaHonorarios
        txt_PERPAR5.Enabled = GuiaHonorarios
        txt_VALPAR5.Enabled = GuiaHonorarios
        cmd_LocalizaParticipante5.Enabled = GuiaHonorarios
        cbo_TipoAcomodacao.Enabled = GuiaHonorarios
        txt_ObservacaoHonorario.Enabled = GuiaHonorarios
        cbo_ViasHonorario.Enabled = GuiaHonorarios
        tab_Guias.TabPages(1).Enabled = GuiaHonorarios

        ' No separate field is tested here, so the expense tab is enabled exactly when the
        ' honorarios tab is.
        If Not GuiaHonorarios Then
            GuiaDespesas = False
        Else
            GuiaDespesas = True
        End If
        cbo_NomeContratadoDespesas.Enabled = GuiaDespesas
        cbo_NATDES0.Enabled = GuiaDespesas
        txt_DESDES0.Enabled = GuiaDespesas
        txt_QTDDES0.Enabled = GuiaDespesas
        txt_PERDES0.Enabled = GuiaDespesas
        txt_VLUDES0.Enabled = GuiaDespesas
        ' The total boxes txt_VLTDES are toggled here, although VariaveisRecuperaDespesas does not
        ' fill them.
        txt_VLTDES0.Enabled = GuiaDespesas
        cmd_LocalizaDespesas0.Enabled = GuiaDespesas
        cbo_NATDES1.Enabled = GuiaDespesas
        txt_DESDES1.Enabled = GuiaDespesas
        txt_QTDDES1.Enabled = GuiaDespesas
        txt_PERDES1.Enabled = GuiaDespesas
        txt_VLUDES1.Enabled = GuiaDespesas
        txt_VLTDES1.Enabled = GuiaDespesas
        cmd_LocalizaDespesas1.Enabled = GuiaDespesas
        cbo_NATDES2.Enabled = GuiaDespesas
        txt_DESDES2.Enabled = GuiaDespesas
        txt_QTDDES2.Enabled = GuiaDespesas
        txt_PERDES2.Enabled = GuiaDespesas
        txt_VLUDES2.Enabled = GuiaDespesas
        txt_VLTDES2.Enabled = GuiaDespesas
        cmd_LocalizaDespesas2.Enabled = GuiaDespesas
        cbo_NATDES3.Enabled = GuiaDespesas
        txt_DESDES3.Enabled = GuiaDespesas
        txt_QTDDES3.Enabled = GuiaDespesas
        txt_PERDES3.Enabled = GuiaDespesas
        txt_VLUDES3.Enabled = GuiaDespesas
        txt_VLTDES3.Enabled = GuiaDespesas
        cmd_LocalizaDespesas3.Enabled = GuiaDespesas
        cbo_NATDES4.Enabled = GuiaDespesas
        txt_DESDES4.Enabled = GuiaDespesas
        txt_QTDDES4.Enabled = GuiaDespesas
        txt_PERDES4.Enabled = GuiaDespesas
        txt_VLUDES4.Enabled = GuiaDespesas
        txt_VLTDES4.Enabled = GuiaDespesas
        cmd_LocalizaDespesas4.Enabled = GuiaDespesas
        cbo_NATDES5.Enabled = GuiaDespesas
        txt_DESDES5.Enabled = GuiaDespesas
        txt_QTDDES5.Enabled = GuiaDespesas
        txt_PERDES5.Enabled = GuiaDespesas
        txt_VLUDES5.Enabled = GuiaDespesas
        txt_VLTDES5.Enabled = GuiaDespesas
        cmd_LocalizaDespesas5.Enabled = GuiaDespesas
        cbo_ViasDespesas.Enabled = GuiaDespesas
        ' Tab page 2 is the one VariaveisRecuperaDespesas selects when loading a guide.
        tab_Guias.TabPages(2).Enabled = GuiaDespesas

    End Sub

#End Region


    ''' <summary>
    ''' Lets the user pick a contractor from the existing honorarios guides and copies its location
    ''' name, CNPJ and CNES into the text boxes. The search only opens if tbc_GuiaHonorarios has
    ''' records.
    ''' </summary>
    Private Sub cmd_LocalizaContratado_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_LocalizaContratado.Click

        ' New Object(1) holds elements 0 and 1. New Object(1, 3) holds two rows of four columns;
        ' only columns 1 to 3 are set below, holding a caption, a field name and a code.
        vag_CAMPES = New Object(1) {}
        vag_ORDPES = New Object(1, 3) {}

        ' With an empty table the search form is never opened, and a message is shown instead.
        If tbc_GuiaHonorarios.RecordCount > 0 Then
            vag_TABPES = "GuiaHonorariosTISS"
            vag_FILPES = ""
            vag_ORDPES(0, 1) = "Número Historico"
            vag_ORDPES(0, 2) = "NumeroHistorico"
            vag_ORDPES(0, 3) = "CN"
            vag_ORDPES(1, 1) = "Contratante"
            vag_ORDPES(1, 2) = "ContratanteLocalNome"
            vag_ORDPES(1, 3) = "A"
            vag_CAMPES(0) = "NumeroHistorico"
            vag_CAMPES(1) = "ContratanteLocalNome"
            vag_MULPES = False
            ' The -1 sentinel stays negative if nothing is chosen in the search form. In that case
            ' the sub exits before touching the recordset or text boxes.
            vag_RETPES(0) = -1
            mdg_LerFormulario(frm_Localizar, 1, 9)
            If (vag_RETPES(0) < 0) Then Exit Sub

            ' The chosen value is concatenated into the SQL without quotes, so it must be numeric.
            ' Example: vag_RETPES(0) = 42 gives "... where NumeroHistorico=42".
            SelectGuiaHonorarios = "select all * from GuiaHonorariosTISS where NumeroHistorico=" & vag_RETPES(0)

            ' The old recordset is closed before the variable is reassigned. The new dynaset
            ' replaces tbc_GuiaHonorarios for all later code on the form, not just this handler.
            tbc_GuiaHonorarios.Close()
            tbc_GuiaHonorarios = dbg_Sistema.OpenRecordset(SelectGuiaHonorarios, DAO.RecordsetTypeEnum.dbOpenDynaset)
            ' The three values are read from the first record of the newly opened recordset and
            ' trimmed before display.
            txt_LocalNome.Text = Trim(tbc_GuiaHonorarios.Fields("ContratanteLocalNome").Value)
            txt_LocalCNPJ.Text = Trim(tbc_GuiaHonorarios.Fields("ContratanteLocalCNPJ").Value)
            txt_LocalCNES.Text = Trim(tbc_GuiaHonorarios.Fields("ContratanteLocalCNES").Value)
        Else
            MsgBox("Não há nenhum Contratante cadastrado !", vbExclamation, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' Each participant button passes its row index 0 to 5, matching the suffix of the participant
    ''' controls enabled in VariaveisHabilita.
    ''' </summary>
    Private Sub cmd_LocalizaParticipante0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_LocalizaParticipante0.Click
        LocalizaParticipante(0)
    End Sub
    Private Sub cmd_LocalizaParticipante1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_LocalizaParticipante1.Click
        LocalizaParticipante(1)
    End Sub
    Private Sub cmd_LocalizaParticipante2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_LocalizaParticipante2.Click
        LocalizaParticipante(2)
    End Sub
    Private Sub cmd_LocalizaParticipante3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_LocalizaParticipante3.Click
        LocalizaParticipante(3)
    End Sub
    Private Sub cmd_LocalizaParticipante4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_LocalizaParticipante4.Click
        LocalizaParticipante(4)
    End Sub
    Private Sub cmd_LocalizaParticipante5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_LocalizaParticipante5.Click
        LocalizaParticipante(5)
    End Sub
End Class
