' Loads a patient's clinical record into the form by looking up the patient by name, then opening
' DAO recordsets of histories, conducts and images filtered by patient number. Each loader moves
' to the last row, fills the form variables from it, and updates the list boxes and tab captions.
' The Localizar* methods re-query a recordset that the matching Localiza* method has already
' opened and find one row by its number, so they must not run before it. Further lookups read
' agreement, referral, exam and treatment rows into shared fields such as VALCON, QTDCHS and
' CODTAB, and the last routine builds the guide label from two TISS guide tables.
Partial Public Class frm_Prontuarios2
    Inherits System.Windows.Forms.Form

    Public Function VerificaPaciente(ByRef NOM As String) As Boolean
        Dim NumPac As Integer
        ' Matches the trimmed name exactly, with single quotes doubled so a name like O'Neil
        ' becomes 'O''Neil' in the SQL literal; FiltroPac starts with " and ", so FiltroMed must
        ' supply the leading condition.
        FiltroPac = " and TRIM(NOMPAC) = '" & Replace(Trim(NOM), "'", "''") & "'"
        SelectPac = "select * from Pacientes where " & FiltroMed & FiltroPac
        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectPac)
        ' When several patients share the name, only the first row's NUMPAC is passed on to
        ' LocalizaPaciente.
        If tbc_Pacientes.RecordCount > 0 Then
            NumPac = tbc_Pacientes.Fields("NUMPAC").Value
            LocalizaPaciente(NumPac)
            VerificaPaciente = True
        Else
            ' A miss clears the patient variables, marks the patient as absent and restores the
            ' plain window caption before returning False.
            VariaveisLimpaPaciente()
            EXIPAC = False
            MsgBox("Paciente inexistente !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaPaciente = False
            Me.Text = "Cadastro de Prontuário"
        End If
    End Function

    Public Sub LocalizaProntuarios()
        ' Uses the form-level NumPac, so a patient must already be located; the wait cursor covers
        ' every loader and is reset only after all of them finish.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        OpcoesTipoProcedimento()
        TabelaConveniosHistorico()
        TabelaDiagnosticos()
        LocalizaHistoricos(NumPac)
        LocalizaCondutas(NumPac)
        LocalizaImagens(NumPac)
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Public Function LocalizaHistoricos(ByRef Num As Integer) As Boolean
        SelectHis = "select all * from Historicos Where NUMPAC = " & Trim(Num) & " order by DATHIS"
        ' A dynaset with dbSeeChanges and optimistic locking keeps the histories editable, and
        ' ordering by DATHIS makes MoveLast land on the most recent date.
        tbm_Historicos = dbg_Sistema.OpenRecordset(SelectHis, DAO.RecordsetTypeEnum.dbOpenDynaset, DAO.RecordsetOptionEnum.dbSeeChanges, DAO.LockTypeEnum.dbOptimistic)
        If tbm_Historicos.RecordCount > 0 Then
            ' DAO reports a full RecordCount only after MoveLast, so this move also makes the
            ' count stored below complete.
            tbm_Historicos.MoveLast()
            VariaveisRecuperaHistorico()
            txt_ListaHistoricos.Text = ListaHistoricos()
            SSTab1.TabPages(4).Enabled = True
            LocalizaHistoricos = True
        Else
            ' With no histories, the history tab and the TISS and modify buttons are disabled, so
            ' they cannot act on an empty recordset.
            VariaveisLimpaHistorico()
            txt_ListaHistoricos.Text = ""
            SSTab1.TabPages(4).Enabled = False
            LocalizaHistoricos = False
            cmd_TISS.Enabled = False
            cmd_Modificar.Enabled = False
        End If


        ' After MoveLast the count is exact; on an empty set it is 0, so the caption reads
        ' "Históricos (0)".
        QtdHis = tbm_Historicos.RecordCount
        SSTab1.TabPages.Item(1).Text = "Históricos (" & tbm_Historicos.RecordCount & ")"

    End Function

    ''' <summary>
    ''' Requery picks up rows that other users added or removed since the set was opened. A
    ''' non-negative Num seeks that NUMHIS, and a negative Num asks for the last record through
    ''' EditarUltimoCadastro.
    ''' </summary>
    Public Function LocalizarHistorico(ByRef Num As Integer) As Boolean
        Dim Param As String
        tbm_Historicos.Requery()
        If tbm_Historicos.RecordCount > 0 Then tbm_Historicos.MoveLast()
        If Num >= 0 Then
            If tbm_Historicos.RecordCount <> 0 Then
                Param = "NUMHIS = " & Num
                ' For example, Num = 12 searches "NUMHIS = 12"; when no row matches, the user is
                ' told it was deleted and the last record is edited instead.
                tbm_Historicos.FindFirst(Param)
                If Not tbm_Historicos.NoMatch Then
                    VariaveisRecuperaHistorico()
                    LocalizarHistorico = True
                Else
                    LocalizarHistorico = False
                    MsgBox("Histórico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    EditarUltimoCadastro()
                End If
            Else
                ' When the set has emptied since it was opened, both the deletion message and the
                ' empty message appear in turn.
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

        QtdHis = tbm_Historicos.RecordCount
        SSTab1.TabPages.Item(1).Text = "Históricos (" & tbm_Historicos.RecordCount & ")"

    End Function

    ''' <summary>
    ''' Has no declared return type, so it returns Object, which holds whatever text
    ''' mdg_ListaHistoricos builds for the current NumPac.
    ''' </summary>
    Public Function ListaHistoricos()
        ListaHistoricos = mdg_ListaHistoricos(NumPac)
    End Function

    Public Function LocalizaCondutas(ByRef Num As Integer) As Boolean
        SelectCdt = "select * from Condutas Where NUMPAC = " & Trim(Num) & " order by DATCON"
        ' Conducts are opened with default recordset options, unlike histories and images;
        ' ordering by DATCON puts the latest conduct last.
        tbm_Condutas = dbg_Sistema.OpenRecordset(SelectCdt)
        If tbm_Condutas.RecordCount > 0 Then
            tbm_Condutas.MoveLast()
            VariaveisRecuperaConduta()
            txt_ListaCondutas.Text = ListaCondutas()
            SSTab1.TabPages(5).Enabled = True
            LocalizaCondutas = True
        Else
            VariaveisLimpaConduta()
            txt_ListaCondutas.Text = ""
            SSTab1.TabPages(5).Enabled = False
            LocalizaCondutas = False
        End If
        ' The count is taken after MoveLast when rows exist, so the "Condutas" caption shows the
        ' full total.
        QtdCon = tbm_Condutas.RecordCount
        SSTab1.TabPages.Item(2).Text = "Condutas (" & tbm_Condutas.RecordCount & ")"

    End Function

    Public Function LocalizarConduta(ByRef Num As Integer) As Boolean
        Dim Param As String
        ' Follows the same protocol as LocalizarHistorico: a negative Num selects the last record,
        ' and a missing NUMCON reports a deletion and falls back to the last record.
        tbm_Condutas.Requery()
        If tbm_Condutas.RecordCount > 0 Then tbm_Condutas.MoveLast()
        If Num >= 0 Then
            If tbm_Condutas.RecordCount <> 0 Then
                Param = "NUMCON = " & Num
                tbm_Condutas.FindFirst(Param)
                If Not tbm_Condutas.NoMatch Then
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
        SSTab1.TabPages.Item(2).Text = "Condutas (" & tbm_Condutas.RecordCount & ")"

    End Function

    Public Function ListaCondutas()
        ListaCondutas = mdg_ListaCondutas(NumPac)
    End Function

    Public Function LocalizaImagens(ByRef Num As Integer) As Boolean
        SelectImg = "select * from Imagens Where NUMPAC = " & Trim(Num)
        ' No ORDER BY is given, so MoveLast reaches whichever row the recordset returns last.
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
        SSTab1.TabPages.Item(3).Text = "Imagens (" & tbm_Imagens.RecordCount & ")"
    End Function

    Public Function LocalizarImagem(ByVal Num As Integer) As Boolean
        Dim Param As String
        tbm_Imagens.Requery()
        If tbm_Imagens.RecordCount > 0 Then tbm_Imagens.MoveLast()
        If Num >= 0 Then
            If tbm_Imagens.RecordCount <> 0 Then
                ' Str puts a leading space before non-negative numbers, so 7 gives "NUMIMG =  7",
                ' which DAO criteria accept.
                Param = "NUMIMG = " & Str(Num)
                tbm_Imagens.FindFirst(Param)
                If Not tbm_Imagens.NoMatch Then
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
        SSTab1.TabPages.Item(3).Text = "Imagens (" & tbm_Imagens.RecordCount & ")"

    End Function

    ''' <summary>
    ''' Builds a short agreement label. Active with SIGCON "ABC " and PLACON " X" gives "ABC-X"; an
    ''' empty or null plan gives "ABC"; an inactive row gives SIGCON untrimmed plus " (Inativo)"; no
    ''' row gives "Inexistente".
    ''' </summary>
    Public Function LocalizaConvenioPaciente(ByVal Num As Integer) As String
        SelectCon = "select * from Convenios where NUMCON = " & Trim(Num)
        tbc_Convenios = dbg_Sistema.OpenRecordset(SelectCon)
        If tbc_Convenios.RecordCount > 0 Then
            If tbc_Convenios.Fields("STATUS").Value = True Then
                If Not IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                    ' IIf evaluates both branches, which is acceptable here only because PLACON
                    ' was already checked for null.
                    LocalizaConvenioPaciente = Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "")
                Else
                    LocalizaConvenioPaciente = Trim(tbc_Convenios.Fields("SIGCON").Value)
                End If
            Else
                LocalizaConvenioPaciente = tbc_Convenios.Fields("SIGCON").Value & " (Inativo)"
            End If
        Else
            LocalizaConvenioPaciente = "Inexistente"
        End If
    End Function
    Public Function LocalizaConvenioHistorico(ByVal Num As Integer) As Boolean

        ' Restricted to FiltroMed, so an agreement outside that filter is treated as not found.
        SelectCon = "select * from Convenios where " & FiltroMed & " and NUMCON = " & Trim(Num)
        tbc_Convenios = dbg_Sistema.OpenRecordset(SelectCon)
        If tbc_Convenios.RecordCount > 0 Then

            LocalizaConvenioHistorico = True
            VALCON = tbc_Convenios.Fields("VCOCON").Value
            VALCHS = tbc_Convenios.Fields("VCHCON").Value
            ' VALCON, VALCHS and TABCON are shared with the rest of the form; a null TABCON
            ' becomes 0.
            TABCON = IIf(IsDBNull(tbc_Convenios.Fields("TABCON").Value), 0, tbc_Convenios.Fields("TABCON").Value)
        Else
            LocalizaConvenioHistorico = False
            VALCON = 0.0
            VALCHS = 0.0
            TABCON = 0
            ' Num = -1 means no agreement is selected, so the values are zeroed without warning
            ' the user.
            If Num <> -1 Then
                MsgBox("Convênio excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        End If

    End Function

    Public Function LocalizaIndicacaoPaciente(ByVal Num As Integer) As String
        SelectInd = "select * from Indicacoes where NUMIND = " & Trim(Num)
        tbc_Indicacoes = dbg_Sistema.OpenRecordset(SelectInd)
        If tbc_Indicacoes.RecordCount > 0 Then
            ' Returns the referral's name, or "Inexistente" when the number has no row.
            LocalizaIndicacaoPaciente = tbc_Indicacoes.Fields("NOMIND").Value
        Else
            LocalizaIndicacaoPaciente = "Inexistente"
        End If
    End Function

    Public Function LocalizaExame(ByRef Num As Integer) As Boolean
        ' Exams, clinical treatments and surgical treatments all write the same QTDCHS and CODTAB
        ' fields, so the most recent lookup determines the values later code reads.
        SelectExa = "select * from Exames where " & FiltroEsp & " and NUMEXA = " & Trim(Num)
        tbc_Exames = dbg_Sistema.OpenRecordset(SelectExa)
        If tbc_Exames.RecordCount > 0 Then
            LocalizaExame = True
            QTDCHS = tbc_Exames.Fields("QCHEXA").Value
            ' A null table code becomes 0; when no row is found, QTDCHS and CODTAB are also reset
            ' to 0 so stale values do not survive.
            CODTAB = IIf(IsDBNull(tbc_Exames.Fields("TABEXA").Value), 0, tbc_Exames.Fields("TABEXA").Value)
        Else
            LocalizaExame = False
            QTDCHS = 0.0
            CODTAB = 0
            MsgBox("Exame excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function

    Public Function LocalizaTratClinico(ByRef Num As Integer) As Boolean
        SelectCli = "select * from TratClinicos where " & FiltroEsp & " and NUMCLI = " & Trim(Num)
        tbc_TratClinicos = dbg_Sistema.OpenRecordset(SelectCli)
        If tbc_TratClinicos.RecordCount > 0 Then
            LocalizaTratClinico = True
            QTDCHS = tbc_TratClinicos.Fields("QCHCLI").Value
            CODTAB = IIf(IsDBNull(tbc_TratClinicos.Fields("TABCLI").Value), 0, tbc_TratClinicos.Fields("TABCLI").Value)
        Else
            LocalizaTratClinico = False
            QTDCHS = 0.0
            CODTAB = 0
            MsgBox("Tratamento Clínico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function

    Public Function LocalizaTratCirurgico(ByRef Num As Integer) As Boolean
        SelectCir = "select * from TratCirurgicos where " & FiltroEsp & " and NUMCIR = " & Trim(Num)
        tbc_TratCirurgicos = dbg_Sistema.OpenRecordset(SelectCir)
        If tbc_TratCirurgicos.RecordCount > 0 Then
            LocalizaTratCirurgico = True
            QTDCHS = tbc_TratCirurgicos.Fields("QCHCIR").Value
            CODTAB = IIf(IsDBNull(tbc_TratCirurgicos.Fields("TABCIR").Value), 0, tbc_TratCirurgicos.Fields("TABCIR").Value)
        Else
            LocalizaTratCirurgico = False
            QTDCHS = 0.0
            CODTAB = 0
            MsgBox("Tratamento Cirúrgico excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function

    Sub LocalizarAnamnese()
        ' Fills the shared vag_ search settings read by frm_Localizar: the table, the FiltroEsp
        ' filter, two sort choices given as label, field and code, and the returned fields, with
        ' only one row allowed.
        ReDim vag_ORDPES(1, 3)
        ReDim vag_CAMPES(1)
        vag_TABPES = "Anamneses"
        vag_FILPES = FiltroEsp
        vag_ORDPES(0, 1) = "Número da Anamnese"
        vag_ORDPES(0, 2) = "NUMANA"
        vag_ORDPES(0, 3) = "CN"
        vag_ORDPES(1, 1) = "Título da Anamnese"
        vag_ORDPES(1, 2) = "TITANA"
        vag_ORDPES(1, 3) = "A"
        vag_CAMPES(0) = "NUMANA"
        vag_CAMPES(1) = "TITANA"
        vag_MULPES = False
        ' The return slot is preset to -1 so that a search closed without a choice leaves it
        ' negative and nothing is inserted.
        vag_RETPES(0) = -1
        mdg_LerFormulario(frm_Localizar, 1, 9)
        If vag_RETPES(0) >= 0 Then
            LocalizaAnamnese(vag_RETPES(0))
        End If
    End Sub

    Sub LocalizaAnamnese(ByRef Num As Object)
        ' Num is concatenated as it arrives, so it must already hold a numeric value for the
        ' criteria to parse.
        SelectAna = "select * from Anamneses where " & FiltroEsp & " and NUMANA =" & Num
        tbc_Anamneses = dbg_Sistema.OpenRecordset(SelectAna)
        If tbc_Anamneses.RecordCount > 0 Then
            ' Focus comes first so that setting SelectedText inserts the anamnesis text at the
            ' caret, replacing any selection, followed by a line break.
            txt_TEXHIS.Focus()
            txt_TEXHIS.SelectedText = tbc_Anamneses.Fields("TEXANA").Value + Chr(13) + Chr(10)
        Else
            MsgBox("Anamnese excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    Sub LocalizaGuias(ByRef Num As Integer)
        ' Reads the consultation guide and the fee guide linked to one history number; only the
        ' first row of each is shown.
        SelectGuiaConsulta = "select all * from GuiaConsultaTISS where NumeroHistorico=" & Num
        tbc_GuiaConsulta = dbg_Sistema.OpenRecordset(SelectGuiaConsulta)

        SelectGuiaHonorarios = "select all * from GuiaHonorariosTISS where NumeroHistorico=" & Num
        tbc_GuiaHonorarios = dbg_Sistema.OpenRecordset(SelectGuiaHonorarios)

        lbl_Guias.Text = ""

        ' For example, consultation guide 123 with batch 5 and fee guide 456 with batch 0 give
        ' "123(5) e 456"; a null or zero batch adds nothing.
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
            ' When only a fee guide exists, the label starts with it alone; with neither guide the
            ' label stays empty.
            If tbc_GuiaHonorarios.RecordCount > 0 Then
                lbl_Guias.Text = tbc_GuiaHonorarios.Fields("NumeroGuia").Value
                If Not IsDBNull(tbc_GuiaHonorarios.Fields("NumeroLote").Value) Then
                    lbl_Guias.Text = IIf(tbc_GuiaHonorarios.Fields("NumeroLote").Value <> 0, lbl_Guias.Text & "(" & tbc_GuiaHonorarios.Fields("NumeroLote").Value & ")", lbl_Guias.Text)
                End If
            End If
        End If
    End Sub
End Class
