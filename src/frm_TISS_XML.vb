Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_TISS_XML
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' Setting MdiParent makes this screen open inside frmMDI_Sistema, so frmMDI_Sistema must
		' be an MDI container or this assignment fails at construction.
		Me.MdiParent = frmMDI_Sistema
		' The parent is shown so that this child screen has a visible container to appear in when
		' it is opened.
		frmMDI_Sistema.Show()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Components are released only on an explicit Dispose call, not when the finalizer runs.
		If Disposing Then
			' The components container can be Nothing when the designer created no components that
			' need it, so it is checked before use.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call must always run, whatever Disposing is, so the form releases its own
		' window and controls.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
	Public WithEvents lbl_Convenio As System.Windows.Forms.Label
	Public WithEvents lbl_a As System.Windows.Forms.Label
	Public WithEvents lbl_Periodo As System.Windows.Forms.Label
	Public WithEvents lbl_Contratado As System.Windows.Forms.Label
	Public WithEvents txtZip As System.Windows.Forms.TextBox
	Public WithEvents chk_Honorarios As System.Windows.Forms.CheckBox
	Public WithEvents chk_Consultas As System.Windows.Forms.CheckBox
	Public WithEvents cmd_XML As System.Windows.Forms.Button
	Public WithEvents cbo_Convenios As System.Windows.Forms.ComboBox
	Public WithEvents cmd_Visualizar As System.Windows.Forms.Button
	Public WithEvents cbo_Medicos As System.Windows.Forms.ComboBox
	Public WithEvents cmd_Imprimir As System.Windows.Forms.Button
	Public WithEvents _SSTab_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents lbl_Lote As System.Windows.Forms.Label
	Public WithEvents lbl_Tipo As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents lbl_DataEmissao As System.Windows.Forms.Label
	Public WithEvents lbl_StatusLote As System.Windows.Forms.Label
	Public WithEvents txt_Lote As System.Windows.Forms.TextBox
	Public WithEvents cmd_Reprocessar As System.Windows.Forms.Button
	Public WithEvents cmd_Excluir As System.Windows.Forms.Button
	Public WithEvents txt_Contratado As System.Windows.Forms.TextBox
	Public WithEvents txt_Inicio As System.Windows.Forms.TextBox
	Public WithEvents txt_Termino As System.Windows.Forms.TextBox
	Public WithEvents txt_Tipo As System.Windows.Forms.TextBox
	Public WithEvents txt_Convenio As System.Windows.Forms.TextBox
	Public WithEvents txt_qtdGuias As System.Windows.Forms.TextBox
	Public WithEvents txt_Valor As System.Windows.Forms.TextBox
	Public WithEvents cmd_LocalizaLote As System.Windows.Forms.Button
#End Region

	'
	' Recordsets that be used to query tables in database.
	'
	Dim tbm_GuiaConsulta As DAO.Recordset
	Dim tbm_GuiaHonorarios As DAO.Recordset

	Dim tbc_GuiaLotes As DAO.Recordset
	Dim tbm_GuiaLotes As DAO.Recordset

	Dim tbc_Historicos As DAO.Recordset
	Dim tbc_Pacientes As DAO.Recordset
	Dim tbc_Convenios As DAO.Recordset
	'
	' This variable receives the select(SQL) for the attendence guides bill generation.
	'
	Private SelConvenios As String
	'
	' This variable receives the select(SQL) for the search of attendence guides in GuiasLotes table.
	'
	Private SelGuiaLotes As String
	'
	' This variable receives the identification code assigned by ANS.
	'
	Private ANS As String
	'
	' Variable receive the contract code of the agreement with the health operator.
	'
	Private Contratado As Short
	'
	' Variables that receive the attendence period.
	'
	Private PeriodoInicio As Label
	Private PeriodoFim As Label
	'
	' Variable that receives the number of the lot bill.
	'
	Private Lote As Integer
	'
	' Array that receives the data of the lot bill
	'
	Private XML_Guia_Cabecalho(25) As String
	'
	' Array that receives the data of the attendence guide.
	'
	Private XML_Guia(1, 1) As String
	''' <summary>
	''' VB array bounds are upper bounds, so this footer holds nine entries, indices 0 to 8.
	''' </summary>
	Private XML_Guia_Rodape(8) As String
	'
	' Array that receives the XML files.
	'
	Private Arquivos_XML() As String
	'
	' Variables that receive reprocessing information.
	'
	Private LoteManutencao As Integer
	''' <summary>
	''' Set together with LoteManutencao so that a batch being reprocessed keeps both its number and
	''' its type.
	''' </summary>
	Private TipoLoteManutencao As Short
	'
	' Variables that receive the operation that will be taken to XML files.
	'
	Public operacao As String
End Class
