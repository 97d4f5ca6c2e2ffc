' Handles the search, print, close and tooltip actions of the convênio registration form through
' globals shared with the rest of the program. Searching fills the shared vag_* arrays with the
' table, the filter, the sort options and the result columns, then opens the search form and reads
' the chosen code back from vag_RETPES. LocalizaRegistro then reopens tbm_Convenios on that code,
' keeping the current FiltroMed filter and OrderBy order. Printing builds a one-record query from
' the typed code and passes it with a title taken from the professional combo.
Option Explicit On

Imports DAO

Partial Friend Class frm_Convenios
    Inherits System.Windows.Forms.Form

    ' Variáveis Compartilhadas


#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Masked input for the C.N.P.J.; WithEvents lets the form's handlers receive its events, and
    ''' ConfiguraToolTipText gives it a tooltip.
    ''' </summary>
    Public WithEvents txt_CGCCON As MaskedTextBox
#End Region

    ''' <summary>
    ''' Opens the shared search form over the Convenios table and, if a code is picked, loads that
    ''' record through LocalizaRegistro; with no records it only shows a warning.
    ''' </summary>
    Sub EditarLocalizarCadastro()

        '---------------------------------------------------------------------------------------------------------------
        'Localiza Cadastro Convênio
        '---------------------------------------------------------------------------------------------------------------
        ReDim vag_CAMPES(3)
        ' Both arrays are sized to four search columns and four sort options, indices 0 to 3; only
        ' columns 1 to 3 of each vag_ORDPES row are filled.
        ReDim vag_ORDPES(3, 3)

        ' The count comes from tbc_Convenios, not from the tbm_Convenios recordset that
        ' LocalizaRegistro reopens.
        If tbc_Convenios.RecordCount > 0 Then

            'String com a tabela padrão do formulário de pesquisa
            vag_TABPES = "Convenios"

            'String com o filtro padrão, não delete essa linha!
            vag_FILPES = FiltroMed

            ' Each sort row holds the caption shown, the column name and a type code: "CN" for the
            ' two code columns, "A" for the sigla and name.
            vag_ORDPES(0, 1) = "Código do Convênio"
            vag_ORDPES(0, 2) = "NUMCON"
            vag_ORDPES(0, 3) = "CN"

            vag_ORDPES(1, 1) = "Sigla do Convênio"
            vag_ORDPES(1, 2) = "SIGCON"
            vag_ORDPES(1, 3) = "A"

            vag_ORDPES(2, 1) = "Nome do Convênio"
            vag_ORDPES(2, 2) = "NOMCON"
            vag_ORDPES(2, 3) = "A"

            vag_ORDPES(3, 1) = "A.N.S. do Convênio"
            vag_ORDPES(3, 2) = "ANSCON"
            vag_ORDPES(3, 3) = "CN"

            ' Result columns are listed in the same order as the sort options above.
            vag_CAMPES(0) = "NUMCON"
            vag_CAMPES(1) = "SIGCON"
            vag_CAMPES(2) = "NOMCON"
            vag_CAMPES(3) = "ANSCON"

            ' Only one record can be picked.
            vag_MULPES = False

            ' -1 marks "nothing chosen"; if the search form leaves it unchanged, the check below
            ' skips loading a record.
            vag_RETPES(0) = -1

            'Chama o Pesquisa, passando o form de retorno !
            mdg_LerFormulario(My.Forms.frm_Localizar, 1, 9)

            ' The returned value is converted to the Short that LocalizaRegistro expects.
            If vag_RETPES(0) >= 0 Then LocalizaRegistro(vag_RETPES(0))
        Else
            'Não existe nenhum Convênio cadastrado !
            MsgBox("Não há nenhum Convênio cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' Prints only the convênio whose code is in txt_NUMCON, titled with the selected
    ''' professional's name or the office.
    ''' </summary>
    Sub EditarImprimirCadastro()
        Dim SelectRel As String
        Dim Titulo As String

        '-------------------------------------------------------------------------------------------------------------------------------------------------
        'Imprime Cadastro Convênio
        '-------------------------------------------------------------------------------------------------------------------------------------------------

        If cbo_MEDCON.SelectedIndex <> 0 Then
            ' Index 0 prints under the office title; any other is the professional whose number the
            ' item holds.
            Titulo = vag_NOMMED(IndiceMedico())
        Else
            ' Index 0 of cbo_MEDCON means no single professional is selected.
            Titulo = "Consultório"
        End If

        ' A blank code prints nothing and shows no message.
        If Trim(txt_NUMCON.Text) <> "" Then
            ' Val keeps only the leading number, and Trim removes the space Str puts before
            ' non-negative values. For example, " 0045 " becomes 45, then " 45", then "45"; text
            ' that is not a number gives 0.
            SelectRel = "select * from Convenios where NUMCON = " & Trim(Str(Val(txt_NUMCON.Text)))
            mdg_ListaConvenios(SelectRel, Titulo)
        End If

    End Sub

    ''' <summary>
    ''' Closes the form; any closing handlers run as part of Close.
    ''' </summary>
    Sub EditarFecharCadastro()

        '-------------------------------------------------------------------------------------------------------------------------------------------------
        'Fecha Tela de Cadastro de Convênio
        '-------------------------------------------------------------------------------------------------------------------------------------------------

        Close()

    End Sub

    ''' <summary>
    ''' Returns True and calls VariaveisRecupera when the code is found under the current filter;
    ''' otherwise it warns and calls EditarUltimoCadastro.
    ''' </summary>
    Function LocalizaRegistro(ByRef Num As Short) As Boolean

        '-------------------------------------------------------------------------------------------------------------------------------------------------
        'Localiza Registro baseado no Código passado por parâmetro
        '-------------------------------------------------------------------------------------------------------------------------------------------------

        FiltroMan = " and NUMCON = " & Trim(CStr(Num))
        ' FiltroMed opens the where clause, so FiltroMan must begin with " and ". For Num = 7 the
        ' query is SelectGer, then " where ", FiltroMed, " and NUMCON = 7", " order by " and
        ' OrderBy.
        SelectMan = SelectGer & " where " & FiltroMed & FiltroMan & " order by " & OrderBy
        ' Replaces tbm_Convenios with an editable dynaset that uses dbSeeChanges and optimistic
        ' locking.
        tbm_Convenios = dbg_Sistema.OpenRecordset(SelectMan, RecordsetTypeEnum.dbOpenDynaset, RecordsetOptionEnum.dbSeeChanges, LockTypeEnum.dbOptimistic)
        ' No row means the code is missing or hidden by FiltroMed; the message reports it as
        ' deleted by another user either way.
        If tbm_Convenios.RecordCount > 0 Then
            LocalizaRegistro = True
            VariaveisRecupera()
        Else
            LocalizaRegistro = False
            'Convênio excluído por outro usuário !
            MsgBox("Convênio excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            EditarUltimoCadastro()
        End If

    End Function

    ''' <summary>
    ''' Sets the hover help for the navigation, ordering, editing and field controls; it only
    ''' assigns texts and reads no data.
    ''' </summary>
    Sub ConfiguraToolTipText()

        '-------------------------------------------------------------------------------------------------------------------------------------------------
        'Configura Texto de Dica ToolTipText Convênios
        '-------------------------------------------------------------------------------------------------------------------------------------------------

        ToolTip1.SetToolTip(cmd_Anterior, "Move para o cadastro anterior")
        ToolTip1.SetToolTip(cmd_Proximo, "Move para o próximo cadastro")
        ToolTip1.SetToolTip(cmd_Primeiro, "Move para o primeiro cadastro")
        ToolTip1.SetToolTip(cmd_Ultimo, "Move para o último cadastro")

        ToolTip1.SetToolTip(cmd_OrdNome, "Ordena cadastro por nome")
        ToolTip1.SetToolTip(cmd_OrdCodigo, "Ordena cadastro por código")

        ToolTip1.SetToolTip(cmd_Incluir, "Inclui novo cadastro")
        ToolTip1.SetToolTip(cmd_Modificar, "Modifica cadastro atual")
        ToolTip1.SetToolTip(cmd_Excluir, "Exclui cadastro atual")
        ToolTip1.SetToolTip(cmd_Localizar, "Localiza cadastro")
        ToolTip1.SetToolTip(cmd_Salvar, "Salva cadastro atual")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        ToolTip1.SetToolTip(cmd_Fechar, "Fecha cadastro")

        ' The range stated here, 1 to 32700, fits within the Short that LocalizaRegistro takes.
        ToolTip1.SetToolTip(txt_NUMCON, "Digite o número do Convênio (1 à 32700)")
        ToolTip1.SetToolTip(txt_ANSCON, "Digite o código A.N.S. (Agência Nacional de Saúde) do Convênio")
        ToolTip1.SetToolTip(txt_CPOCON, "Digite o código do prestador na operadora (Convênio)")
        ToolTip1.SetToolTip(cbo_MEDCON, "Escolha o Médico ou Profissional o qual o Convênio pertence")
        ToolTip1.SetToolTip(txt_SIGCON, "Digite a sigla do Convênio")
        ToolTip1.SetToolTip(txt_PLACON, "Digite o plano do Convênio")
        ToolTip1.SetToolTip(txt_NOMCON, "Digite o nome (razão social) do Convênio")
        ToolTip1.SetToolTip(txt_ENDCON, "Digite o endereço do Convênio")
        ToolTip1.SetToolTip(cmd_Endereco, "Localiza endereço pelo logradouro digitado ao lado, digitar somente logradouro para esta pesquisa (sem Rua, Avenida,..,etc.)")
        ToolTip1.SetToolTip(txt_BAICON, "Digite o nome do bairro onde reside o Convênio")
        ToolTip1.SetToolTip(txt_CIDCON, "Digite o nome da cidade onde reside o Convênio")
        ToolTip1.SetToolTip(txt_ESTCON, "Digite a sigla do estado onde reside o Convênio")
        ToolTip1.SetToolTip(txt_CEPCON, "Digite o número do CEP do local onde reside a Convênio")
        ToolTip1.SetToolTip(cmd_CEP, "Localiza endereço pelo CEP digitado ao lado")
        ToolTip1.SetToolTip(txt_IESCON, "Digite a inscrição estadual do Convênio")
        ToolTip1.SetToolTip(txt_CGCCON, "Digite o C.N.P.J. do Convênio")
        ToolTip1.SetToolTip(txt_CONCON, "Digite o nome do contacto no Convênio")
        ToolTip1.SetToolTip(txt_TE1CON, "Digite o número do telefone(1) do Convênio")
        ToolTip1.SetToolTip(txt_TE2CON, "Digite o número do telefone(2) do Convênio")
        ToolTip1.SetToolTip(txt_FAXCON, "Digite o número do fax do Convênio")
        ToolTip1.SetToolTip(txt_EMACON, "Digite o E-Mail (endereço eletrônico para correspondência) do Convênio")
        ToolTip1.SetToolTip(cmd_Email, "Enviar e-mail para o Convênio")
        ToolTip1.SetToolTip(txt_HPGCON, "Digite a Home Page (endereço eletrônico) do Convênio")
        ToolTip1.SetToolTip(txt_RETCON, "Digite o prazo máximo considerado como retorno para o convênio")
        ToolTip1.SetToolTip(txt_VCOCON, "Digite o valor da consulta pago pelo Convênio")
        ToolTip1.SetToolTip(txt_VCHCON, "Digite o valor do CH pago pelo Convênio")
        ToolTip1.SetToolTip(cbo_TABCON, "Escolha a tabela de procedimentos utilizada pelo convênio")
        ToolTip1.SetToolTip(chk_STATUS, "Selecione esta opção quando o convênio estiver inativo")

    End Sub

End Class
