' Declares the fields of a designer-generated Windows Forms form: a tooltip, a picture box wired
' for events, eight DAO recordsets, and strings and numbers that the form's members share as state
' between calls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_Pacientes
    Inherits System.Windows.Forms.Form
    '---------------------------------------------------------------------------------------
    ' Módulo      : frm_Pacientes
    ' Objetivo    : Mnutenção de Pacientes
    '---------------------------------------------------------------------------------------
    '

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handlers written with Handles Box_TCTD receive this picture box's events.
    ''' </summary>
    Friend WithEvents Box_TCTD As PictureBox

    Private tbm_Pacientes As DAO.Recordset
    Private tbc_Pacientes As DAO.Recordset
    Private tbc_Indicacoes As DAO.Recordset
    Private tbc_Convenios As DAO.Recordset
    Private tbc_Historicos As DAO.Recordset
    Private tbc_Condutas As DAO.Recordset
    Private tbc_Imagens As DAO.Recordset
    Private tbc_CEP As DAO.Recordset

    Private SelectGer As String
    Private SelectMan As String
    Private SelectCon As String
    Private SelectInd As String
    Private SelectPro As String
    Private OrderBy As String

    Private FiltroMedPac As String
    Private FiltroMedTab As String
    Private FiltroManPac As String
    Private NUMANT As Integer

    Private NOMANT As String
    Private BOOKMA As String
    Private NomFot As String
    ''' <summary>
    ''' Declared without bounds, MedPac stays Nothing until ReDim or assignment, so indexing it
    ''' before then throws.
    ''' </summary>
    Private MedPac() As Short

    ''' <summary>
    ''' Public, so code outside the form can read or set it.
    ''' </summary>
    Public operacao As String

    Private Const Tabela As String = "Pacientes"

End Class
