' Drives the patient form through browsing, inclusion and alteration. The Habilita* methods switch
' controls on the form and on frmMDI_Sistema according to operacao ("" while browsing, "inclusão"
' or "alteração" while editing), the consent-term (TCTD) state and the excluded, óbito and
' cancelled flags. Navigation rebuilds SelectMan from SelectGer, FiltroMedPac, a key filter and
' OrderBy, then reopens tbm_Pacientes read-only through ReabrePacientes. EditarIncluirCadastro or
' EditarModificarCadastro opens an operation, and EditarSalvarCadastro or EditarCancelarCadastro
' closes it, clearing operacao and refreshing the controls. NUMANT holds the patient shown before
' the operation so that a cancel can return to it.
Imports VB = Microsoft.VisualBasic
Imports System.Text
Imports System.Data.OleDb
Imports System.Reflection
Imports DAO
Partial Friend Class frm_Pacientes
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' CON is a String, but callers pass Boolean values. With VB's implicit conversions it arrives
    ''' as "True" or "False" and turns back into a Boolean when assigned to Enabled.
    ''' </summary>
    Public Sub HabilitaObjetosdeDados2(ByRef CON As String)
        '
        ' identifica se o TEMO TCTD esta assinado
        '
        IIf(chk_TCTD.Checked = True And vag_ACTCTD = True Or txt_DTCPAC.Value < vag_DTLGPD, CON = True, CON = False)
        ' And binds tighter than Or. The photo shows when the term is checked and vag_ACTCTD
        ' holds, or when the registration date is before vag_DTLGPD, whatever the term's state.
        If chk_TCTD.Checked = True And vag_ACTCTD = True Or txt_DTCPAC.Value < vag_DTLGPD Then
            lbl_Fotografia.Visible = True
            img_FOTPAC.Visible = True
            ' The photo button follows CON only while the photo is shown; a hidden photo always
            ' leaves it disabled.
            cmd_ImgFotografia.Enabled = CON
        Else
            lbl_Fotografia.Visible = False
            img_FOTPAC.Visible = False
            cmd_ImgFotografia.Enabled = False
        End If
        cbo_ECIPAC.Enabled = CON

        cbo_SEXPAC.Enabled = CON
        cbo_CORPAC.Enabled = CON
        txt_DTNPAC.Enabled = CON
        txt_PROPAC.Enabled = CON

        txt_CPFPAC.Enabled = CON
        txt_RGGPAC.Enabled = CON
        txt_CNSPAC.Enabled = CON

        txt_PAIPAC.Enabled = CON
        txt_NACPAC.Enabled = CON

        txt_ENDPAC.Enabled = CON
        ' The address lookup button stays disabled whatever CON is, and so does the CEP lookup
        ' button below.
        cmd_Endereco.Enabled = False
        txt_BAIPAC.Enabled = CON
        txt_CIDPAC.Enabled = CON
        txt_ESTPAC.Enabled = CON
        txt_CEPPAC.Enabled = CON
        cmd_CEP.Enabled = False
        txt_TE1PAC.Enabled = CON
        txt_TE2PAC.Enabled = CON
        txt_FAXPAC.Enabled = CON
        txt_EMAPAC.Enabled = CON

        cbo_NUMIND.Enabled = CON
        cbo_NUMCON.Enabled = CON
        txt_RGCPAC.Enabled = CON
        txt_DVCPAC.Enabled = CON

        txt_OBSPAC.Enabled = CON

        txt_DUCPAC.Enabled = CON
        cbo_TUCPAC.Enabled = CON
        cbo_MUCPAC.Enabled = CON
        txt_DTRPAC.Enabled = CON
        chk_Obito.Enabled = CON
        ' A patient marked as óbito keeps the cancel checkbox locked even while editing.
        chk_Cancela.Enabled = IIf(chk_Obito.CheckState = CheckState.Checked, False, CON)
    End Sub
    Public Sub HabilitaObjetosOrdem(ByRef CON As String)
        If CON Then
            ' Only the button for the other ordering stays usable. For example, OrderBy "NUMPAC"
            ' disables the by-number button and leaves the by-name one enabled.
            Select Case OrderBy
                Case "NUMPAC"
                    cmd_OrdCodigo.Enabled = False
                    cmd_OrdNome.Enabled = True
                Case "NOMPAC"
                    cmd_OrdCodigo.Enabled = True
                    cmd_OrdNome.Enabled = False
                Case Else
                    cmd_OrdCodigo.Enabled = True
                    cmd_OrdNome.Enabled = True
            End Select
        Else
            cmd_OrdCodigo.Enabled = CON
            cmd_OrdNome.Enabled = CON
        End If
    End Sub
    Public Sub HabilitaObjetosProntuario(ByRef CON As String)
        cmd_Prontuario.Enabled = CON
    End Sub
    Public Sub HabilitaObjetosImagens(ByRef CON As String)
        cmd_ImgFotografia.Enabled = CON
        lbl_FotografiaMsg.Visible = CON
    End Sub
    ''' <summary>
    ''' Sets the form and MDI commands for an excluded or active record. For an excluded record, the
    ''' delete button becomes "&amp;Recuperar", and modifying and the prontuário are locked.
    ''' </summary>
    Private Sub HabilitaExcluido()
        If chk_Excluido.CheckState = CheckState.Checked Then
            chk_Excluido.Visible = True
            chk_Obito.Visible = False
            chk_Cancela.Visible = False
            cmd_Modificar.Enabled = False
            cmd_Excluir.Text = "&Recuperar"
            ToolTip1.SetToolTip(cmd_Excluir, "Recupera cadastro atual")
            cmd_Prontuario.Enabled = False

            frmMDI_Sistema.ToolStripButtonModifica.Enabled = False
            frmMDI_Sistema.ToolStripButtonExclui.ToolTipText = "Recupera cadastro"
            frmMDI_Sistema.ToolStripButtonProntuario.Enabled = False
            frmMDI_Sistema.mnu_EdiMod.Enabled = False
            frmMDI_Sistema.mnu_ArqPro.Enabled = False
        Else
            chk_Excluido.Visible = False
            chk_Obito.Visible = True
            chk_Cancela.Visible = True
            cmd_Modificar.Enabled = True
            cmd_Excluir.Text = "&Excluir"
            ToolTip1.SetToolTip(cmd_Excluir, "Exclui cadastro atual")
            cmd_Prontuario.Enabled = True

            frmMDI_Sistema.ToolStripButtonModifica.Enabled = True
            frmMDI_Sistema.ToolStripButtonExclui.ToolTipText = "Exclui cadastro"
            frmMDI_Sistema.ToolStripButtonProntuario.Enabled = True
            frmMDI_Sistema.mnu_EdiMod.Enabled = True
            frmMDI_Sistema.mnu_ArqPro.Enabled = True
        End If
        If chk_Excluido.CheckState = CheckState.Checked Or chk_Obito.CheckState = CheckState.Checked Or chk_Cancela.CheckState = CheckState.Checked Then
            ' These checks run in order, so the last true one wins. With both Óbito and Cancelado
            ' checked, the status reads "Cancelado".
            If chk_Excluido.CheckState = CheckState.Checked Then txt_Status.Text = "Excluído"
            If chk_Obito.CheckState = CheckState.Checked Then txt_Status.Text = "Óbito"
            If chk_Cancela.CheckState = CheckState.Checked Then txt_Status.Text = "Cancelado"
            txt_Status.Visible = True
            ' The MDI delete button and menu go off whenever any status shows, Excluído included.
            ' Recovery is left to cmd_Excluir.
            frmMDI_Sistema.ToolStripButtonExclui.Enabled = False
            frmMDI_Sistema.mnu_EdiExc.Enabled = False
        Else
            txt_Status.Visible = False
            frmMDI_Sistema.ToolStripButtonExclui.Enabled = True
            frmMDI_Sistema.mnu_EdiExc.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Óbito and Cancelado exclude each other: a checked one locks the other. Each is editable only
    ''' while operacao is non-empty.
    ''' </summary>
    Private Sub HabilitaCanceladoObito()
        If chk_Obito.CheckState = CheckState.Checked Then
            chk_Cancela.Enabled = False
        Else
            chk_Cancela.Enabled = IIf(operacao <> "", True, False)
        End If
        If chk_Cancela.CheckState = CheckState.Checked Then
            chk_Obito.Enabled = False
        Else
            chk_Obito.Enabled = IIf(operacao <> "", True, False)
        End If
        ' A cancelled record that is also excluded keeps cmd_Excluir available, so it can be
        ' recovered. An óbito record never has it, and no record has it during an operation.
        If chk_Obito.CheckState = CheckState.Checked Or (chk_Cancela.CheckState = CheckState.Checked And chk_Excluido.CheckState <> CheckState.Checked) Then
            cmd_Excluir.Enabled = False
        Else
            cmd_Excluir.Enabled = IIf(operacao <> "", False, True)
        End If
        ' This repeats the status logic of HabilitaExcluido, but ties the MDI delete to browsing.
        ' Because the save and cancel paths call this method last, its result is the one that
        ' stays.
        If chk_Excluido.CheckState = CheckState.Checked Or chk_Obito.CheckState = CheckState.Checked Or chk_Cancela.CheckState = CheckState.Checked Then
            If chk_Excluido.CheckState = CheckState.Checked Then txt_Status.Text = "Excluído"
            If chk_Obito.CheckState = CheckState.Checked Then txt_Status.Text = "Óbito"
            If chk_Cancela.CheckState = CheckState.Checked Then txt_Status.Text = "Cancelado"
            txt_Status.Visible = True
            frmMDI_Sistema.ToolStripButtonExclui.Enabled = False
            frmMDI_Sistema.mnu_EdiExc.Enabled = False
        Else
            txt_Status.Visible = False
            frmMDI_Sistema.ToolStripButtonExclui.Enabled = IIf(operacao <> "", False, True)
            frmMDI_Sistema.mnu_EdiExc.Enabled = IIf(operacao <> "", False, True)
        End If
    End Sub
    ''' <summary>
    ''' Same condition as in HabilitaObjetosdeDados2. When the term is signed (or the registration
    ''' predates vag_DTLGPD), the TCTD box collapses and the data fields follow operacao. Otherwise
    ''' the box is shown, and data editing, e-mail and prontuário are locked. cmd_ArquivaTermoTCTD
    ''' is usable only for a checked term, when its caption is "Ver" or an operation is open.
    ''' </summary>
    Private Sub HabilitaConfigura_TCTD()
        '
        ' configura TCTD se tem, ou ja foi assinado (=True)
        ' desabilita
        '    box do TCTD
        ' configura conforme estado do Paciente
        '
        If chk_TCTD.Checked = True And vag_ACTCTD = True Or txt_DTCPAC.Value < vag_DTLGPD Then
            Box_TCTD.Visible = False
            ' The box is shrunk to 8 by 8 as well as hidden. The else branch restores it to 716 by
            ' 308.
            Box_TCTD.Height = 8
            Box_TCTD.Width = 8
            If operacao <> "" Then
                HabilitaObjetosdeDados2(True)
            Else
                HabilitaObjetosdeDados2(False)
            End If
            cmd_EnvioEmail.Enabled = True
            cmd_Prontuario.Enabled = True
        Else '                                                nao tem ou ainda nao foi assinado
            Box_TCTD.Visible = True
            Box_TCTD.Height = 308
            Box_TCTD.Width = 716
            cmd_ArquivaTermoTCTD.Enabled = False
            HabilitaObjetosdeDados2(False)
            cmd_EnvioEmail.Enabled = False
            cmd_Prontuario.Enabled = False
        End If
        If chk_TCTD.Checked = True Then
            If cmd_ArquivaTermoTCTD.Text = "Ver" Then
                cmd_ArquivaTermoTCTD.Enabled = True
            Else
                If operacao <> "" Then
                    cmd_ArquivaTermoTCTD.Enabled = True 'Paciente com TCTD e sem assinatura
                Else
                    cmd_ArquivaTermoTCTD.Enabled = False
                End If
            End If
        Else
            cmd_ArquivaTermoTCTD.Enabled = False 'nao tem TCTD
        End If
    End Sub
    Public Function ProximoNumero() As Integer
        Dim varProxNumero As Integer
        ' Example: if the highest NUMPAC is 57, this returns 58; it returns 1 when the count is
        ' zero. Both the count and the number come from tbc_Pacientes.
        If tbc_Pacientes.RecordCount > 0 Then
            ' Setting the NUMPAC index makes MoveLast land on the highest number, not on the last
            ' stored row. It also leaves tbc_Pacientes positioned there.
            tbc_Pacientes.Index = "NUMPAC"
            tbc_Pacientes.MoveLast()
            varProxNumero = tbc_Pacientes.Fields("NUMPAC").Value + 1
        Else
            varProxNumero = 1
        End If
        Return varProxNumero
    End Function
    ''' <summary>
    ''' Steps one record back in the current OrderBy. If there is none, it stays on the current
    ''' record.
    ''' </summary>
    Public Sub EditarAnteriorCadastro()
        If tbm_Pacientes.RecordCount > 0 Then
            Select Case OrderBy
                Case "NUMPAC"
                    ' Val gives 0 for a non-numeric number. For names, single quotes are doubled
                    ' for the SQL literal, so O'Neil becomes 'O''Neil'.
                    FiltroManPac = FiltroMedPac & " and NUMPAC < " & Val(txt_NUMPAC.Text)
                Case "NOMPAC"
                    FiltroManPac = FiltroMedPac & " and NOMPAC < '" & Replace(Trim(txt_NOMPAC.Text), "'", "''") & "'"
            End Select

            ' With a descending order, the first row is the nearest smaller key. For example, from
            ' number 57 the query asks for NUMPAC < 57 and gets 56 first, if it exists.
            SelectMan = SelectGer & " where " & FiltroManPac & " order by " & OrderBy & " desc"
            tbm_Pacientes = ReabrePacientes()
            ' No predecessor: the filter becomes ">=" the current key, in ascending order, so the
            ' current record (or, if it was removed, the next one) is shown again.
            If tbm_Pacientes.RecordCount = 0 Then
                MsgBox("Não existe Paciente anterior ao atual !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Select Case OrderBy
                    Case "NUMPAC"
                        FiltroManPac = FiltroMedPac & " and NUMPAC >= " & Val(txt_NUMPAC.Text)
                    Case "NOMPAC"
                        FiltroManPac = FiltroMedPac & " and NOMPAC >= '" & Replace(Trim(txt_NOMPAC.Text), "'", "''") & "'"
                End Select
                SelectMan = SelectGer & " where " & FiltroManPac & " order by " & OrderBy
                tbm_Pacientes = ReabrePacientes()
            End If
            ' The set can still be empty, for example when the current record no longer matches
            ' FiltroMedPac. In that case the fields are cleared.
            If tbm_Pacientes.RecordCount > 0 Then
                VariaveisRecupera()
            Else
                VariaveisLimpa()
                MsgBox("Não há mais Paciente cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Paciente cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    ''' <summary>
    ''' Mirror of EditarAnteriorCadastro. It uses "&gt;" in ascending order, and falls back to
    ''' "&lt;=" in descending order so the current record stays on screen.
    ''' </summary>
    Public Sub EditarProximoCadastro()
        If tbm_Pacientes.RecordCount > 0 Then
            Select Case OrderBy
                Case "NUMPAC"
                    FiltroManPac = FiltroMedPac & " and NUMPAC > " & Val(txt_NUMPAC.Text)
                Case "NOMPAC"
                    FiltroManPac = FiltroMedPac & " and NOMPAC > '" & Replace(Trim(txt_NOMPAC.Text), "'", "''") & "'"
            End Select
            SelectMan = SelectGer & " where " & FiltroManPac & " order by " & OrderBy
            tbm_Pacientes = ReabrePacientes()
            If tbm_Pacientes.RecordCount = 0 Then
                MsgBox("Não existe Paciente próximo ao atual !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Select Case OrderBy
                    Case "NUMPAC"
                        FiltroManPac = FiltroMedPac & " and NUMPAC <= " & Val(txt_NUMPAC.Text)
                    Case "NOMPAC"
                        FiltroManPac = FiltroMedPac & " and NOMPAC <= '" & Replace(Trim(txt_NOMPAC.Text), "'", "''") & "'"
                End Select
                SelectMan = SelectGer & " where " & FiltroManPac & " order by " & OrderBy & " desc"
                tbm_Pacientes = ReabrePacientes()
            End If
            If tbm_Pacientes.RecordCount > 0 Then
                VariaveisRecupera()
            Else
                VariaveisLimpa()
                MsgBox("Não há mais Paciente cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Paciente cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    ''' <summary>
    ''' Reads SelectMan, so callers must set it first. The new read-only recordset opens before the
    ''' old one closes: if the open fails, tbm_Pacientes is left as it was.
    ''' </summary>
    Private Function ReabrePacientes() As DAO.Recordset
        Dim novo As DAO.Recordset = dbg_Sistema.OpenRecordset(SelectMan, Missing.Value, RecordsetOptionEnum.dbReadOnly)
        If tbm_Pacientes IsNot Nothing Then tbm_Pacientes.Close()
        Return novo
    End Function
    Public Sub EditarPrimeiroCadastro()
        ' Uses only FiltroMedPac, with no key filter, so the whole filtered list is reopened from
        ' its start.
        SelectMan = SelectGer & " where " & FiltroMedPac & " order by " & OrderBy & " asc"
        tbm_Pacientes = ReabrePacientes()
        If tbm_Pacientes.RecordCount > 0 Then
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Paciente cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    Public Sub EditarUltimoCadastro()
        ' Descending order puts the last record in OrderBy at the top of the new recordset.
        SelectMan = SelectGer & " where " & FiltroMedPac & " order by " & OrderBy & " desc"
        tbm_Pacientes = ReabrePacientes()
        If tbm_Pacientes.RecordCount > 0 Then
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Paciente cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub
    ''' <summary>
    ''' Opens an inclusion. Users with vag_ACEPAC below 2 are refused.
    ''' </summary>
    Public Sub EditarIncluirCadastro()
        On Error GoTo L0
        If vag_ACEPAC < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        ' The current number, name and bookmark are kept so a cancel can bring this patient back
        ' through LocalizaRegistro(NUMANT).
        NUMANT = txt_NUMPAC.Text
        NOMANT = txt_NOMPAC.Text
        If tbm_Pacientes.RecordCount <> 0 Then BOOKMA = Encoding.Unicode.GetString(tbm_Pacientes.Bookmark)
        If (vag_REGLIC = "000000" Or vag_REGLIC = "00000000000") And tbc_Pacientes.RecordCount > 25 Then
            mdg_MensagemLimiteDemo()
            Exit Sub
        End If
        ' operacao is set before TabelaMedicos, so the doctor list is built for inclusion.
        operacao = "inclusão"
        TabelaMedicos()
        VariaveisLimpa()

        AtualizaIndicacoes()
        AtualizaConvenios()

        ' Generic edit enabling runs first, then the form's own groups. Ordering is switched off
        ' so navigation cannot change the record during the operation.
        mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPAC, operacao)
        HabilitaObjetosComandos()
        HabilitaObjetosdeDados(True)
        HabilitaObjetosImagens(True)
        HabilitaObjetosProntuario(False)
        '
        ' habilita a ordem dos registros para leitura
        '
        HabilitaObjetosOrdem(False)
        txt_NUMPAC.Focus()
        Exit Sub
L0:
        ' When mdg_TrataErro returns True, Resume retries the failing statement. Otherwise the sub
        ' just returns.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Sub
    Public Sub EditarModificarCadastro()
        On Error GoTo L0
        If vag_ACEPAC < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If
        If tbm_Pacientes.RecordCount > 0 Then
            ' The edit proceeds only if LocalizaRegistro finds the number shown on screen.
            ' Otherwise nothing changes.
            If LocalizaRegistro(txt_NUMPAC.Text) Then
                AtualizaIndicacoes()
                AtualizaConvenios()
                NUMANT = txt_NUMPAC.Text
                NOMANT = txt_NOMPAC.Text
                ' The photo path is vag_PATHFO plus "F", the patient number in the "000000"
                ' format, and ".fot".
                NomFot = vag_PATHFO & "\F" & Format(txt_NUMPAC.Text, "000000") & ".fot"
                ' IMAGEM.PAC in the application folder becomes this patient's photo. If the
                ' patient has no photo, any copy left from an earlier patient is deleted.
                If Dir(NomFot) <> "" Then
                    FileCopy(NomFot, My.Application.Info.DirectoryPath & "\IMAGEM.PAC")
                Else
                    If Dir(My.Application.Info.DirectoryPath & "\IMAGEM.PAC") <> "" Then Kill(My.Application.Info.DirectoryPath & "\IMAGEM.PAC")
                End If
                BOOKMA = Encoding.Unicode.GetString(tbm_Pacientes.Bookmark)
                operacao = "alteração"
                mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPAC, operacao)
                HabilitaObjetosComandos()
                HabilitaObjetosdeDados(True)
                HabilitaObjetosImagens(True)
                HabilitaObjetosProntuario(False)
                '
                ' habilita a ordem dos registros para leitura
                '
                HabilitaObjetosOrdem(False)
                ' The number is locked during alteration because the save relocates the record by
                ' it.
                txt_NUMPAC.Enabled = False
                txt_DTCPAC.Focus()

            End If
        Else
            MsgBox("Não há nenhum Paciente cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
        Exit Sub
L0:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Sub
    Public Function EditarSalvarCadastro() As Boolean
        On Error GoTo L0
        Dim NUMPAC As Integer
        EditarSalvarCadastro = False
        ' Each check shows its own message and the operation stays open, so the user can correct
        ' the field or cancel. The name is checked trimmed, as VariaveisSalva stores it.
        NUMPAC = Val(txt_NUMPAC.Text)
        If Not VerificaNumero(NUMPAC) Then
            txt_NUMPAC.Focus()
            Exit Function
        End If
        If Not VerificaNome(Trim(txt_NOMPAC.Text)) Then
            txt_NOMPAC.Focus()
            Exit Function
        End If
        ' Browsing leaves tbm_Pacientes read-only, so an inclusion first gets the writable
        ' dynaset that AbrirTabelas opens. VariaveisSalva does the AddNew or Edit itself.
        If operacao = "inclusão" Then
            If Not AbrirTabelas() Then Exit Function
        End If
        If VariaveisSalva() Then
            ' The update runs only after VariaveisSalva succeeds. A False from it leaves the
            ' operation open without writing.
            tbm_Pacientes.Update(UpdateTypeEnum.dbUpdateRegular, False)
            EditarSalvarCadastro = True
            operacao = ""
            ' Browsing lists every doctor again, inclusion had left the cancelled ones out.
            TabelaMedicos()
            ' Reopens tbm_Pacientes on the saved patient, which also shows it.
            LocalizaRegistro(NUMPAC)
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPAC, operacao)
            HabilitaObjetosdeDados(CStr(False))
            HabilitaObjetosImagens(CStr(False))
            HabilitaObjetosProntuario(CStr(True))
            HabilitaObjetosOrdem(CStr(True))
            HabilitaObjetosComandos()
            ' HabilitaExcluido runs before HabilitaCanceladoObito, so the browsing rules for
            ' cmd_Excluir and the MDI delete, set by the latter, take effect.
            HabilitaExcluido()
            HabilitaCanceladoObito()
        End If
        Exit Function
L0:
        ' Without a retry the function returns False and the operation stays open.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Function
    Public Sub EditarCancelarCadastro()
        On Error GoTo L0
        ' With no open operation, cancel does nothing.
        If operacao <> "" Then
            ' operacao is cleared before TabelaMedicos, so the doctor list is rebuilt for
            ' browsing.
            operacao = ""
            TabelaMedicos()
            ' Only a failed save leaves an AddNew or Edit open, since VariaveisSalva starts it.
            ' Reopening tbm_Pacientes on the patient shown before the operation drops it and
            ' shows that patient again.
            If tbm_Pacientes.RecordCount > 0 Then
                LocalizaRegistro(NUMANT)
            Else
                VariaveisLimpa()
            End If
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPAC, operacao)
            HabilitaObjetosdeDados(CStr(False))
            HabilitaObjetosImagens(CStr(False))
            HabilitaObjetosProntuario(CStr(True))
            HabilitaObjetosOrdem(CStr(True))
            HabilitaObjetosComandos()
            HabilitaExcluido()
            HabilitaCanceladoObito()
        End If
        Exit Sub
L0:
        ' Without a retry the next statement runs, so the form still returns to browsing.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        Resume Next
    End Sub
End Class
