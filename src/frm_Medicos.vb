' Designer-generated partial declaration of a Windows Forms form that holds its controls and a few
' private state fields. The controls form two parallel groups of seven numbered rows, and each row
' pairs a label and a check box with two masked text boxes. A numeric up-down and three plain text
' boxes sit outside those rows. The DAO recordsets and string fields carry data state that the
' form's other code reads and writes.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_Medicos
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared Public, unlike the Friend controls, but the class itself is Friend, so it is still
    ''' only reachable inside the assembly.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new instance to a
    ''' field moves those handlers onto the new control.
    ''' </summary>
    Friend WithEvents lbl_AMB As System.Windows.Forms.Label
    Friend WithEvents lbl_Nome As System.Windows.Forms.Label
    ''' <summary>
    ''' The suffixes 1 to 7 match the check boxes and masked text boxes with the same number, so a
    ''' change to one row must keep all of its members in step.
    ''' </summary>
    Friend WithEvents lbl_Uti_as_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Uti_as_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Uti_as_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Uti_as_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Uti_as_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Uti_as_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Uti_as_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_Pau_as_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Pau_as_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Pau_as_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Pau_as_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Pau_as_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Pau_as_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Pau_as_7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each check box shares its number with one txt_ICOMED and one txt_TCOMED box, making a row of
    ''' three inputs.
    ''' </summary>
    Friend WithEvents chk_UTIMED_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_UTIMED_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_UTIMED_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_UTIMED_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_UTIMED_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_UTIMED_6 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_UTIMED_7 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A MaskedTextBox's Text can include literal mask characters, depending on TextMaskFormat, so
    ''' readers of these values should expect that format.
    ''' </summary>
    Friend WithEvents txt_ICOMED_1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_ICOMED_2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_ICOMED_3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_ICOMED_4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_ICOMED_5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_ICOMED_6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_ICOMED_7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_TCOMED_1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_TCOMED_2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_TCOMED_3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_TCOMED_4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_TCOMED_5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_TCOMED_6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_TCOMED_7 As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' This is the second seven-row group, numbered to match chk_PAUMED_1 to chk_PAUMED_7 and
    ''' txt_TPAMED_1 to txt_TPAMED_7.
    ''' </summary>
    Friend WithEvents txt_IPAMED_1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_IPAMED_2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_IPAMED_3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_IPAMED_4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_IPAMED_5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_IPAMED_6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_IPAMED_7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_TPAMED_1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_TPAMED_2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_TPAMED_3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_TPAMED_4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_TPAMED_5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_TPAMED_6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_TPAMED_7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chk_PAUMED_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_PAUMED_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_PAUMED_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_PAUMED_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_PAUMED_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_PAUMED_6 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_PAUMED_7 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Value is a Decimal held between Minimum and Maximum, so it needs converting before it is
    ''' stored as an integer.
    ''' </summary>
    Friend WithEvents nud_INTMED As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Only three of these boxes exist, unlike the seven-member groups above.
    ''' </summary>
    Friend WithEvents txt_TITMED_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_TITMED_2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_TITMED_3 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These are three separate cursors, so moving one does not change the current record of the
    ''' others.
    ''' </summary>
    Private tbm_Medicos As DAO.Recordset
    Private tbc_Medicos As DAO.Recordset
    Private tbc_Especialidades As DAO.Recordset
    ''' <summary>
    ''' In a single Dim-style line, the trailing As String gives all three names the String type.
    ''' </summary>
    Private NUMANT, SIGANT, NOMANT As String
    Private BOOKMA As String
    ''' <summary>
    ''' This field is Public and mutable, so other code can set it before the form is shown.
    ''' </summary>
    Public operacao As String
    ''' <summary>
    ''' As a Const, the value is fixed at compile time, and its accented characters are part of the
    ''' string.
    ''' </summary>
    Private Const Tabela As String = "Médico(a) ou Profissional"
End Class
