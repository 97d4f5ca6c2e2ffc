' Handles the delete, restore, search, print and close actions of the patient form, plus helpers
' that reload one patient and publish the current one in globals. Delete and restore never remove
' rows. After an access-level check and a confirmation, they re-read the patient through
' LocalizaRegistro, stamp TIPMOD with 2 or 3 along with the user and time, and save.
' LocalizaRegistro replaces the shared tbm_Pacientes recordset with a one-patient query, and the
' later Edit and Update calls act on that recordset, so it must run first. Search fills the global
' vag_ORDPES and vag_CAMPES arrays, shows frm_Localizar and loads the code it leaves in
' vag_RETPES(0).
#Region "cls_Pacientes - Class Módulo de Pacientes - VB.NET"
Imports RaltaZa.DeclaraVariaveisGlobais
Imports RaltaZa.FuncoesDiversas
Imports RaltaZa.FuncoesTratarError
Imports RaltaZa.FuncoesImpressao

Imports DAO

Partial Friend Class frm_Pacientes
    Inherits System.Windows.Forms.Form

    'Recordset

    'String

    'Short

    'Constantes

    'Controles

    Public Sub EditarExcluirCadastro()

        On Error GoTo Trata_Erro

        Dim NumPro As Short
        Dim ProExc As Boolean

        'Verifica autorizaçao para acesso a esta opçao
        If vag_ACEPAC < 2 Then
            ' Levels below 2 in vag_ACEPAC may not delete; the same threshold guards restore.
            MsgBox("Operação não autorizada !", vbOKOnly + vbExclamation, "ATENÇÃO")
            Exit Sub
        End If

        'Verifica se existe algo a ser excluido
        If tbm_Pacientes.RecordCount > 0 Then
            ' LocalizaRegistro reopens tbm_Pacientes on just this patient, so the Edit below
            ' changes the right row. It returns False, after its own message, when the patient is
            ' no longer found. The text box is converted to Integer for its ByRef parameter.
            If LocalizaRegistro(txt_NUMPAC.Text) Then
                If MsgBox("Confirma exclusão do cadastro do Paciente e seu respectivo prontuário ?", vbYesNo + vbQuestion + vbDefaultButton2, "ATENÇÃO") = vbYes Then
                    ' The code is narrowed to Short for VerificaProntuario; a value above 32767
                    ' raises an overflow that lands in Trata_Erro.
                    NumPro = txt_NUMPAC.Text
                    ProExc = VerificaProntuario(NumPro)
                    ' Puts the Short back into the box, so it shows the plain number; for example
                    ' " 007" becomes "7".
                    txt_NUMPAC.Text = NumPro
                    ' False means the user declined one of the chart prompts or the chart check
                    ' hit an error; in both cases the patient row stays unchanged.
                    If ProExc Then
                        'Preapara Exclusao
                        tbm_Pacientes.Edit()
                        ' The row is kept: TIPMOD 2 marks it deleted, and USUMOD and DATMOD record
                        ' who did it and when. Restore uses 3 in the same fields.
                        tbm_Pacientes.Fields("TIPMOD").Value = 2
                        tbm_Pacientes.Fields("USUMOD").Value = vag_NOMUSU
                        tbm_Pacientes.Fields("DATMOD").Value = Now
                        'Realiza  exclusao
                        tbm_Pacientes.Update(UpdateTypeEnum.dbUpdateRegular, False)
                        'Recupera dados no final da Exclusao
                        VariaveisRecupera()
                    End If
                End If
            End If
        Else
            ' Reached only when the recordset is empty, so there is no current patient to delete.
            MsgBox("Não há nenhum Paciente cadastrado !", vbOKOnly + vbExclamation, "ATENÇÃO")
        End If

        Exit Sub

