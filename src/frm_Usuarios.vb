' Designer-generated partial form class whose fields, two DAO recordsets and several scalar
' values, are state shared with the class's other partial parts, plus a fixed table name.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frm_Usuarios
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip

    Dim tbm_usuarios As DAO.Recordset
    Dim tbc_Usuarios As DAO.Recordset
    Dim NUMUSU As Integer
    Dim NOMANT, BOOKMA As String
    Dim DATSEN As Date
    ''' <summary>
    ''' Unlike the other fields, operacao is Public, so code outside the form can read or set it.
    ''' </summary>
    Public operacao As String
    Private Const Tabela As String = "Usuários"

End Class
