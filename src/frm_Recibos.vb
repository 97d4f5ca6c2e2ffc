' Declares the controls and state for a Windows Forms child window that works with receipts,
' patients and related records through DAO recordsets. It also holds the SQL select strings and
' filter texts that other code builds on. The constructor builds the controls and then makes the
' form an MDI child of the main system window. Dispose releases the designer's component
' container.
Imports DAO
Imports System.Windows
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports System.Data.OleDb
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_Recibos
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can be attached to this tooltip.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents lbl_QuantidadeVias As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents lbl_ReciboSimplificado As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents lbl_ReciboEmNome As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents txt_CPFTER As MaskedTextBox
    Public WithEvents txt_NOMTER As TextBox
    Public WithEvents cbo_SNTERC As ComboBox
    Public WithEvents cbo_CONREC As ComboBox
    Public WithEvents cmd_Paciente As Button
    Public WithEvents cbo_MEDPAC As ComboBox
    Public WithEvents txt_NOMPAC As TextBox
    Public WithEvents txt_VALTOT As TextBox
    Public WithEvents txt_NUMREC As TextBox
    Public WithEvents txt_DATREC As DateTimePicker
    Public WithEvents Cbo_Vias As System.Windows.Forms.ComboBox
    Public WithEvents chk_AutRecMedico As CheckBox
    Public WithEvents chk_AutRecConsultorio As CheckBox
    Public WithEvents chk_SimRecNao As CheckBox
    Public WithEvents chk_SimRecSim As CheckBox

    ''' <summary>
    ''' These recordsets live for the lifetime of the form, and Dispose below does not close them.
    ''' </summary>
    Dim tbm_Recibos As DAO.Recordset
    Dim tbc_Recibos As DAO.Recordset
    Dim tbc_Pacientes As DAO.Recordset
    Dim tbc_Historicos As DAO.Recordset
    Dim tbc_Convenios As DAO.Recordset
    Dim tbc_Exames As DAO.Recordset
    Dim tbc_TratClinicos As DAO.Recordset
    Dim tbc_TratCirurgicos As DAO.Recordset
    Dim tbc_Diagnosticos As DAO.Recordset

    ''' <summary>
    ''' Public fields, so code outside the form can read or replace these query and filter strings
    ''' before they are used.
    ''' </summary>
    Public SelectGer As String
    Public SelectMan As String
    Public SelectPac As String
    Public SelectHis As String
    Public SelectCon As String
    Public SelectExa As String
    Public SelectCli As String
    Public SelectCir As String
    Public SelectDia As String

    Public FiltroPac As String
    Public FiltroMedRec As String
    Public FiltroMedTab As String
    Public FiltroManRec As String

    Public FiltroEsp As String
    Public operacao As String

    Dim VALCON As Double, VALCHS As Double, QTDCHS As Double
    Dim NumPac As Integer, NOMPAC As String, MEDPAC As Short
    Dim CONPAC As Short
    Dim BOOKMA As String
    Dim QtdVia As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' My.Forms creates the default instance on first access. Assigning MdiParent throws an
        ' ArgumentException unless that form has IsMdiContainer set.
        MdiParent = My.Forms.frmMDI_Sistema
        My.Forms.frmMDI_Sistema.Show()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False when the finalizer calls this method. Managed components are released
        ' only on an explicit Dispose.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This runs on both paths so that the base Form can free its window handle.
        MyBase.Dispose(Disposing)
    End Sub

End Class