' If mdg_TrataErro returns True, Resume retries the same statement; otherwise Resume Next
' continues with the statement after the one that failed.
Trata_Erro:
        'Trata o erro
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If

        Resume Next

    End Sub

    Public Sub EditarRecuperarCadastro()

        On Error GoTo Trata_Erro

        'Verifica autorizaçao para acesso a esta opçao
        If vag_ACEPAC < 2 Then
            MsgBox("Operação não autorizada !", vbOKOnly + vbExclamation, "ATENÇÃO")
            Exit Sub
        End If

        'Verifica se existe algo a ser recuperado
        If tbm_Pacientes.RecordCount > 0 Then
            ' As in delete, the patient is reloaded first; no chart check is made here because
            ' this path only changes the mark fields.
            If LocalizaRegistro(txt_NUMPAC.Text) Then
                If MsgBox("Confirma recuperação do cadastro do Paciente e seu respectivo prontuário ?", vbYesNo + vbQuestion + vbDefaultButton2, "ATENÇÃO") = vbYes Then
                    'Prepara Recuperação
                    tbm_Pacientes.Edit()
                    ' TIPMOD 3 marks the row restored, replacing whatever mark it had; USUMOD and
                    ' DATMOD again record who and when.
                    tbm_Pacientes.Fields("TIPMOD").Value = 3
                    tbm_Pacientes.Fields("USUMOD").Value = vag_NOMUSU
                    tbm_Pacientes.Fields("DATMOD").Value = Now
                    'Realiza  recuperação
                    tbm_Pacientes.Update(UpdateTypeEnum.dbUpdateRegular, False)
                    'Recupera dados no final da Recuperação
                    VariaveisRecupera()
                End If
            End If
        Else
            MsgBox("Não há nenhum Paciente cadastrado !", vbOKOnly + vbExclamation, "ATENÇÃO")
        End If

        Exit Sub

