' Designer part of a Windows Forms MDI child form. It declares the form's buttons, text boxes,
' combo box and check box, along with DAO recordsets and string and integer fields for the rest of
' the class to use. The constructor builds the controls first, then attaches the form to
' frmMDI_Sistema and shows that parent. Dispose frees the designer's component container.
Imports DAO
Imports System.Data.SqlClient
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_Convenios
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmd_Email As System.Windows.Forms.Button
    Public WithEvents txt_CPOCON As System.Windows.Forms.TextBox
    Public WithEvents cbo_TABCON As System.Windows.Forms.ComboBox
    Public WithEvents txt_PLACON As System.Windows.Forms.TextBox
    Public WithEvents txt_RETCON As System.Windows.Forms.TextBox
    Public WithEvents txt_ANSCON As System.Windows.Forms.TextBox
    Public WithEvents cmd_CEP As System.Windows.Forms.Button
    Public WithEvents cmd_Endereco As System.Windows.Forms.Button
    Public WithEvents chk_STATUS As System.Windows.Forms.CheckBox
    Public WithEvents cmd_Anterior As System.Windows.Forms.Button
    Public WithEvents cmd_Primeiro As System.Windows.Forms.Button
    Public WithEvents cmd_Proximo As System.Windows.Forms.Button

    ''' <summary>
    ''' In VB.NET, a single As clause types every name in the list, so all three fields are DAO
    ''' Recordsets. They hold Nothing until assigned.
    ''' </summary>
    Dim tbm_Convenios, tbc_Convenios, tbc_CEP As Recordset
    Dim SelectGer,
        SelectMan, OrderBy, FiltroMed, FiltroMan As String
    Dim NUMANT As Integer
    Dim SIGANT, PLAANT, NOMANT As String
    Dim NUMREG As Integer
    Dim BOOKMA As String
    Public operacao As String

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' MdiParent needs frmMDI_Sistema to be an MDI container. Showing the parent afterwards
        ' makes sure the child opens inside a visible window.
        Me.MdiParent = frmMDI_Sistema
        frmMDI_Sistema.Show()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False on the finalizer path, so only the base cleanup runs there.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
End Class
