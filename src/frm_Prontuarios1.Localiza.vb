Partial Public Class frm_Prontuarios1
    Inherits System.Windows.Forms.Form

#Region "Tratamento Do Historico"

    ''' <summary>
    ''' Returns True when the patient has at least one history. The opened recordset stays in
    ''' tbm_Historicos, so LocalizarHistorico depends on this having run first.
    ''' </summary>
    Public Function LocalizaHistoricos(ByRef Num As Integer) As Boolean
        'FUNÇÃO QUE LOCALIZA TODOS OS HISTÓRICOS DE UM PACIENTE PARA POSTERIOR TRATAMENTO
        'Num = Numero do paciente

        SelectHis = "select all * from Historicos Where NUMPAC = " & Trim(CStr(Num)) & " order by DATHIS"

        ' Opens an updatable dynaset with optimistic locking, so rows are locked only while an
        ' edit is being saved.
        tbm_Historicos = dbg_Sistema.OpenRecordset(SelectHis, DAO.RecordsetTypeEnum.dbOpenDynaset, DAO.RecordsetOptionEnum.dbInconsistent, DAO.LockTypeEnum.dbOptimistic)

        If tbm_Historicos.RecordCount > 0 Then
            ' A DAO dynaset's RecordCount only covers the records visited so far. MoveLast fills
            ' it in, so the count on the Históricos tab is the full count. Because of the DATHIS
            ' ordering, it also makes the most recent history the one loaded into the form.
            tbm_Historicos.MoveLast()
            VariaveisRecuperaHistorico()
            ' The text list is built from NumPac, not from Num, so NumPac must already hold this
            ' same patient for the list to match the recordset.
            txt_ListaHistoricos.Text = CStr(ListaHistoricos())
            SSTab1.TabPages(4).Enabled = True
            LocalizaHistoricos = True
        Else
            VariaveisLimpaHistorico()
            txt_ListaHistoricos.Text = ""
            SSTab1.TabPages(4).Enabled = False
            LocalizaHistoricos = False
            ' With no history there is nothing for these buttons to act on. This branch only
            ' disables them; re-enabling happens elsewhere.
            cmd_TISS.Enabled = False
            cmd_Modificar.Enabled = False
        End If

        QtdHis = tbm_Historicos.RecordCount
        SSTab1.TabPages(1).Text = "Históricos (" & CStr(tbm_Historicos.RecordCount) & ")"
    End Function

    ''' <summary>
    ''' Requeries the recordset opened by LocalizaHistoricos so that changes by other users show up.
    ''' Num &gt;= 0 seeks the history with that NUMHIS; a negative Num skips the search and calls
    ''' EditarUltimoCadastro when any history exists. Returns True only when a record was loaded or
    ''' that fallback ran.
    ''' </summary>
    Public Function LocalizarHistorico(ByRef Num As Integer) As Boolean
        'FUNÇÃO QUE LOCALIZA UM DETERMINADO RETORNO NA TABELA
        'Num = Numero do Historico Localizado

        tbm_Historicos.Requery()

        ' With Num >= 0 there are three outcomes. A match loads it; no match warns and falls back
        ' to EditarUltimoCadastro; an empty table clears the fields.
        If Num >= 0 Then
            If tbm_Historicos.RecordCount <> 0 Then
                Dim Localizar As String

                Localizar = "NUMHIS = " & CStr(Num)

                ' FindFirst searches the whole recordset from the start. NoMatch then tells
                ' whether the history is still there after the requery.
                tbm_Historicos.FindFirst(Localizar)
                If tbm_Historicos.NoMatch = False Then
                    VariaveisRecuperaHistorico()
                    LocalizarHistorico = True
                Else
                    LocalizarHistorico = False
                    MsgBox("Histórico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    EditarUltimoCadastro()
                End If

            Else
                LocalizarHistorico = False
                VariaveisLimpaHistorico()
                MsgBox("Histórico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                MsgBox("Não há nenhum histórico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        Else
            If tbm_Historicos.RecordCount = 0 Then
                LocalizarHistorico = False
                VariaveisLimpaHistorico()
                MsgBox("Não há nenhum histórico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Else
                LocalizarHistorico = True
                EditarUltimoCadastro()
            End If

        End If

        ' After Requery, RecordCount may cover only part of the rows. A clone is moved to the end
        ' to get the real total, which leaves the current record on tbm_Historicos where FindFirst
        ' put it.
        If tbm_Historicos.RecordCount > 0 Then
            Dim Contagem As DAO.Recordset = tbm_Historicos.Clone()
            Contagem.MoveLast()
            QtdHis = Contagem.RecordCount
            Contagem.Close()
        Else
            QtdHis = 0
        End If
        SSTab1.TabPages(1).Text = "Históricos (" & CStr(QtdHis) & ")"

    End Function

    ''' <summary>
    ''' Has no declared return type, so it returns Object. The callers convert it with CStr.
    ''' </summary>
    Public Function ListaHistoricos()
        ListaHistoricos = mdg_ListaHistoricos(CInt(NumPac), Nothing, Nothing, True)
    End Function

#End Region

#Region "Tratamento Das Condutas"


    ''' <summary>
    ''' Works like LocalizaHistoricos for conducts: it loads the latest conduct by DATCON, counts
    ''' the rows and toggles tab 5. It does not touch the TISS or Modificar buttons.
    ''' </summary>
    Public Function LocalizaCondutas(ByRef Num As Integer) As Boolean
        'FUNÇÃO QUE LOCALIZA TODAS AS CONDUTAS DE UM PACIENTE PARA POSTERIOR TRATAMENTO
        'Num = Numero do Paciente

        SelectCdt = "select * from Condutas Where NUMPAC = " & Trim(CStr(Num)) & " order by DATCON"

        ' Conduct records are never edited here, but the Condutas tab deletes through this recordset.
        tbm_Condutas = dbg_Sistema.OpenRecordset(SelectCdt)

        If tbm_Condutas.RecordCount > 0 Then
            tbm_Condutas.MoveLast()
            VariaveisRecuperaConduta()
            txt_ListaCondutas.Text = CStr(ListaCondutas())
            SSTab1.TabPages(5).Enabled = True
            LocalizaCondutas = True
        Else
            VariaveisLimpaConduta()
            txt_ListaCondutas.Text = ""
            SSTab1.TabPages(5).Enabled = False
            LocalizaCondutas = False
        End If

        QtdCon = tbm_Condutas.RecordCount
        SSTab1.TabPages(2).Text = "Condutas (" & CStr(tbm_Condutas.RecordCount) & ")"

    End Function

    ''' <summary>
    ''' Same flow as LocalizarHistorico, applied to tbm_Condutas and its NUMCON key.
    ''' </summary>
    Public Function LocalizarConduta(ByRef Num As Integer) As Boolean
        'FUNÇÃO QUE LOCALIZA UMA DETERMINADA CONDUTA NA TABELA
        'Num = Numero da Conduta Localizada

        tbm_Condutas.Requery()
        ' MoveLast right after Requery makes RecordCount exact for the branches and the caption
        ' below. FindFirst then moves the cursor to the record that was asked for.
        If tbm_Condutas.RecordCount > 0 Then tbm_Condutas.MoveLast()

        If Num >= 0 Then

            If tbm_Condutas.RecordCount <> 0 Then
                Dim Localizar As String

                Localizar = "NUMCON = " & CStr(Num)

                tbm_Condutas.FindFirst(Localizar)
                If tbm_Condutas.NoMatch = False Then
                    VariaveisRecuperaConduta()
                    LocalizarConduta = True
                Else
                    LocalizarConduta = False
                    MsgBox("Conduta excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    EditarUltimoCadastro()
                End If

            Else
                LocalizarConduta = False
                VariaveisLimpaConduta()
                MsgBox("Conduta excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                MsgBox("Não há nenhuma conduta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        Else
            If tbm_Condutas.RecordCount = 0 Then
                LocalizarConduta = False
                VariaveisLimpaConduta()
                MsgBox("Não há nenhuma conduta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Else
                LocalizarConduta = True
                EditarUltimoCadastro()
            End If

        End If

        QtdCon = tbm_Condutas.RecordCount
        SSTab1.TabPages(2).Text = "Condutas (" & CStr(tbm_Condutas.RecordCount) & ")"

    End Function

    Public Function ListaCondutas()
        ListaCondutas = mdg_ListaCondutas(CInt(NumPac), Nothing, Nothing, True)
    End Function
#End Region

#Region "Tratamento das imagens"


    ''' <summary>
    ''' Loads the patient's images with no ORDER BY, so the record loaded after MoveLast is simply
    ''' the last one returned. No text list is built and no tab is enabled or disabled.
    ''' </summary>
    Public Function LocalizaImagens(ByRef Num As Integer) As Boolean
        'FUNÇÃO QUE LOCALIZA TODAS AS IMAGENS DE UM PACIENTE PARA POSTERIOR TRATAMENTO
        'Num = Numero do Paciente

        SelectImg = "select * from Imagens Where NUMPAC = " & Trim(CStr(Num))

        ' dbSeeChanges makes DAO raise a runtime error if another user changes a record that is
        ' being edited through this recordset.
        tbm_Imagens = dbg_Sistema.OpenRecordset(SelectImg, DAO.RecordsetTypeEnum.dbOpenDynaset, DAO.RecordsetOptionEnum.dbSeeChanges, DAO.LockTypeEnum.dbOptimistic)

        If tbm_Imagens.RecordCount > 0 Then
            tbm_Imagens.MoveLast()
            VariaveisRecuperaImagem()
            LocalizaImagens = True
        Else
            VariaveisLimpaImagem()
            LocalizaImagens = False
        End If

        QtdImg = tbm_Imagens.RecordCount
        SSTab1.TabPages(3).Text = "Imagens (" & CStr(tbm_Imagens.RecordCount) & ")"

    End Function

    ''' <summary>
    ''' Same flow as LocalizarConduta for images, except that Num is passed ByVal, so the caller's
    ''' variable is never changed.
    ''' </summary>
    Public Function LocalizarImagem(ByVal Num As Integer) As Boolean
        'FUNÇÃO QUE LOCALIZA UMA DETERMINADA IMAGEM NA TABELA
        'Num = Numero da Imagem Localizada

        tbm_Imagens.Requery()
        If tbm_Imagens.RecordCount > 0 Then tbm_Imagens.MoveLast()

        If Num >= 0 Then
            If tbm_Imagens.RecordCount <> 0 Then
                Dim Localizar As String

                ' Str puts a leading space before a non-negative number. With Num = 7 the filter
                ' becomes "NUMIMG =  7", which is still a valid criterion.
                Localizar = "NUMIMG = " & Str(Num)

                tbm_Imagens.FindFirst(Localizar)
                If tbm_Imagens.NoMatch = False Then
                    VariaveisRecuperaImagem()
                    LocalizarImagem = True
                Else
                    LocalizarImagem = False
                    MsgBox("Imagem excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    EditarUltimoCadastro()
                End If
            Else
                LocalizarImagem = False
                VariaveisLimpaImagem()
                MsgBox("Imagem excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                MsgBox("Não há nenhuma imagem cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        Else
            If tbm_Imagens.RecordCount = 0 Then
                LocalizarImagem = False
                VariaveisLimpaImagem()
                MsgBox("Não há nenhuma imagem cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Else
                LocalizarImagem = True
                EditarUltimoCadastro()
            End If
        End If

        QtdImg = tbm_Imagens.RecordCount
        SSTab1.TabPages(3).Text = "Imagens (" & CStr(tbm_Imagens.RecordCount) & ")"

    End Function


#End Region

    ''' <summary>
    ''' Builds a display label for an insurer. For SIGCON "ABC" and PLACON "X" it returns "ABC-X". A
    ''' null or blank PLACON gives "ABC". An inactive insurer gives "ABC (Inativo)" with no
    ''' trimming, and a missing one gives "Inexistente".
    ''' </summary>
    Public Function LocalizaConvenioPaciente(ByVal Num As Integer) As String
        'Função que localiza o convênio de um determinado paciente
        'Num = Numero do Convenio do Paciente

        SelectCon = "select * from Convenios where NUMCON = " & Trim(CStr(Num))

        tbc_Convenios = dbg_Sistema.OpenRecordset(SelectCon, , DAO.RecordsetOptionEnum.dbReadOnly)

        If tbc_Convenios.RecordCount > 0 Then
            ' STATUS is compared directly with True, so a null STATUS does not count as active.
            If tbc_Convenios("STATUS").Value = True Then
                If IsDBNull(tbc_Convenios("PLACON").Value) = False Then

                    LocalizaConvenioPaciente = Trim(CStr(tbc_Convenios("SIGCON").Value)) & IIf(Trim(CStr(tbc_Convenios("PLACON").Value)) <> "", "-" & Trim(CStr(tbc_Convenios("PLACON").Value)), "")

                Else
                    LocalizaConvenioPaciente = Trim(CStr(tbc_Convenios("SIGCON").Value))

                End If
            Else
                LocalizaConvenioPaciente = tbc_Convenios("SIGCON").Value & " (Inativo)"
            End If
        Else
            LocalizaConvenioPaciente = "Inexistente"
        End If

    End Function

    ''' <summary>
    ''' Looks the insurer up only within FiltroMed and leaves its values in the shared fields
    ''' VALCON, VALCHS and TABCON. When nothing is found those fields are reset to 0, so values from
    ''' an earlier insurer do not carry over.
    ''' </summary>
    Public Function LocalizaConvenioHistorico(ByVal Num As Integer) As Boolean
        'Função que localiza o convênio de um determinado paciente relativo a um determinado histórico
        'Num = Numero do Convenio do Paciente

        SelectCon = "select * from Convenios where " & _
                    FiltroMed & _
                    " and NUMCON = " & Trim(CStr(Num))

        tbc_Convenios = dbg_Sistema.OpenRecordset(SelectCon, , DAO.RecordsetOptionEnum.dbReadOnly)

        If tbc_Convenios.RecordCount > 0 Then
            LocalizaConvenioHistorico = True
            VALCON = tbc_Convenios("VCOCON").Value
            VALCHS = tbc_Convenios("VCHCON").Value
            ' A null TABCON is stored as 0, which is the same value the not-found branch uses.
            TABCON = IIf(IsDBNull(tbc_Convenios("TABCON").Value), 0, tbc_Convenios("TABCON").Value)
        Else
            LocalizaConvenioHistorico = False
            VALCON = 0
            VALCHS = 0
            TABCON = 0
            ' Num = -1 stands for "no insurer chosen", so the missing row is expected and no
            ' warning is shown.
            If Num <> -1 Then
                MsgBox("Convênio excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns NOMIND for the referral, or "Inexistente" when no row has that number.
    ''' </summary>
    Public Function LocalizaIndicacaoPaciente(ByVal Num As Integer) As String
        'Função que localiza a indicacao de um determinado paciente
        'Num = Numero da Indicacao do Paciente

        SelectInd = "select * from Indicacoes where NUMIND = " & _
                    Trim(CStr(Num))

        tbc_Indicacoes = dbg_Sistema.OpenRecordset(SelectInd, , DAO.RecordsetOptionEnum.dbReadOnly)

        If tbc_Indicacoes.RecordCount > 0 Then
            LocalizaIndicacaoPaciente = tbc_Indicacoes("NOMIND").Value
        Else
            LocalizaIndicacaoPaciente = "Inexistente"
        End If

    End Function

#Region "TABELA DE EXAMES"
    ''' <summary>
    ''' Limits the search to FiltroEsp. On success it stores the exam's QCHEXA and TABEXA in QTDCHS
    ''' and CODTAB; on failure it sets both to 0. The exam and treatment lookups below share these
    ''' two fields, so whichever runs last decides their values.
    ''' </summary>
    Public Function LocalizaExame(ByRef Num As Integer) As Boolean
        'FUNÇÃO QUE LOCALIZA UM DETERMINADO EXAME NA TABELA
        'Num = Numero do Exame Localizado

        SelectExa = "select * from Exames where " & _
                     FiltroEsp & _
                     " and NUMEXA = " & Trim(CStr(Num))

        tbc_Exames = dbg_Sistema.OpenRecordset(SelectExa, , DAO.RecordsetOptionEnum.dbReadOnly)

        If tbc_Exames.RecordCount > 0 Then
            LocalizaExame = True
            QTDCHS = tbc_Exames("QCHEXA").Value
            CODTAB = IIf(IsDBNull(tbc_Exames("TABEXA").Value), 0, tbc_Exames("TABEXA").Value)
        Else
            LocalizaExame = False
            QTDCHS = 0
            CODTAB = 0
            MsgBox("Exame excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function

    ''' <summary>
    ''' Same pattern as LocalizaExame, reading QCHCLI and TABCLI from TratClinicos.
    ''' </summary>
    Public Function LocalizaTratClinico(ByRef Num As Integer) As Boolean
        'FUNÇÃO QUE LOCALIZA UM DETERMINADO TRATAMENTO CLINICO NA TABELA
        'Num = Numero do tratamento Clínico Localizado

        SelectCli = "select * from TratClinicos where " & _
                    FiltroEsp & _
                    " and NUMCLI = " & Trim(CStr(Num))

        tbc_TratClinicos = dbg_Sistema.OpenRecordset(SelectCli, , DAO.RecordsetOptionEnum.dbReadOnly)

        If tbc_TratClinicos.RecordCount > 0 Then
            LocalizaTratClinico = True
            QTDCHS = tbc_TratClinicos("QCHCLI").Value
            CODTAB = IIf(IsDBNull(tbc_TratClinicos("TABCLI").Value), 0, tbc_TratClinicos("TABCLI").Value)
        Else
            LocalizaTratClinico = False
            QTDCHS = 0
            CODTAB = 0
            MsgBox("Tratamento Clínico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function

    ''' <summary>
    ''' Same pattern as LocalizaExame, reading QCHCIR and TABCIR from TratCirurgicos.
    ''' </summary>
    Public Function LocalizaTratCirurgico(ByRef Num As Integer) As Boolean
        'FUNÇÃO QUE LOCALIZA UM DETERMINADO TRATAMENTO CIRÚRGICO NA TABELA
        'Num = Numero do tratamento Cirúrgico Localizado

        SelectCir = "select * from TratCirurgicos where " & _
                    FiltroEsp & _
                    " and NUMCIR = " & Trim(CStr(Num))

        tbc_TratCirurgicos = dbg_Sistema.OpenRecordset(SelectCir, , DAO.RecordsetOptionEnum.dbReadOnly)

        If tbc_TratCirurgicos.RecordCount > 0 Then
            LocalizaTratCirurgico = True
            QTDCHS = tbc_TratCirurgicos("QCHCIR").Value
            CODTAB = IIf(IsDBNull(tbc_TratCirurgicos("TABCIR").Value), 0, tbc_TratCirurgicos("TABCIR").Value)
        Else
            LocalizaTratCirurgico = False
            QTDCHS = 0
            CODTAB = 0
            MsgBox("Tratamento Cirúrgico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function

#End Region

    ''' <summary>
    ''' Sets up the shared vag_* search state for frm_Localizar, then opens it through
    ''' mdg_LerFormulario. If a result comes back, it pastes that anamnesis into the history text.
    ''' </summary>
    Public Sub LocalizarAnamnese()
        'SUB QUE LOCALIZA UMA DETERMINADA ANAMNESE NA TABELA

        ReDim vag_ORDPES(1, 3) 'Ordem dos Argumentos da Matriz vag_ORDPES()
        ' Each vag_ORDPES row holds a display caption, the field to search on and a code passed
        ' through as given. vag_CAMPES lists the fields the search hands back.
        ReDim vag_CAMPES(1) 'Vetores com os nomes dos campos da tabela
        vag_TABPES = "Anamneses"
        vag_FILPES = FiltroEsp

        'Ordem da Pesquisa

        vag_ORDPES(0, 1) = "Número da Anamnese"

        vag_ORDPES(0, 2) = "NUMANA"

        vag_ORDPES(0, 3) = "CN"

        vag_ORDPES(1, 1) = "Título da Anamnese"

        vag_ORDPES(1, 2) = "TITANA"

        vag_ORDPES(1, 3) = "A"

        ' Campos para Retorno

        vag_CAMPES(0) = "NUMANA"

        vag_CAMPES(1) = "TITANA"

        vag_MULPES = False ' Retorna Valor em Array

        ' -1 marks "nothing chosen". If the search form leaves it at -1, no anamnesis is inserted.
        vag_RETPES(0) = -1 ' Recebera campos de retorno

        mdg_LerFormulario(frm_Localizar, 1, 9)

        If vag_RETPES(0) >= 0 Then LocalizaAnamnese(vag_RETPES(0))

    End Sub

    ''' <summary>
    ''' Inserts the anamnesis text at the caret in txt_TEXHIS and adds a line break. Focus comes
    ''' first so that SelectedText replaces the current selection, or inserts at the caret when
    ''' nothing is selected.
    ''' </summary>
    Public Sub LocalizaAnamnese(ByRef Num As Object)
        'FUNÇÃO QUE LOCALIZA UMA DETERMINADA ANAMNESE NA TABELA
        'Num = Numero da Anamnese Localizada

        SelectAna = "select * from Anamneses where " & _
                    FiltroEsp & _
                    " and NUMANA =" & Num

        tbc_Anamneses = dbg_Sistema.OpenRecordset(SelectAna, , DAO.RecordsetOptionEnum.dbReadOnly)

        If tbc_Anamneses.RecordCount > 0 Then
            txt_TEXHIS.Focus()
            txt_TEXHIS.SelectedText = tbc_Anamneses("TEXANA").Value + Chr(13) + Chr(10)
        Else
            MsgBox("Anamnese excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' Shows the TISS guide numbers for a history in lbl_Guias, using only the first row of each
    ''' guide table. A lot number is added in parentheses when it is not null and not 0. For
    ''' example, consultation guide 123 with lot 5 and fee guide 456 with lot 0 give "123(5) e 456".
    ''' </summary>
    Public Sub LocalizaGuias(ByRef Num As Integer)

        SelectGuiaConsulta = "select all * from GuiaConsultaTISS where NumeroHistorico=" & Num
        tbc_GuiaConsulta = dbg_Sistema.OpenRecordset(SelectGuiaConsulta)

        SelectGuiaHonorarios = "select all * from GuiaHonorariosTISS where NumeroHistorico=" & Num
        tbc_GuiaHonorarios = dbg_Sistema.OpenRecordset(SelectGuiaHonorarios)
        ' The label is cleared first, so a history with no guides shows an empty label rather than
        ' the previous history's guides.
        lbl_Guias.Text = ""
        If tbc_GuiaConsulta.RecordCount > 0 Then

            lbl_Guias.Text = tbc_GuiaConsulta.Fields("NumeroGuia").Value
            If Not IsDBNull(tbc_GuiaConsulta.Fields("NumeroLote").Value) Then
                lbl_Guias.Text = IIf(tbc_GuiaConsulta.Fields("NumeroLote").Value <> 0, lbl_Guias.Text & "(" & tbc_GuiaConsulta.Fields("NumeroLote").Value & ")", lbl_Guias.Text)
            End If

            If tbc_GuiaHonorarios.RecordCount > 0 Then

                lbl_Guias.Text = lbl_Guias.Text & " e " & tbc_GuiaHonorarios.Fields("NumeroGuia").Value
                If Not IsDBNull(tbc_GuiaHonorarios.Fields("NumeroLote").Value) Then
                    lbl_Guias.Text = IIf(tbc_GuiaHonorarios.Fields("NumeroLote").Value <> 0, lbl_Guias.Text & "(" & tbc_GuiaHonorarios.Fields("NumeroLote").Value & ")", lbl_Guias.Text)
                End If

            End If
        Else
            ' With no consultation guide, the fee guide is shown on its own, without the " e "
            ' separator.
            If tbc_GuiaHonorarios.RecordCount > 0 Then

                lbl_Guias.Text = tbc_GuiaHonorarios.Fields("NumeroGuia").Value

                If Not IsDBNull(tbc_GuiaHonorarios.Fields("NumeroLote").Value) Then
                    lbl_Guias.Text = IIf(tbc_GuiaHonorarios.Fields("NumeroLote").Value <> 0, lbl_Guias.Text & "(" & tbc_GuiaHonorarios.Fields("NumeroLote").Value & ")", lbl_Guias.Text)
                End If
            End If
        End If

    End Sub
End Class
