Partial Friend Class frm_TISS
    Inherits System.Windows.Forms.Form

    Public Sub VariaveisLimpaSolicitacoes()

        ' Setting index 0 needs each list to hold at least one item.
        cbo_CaraterSolicitacao.SelectedIndex = 0
        txt_IndicacaoClinicaSE.Text = ""
        cbo_TipoAtendimento.SelectedIndex = 0
        txt_ObservacaoSE.Text = ""

        cbo_CaraterInternacao.SelectedIndex = 0
        cbo_TipoInternacao.SelectedIndex = 0
        cbo_RegimeInternacao.SelectedIndex = 0
        txt_IndicacaoClinicaSI.Text = ""
        txt_QtdDiarias.Text = ""
        ' The mask is lifted while the text is cleared and then restored, so the admission date
        ' ends empty and later input still follows the 99/99/9999 date format.
        txt_DataAdmissao.Mask = ""
        txt_DataAdmissao.Text = ""
        txt_DataAdmissao.Mask = "99/99/9999"
        txt_ObservacaoSI.Text = ""

        cbo_TIPPRO0.SelectedIndex = 0
        cbo_NUMPRO0.SelectedIndex = 0
        cbo_TIPPRO1.SelectedIndex = 0
        cbo_NUMPRO1.SelectedIndex = 0
        cbo_TIPPRO2.SelectedIndex = 0
        cbo_NUMPRO2.SelectedIndex = 0
        cbo_TIPPRO3.SelectedIndex = 0
        cbo_NUMPRO3.SelectedIndex = 0
        cbo_TIPPRO4.SelectedIndex = 0
        cbo_NUMPRO4.SelectedIndex = 0
        cbo_TIPPRO5.SelectedIndex = 0
        cbo_NUMPRO5.SelectedIndex = 0
        cbo_TIPPRO6.SelectedIndex = 0
        cbo_NUMPRO6.SelectedIndex = 0
        cbo_TIPPRO7.SelectedIndex = 0
        cbo_NUMPRO7.SelectedIndex = 0
        cbo_TIPPRO8.SelectedIndex = 0
        cbo_NUMPRO8.SelectedIndex = 0
        cbo_TIPPRO9.SelectedIndex = 0
        cbo_NUMPRO9.SelectedIndex = 0


    End Sub

    ''' <summary>
    ''' Reads the current record of tbm_GuiaConsulta into the consultation tab. Returns False and
    ''' warns the user if any step fails.
    ''' </summary>
    Public Function VariaveisRecuperaConsulta() As Boolean

        On Error GoTo Trata_Erro

        tab_Guias.SelectedIndex = 0

        ' The guide number is appended to the current caption. For example, "Consulta" with guide
        ' 123 and batch 5 becomes "Consulta 123 (5)".
        tab_Guias.Text = tab_Guias.Text & " " & tbm_GuiaConsulta.Fields("NumeroGuia").Value

        ' A null or zero batch leaves the caption with only the guide number.
        If Not IsDBNull(tbm_GuiaConsulta.Fields("NumeroLote").Value) Then
            tab_Guias.Text = IIf(tbm_GuiaConsulta.Fields("NumeroLote").Value <> 0, tab_Guias.Text & " (" & tbm_GuiaConsulta.Fields("NumeroLote").Value & ")", tab_Guias.Text)
        End If

        ' Stored Contratado and IndicacaoAcidente values are used directly as list positions, so
        ' each list's order must match the stored codes.
        cbo_NomeContratadoConsulta.SelectedIndex = tbm_GuiaConsulta.Fields("Contratado").Value
        ' Any TipoDoenca other than "A" selects the second entry.
        cbo_TipoDoenca.SelectedIndex = IIf(tbm_GuiaConsulta.Fields("TipoDoenca").Value = "A", 0, 1)
        txt_TempoDoenca.Text = tbm_GuiaConsulta.Fields("TempoDoenca").Value

        Select Case tbm_GuiaConsulta.Fields("EscalaTempo").Value
            Case "A"
                cbo_EscalaTempo.SelectedIndex = 0
            Case "M"
                cbo_EscalaTempo.SelectedIndex = 1
            Case "D"
                cbo_EscalaTempo.SelectedIndex = 2
            ' Unknown scale codes fall back to the first entry, the same as "A".
            Case Else
                cbo_EscalaTempo.SelectedIndex = 0
        End Select

        cbo_IndicacaoAcidente.SelectedIndex = tbm_GuiaConsulta.Fields("IndicacaoAcidente").Value
        ' TipoSaida is stored one-based, so a stored 1 selects the first entry.
        cbo_TipoSaida.SelectedIndex = tbm_GuiaConsulta.Fields("TipoSaida").Value - 1
        txt_ObservacaoConsulta.Text = Trim(tbm_GuiaConsulta.Fields("Observacao").Value)

        VariaveisRecuperaConsulta = True
        Exit Function

Trata_Erro:

        ' A True result from the handler makes Resume rerun the statement that failed, so the load
        ' is retried for as long as the handler keeps returning True.
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Guia Consulta TISS") = True Then Resume

        VariaveisRecuperaConsulta = False

        MsgBox("Guia de Consulta não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function

End Class
