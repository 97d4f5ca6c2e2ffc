Partial Class frm_TISS
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        'Esta chamada é requerida pelo Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form substitui Dispose para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents cmd_Salvar As System.Windows.Forms.Button
    Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
    Public WithEvents cmd_Imprimir As System.Windows.Forms.Button
    Public WithEvents txt_ValConsulta As System.Windows.Forms.TextBox
    Public WithEvents lbl_TotalConsulta As System.Windows.Forms.Label
    Public WithEvents fra_Consulta As System.Windows.Forms.GroupBox
    Public WithEvents cbo_ViasConsulta As System.Windows.Forms.ComboBox
    Public WithEvents cbo_NomeContratadoConsulta As System.Windows.Forms.ComboBox
    Public WithEvents txt_ObservacaoConsulta As System.Windows.Forms.TextBox
    Public WithEvents cbo_IndicacaoAcidente As System.Windows.Forms.ComboBox
    Public WithEvents cbo_TipoSaida As System.Windows.Forms.ComboBox
    Public WithEvents cbo_EscalaTempo As System.Windows.Forms.ComboBox
    Public WithEvents txt_TempoDoenca As System.Windows.Forms.TextBox
    Public WithEvents cbo_TipoDoenca As System.Windows.Forms.ComboBox
    Public WithEvents lbl_obsConsulta As System.Windows.Forms.Label
    Public WithEvents lbl_TipoSaida As System.Windows.Forms.Label
    Public WithEvents lbl_IndicaçaoAcidente As System.Windows.Forms.Label
    Public WithEvents lbl_TempoDoenca As System.Windows.Forms.Label
    Public WithEvents lbl_TipoDoenca As System.Windows.Forms.Label
    Public WithEvents _tab_Guias_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents cbo_TipoAcomodacao As System.Windows.Forms.ComboBox
    Public WithEvents cmd_LocalizaContratado As System.Windows.Forms.Button
    Public WithEvents txt_LocalNome As System.Windows.Forms.TextBox
    Public WithEvents txt_LocalCNPJ As System.Windows.Forms.TextBox
    Public WithEvents txt_LocalCNES As System.Windows.Forms.TextBox
    Public WithEvents cbo_TecnicaUtilizada2 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_TecnicaUtilizada1 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_TecnicaUtilizada0 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_ViaAcesso2 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_ViaAcesso1 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_ViaAcesso0 As System.Windows.Forms.ComboBox
    Public WithEvents txt_ValParticipantes As System.Windows.Forms.TextBox
    Public WithEvents txt_ValTotal As System.Windows.Forms.TextBox
    Public WithEvents txt_VALPROH2 As System.Windows.Forms.TextBox
    Public WithEvents txt_VALPROH1 As System.Windows.Forms.TextBox
    Public WithEvents txt_VALPROH0 As System.Windows.Forms.TextBox
    Public WithEvents cbo_TIPPROH2 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_TIPPROH1 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_TIPPROH0 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_NUMPROH2 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_NUMPROH1 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_NUMPROH0 As System.Windows.Forms.ComboBox
    Public WithEvents lbl_Tecnica As System.Windows.Forms.Label
    Public WithEvents lbl_Via As System.Windows.Forms.Label
    Public WithEvents lbl_TotalParticipantes As System.Windows.Forms.Label
    Public WithEvents lbl_TotalHonorarios As System.Windows.Forms.Label
    Public WithEvents lbl_Pro_Descricao As System.Windows.Forms.Label
    Public WithEvents lbl_Pro_Tipo As System.Windows.Forms.Label
    Public WithEvents lbl_Pro_Valor As System.Windows.Forms.Label
    Public WithEvents _tab_Honorarios_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents lbl_GrauParticipacao As System.Windows.Forms.Label
    Public WithEvents lbl_NomePariticipante As System.Windows.Forms.Label
    Public WithEvents lbl_Participacao As System.Windows.Forms.Label
    Public WithEvents lbl_CRM As System.Windows.Forms.Label
    Public WithEvents txt_VALPAR5 As System.Windows.Forms.TextBox
    Public WithEvents txt_VALPAR4 As System.Windows.Forms.TextBox
    Public WithEvents txt_VALPAR3 As System.Windows.Forms.TextBox
    Public WithEvents txt_VALPAR2 As System.Windows.Forms.TextBox
    Public WithEvents txt_VALPAR1 As System.Windows.Forms.TextBox
    Public WithEvents txt_VALPAR0 As System.Windows.Forms.TextBox
End Class