Trata_Erro:
        'Trata o erro
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If

        Resume Next

    End Sub

    ''' <summary>
    ''' Sets up the shared search globals, opens frm_Localizar and, if a patient is picked, loads
    ''' it. The ReDim lines run without Preserve, so no settings from an earlier search remain.
    ''' </summary>
    Public Sub EditarLocalizarCadastro()

        'REDIM ARRAY
        ReDim vag_ORDPES(4, 3) 'DECLARAÇÃO DA ORDENAÇÃO DA PESQUISA NA FORMA (Nr. Ordem/Descrição/Nome Campo/Sequencia)
        ' Only columns 1 to 3 of vag_ORDPES are filled below, leaving column 0 empty; the five
        ' search fields take indexes 0 to 4 of vag_CAMPES.
        ReDim vag_CAMPES(4)    'DECLARAÇÃO DOS CAMPOS QUE SERÃO PESQUISADOS (Filtro)

        ' **************** A PARTIR DESTE PONTO DEIXAR O AMBIENTE PRONTO PARA O PROCESSO DE PESQUISA -> NAO MEXER *********************
        If tbc_Pacientes.RecordCount > 0 Then

            'ATRIBUIÇÃO DE ARQUIVOS DE PESQUISA PARA DECLARAÇÃO DE VARIAVEIS PÚBLICAS DE PESQUISA
            vag_TABPES = Tabela
            ' FiltroMedPac is the same condition LocalizaRegistro puts in its where clause, so the
            ' search and the reloaded record draw on the same patients.
            vag_FILPES = FiltroMedPac
            vag_ORDPES(0, 1) = "Código do Paciente"
            vag_ORDPES(0, 2) = "NUMPAC"
            vag_ORDPES(0, 3) = "CN"
            vag_ORDPES(1, 1) = "Nome do Paciente"
            vag_ORDPES(1, 2) = "NOMPAC"
            vag_ORDPES(1, 3) = "A"
            ' Rows 1 and 2 both order by NOMPAC and differ only in the third column.
            vag_ORDPES(2, 1) = "Sobrenome do Paciente"
            vag_ORDPES(2, 2) = "NOMPAC"
            vag_ORDPES(2, 3) = "S"
            vag_ORDPES(3, 1) = "C.P.F."
            vag_ORDPES(3, 2) = "CPFPAC"
            vag_ORDPES(3, 3) = "A"
            vag_ORDPES(4, 1) = "R.G."
            vag_ORDPES(4, 2) = "RGGPAC"
            vag_ORDPES(4, 3) = "A"
            vag_CAMPES(0) = "NUMPAC"
            vag_CAMPES(1) = "NOMPAC"
            vag_CAMPES(2) = "DTNPAC"
            vag_CAMPES(3) = "CPFPAC"
            vag_CAMPES(4) = "RGGPAC"
            vag_MULPES = False

            ' -1 means nothing was chosen, and any code of 0 or more left here once
            ' mdg_LerFormulario returns is loaded. Resetting it first keeps an earlier search's
            ' result from being reloaded when the search form returns without setting it.
            vag_RETPES(0) = -1
            mdg_LerFormulario(frm_Localizar, 1, 9)
            If vag_RETPES(0) >= 0 Then
                LocalizaRegistro(vag_RETPES(0))
            End If
        Else
            MsgBox("Não há nenhum Paciente cadastrado !", vbOKOnly + vbExclamation, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' Prints the patient shown on the form through mdg_ListaPacientes, passing a doctor name with
    ''' it.
    ''' </summary>
    Public Sub EditarImprimirCadastro()

        Dim SQL As String
        Dim NomMed As String

        ' Entry 0 of cbo_MEDPAC stands for the office as a whole; other entries find their name in
        ' vag_NOMMED through the doctor's code, as the combo may list only some doctors.
        If cbo_MEDPAC.SelectedIndex > 0 Then
            NomMed = vag_NOMMED(ProcuraMedicoTodos(MedPac(cbo_MEDPAC.SelectedIndex)))
        Else
            ' Also taken when nothing is selected, which is index -1.
            NomMed = "Consultório"
        End If

        ' A blank code prints nothing.
        If Trim(txt_NUMPAC.Text) <> "" Then

            ' Val reads only leading digits: "  42" gives NUMPAC = 42, "12a" gives 12, and text
            ' with no leading number gives 0.
            SQL = "select * from Pacientes where NUMPAC = " & CLng(Val(txt_NUMPAC.Text))

            'Imprime o cadastro 
            mdg_ListaPacientes(SQL, NomMed)

        End If

    End Sub

    Public Sub EditarFecharCadastro()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads tbm_Pacientes with only the given patient under the current doctor filter, returning
    ''' True and refreshing the form when it is found. Example: NumPac 15 gives FiltroManPac " and
    ''' NUMPAC = 15", which follows FiltroMedPac in the where clause, so FiltroMedPac must be a
    ''' complete condition.
    ''' </summary>
    Public Function LocalizaRegistro(ByRef NumPac As Integer) As Boolean

        FiltroManPac = " and NUMPAC = " & NumPac
        SelectMan = SelectGer & " where " & FiltroMedPac & FiltroManPac & " order by " & OrderBy

        'Cria uma Pasta de Trabalho
        Dim Anterior As DAO.Recordset = tbm_Pacientes
        ' The new recordset is opened before the old one is closed; if OpenRecordset raises,
        ' tbm_Pacientes still refers to the previous recordset. There is no handler here, so the
        ' error goes to the caller's handler.
        tbm_Pacientes = dbg_Sistema.OpenRecordset(SelectMan, RecordsetTypeEnum.dbOpenDynaset, RecordsetOptionEnum.dbSeeChanges, LockTypeEnum.dbOptimistic)
        If Anterior IsNot Nothing Then Anterior.Close()

        'Verifica se encontrou  
        If tbm_Pacientes.RecordCount > 0 Then
            'Encontrou
            LocalizaRegistro = True
            'Recupera variaveis da tabela
            VariaveisRecupera()
        Else
            'Nao Encontrou
            LocalizaRegistro = False
            ' An empty result is reported as removal by another user, and EditarUltimoCadastro is
            ' then called.
            MsgBox("Paciente excluído por outro usuário !", vbExclamation, "ATENÇÃO")
            EditarUltimoCadastro()
        End If

    End Function

    ''' <summary>
    ''' Publishes the on-screen patient in vag_NUMPAC, vag_NOMPAC and vag_MEDNUM. A patient flagged
    ''' as excluded, dead or cancelled is published as 0, an empty name and doctor 0.
    ''' </summary>
    Public Sub PacienteCorrente()

        If chk_Excluido.CheckState <> CheckState.Checked And chk_Obito.CheckState <> CheckState.Checked And chk_Cancela.CheckState <> CheckState.Checked Then
            'Atribui numero do Paciente
            vag_NUMPAC = txt_NUMPAC.Text
            vag_NOMPAC = Trim(txt_NOMPAC.Text)
            If cbo_MEDPAC.SelectedIndex < 0 Then
                vag_MEDNUM = 0
            Else
                ' MedPac maps the combo position to a doctor code; with no selection (index -1)
                ' the code is 0.
                vag_MEDNUM = MedPac(cbo_MEDPAC.SelectedIndex)
            End If
        Else
            vag_NUMPAC = 0
            vag_NOMPAC = ""
            vag_MEDNUM = 0
        End If

    End Sub

    ''' <summary>
    ''' Checks the Historicos, Condutas and Imagens tables for rows of this patient and asks for
    ''' confirmation for each table that has any; it only reads and deletes nothing. It returns True
    ''' when no table has rows or the user answers Yes each time; the first No stops the checks and
    ''' returns False.
    ''' </summary>
    Public Function VerificaProntuario(ByRef Num As Short) As Boolean

        On Error GoTo Trata_Erro

        Dim TabErr As String

        'Prontuarios a serem verificados
        '___________________________________________________________________________________
        VerificaProntuario = True
        ' TabErr names the table being queried so the error handler reports the right one; it is
        ' updated before each step.
        TabErr = "Historicos"

        SelectPro = "select * from Historicos where NUMPAC=" & Num
        ' The tbc_ recordsets are form fields that stay open between calls, so the previous one is
        ' closed before being replaced.
        If tbc_Historicos IsNot Nothing Then tbc_Historicos.Close()
        tbc_Historicos = dbg_Sistema.OpenRecordset(SelectPro, , RecordsetOptionEnum.dbReadOnly)
        If tbc_Historicos.RecordCount > 0 Then
            If MsgBox("Existem históricos para este paciente. Confirma  exclusão ?", vbYesNo + vbQuestion + vbDefaultButton2, "ATENÇÃO") = vbNo Then
                VerificaProntuario = False
                Exit Function
            End If
        End If
        '___________________________________________________________________________________
        TabErr = "Condutas"

        SelectPro = "select * from Condutas where NUMPAC=" & Num
        If tbc_Condutas IsNot Nothing Then tbc_Condutas.Close()
        tbc_Condutas = dbg_Sistema.OpenRecordset(SelectPro, , RecordsetOptionEnum.dbReadOnly)
        If tbc_Condutas.RecordCount > 0 Then
            If MsgBox("Existem condutas para este paciente. Confirma  exclusão ?", vbYesNo + vbQuestion + vbDefaultButton2, "ATENÇÃO") = vbNo Then
                VerificaProntuario = False
                Exit Function
            End If
        End If
        '___________________________________________________________________________________
        TabErr = "Imagens"

        SelectPro = "select * from Imagens where NUMPAC=" & Num
        If tbc_Imagens IsNot Nothing Then tbc_Imagens.Close()
        tbc_Imagens = dbg_Sistema.OpenRecordset(SelectPro, , RecordsetOptionEnum.dbReadOnly)
        If tbc_Imagens.RecordCount > 0 Then
            If MsgBox("Existem imagens para este paciente. Confirma  exclusão ?", vbYesNo + vbQuestion + vbDefaultButton2, "ATENÇÃO") = vbNo Then
                VerificaProntuario = False
                Exit Function
            End If
        End If
        '___________________________________________________________________________________

        Exit Function

' If mdg_TrataErro returns False, the function returns False, so the caller does not mark the
' patient deleted.
Trata_Erro:
        'Trata o erro
        If mdg_TrataErro(Err.Number, Err.Description, TabErr) Then
            ' Retries the statement that failed, such as the OpenRecordset of the current table.
            Resume
        End If
        VerificaProntuario = False

    End Function

    ''' <summary>
    ''' Sets the hover text for the form's buttons, fields, combos and check boxes, one control at a
    ''' time.
    ''' </summary>
    Public Sub ConfiguraToolTipText()

        ToolTip1.SetToolTip(cmd_Anterior, "Move para o cadastro anterior")

        ToolTip1.SetToolTip(cmd_Proximo, "Move para o próximo cadastro")

        ToolTip1.SetToolTip(cmd_Primeiro, "Move para o primeiro cadastro")

        ToolTip1.SetToolTip(cmd_Ultimo, "Move para o último cadastro")

        ToolTip1.SetToolTip(cmd_Prontuario, "Consulta prontuário do Paciente atual")

        ToolTip1.SetToolTip(cmd_OrdNome, "Ordena cadastro por nome")

        ToolTip1.SetToolTip(cmd_OrdCodigo, "Ordena cadastro por código")

        ToolTip1.SetToolTip(cmd_Incluir, "Inclui novo cadastro")

        ToolTip1.SetToolTip(cmd_Modificar, "Modifica cadastro atual")

        ToolTip1.SetToolTip(cmd_Excluir, "Exclui cadastro atual")

        ToolTip1.SetToolTip(cmd_Localizar, "Localiza cadastro")

        ToolTip1.SetToolTip(cmd_Salvar, "Salva cadastro atual")

        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")

        ToolTip1.SetToolTip(cmd_EnvioEmail, "Envia e-mail com cadastro do paciente (solicita antes o endereço)")

        ToolTip1.SetToolTip(cmd_Fechar, "Fecha cadastro")

        ToolTip1.SetToolTip(cmd_ImgFotografia, "Inclui, altera ou exclui fotografia do Paciente atual")

        ToolTip1.SetToolTip(txt_NUMPAC, "Digite o número do Paciente")

        ToolTip1.SetToolTip(txt_DTCPAC, "Digite a data de cadastro do Paciente (dia/mês/ano)")

        ToolTip1.SetToolTip(cbo_MEDPAC, "Escolha o Médico ou Profissional do Paciente")

        ToolTip1.SetToolTip(img_FOTPAC, "Click na fotografia para visualiza-la em tamanho real")

        ToolTip1.SetToolTip(txt_NOMPAC, "Digite o nome do Paciente")

        ToolTip1.SetToolTip(chk_TCTD, "Defina se o TCTD (Termo de concentimento de tratamento de dados) foi assinado pelo Paciente")

        ToolTip1.SetToolTip(cmd_ArquivaTermoTCTD, "Arquiva ou vê TCTD (Termo de concentimento de tratamento de dados) assinado pelo Paciente")

        ToolTip1.SetToolTip(cmd_ImprimeTermoLGPD, "Imprime ou vê Termo de Consentimento para Tratamento de Dados para o Paciente - TCTD")

        ToolTip1.SetToolTip(cbo_ECIPAC, "Escolha o estado civil do Paciente")

        ToolTip1.SetToolTip(cbo_SEXPAC, "Escolha o sexo do Paciente")

        ToolTip1.SetToolTip(cbo_CORPAC, "Escolha o cor do Paciente")

        ToolTip1.SetToolTip(txt_DTNPAC, "Digite a data de nascimento do Paciente (dia/mês/ano)")

        ToolTip1.SetToolTip(txt_PROPAC, "Digite a profissão do Paciente")

        ToolTip1.SetToolTip(txt_CPFPAC, "Digite o CPF do Paciente")

        ToolTip1.SetToolTip(txt_RGGPAC, "Digite a RG do Paciente")

        ToolTip1.SetToolTip(txt_CNSPAC, "Digite o número do CNS (Código Nacional de Saúde) do Paciente")

        ToolTip1.SetToolTip(txt_PAIPAC, "Digite o nome do Responsável (Pai/Mãe) ou nome do Cônjuge (Marido/Esposa) do Paciente")

        ToolTip1.SetToolTip(txt_NACPAC, "Digite a naturalidade/nacionalidade do Paciente")

        ToolTip1.SetToolTip(txt_ENDPAC, "Digite o endereço do Paciente")

        ToolTip1.SetToolTip(cmd_Endereco, "Localiza endereço pelo logradouro digitado ao lado, digitar somente logradouro para esta pesquisa (sem Rua, Avenida,..,etc.)")

        ToolTip1.SetToolTip(txt_BAIPAC, "Digite o nome do bairro onde reside o Paciente")

        ToolTip1.SetToolTip(txt_CIDPAC, "Digite o nome da cidade onde reside o Paciente")

        ToolTip1.SetToolTip(txt_ESTPAC, "Digite a sigla do estado onde reside o Paciente")

        ToolTip1.SetToolTip(txt_CEPPAC, "Digite o número do CEP do local onde reside a Paciente")

        ToolTip1.SetToolTip(cmd_CEP, "Localiza endereço pelo CEP digitado ao lado")

        ToolTip1.SetToolTip(txt_RGCPAC, "Digite o número do registro do Convênio do Paciente")

        ToolTip1.SetToolTip(txt_DVCPAC, "Digite a data de validade do Convênio do Paciente (dia/mês/ano)")

        ToolTip1.SetToolTip(txt_TE1PAC, "Digite o DDD+Telefone (1) do Paciente (só números)")

        ToolTip1.SetToolTip(txt_TE2PAC, "Digite o DDD+Telefone (2) do Paciente (só números)")

        ToolTip1.SetToolTip(txt_FAXPAC, "Digite o número do fax do Paciente")

        ToolTip1.SetToolTip(txt_EMAPAC, "Digite o E-Mail (endereço eletrônico para correspondência) do Paciente")

        ToolTip1.SetToolTip(cmd_Email, "Enviar e-mail para o Paciente")

        ToolTip1.SetToolTip(cbo_NUMIND, "Escolha a Indicaçao do Paciente")

        ToolTip1.SetToolTip(cbo_NUMCON, "Escolha o Convênio/Plano do Paciente")

        ToolTip1.SetToolTip(txt_OBSPAC, "Digite as observações à respeito do Paciente")

        ToolTip1.SetToolTip(txt_DUCPAC, "Data da última consulta do Paciente")

        ToolTip1.SetToolTip(cbo_TUCPAC, "Tipo da última consulta do Paciente (1a Vez, Nova ou Retorno)")

        ToolTip1.SetToolTip(cbo_MUCPAC, "Médico ou Profissional da última consulta")

        ToolTip1.SetToolTip(txt_DTRPAC, "Data prevista de retorno do Paciente")

        ToolTip1.SetToolTip(chk_Obito, "Click para declarar óbito do Paciente")

        ToolTip1.SetToolTip(chk_Cancela, "Click para cancelar Paciente")

    End Sub

    Private Sub cmd_Prontuario_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Prontuario.DoubleClick
    End Sub

End Class
#End Region
