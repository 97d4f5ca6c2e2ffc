' Drives record navigation, inclusion, editing, saving and deletion for the form's history (tab
' 1), conduct (tab 2) and image (tab 3) pages. Each command branches on SSTab1.SelectedIndex and
' works on the matching DAO recordset: tbm_Historicos, tbm_Condutas or tbm_Imagens. Navigation
' moves the recordset, then loads the current record onto the screen or clears it. Include and
' modify set operacao plus ophistoricos or opimagens and unlock the data controls.
' EditarSalvarCadastro reads those flags, so it must follow one of those two calls, and it clears
' them afterwards. Modify and delete check how many hours old the record is against vag_BLOQUE.
Imports DAO
Partial Public Class frm_Prontuarios2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps back one record on the active tab's recordset and shows it. Tab 0 and any index above
    ''' 3 fall through the Select and do nothing.
    ''' </summary>
    Public Sub EditarAnteriorCadastro()
        Select Case SSTab1.SelectedIndex
            Case 1
                ' With no records there is no current record to move from, so the fields are
                ' cleared and the user is warned instead.
                If tbm_Historicos.RecordCount > 0 Then
                    tbm_Historicos.MovePrevious()
                    ' From the first record, MovePrevious lands on BOF, which is not a record. The
                    ' MoveNext in the Else branch puts the cursor back on the first record, so it
                    ' matches the record still on screen.
                    If tbm_Historicos.BOF = False Then
                        VariaveisRecuperaHistorico()
                    Else
                        MsgBox("Não há mais histórico cadastrado !", vbExclamation, "ATENÇÃO")
                        tbm_Historicos.MoveNext()
                    End If
                Else
                    VariaveisLimpaHistorico()
                    MsgBox("Não há nenhum histórico cadastrado !", vbExclamation, "ATENÇÃO")
                End If
            Case 2
                If tbm_Condutas.RecordCount > 0 Then
                    ' Same pattern for conducts: hitting BOF warns and steps forward again.
                    tbm_Condutas.MovePrevious()
                    If tbm_Condutas.BOF = False Then
                        VariaveisRecuperaConduta()
                    Else
                        MsgBox("Não há mais conduta cadastrada !", vbExclamation, "ATENÇÃO")
                        tbm_Condutas.MoveNext()
                    End If
                Else
                    VariaveisLimpaConduta()
                    MsgBox("Não há nenhuma conduta cadastrada !", vbExclamation, "ATENÇÃO")
                End If
            Case 3
                If tbm_Imagens.RecordCount > 0 Then
                    ' Same pattern for images: hitting BOF warns and steps forward again.
                    tbm_Imagens.MovePrevious()
                    If tbm_Imagens.BOF = False Then
                        VariaveisRecuperaImagem()
                    Else
                        MsgBox("Não há mais imagem cadastrada !", vbExclamation, "ATENÇÃO")
                        tbm_Imagens.MoveNext()
                    End If
                Else
                    VariaveisLimpaImagem()
                    MsgBox("Não há nenhuma imagem cadastrada !", vbExclamation, "ATENÇÃO")
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Mirror of EditarAnteriorCadastro. Going past the last record reaches EOF, and MovePrevious
    ''' restores the last record so cursor and screen agree.
    ''' </summary>
    Public Sub EditarProximoCadastro()
        Select Case SSTab1.SelectedIndex
            Case 1
                'avanca no historicos
                If tbm_Historicos.RecordCount > 0 Then
                    tbm_Historicos.MoveNext()
                    ' EOF is only true after moving beyond the last record, so this reports the
                    ' end of the list.
                    If tbm_Historicos.EOF = False Then
                        VariaveisRecuperaHistorico()
                    Else
                        MsgBox("Não há mais histórico cadastrado !", vbExclamation, "ATENÇÃO")
                        tbm_Historicos.MovePrevious()
                    End If
                Else
                    VariaveisLimpaHistorico()
                    MsgBox("Não há nenhum histórico cadastrado !", vbExclamation, "ATENÇÃO")
                End If
            Case 2
                'avanca no condutas
                If tbm_Condutas.RecordCount > 0 Then
                    tbm_Condutas.MoveNext()
                    If tbm_Condutas.EOF = False Then
                        VariaveisRecuperaConduta()
                    Else
                        MsgBox("Não há mais conduta cadastrada !", vbExclamation, "ATENÇÃO")
                        tbm_Condutas.MovePrevious()
                    End If
                Else
                    VariaveisLimpaConduta()
                    MsgBox("Não há nenhuma conduta cadastrada !", vbExclamation, "ATENÇÃO")
                End If
            Case 3
                'avanca no imagens
                If tbm_Imagens.RecordCount > 0 Then
                    tbm_Imagens.MoveNext()
                    If tbm_Imagens.EOF = False Then
                        VariaveisRecuperaImagem()
                    Else
                        MsgBox("Não há mais imagem cadastrada !", vbExclamation, "ATENÇÃO")
                        tbm_Imagens.MovePrevious()
                    End If
                Else
                    VariaveisLimpaImagem()
                    MsgBox("Não há nenhuma imagem cadastrada !", vbExclamation, "ATENÇÃO")
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Jumps to the first record of the active tab. RecordCount greater than 0 is used only to tell
    ''' whether any record exists before MoveFirst.
    ''' </summary>
    Public Sub EditarPrimeiroCadastro()
        Select Case SSTab1.SelectedIndex
            Case 1
                If tbm_Historicos.RecordCount > 0 Then
                    tbm_Historicos.MoveFirst()
                    VariaveisRecuperaHistorico()
                Else
                    VariaveisLimpaHistorico()
                    MsgBox("Não há nenhum histórico cadastrado !", vbExclamation, "ATENÇÃO")
                End If
            Case 2
                If tbm_Condutas.RecordCount > 0 Then
                    tbm_Condutas.MoveFirst()
                    VariaveisRecuperaConduta()
                Else
                    VariaveisLimpaConduta()
                    MsgBox("Não há nenhuma conduta cadastrada !", vbExclamation, "ATENÇÃO")
                End If
            Case 3
                If tbm_Imagens.RecordCount > 0 Then
                    tbm_Imagens.MoveFirst()
                    VariaveisRecuperaImagem()
                Else
                    VariaveisLimpaImagem()
                    MsgBox("Não há nenhuma imagem cadastrada !", vbExclamation, "ATENÇÃO")
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Jumps to the last record. EditarExcluirCadastro calls this after a deletion to show a
    ''' remaining record on the same tab.
    ''' </summary>
    Public Sub EditarUltimoCadastro()
        Select Case SSTab1.SelectedIndex
            Case 1
                'avanca no historicos
                If tbm_Historicos.RecordCount > 0 Then
                    tbm_Historicos.MoveLast()
                    VariaveisRecuperaHistorico()
                Else
                    VariaveisLimpaHistorico()
                    MsgBox("Não há nenhum histórico cadastrado !", vbExclamation, "ATENÇÃO")
                End If
            Case 2
                'avanca no condutas
                If tbm_Condutas.RecordCount > 0 Then
                    tbm_Condutas.MoveLast()
                    VariaveisRecuperaConduta()
                Else
                    VariaveisLimpaConduta()
                    MsgBox("Não há nenhuma conduta cadastrada !", vbExclamation, "ATENÇÃO")
                End If
            Case 3
                'avanca no imagens
                If tbm_Imagens.RecordCount > 0 Then
                    tbm_Imagens.MoveLast()
                    VariaveisRecuperaImagem()
                Else
                    VariaveisLimpaImagem()
                    MsgBox("Não há nenhuma imagem cadastrada !", vbExclamation, "ATENÇÃO")
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Prepares a blank history or image for entry. No AddNew happens here; EditarSalvarCadastro
    ''' performs the write later. Tab 2 has no branch, so conducts cannot be included from this
    ''' routine.
    ''' </summary>
    Public Sub EditarIncluirCadastro()
        Select Case SSTab1.SelectedIndex
            Case 1
                ' Each branch installs its own handler, so errors are reported under the name of
                ' the table being worked on.
                On Error GoTo ERRO
                ' Only a vag_ACEPRH value of 2 or more permits inclusion; 0 or 1 shows the refusal
                ' and leaves.
                If vag_ACEPRH < 2 Then
                    MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
                    Exit Sub
                End If
                ' operacao and ophistoricos both become "inclusão". mdg_ObjetosEdicaoHabilita
                ' reads operacao, and EditarSalvarCadastro reads ophistoricos to choose the
                ' creation stamps.
                operacao = "inclusão"
                ophistoricos = "inclusão"
                VariaveisLimpaHistorico()
                AtualizaConvenios()
                HabilitaObjetosdeDadosHistorico(True)
                HabilitaObjetosComandos()
                mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRH, operacao)
                ' Leaving here keeps a successful run from falling into the ERRO handler below.
                Exit Sub
            Case 3
                On Error GoTo ERRO1
                ' Images use their own access level, vag_ACEPRI, with the same threshold of 2.
                If vag_ACEPRI < 2 Then
                    MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
                    Exit Sub
                End If
                operacao = "inclusão"
                opimagens = "inclusão"
                VariaveisLimpaImagem()
                HabilitaObjetosdeDadosImagem(True)
                HabilitaObjetosComandos()
                mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRI, operacao)
                Exit Sub
        End Select
        ' Reached for tabs other than 1 and 3 only.
        Exit Sub
ERRO:
        ' When mdg_TrataErro returns True, Resume retries the statement that failed. Otherwise the
        ' routine ends without entering edit mode.
        If mdg_TrataErro(Err.Number, Err.Description, "Históricos") Then
            Resume
        End If
        ' Stops ERRO from running on into ERRO1.
        Exit Sub
ERRO1:
        If mdg_TrataErro(Err.Number, Err.Description, "Imagens") Then
            Resume
        End If
    End Sub
    ''' <summary>
    ''' Puts the shown history or image into edit mode. If the record is older than vag_BLOQUE
    ''' hours, the user must confirm first.
    ''' </summary>
    Public Sub EditarModificarCadastro()
        ' Set True when the record is past the vag_BLOQUE window. It is then cleared again if the
        ' user accepts responsibility.
        Dim MesmoDia As Boolean = False
        Select Case SSTab1.SelectedIndex
            Case 1
                On Error GoTo ERRO
                If vag_ACEPRH < 2 Then
                    MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
                    Exit Sub
                End If
                AtualizaConvenios()
                ' Repositions tbm_Historicos on the history being shown (NumHis). If it is not
                ' found, nothing is unlocked.
                If Not LocalizarHistorico(NumHis) Then
                    Exit Sub
                End If
                ' A vag_BLOQUE of 0 or less turns the age check off entirely.
                If vag_BLOQUE > 0 Then
                    If Not IsDBNull(tbm_Historicos.Fields("DATCRI").Value) Then
                        ' Hours since creation are compared with the limit. Example: vag_BLOQUE 24
                        ' and DATCRI 30 hours ago gives 30 > 24, so the record is locked; created
                        ' 20 hours ago, it stays editable.
                        If DateDiff(DateInterval.Hour, CDate(tbm_Historicos.Fields("DATCRI").Value), Now) > vag_BLOQUE Then
                            MesmoDia = True
                        End If
                    Else
                        ' Without DATCRI, the age comes from DATHIS in whole calendar days times
                        ' 24. Example: DATHIS two days ago gives 48 > 24, locked; yesterday gives
                        ' 24, which is not greater than 24, so it is editable.
                        If DateDiff(DateInterval.DayOfYear, CDate(tbm_Historicos.Fields("DATHIS").Value), Now) * 24 > vag_BLOQUE Then
                            MesmoDia = True
                        End If
                    End If
                End If
                ' The warning defaults to No (vbDefaultButton2). Only an explicit Yes clears the
                ' flag and allows editing.
                If MesmoDia Then
                    If MsgBox("Atenção: Operação proibida pelo C.F.M. (Conselho Federal de Medicina), sendo de sua total responsabilidade tal alteração." & vbCr & vbCr &
                           "Confirma alteração do histórico ?", vbQuestion + vbDefaultButton2 + vbYesNo, "ATENÇÃO") = vbYes Then
                        MesmoDia = False
                    End If
                End If
                If Not MesmoDia Then
                    operacao = "alteração"
                    ophistoricos = "alteração"
                    HabilitaObjetosdeDadosHistorico(True)
                    HabilitaObjetosComandos()
                    mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRH, operacao)
                End If
                Exit Sub
            Case 3
                On Error GoTo ERRO1
                If vag_ACEPRI < 2 Then
                    MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
                    Exit Sub
                End If
                ' Repositions tbm_Imagens on the shown image (NumImg) before the age check.
                If Not LocalizarImagem(NumImg) Then
                    Exit Sub
                End If
                ' Images have no fallback date, so a null DATCRI never locks an image.
                If vag_BLOQUE > 0 Then
                    If Not IsDBNull(tbm_Imagens.Fields("DATCRI").Value) Then
                        If DateDiff(DateInterval.Hour, CDate(tbm_Imagens.Fields("DATCRI").Value), Now) > vag_BLOQUE Then
                            MesmoDia = True
                        End If
                    End If
                End If
                If MesmoDia Then
                    If MsgBox("Atenção: Operação proibida pelo C.F.M. (Conselho Federal de Medicina), sendo de sua total responsabilidade tal alteração." & vbCr & vbCr &
                           "Confirma alteração da imagem ?", vbQuestion + vbDefaultButton2 + vbYesNo, "ATENÇÃO") = vbYes Then
                        MesmoDia = False
                    End If
                End If
                If Not MesmoDia Then
                    ' Example: NUMIMG 42 gives vag_PATHIM & "\I000042.ima".
                    NomImg = vag_PATHIM & "\I" & Format(tbm_Imagens.Fields("NUMIMG").Value, "000000") & ".ima"
                    ' The current picture is copied to IMAGEM.PR2 in the application folder.
                    ' EditarSalvarCadastro copies that file back over the image file, so keeping
                    ' the picture unchanged needs this copy.
                    If Dir(NomImg) <> "" Then
                        FileCopy(NomImg, My.Application.Info.DirectoryPath & "\IMAGEM.PR2")
                    Else
                        ' If the image has no file, a leftover IMAGEM.PR2 is removed so the save
                        ' cannot attach an unrelated picture.
                        If Dir(My.Application.Info.DirectoryPath & "\IMAGEM.PR2") <> "" Then
                            Kill(My.Application.Info.DirectoryPath & "\IMAGEM.PR2")
                        End If
                    End If
                    operacao = "alteração"
                    opimagens = "alteração"
                    HabilitaObjetosdeDadosImagem(True)
                    HabilitaObjetosComandos()
                    mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRI, operacao)
                Else
                    ' A declined confirmation leaves the image read-only.
                    Return
                End If
                Exit Sub
        End Select
        Exit Sub
ERRO:
        If mdg_TrataErro(Err.Number, Err.Description, "Históricos") Then
            Resume
        End If
        Exit Sub
ERRO1:
        If mdg_TrataErro(Err.Number, Err.Description, "Imagens") Then
            Resume
        End If
    End Sub
    ''' <summary>
    ''' Saves the pending history (tab 1) or image (tab 3). VariaveisSalvaHistorico and
    ''' VariaveisSalvaImagem start the AddNew or Edit that ophistoricos or opimagens names, and
    ''' this routine stamps and updates it.
    ''' </summary>
    Public Function EditarSalvarCadastro() As Boolean

        ' Number of the history or image to show after saving.
        Dim Num As Integer
        Dim NomArq As String

        ' The function returns False unless a branch reaches its end. Every early exit, and any
        ' error mdg_TrataErro does not retry, reports failure.
        EditarSalvarCadastro = False

        Select Case SSTab1.SelectedIndex
            Case 1
                On Error GoTo ERRO
                ' An empty flag means no inclusion or modification is pending, so there is nothing
                ' to save.
                If ophistoricos = "" Then Exit Function
                ' If VariaveisSalvaHistorico returns False, the pending operation is not committed
                ' and the flags stay set, so the user can correct and save again.
                If VariaveisSalvaHistorico() = False Then Exit Function
                ' Creation and change stamps, as the conduct forms write them. DATCRI is what the
                ' vag_BLOQUE lock reads.
                If ophistoricos = "inclusão" Then
                    tbm_Historicos.Fields("USUCRI").Value = vag_NOMUSU
                    tbm_Historicos.Fields("DATCRI").Value = Now
                    tbm_Historicos.Fields("TIPMOD").Value = 0
                Else
                    tbm_Historicos.Fields("USUMOD").Value = vag_NOMUSU
                    tbm_Historicos.Fields("DATMOD").Value = Now
                End If
                ' Commits the AddNew or Edit that VariaveisSalvaHistorico opened.
                tbm_Historicos.Update()
                ' A new history is the patient's one with the highest number.
                Num = NumHis
                ' Only an inclusion needs the search. For an alteration, Num stays NumHis.
                If ophistoricos = "inclusão" Then
                    ' Requery makes the newly added row visible before the scan.
                    tbm_Historicos.Requery()
                    tbm_Historicos.MoveFirst()
                    Do While Not tbm_Historicos.EOF
                        ' Example: existing numbers 3, 7 and the new 8 leave Num at 8.
                        If tbm_Historicos.Fields("NUMHIS").Value > Num Then Num = tbm_Historicos.Fields("NUMHIS").Value
                        tbm_Historicos.MoveNext()
                    Loop
                End If
                ' Clearing both flags ends edit mode. A second save then exits at the empty-flag
                ' check.
                operacao = ""
                ophistoricos = ""
                ' The patient's histories are read again (count, list) and the saved one shown.
                LocalizaHistoricos(NumPac)
                LocalizarHistorico(Num)
                HabilitaObjetosdeDadosHistorico(False)
                HabilitaObjetosComandos()
                mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRH, operacao)
                EditarSalvarCadastro = True

            Case 3
                On Error GoTo ERRO1
                If opimagens = "" Then Exit Function
                ' A missing or invalid picture keeps the image in edit mode and moves focus to
                ' cmd_Imagem.
                If VerificaImagem() = False Then
                    cmd_Imagem.Focus()
                    Exit Function
                End If
                If VariaveisSalvaImagem() = False Then Exit Function
                If opimagens = "inclusão" Then
                    tbm_Imagens.Fields("USUCRI").Value = vag_NOMUSU
                    tbm_Imagens.Fields("DATCRI").Value = Now
                    tbm_Imagens.Fields("TIPMOD").Value = 0
                Else
                    tbm_Imagens.Fields("USUMOD").Value = vag_NOMUSU
                    tbm_Imagens.Fields("DATMOD").Value = Now
                End If
                ' Commits the AddNew or Edit started by VariaveisSalvaImagem, then finds the new
                ' image's number the same way as for histories.
                tbm_Imagens.Update()
                Num = NumImg
                If opimagens = "inclusão" Then
                    tbm_Imagens.Requery()
                    tbm_Imagens.MoveFirst()
                    Do While Not tbm_Imagens.EOF
                        If tbm_Imagens.Fields("NUMIMG").Value > Num Then Num = tbm_Imagens.Fields("NUMIMG").Value
                        tbm_Imagens.MoveNext()
                    Loop
                End If
                ' The picture chosen through frm_Fotografia (IMAGEM.PR2) becomes the image's file,
                ' named as VariaveisRecuperaImagem reads it.
                If vag_SISNOR Then
                    NomImg = vag_PATHIM & "\I" & Format(Num, "000000") & ".ima"
                Else
                    NomImg = My.Application.Info.DirectoryPath & "\TEMP\IMAGENS\I" & Format(Num, "000000") & ".ima"
                End If
                NomArq = My.Application.Info.DirectoryPath & "\IMAGEM.PR2"
                ' The copy happens only if IMAGEM.PR2 exists. Otherwise the image file already on
                ' disk is left as it is. The temporary file is deleted after copying.
                If Dir(NomArq) <> "" Then
                    FileCopy(NomArq, NomImg)
                    Kill(NomArq)
                End If
                operacao = ""
                opimagens = ""
                ' Shows the saved image and locks the fields again.
                LocalizarImagem(Num)
                HabilitaObjetosdeDadosImagem(False)
                HabilitaObjetosComandos()
                mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRI, operacao)
                EditarSalvarCadastro = True

        End Select
        Exit Function

