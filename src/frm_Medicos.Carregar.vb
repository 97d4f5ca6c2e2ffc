' When the form loads, it opens its tables, fills the auxiliary options, and shows the last record
' or empty fields. It then sets the controls and stores in vag_SITFRM whether the tables opened.
Partial Friend Class frm_Medicos
    Inherits System.Windows.Forms.Form

    Private Sub frm_Medicos_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load

        mdg_CentralizaFormulario(Me, 0)

        If AbrirTabelas() Then
            'Preenche os combo e outros auxeliares
            OpcoesConselhoRegional()
            OpcoesSexo()
            OpcoesCabecalho()
            TabelaEspecialidades()

            'Configura mensagens pop-up 
            ConfiguraToolTipText()

            'Ajusta indice 
            tbm_Medicos.Index = "NUMMED"

            'Entra na primeira tela
            If tbm_Medicos.RecordCount > 0 Then
                ' The index is set to NUMMED first, so the last record in that order is the one
                ' VariaveisRecupera reads.
                tbm_Medicos.MoveLast(0)
                VariaveisRecupera()

            Else
                ' An empty table has no record to read.
                VariaveisLimpa()
            End If

            'Ajusta objetos 
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            HabilitaObjetosOrdem(True)

            operacao = ""

            vag_SITFRM = True
        Else
            ' When the tables fail to open, the form is left unfilled.
            vag_SITFRM = False
        End If
    End Sub

End Class
