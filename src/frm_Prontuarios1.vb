<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_Prontuarios1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each recordset starts as Nothing. It has to be opened before any of its members is used, or
    ''' a NullReferenceException follows.
    ''' </summary>
    Private tbc_Pacientes As DAO.Recordset
    Private tbm_Historicos As DAO.Recordset
    Private tbc_Historicos As DAO.Recordset
    Private tbm_Condutas As DAO.Recordset
    Private tbc_Condutas As DAO.Recordset
    Private tbm_Imagens As DAO.Recordset
    Private tbc_Imagens As DAO.Recordset
    ' 21/06: Inicio alterações ( Chamados)
    ' Adequação do sistema para padrão TISS / SADT
    Private tbc_Convenios As DAO.Recordset
    Private tbc_Indicacoes As DAO.Recordset
    Private tbc_Exames As DAO.Recordset
    Private tbc_TratClinicos As DAO.Recordset
    Private tbc_TratCirurgicos As DAO.Recordset
    Private tbc_Diagnosticos As DAO.Recordset
    Private tbc_Anamneses As DAO.Recordset
    Private tbc_GuiaConsulta As DAO.Recordset
    Private tbc_GuiaHonorarios As DAO.Recordset
    Private SelectHis As String
    Private SelectCdt As String
    Private SelectImg As String
    Private SelectPac As String
    Private SelectCon As String
    Private SelectInd As String
    Private SelectExa As String
    Private SelectCli As String
    Private SelectCir As String
    Private SelectDia As String
    Private SelectAna As String
    Private SelectGuiaConsulta As String
    Private SelectGuiaHonorarios As String
    ' 21/06: Fim alterações ( Chamados)
    Private FiltroPac As String
    Private FiltroMed As String
    ''' <summary>
    ''' FiltroEsp and FiltroTab are Public, so code outside the form can set them. FiltroPac and
    ''' FiltroMed can only be set from within the class.
    ''' </summary>
    Public FiltroEsp As String
    Public FiltroTab As String
    ''' <summary>
    ''' Integer fields start at 0 until assigned. They hold up to 2,147,483,647 before a checked
    ''' overflow is raised.
    ''' </summary>
    Private NumPac As Integer
    Private NomFot As String
    Private NumHis As Integer
    Private NumImg As Integer
    Private NomImg As String
    Private NumCon As Integer
    ' 09/09/2010: Inicio alterações dos campos do frm_Historicos
    Private VALCON As Double 'Valor de consulta do convenio do paciente em reais ou percentual
    Private VALCHS As Double 'Valor unitario (do CHS) da tabela relacionada ao convenio do paciente
    ''' <summary>
    ''' TABCON, CODTAB and CONPAC are Short, so they only hold -32,768 to 32,767. With VB's default
    ''' integer overflow checking, converting a larger code into one of them throws an
    ''' OverflowException rather than wrapping.
    ''' </summary>
    Private TABCON As Short 'Tabela de convenio do paciente
    Private QTDCHS As Double 'Quantidade de CHS da consulta
    Private CODTAB As Short 'Código da tabela de procedimentos do frm_Historicos
    Private CONPAC As Short 'Codigo do convenio do paciente
    ''' <summary>
    ''' Starts as False until assigned, so the field reads as absent until then.
    ''' </summary>
    Private EXIPAC As Boolean 'Se o campo existe na tabela do paciente
    ' 09/09/2010: Fim alterações dos campos do frm_Historicos
    Public operacao As String
    ''' <summary>
    ''' These Public strings start as Nothing. In VB, comparing a Nothing String with "" using =
    ''' yields True, so an unset mode compares equal to an empty one.
    ''' </summary>
    Public ophistoricos As String
    Public opcondutas As String
    Public opimagens As String
    Private Tabela As String
    ''' <summary>
    ''' Five elements, indices 0 to 4.
    ''' </summary>
    Private CodTabela(4) As Short
    Private QtdHis As Integer
    Private QtdCon As Integer
    Private QtdImg As Integer
End Class