ERRO:
        ' Retrying via Resume repeats the failing statement. If mdg_TrataErro declines, the
        ' function returns False with the flags still set.
        If mdg_TrataErro(Err.Number, Err.Description, "Históricos") Then
            Resume
        End If
        Exit Function

ERRO1:
        If mdg_TrataErro(Err.Number, Err.Description, "Imagens") Then
            Resume
        End If
        Exit Function

    End Function
    ''' <summary>
    ''' Deletes the shown history, conduct or image. If the record is older than vag_BLOQUE hours,
    ''' deletion is refused outright rather than merely warned about.
    ''' </summary>
    Public Sub EditarExcluirCadastro()
        Dim MesmoDia As Boolean = False
        Select Case SSTab1.SelectedIndex
            Case 1
                ' The handlers below end in Resume Next, so an error that is not retried skips
                ' only the failing statement.
                On Error GoTo ERRO1
                If vag_ACEPRH < 2 Then
                    MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
                    ' Exit Select, unlike Exit Sub, still runs HabilitaObjetosComandos at the end.
                    Exit Select
                End If
                If Not LocalizarHistorico(NumHis) Then
                    Exit Select
                End If
                If vag_BLOQUE > 0 Then
                    If Not IsDBNull(tbm_Historicos.Fields("DATCRI").Value) Then
                        If DateDiff(DateInterval.Hour, CDate(tbm_Historicos.Fields("DATCRI").Value), Now) > vag_BLOQUE Then
                            MesmoDia = True
                        End If
                    Else
                        ' Same day-based fallback as in EditarModificarCadastro, using DATHIS when
                        ' DATCRI is null.
                        If DateDiff(DateInterval.DayOfYear, CDate(tbm_Historicos.Fields("DATHIS").Value), Now) * 24 > vag_BLOQUE Then
                            MesmoDia = True
                        End If
                    End If
                End If
                If MesmoDia Then
                    MsgBox("Operação não autorizada, conforme CFM esta alteração é proibida !", vbExclamation, "ATENÇÃO")
                    Exit Select
                End If
                ' Even an unlocked record needs this confirmation, which defaults to No.
                If MsgBox("Atenção: Operação proibida pelo C.F.M. (Conselho Federal de Medicina), sendo de sua total responsabilidade tal exclusão." &
                                vbCr & vbCr & "Confirma exclusão do histórico ?",
                                    vbQuestion + vbDefaultButton2 + vbYesNo, "ATENÇÃO") = vbYes Then
                    ' Delete removes the current record of each guide recordset before the history
                    ' itself goes. Declining here cancels the whole deletion.
                    If tbc_GuiaConsulta.RecordCount > 0 Or
                       tbc_GuiaHonorarios.RecordCount > 0 Then
                        If MsgBox("Exite(m) guia(s) TISS associada(s) a este histórico, a exclusão do histórico excluirá a(s) guia(s), confirma exclusão do histórico ?",
                                                 vbQuestion + vbDefaultButton2 + vbYesNo, "ATENÇÃO") = vbYes Then
                            If tbc_GuiaConsulta.RecordCount > 0 Then
                                tbc_GuiaConsulta.Delete()
                            End If
                            If tbc_GuiaHonorarios.RecordCount > 0 Then
                                tbc_GuiaHonorarios.Delete()
                            End If
                        Else
                            ' Return skips the count refresh and HabilitaObjetosComandos.
                            Return
                        End If
                    End If
                    tbm_Historicos.Delete()
                    ' Requery updates RecordCount, so the emptiness check and the tab caption
                    ' below reflect the deletion.
                    tbm_Historicos.Requery()
                    If tbm_Historicos.RecordCount > 0 Then
                        ' SelectedIndex is still 1, so EditarUltimoCadastro shows the last
                        ' remaining history.
                        EditarUltimoCadastro()
                    Else
                        VariaveisLimpaHistorico()
                        MsgBox("Não há mais histórico cadastrado !", vbExclamation, "ATENÇÃO")
                        ' With no history left, tab page 4 and cmd_TISS are disabled.
                        Me.SSTab1.TabPages(4).Enabled = False
                        cmd_TISS.Enabled = False
                    End If
                End If
                ' QtdHis and the tab caption are refreshed even when the deletion was refused or
                ' declined.
                QtdHis = tbm_Historicos.RecordCount
                SSTab1.TabPages(1).Text = "Históricos (" & tbm_Historicos.RecordCount & ")"
            Case 2
                On Error GoTo ERRO2
                If vag_ACEPRC < 2 Then
                    MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
                    Exit Select
                End If
                ' Conducts use vag_ACEPRC and their own lock, which falls back to DATCON when
                ' DATCRI is null.
                If LocalizarConduta(NumCon) Then
                    If vag_BLOQUE > 0 Then
                        If Not IsDBNull(tbm_Condutas.Fields("DATCRI").Value) Then
                            If DateDiff(DateInterval.Hour, CDate(tbm_Condutas.Fields("DATCRI").Value), Now) > vag_BLOQUE Then
                                MesmoDia = True
                            End If
                        Else
                            If DateDiff(DateInterval.DayOfYear, CDate(tbm_Condutas.Fields("DATCON").Value), Now) * 24 > vag_BLOQUE Then
                                MesmoDia = True
                            End If
                        End If
                    End If
                    If MesmoDia Then
                        MsgBox("Operação não autorizada, conforme CFM esta alteração é proibida !", vbExclamation, "ATENÇÃO")
                    Else
                        If MsgBox("Atenção: Operação proibida pelo C.F.M. (Conselho Federal de Medicina), sendo de sua total responsabilidade tal exclusão." &
                                      vbCr & vbCr & "Confirma exclusão da conduta ?",
                                                vbQuestion + vbDefaultButton2 + vbYesNo, "ATENÇÃO") = vbYes Then
                            tbm_Condutas.Delete()
                            tbm_Condutas.Requery()
                            If tbm_Condutas.RecordCount > 0 Then
                                EditarUltimoCadastro()
                            Else
                                VariaveisLimpaConduta()
                                MsgBox("Não há mais conduta cadastrada !", vbExclamation, "ATENÇÃO")
                                ' When the last conduct is removed, tab page 5 is disabled.
                                Me.SSTab1.TabPages(5).Enabled = False
                            End If
                        End If
                    End If
                End If
                QtdCon = tbm_Condutas.RecordCount
                SSTab1.TabPages(2).Text = "Condutas (" & tbm_Condutas.RecordCount & ")"
            Case 3
                On Error GoTo ERRO3
                If vag_ACEPRI < 2 Then
                    MsgBox("Operação não autorizada !", vbExclamation, "ATENÇÃO")
                    Exit Select
                End If
                If Not LocalizarImagem(NumImg) Then
                    Exit Select
                End If
                If vag_BLOQUE > 0 Then
                    If Not IsDBNull(tbm_Imagens.Fields("DATCRI").Value) Then
                        If DateDiff(DateInterval.Hour, CDate(tbm_Imagens.Fields("DATCRI").Value), Now) > vag_BLOQUE Then
                            MesmoDia = True
                        End If
                    End If
                End If
                If MesmoDia Then
                    MsgBox("Operação não autorizada, conforme CFM esta alteração é proibida !", vbExclamation, "ATENÇÃO")
                Else
                    If MsgBox("Atenção: Operação proibida pelo C.F.M. (Conselho Federal de Medicina), sendo de sua total responsabilidade tal exclusão." &
                                  vbCr & vbCr & "Confirma exclusão da imagem ?",
                        vbQuestion + vbDefaultButton2 + vbYesNo, "ATENÇÃO") = vbYes Then
                        ' The number is read before Delete, because the deleted row is no longer
                        ' the current record afterwards; the number is needed to build the file
                        ' name.
                        NumImg = tbm_Imagens.Fields("NUMIMG").Value
                        tbm_Imagens.Delete()
                        tbm_Imagens.Requery()
                        ' The picture file under vag_PATHIM is removed along with the row.
                        NomImg = vag_PATHIM & "\I" & Format(NumImg, "000000") & ".ima"
                        If Dir(NomImg) <> "" Then
                            Kill(NomImg)
                        End If
                        If tbm_Imagens.RecordCount > 0 Then
                            EditarUltimoCadastro()
                        Else
                            VariaveisLimpaImagem()
                            MsgBox("Não há mais imagem cadastrada !", vbExclamation, "ATENÇÃO")
                        End If

                    End If
                End If
                ' QtdImg and the tab caption follow the requeried recordset.
                QtdImg = tbm_Imagens.RecordCount
                SSTab1.TabPages(3).Text = "Imagens (" & tbm_Imagens.RecordCount & ")"
        End Select
        ' Re-evaluates the command buttons for the new record counts.
        HabilitaObjetosComandos()
        Exit Sub
ERRO1:
        If mdg_TrataErro(Err.Number, Err.Description, "Históricos") Then
            Resume
        End If
        ' When mdg_TrataErro declines a retry, execution continues after the failing statement.
        Resume Next
ERRO2:
        If mdg_TrataErro(Err.Number, Err.Description, "Condutas") Then
            Resume
        End If
        Resume Next
ERRO3:
        If mdg_TrataErro(Err.Number, Err.Description, "Imagens") Then
            Resume
        End If
        Resume Next
    End Sub


End Class
