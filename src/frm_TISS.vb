' Holds the designer-declared controls and the class-level state of a Windows Form: a tooltip,
' three check boxes and twelve buttons, DAO recordsets with private query strings, and public
' flags, counts, texts and amounts. The controls are declared WithEvents, so handler methods in
' the class can attach to them with Handles clauses. The public fields let other code configure a
' form instance before it is shown.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_TISS
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Each control below gets its own field, so each needs its own handler or a shared Handles
    ''' list.
    ''' </summary>
    Friend WithEvents chk_Participantes2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Participantes1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Participantes0 As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_LocalizaDespesas0 As System.Windows.Forms.Button
    Friend WithEvents cmd_LocalizaParticipante5 As System.Windows.Forms.Button
    Friend WithEvents cmd_LocalizaParticipante4 As System.Windows.Forms.Button
    Friend WithEvents cmd_LocalizaParticipante3 As System.Windows.Forms.Button
    Friend WithEvents cmd_LocalizaParticipante2 As System.Windows.Forms.Button
    Friend WithEvents cmd_LocalizaParticipante1 As System.Windows.Forms.Button
    Friend WithEvents cmd_LocalizaParticipante0 As System.Windows.Forms.Button
    Friend WithEvents cmd_LocalizaDespesas5 As System.Windows.Forms.Button
    Friend WithEvents cmd_LocalizaDespesas4 As System.Windows.Forms.Button
    Friend WithEvents cmd_LocalizaDespesas3 As System.Windows.Forms.Button
    Friend WithEvents cmd_LocalizaDespesas2 As System.Windows.Forms.Button
    Friend WithEvents cmd_LocalizaDespesas1 As System.Windows.Forms.Button

    ''' <summary>
    ''' These recordsets live at class level for the life of the form instance, so any method of the
    ''' class can share the same open recordset.
    ''' </summary>
    Dim tbm_GuiaConsulta As DAO.Recordset
    Dim tbm_GuiaHonorarios As DAO.Recordset
    Dim tbc_GuiaHonorarios As DAO.Recordset
    Dim tbm_GuiaDespesas As DAO.Recordset
    Dim tbc_GuiaDespesas As DAO.Recordset
    Dim tbc_Historicos As DAO.Recordset
    Dim tbc_Pacientes As DAO.Recordset
    Dim tbc_Convenios As DAO.Recordset
    Dim tbm_Condutas As DAO.Recordset
    Dim tbc_Exames As DAO.Recordset
    Dim tbc_TratClinicos As DAO.Recordset
    Dim tbc_TratCirurgicos As DAO.Recordset
    Dim tbc_TipoAcomodacao As DAO.Recordset
    Dim tbm_GuiaLotes As DAO.Recordset
    Dim SelectGuiaConsulta As String
    Dim SelectGuiaHonorarios As String
    Dim SelectGuiaDespesas As String
    Dim SelectHis As String
    Dim SelectPac As String
    Dim SelectCon As String
    Dim SelectExa As String
    Dim SelectCli As String
    Dim SelectCir As String
    Dim SelectTipoAcomodacao As String
    Dim SelGuiaLotes As String
    ''' <summary>
    ''' Unset public fields keep their defaults: Boolean False, Short and Double zero, String
    ''' Nothing.
    ''' </summary>
    Public GuiaConsultas As Boolean
    Public GuiaHonorarios As Boolean
    Public GuiaDespesas As Boolean
    Public GuiaSolicitacaoExames As Boolean
    Public GuiaSolicitacaoInternacao As Boolean
    Public Imprime As Boolean
    Public operacao As String
    ''' <summary>
    ''' Short allows only -32768 to 32767.
    ''' </summary>
    Public QtdViaGuiaConsulta As Short
    Public QtdViaGuiaHonorario As Short
    Public QtdViaGuiaDespesas As Short
    Public TextoCondutaSE As String
    Public TextoCondutaSI As String
    Public ValorConsulta As Double
    Public ValorHonorariosTotal As Double
    Public ValorHonorariosParticipantes As Double
    ''' <summary>
    ''' Declared As Object, so it holds any value and calls on it are resolved at run time.
    ''' </summary>
    Dim n As Object
    Dim c As Short
End Class
