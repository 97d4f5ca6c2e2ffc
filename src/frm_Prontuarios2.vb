Imports System.Data.OleDb
Imports System.Web
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Management
Imports RaltaZa.MathFunctions
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Prontuarios2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' DAO recordsets are COM objects that keep their cursor open until Close is called, and they
    ''' live as long as this form does.
    ''' </summary>
    Dim tbc_Pacientes As DAO.Recordset
    Dim tbm_Historicos As DAO.Recordset
    Dim tbc_Historicos As DAO.Recordset
    Dim tbm_Condutas As DAO.Recordset
    Dim tbc_Condutas As DAO.Recordset
    Dim tbm_Imagens As DAO.Recordset
    Dim tbc_Imagens As DAO.Recordset
    Dim tbc_Convenios As DAO.Recordset
    Dim tbc_Indicacoes As DAO.Recordset
    Dim tbc_Exames As DAO.Recordset
    Dim tbc_TratClinicos As DAO.Recordset
    Dim tbc_TratCirurgicos As DAO.Recordset
    Dim tbc_Diagnosticos As DAO.Recordset
    Dim tbc_Anamneses As DAO.Recordset
    Dim tbc_GuiaConsulta As DAO.Recordset
    Dim tbc_GuiaHonorarios As DAO.Recordset
    ''' <summary>
    ''' Until assigned these strings are Nothing; VB's = operator treats Nothing as equal to an
    ''' empty string, but calling a member such as Length on them throws.
    ''' </summary>
    Dim SelectHis As String
    Dim SelectCdt As String
    Dim SelectImg As String
    Dim SelectPac As String
    Dim SelectCon As String
    Dim SelectInd As String
    Dim SelectExa As String
    Dim SelectCli As String
    Dim SelectCir As String
    Dim SelectDia As String
    Dim SelectAna As String
    Dim SelectGuiaConsulta As String
    Dim SelectGuiaHonorarios As String
    Dim FiltroPac As String
    Dim FiltroMed As String
    ''' <summary>
    ''' Unlike the Dim fields, which are private, these are Public so another form can set them
    ''' before this one reads them.
    ''' </summary>
    Public FiltroEsp As String
    Public FiltroTab As String
    ''' <summary>
    ''' Integer fields start at 0 until the code assigns them.
    ''' </summary>
    Dim NumPac As Integer
    Dim NomFot As String                        'Nome da Foto do Paciente
    Dim NumHis As Integer                       'Número do Histórico em Uso
    Dim NumImg As Integer                       'Número da Imagem em Uso
    Dim NomImg As String                        'Foto Armazenada da Imagem
    Dim NumCon As Integer                       'Número da Conduta em Uso
    ''' <summary>
    ''' Double fields start at 0, so an unset fee adds nothing to a total.
    ''' </summary>
    Private VALCON As Double                    'Valor da Consulta
    Private VALCHS As Double                    'Valor do CH do Médico
    ''' <summary>
    ''' Short holds only -32768 to 32767; a larger value raises an overflow when assigned.
    ''' </summary>
    Private TABCON As Short                     'Tabela de Consulta
    Private QTDCHS As Double                    'Quantidade de CHS da Consulta
    Private CODTAB As Short                     'Código da Tabela Usada no Lançamento
    Private CONPAC As Short                     'Marcando Consulta Particular
    ''' <summary>
    ''' Starts as False until the code sets it.
    ''' </summary>
    Private EXIPAC As Boolean                   'Registro Existente no Bando de Dados do Paciente ?
    ''' <summary>
    ''' These are Public, so other forms can read or set them while this form is open.
    ''' </summary>
    Public operacao As String
    Public ophistoricos As String
    Public opcondutas As String
    Public opimagens As String
    Dim Tabela As String
    ''' <summary>
    ''' Five elements, indices 0 to 4.
    ''' </summary>
    Dim CodTabela(4) As Short
    ''' <summary>
    ''' Integer counters start at 0 until assigned.
    ''' </summary>
    Dim QtdHis As Integer
    Dim QtdCon As Integer
    Dim QtdImg As Integer
End Class
