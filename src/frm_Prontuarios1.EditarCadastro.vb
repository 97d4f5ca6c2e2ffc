' Handles the record buttons of the patient form for the tab selected in SSTab1: index 1 works on
' tbm_Historicos, 2 on tbm_Condutas and 3 on tbm_Imagens. The four navigation routines move that
' tab's recordset and then call the matching VariaveisRecupera routine, or the VariaveisLimpa
' routine when the set is empty. Insert and modify run only for tabs 1 and 3: they check the
' access level, set operacao plus ophistoricos or opimagens, and unlock the data and command
' controls. EditarSalvarCadastro later reads those flags, writes the row and clears them, so it
' only does work after one of those two routines. Images pass through a working file, IMAGEM.PR1,
' in the application directory: modify copies the stored file there, and save copies it back under
' the record number.
Imports VB = Microsoft.VisualBasic

Partial Public Class frm_Prontuarios1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps back one row on the current tab. When MovePrevious runs past the start, BOF is set,
    ''' the user is warned, and MoveNext puts the cursor back on the first row so the recordset
    ''' stays on a valid record.
    ''' </summary>
    Sub EditarAnteriorCadastro()

        ' Indexes other than 1, 2 and 3 match no case, so the button does nothing on those tabs.
        Select Case SSTab1.SelectedIndex
            Case 1
                ' The count check keeps the Move calls off an empty set. An empty tab instead
                ' clears its fields and tells the user that nothing is stored.
                If tbm_Historicos.RecordCount > 0 Then
                    tbm_Historicos.MovePrevious()
                    If tbm_Historicos.BOF = False Then
                        VariaveisRecuperaHistorico()
                    Else
                        MsgBox("Não há mais histórico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tbm_Historicos.MoveNext()
                    End If
                Else
                    VariaveisLimpaHistorico()
                    MsgBox("Não há nenhum histórico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If

            Case 2
                If tbm_Condutas.RecordCount > 0 Then
                    tbm_Condutas.MovePrevious()
                    If tbm_Condutas.BOF = False Then
                        VariaveisRecuperaConduta()
                    Else
                        MsgBox("Não há mais conduta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tbm_Condutas.MoveNext()
                    End If
                Else
                    VariaveisLimpaConduta()
                    MsgBox("Não há nenhuma conduta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If

            Case 3
                If tbm_Imagens.RecordCount > 0 Then
                    tbm_Imagens.MovePrevious()
                    If tbm_Imagens.BOF = False Then
                        VariaveisRecuperaImagem()
                    Else
                        MsgBox("Não há mais imagem cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tbm_Imagens.MoveNext()
                    End If
                Else
                    VariaveisLimpaImagem()
                    MsgBox("Não há nenhuma imagem cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Mirror of EditarAnteriorCadastro. Past the last row EOF is set, and MovePrevious returns the
    ''' cursor to the last row after the warning.
    ''' </summary>
    Sub EditarProximoCadastro()

        Select Case SSTab1.SelectedIndex
            Case 1
                If tbm_Historicos.RecordCount > 0 Then
                    tbm_Historicos.MoveNext()
                    If tbm_Historicos.EOF = False Then
                        VariaveisRecuperaHistorico()
                    Else
                        MsgBox("Não há mais histórico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tbm_Historicos.MovePrevious()
                    End If
                Else
                    VariaveisLimpaHistorico()
                    MsgBox("Não há nenhum histórico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If

            Case 2
                If tbm_Condutas.RecordCount > 0 Then
                    tbm_Condutas.MoveNext()
                    If tbm_Condutas.EOF = False Then
                        VariaveisRecuperaConduta()
                    Else
                        MsgBox("Não há mais conduta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tbm_Condutas.MovePrevious()
                    End If
                Else
                    VariaveisLimpaConduta()
                    MsgBox("Não há nenhuma conduta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If

            Case 3
                If tbm_Imagens.RecordCount > 0 Then
                    tbm_Imagens.MoveNext()
                    If tbm_Imagens.EOF = False Then
                        VariaveisRecuperaImagem()
                    Else
                        MsgBox("Não há mais imagem cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        tbm_Imagens.MovePrevious()
                    End If
                Else
                    VariaveisLimpaImagem()
                    MsgBox("Não há nenhuma imagem cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Needs no BOF test, because RecordCount &gt; 0 already guarantees that a first row exists.
    ''' </summary>
    Sub EditarPrimeiroCadastro()

        Select Case SSTab1.SelectedIndex
            Case 1
                If tbm_Historicos.RecordCount > 0 Then
                    tbm_Historicos.MoveFirst()
                    VariaveisRecuperaHistorico()
                Else
                    VariaveisLimpaHistorico()
                    MsgBox("Não há nenhum histórico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If

            Case 2
                If tbm_Condutas.RecordCount > 0 Then
                    tbm_Condutas.MoveFirst()
                    VariaveisRecuperaConduta()
                Else
                    VariaveisLimpaConduta()
                    MsgBox("Não há nenhuma conduta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If

            Case 3
                If tbm_Imagens.RecordCount > 0 Then
                    tbm_Imagens.MoveFirst()
                    VariaveisRecuperaImagem()
                Else
                    VariaveisLimpaImagem()
                    MsgBox("Não há nenhuma imagem cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Same shape as EditarPrimeiroCadastro, but it lands on the last row instead.
    ''' </summary>
    Sub EditarUltimoCadastro()

        Select Case SSTab1.SelectedIndex
            Case 1
                If tbm_Historicos.RecordCount > 0 Then
                    tbm_Historicos.MoveLast(0)
                    VariaveisRecuperaHistorico()
                Else
                    VariaveisLimpaHistorico()
                    MsgBox("Não há nenhum histórico cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If

            Case 2
                If tbm_Condutas.RecordCount > 0 Then
                    tbm_Condutas.MoveLast(0)
                    VariaveisRecuperaConduta()
                Else
                    VariaveisLimpaConduta()
                    MsgBox("Não há nenhuma conduta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If

            Case 3
                If tbm_Imagens.RecordCount > 0 Then
                    tbm_Imagens.MoveLast(0)
                    VariaveisRecuperaImagem()
                Else
                    VariaveisLimpaImagem()
                    MsgBox("Não há nenhuma imagem cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                End If

        End Select

    End Sub

    Sub EditarIncluirCadastro()

        ' Only the history (1) and image (3) tabs accept new records; the conduct tab falls
        ' through with no action.
        Select Case SSTab1.SelectedIndex
            Case 1
                ' The handler is armed inside each case, so an error in the history branch is
                ' reported under "Históricos" and one in the image branch under "Imagens".
                On Error GoTo TrataErro
                ' An access level below 2 refuses the insert. For example, a user with vag_ACEPRH
                ' = 1 gets the refusal and the form stays in browse mode.
                If vag_ACEPRH < 2 Then
                    MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    Exit Sub
                End If
                operacao = "inclusão"
                ophistoricos = "inclusão"
                VariaveisLimpaHistorico()
                AtualizaConvenios()
                ' When vag_TIPCON holds a nonzero value, cbo_CONHIS is preset through
                ' ProcuraConvenioHistorico from vag_CONNUM. Resetting vag_TIPCON to "0" afterwards
                ' makes the preset apply to this one insert only.
                If CDbl(vag_TIPCON) <> 0 Then
                    cbo_CONHIS.SelectedIndex = ProcuraConvenioHistorico(CShort(vag_CONNUM))
                End If
                vag_TIPCON = CStr(0)

                HabilitaObjetosdeDadosHistorico("True")       'habilita objetos de dados
                HabilitaObjetosComandos()
                mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRH, operacao)

            Case 3
                On Error GoTo TrataErro3
                If vag_ACEPRI < 2 Then
                    MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    Exit Sub
                End If
                operacao = "inclusão"
                opimagens = "inclusão"
                VariaveisLimpaImagem()

                HabilitaObjetosdeDadosImagem("True")          'habilita objetos de dados
                HabilitaObjetosComandos()
                mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRI, operacao)

        End Select
        Exit Sub

TrataErro:
        ' When mdg_TrataErro returns True, Resume retries the statement that raised the error;
        ' otherwise the routine leaves the form as it stood.
        If mdg_TrataErro(VB.Err.Number, VB.Err.Description, "Históricos") Then
            Resume
        End If
        Exit Sub

TrataErro3:
        If mdg_TrataErro(VB.Err.Number, VB.Err.Description, "Imagens") Then
            Resume
        End If
        Exit Sub

    End Sub

    ''' <summary>
    ''' Opens the current history or image for change. It checks access, reloads the row by its
    ''' number and applies the vag_BLOQUE age lock, which the user can override by answering Yes.
    ''' </summary>
    Sub EditarModificarCadastro()

        Dim Bloq As Boolean

        ' Bloq starts False, so when vag_BLOQUE is 0 or below the record is never locked.
        Bloq = False
        Select Case SSTab1.SelectedIndex
            Case 1
                On Error GoTo TrataErro

                If vag_ACEPRH < 2 Then
                    MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    Exit Sub
                End If
                AtualizaConvenios()
                ' LocalizarHistorico(NumHis) must succeed so that the recordset sits on the shown
                ' row, because the lock test reads that row's fields. On failure the routine ends
                ' with nothing unlocked.
                If LocalizarHistorico(NumHis) = False Then Exit Sub
                If vag_BLOQUE > 0 Then
                    If IsDBNull(tbm_Historicos.Fields("DATCRI").Value) = False Then
                        ' Age is counted in whole hours from creation. For example, with
                        ' vag_BLOQUE = 24 and DATCRI 30 hours ago, 30 > 24, so the record is
                        ' locked.
                        If DateDiff(DateInterval.Hour, CDate(tbm_Historicos.Fields("DATCRI").Value), VB.Now) > vag_BLOQUE Then
                            Bloq = True
                        End If
                    Else
                        ' Without DATCRI, the history date is used in whole days times 24. A
                        ' record dated yesterday gives 24, which is not above a 24-hour limit,
                        ' while two days back gives 48 and locks.
                        If (DateDiff(DateInterval.DayOfYear, CDate(tbm_Historicos.Fields("DATHIS").Value), VB.Now) * 24) > vag_BLOQUE Then
                            Bloq = True
                        End If
                    End If
                End If
                If Bloq = True Then
                    ' No is the default button, so pressing Enter keeps the lock and the edit does
                    ' not start.
                    If MsgBox("Atenção: Operação proibida pelo C.F.M. (Conselho Federal de Medicina), " & "sendo de sua total responsabilidade tal alteração." & vbCr & vbCr & "Confirma alteração do histórico ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                        Bloq = False
                    End If
                End If

                If Bloq = False Then
                    operacao = "alteração"
                    ophistoricos = "alteração"
                    HabilitaObjetosdeDadosHistorico("True")       'habilita objetos de dados
                    HabilitaObjetosComandos()
                    mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRH, operacao)
                End If

            Case 3
                On Error GoTo TrataErro3

                If vag_ACEPRI < 2 Then
                    MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    Exit Sub
                End If

                If LocalizarImagem(NumImg) = False Then Exit Sub
                If vag_BLOQUE > 0 Then
                    ' Images have no fallback date, so when DATCRI is null the lock is never
                    ' applied.
                    If IsDBNull(tbm_Imagens.Fields("DATCRI").Value) = False Then
                        If DateDiff(DateInterval.Hour, CDate(tbm_Imagens.Fields("DATCRI").Value), VB.Now) > vag_BLOQUE Then
                            Bloq = True
                        End If
                    End If
                End If
                If Bloq = True Then
                    If MsgBox("Atenção: Operação proibida pelo C.F.M. (Conselho Federal de Medicina), " & "sendo de sua total responsabilidade tal alteração." & vbCr & vbCr & "Confirma alteração da imagem ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                        Bloq = False
                    End If
                End If

                If Bloq = False Then
                    ' The stored file name is the record number padded to six digits: NUMIMG 123
                    ' gives I000123.ima under vag_PATHIM.
                    NomImg = vag_PATHIM & "\I" & Format(tbm_Imagens.Fields("NUMIMG").Value, "000000") & ".ima"
                    If Dir(NomImg, vbNormal) <> "" Then
                        ' The picture is copied to IMAGEM.PR1 so the edit works on a copy, which
                        ' EditarSalvarCadastro later copies back.
                        FileCopy(NomImg, My.Application.Info.DirectoryPath & "\IMAGEM.PR1")
                    Else
                        ' With no stored file, any IMAGEM.PR1 left over from an earlier edit is
                        ' deleted so that save cannot attach it to this image.
                        If Dir(My.Application.Info.DirectoryPath & "\IMAGEM.PR1", vbNormal) <> "" Then
                            Kill(My.Application.Info.DirectoryPath & "\IMAGEM.PR1")
                        End If
                    End If
                    operacao = "alteração"
                    opimagens = "alteração"
                    HabilitaObjetosdeDadosImagem("True")          'habilita objetos de dados
                    HabilitaObjetosComandos()
                    mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRI, operacao)
                Else
                    ' Declining the override leaves the controls locked and the flags untouched.
                    Exit Sub
                End If

        End Select

        Exit Sub

TrataErro:
        If mdg_TrataErro(VB.Err.Number, VB.Err.Description, "Históricos") Then
            Resume
        End If
        Exit Sub

TrataErro3:
        If mdg_TrataErro(VB.Err.Number, VB.Err.Description, "Imagens") Then
            Resume
        End If
        Exit Sub

    End Sub

    ''' <summary>
    ''' Saves the pending history (tab 1) or image (tab 3). VariaveisSalvaHistorico and
    ''' VariaveisSalvaImagem start the AddNew or Edit that ophistoricos or opimagens names, and
    ''' this routine stamps and updates it.
    ''' </summary>
    Public Function EditarSalvarCadastro() As Boolean

        Dim Num As Integer
        Dim NomArq As String

        ' Starts False, and only a branch that reaches its end sets True, so early exits and error
        ' paths report failure to the caller.
        EditarSalvarCadastro = False

        Select Case SSTab1.SelectedIndex
            Case 1
                On Error GoTo TrataErro
                ' An empty ophistoricos means no insert or change is pending, and the call returns
                ' False without touching the table.
                If ophistoricos = "" Then Exit Function
                If VariaveisSalvaHistorico() = False Then Exit Function
                ' Creation and change stamps, as the conduct forms write them. DATCRI is what the
                ' vag_BLOQUE lock reads.
                If ophistoricos = "inclusão" Then
                    tbm_Historicos.Fields("USUCRI").Value = vag_NOMUSU
                    tbm_Historicos.Fields("DATCRI").Value = VB.Now
                    tbm_Historicos.Fields("TIPMOD").Value = 0
                Else
                    tbm_Historicos.Fields("USUMOD").Value = vag_NOMUSU
                    tbm_Historicos.Fields("DATMOD").Value = VB.Now
                End If
                tbm_Historicos.Update()
                ' A new history is the patient's one with the highest number.
                Num = NumHis
                ' After Requery brings the new row into the set, a full scan keeps the largest
                ' NUMHIS. Num starts at NumHis, so rows 3, 7 and 12 with NumHis 7 end at 12; a
                ' change keeps NumHis.
                If ophistoricos = "inclusão" Then
                    tbm_Historicos.Requery()
                    tbm_Historicos.MoveFirst()
                    Do While Not tbm_Historicos.EOF
                        If tbm_Historicos.Fields("NUMHIS").Value > Num Then Num = tbm_Historicos.Fields("NUMHIS").Value
                        tbm_Historicos.MoveNext()
                    Loop
                End If
                ' The flags are cleared before the controls are reset, so
                ' mdg_ObjetosEdicaoHabilita gets an empty operacao and a second save call finds
                ' nothing pending.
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
                On Error GoTo TrataErro3
                If opimagens = "" Then Exit Function
                ' When VerificaImagem fails, focus moves to cmd_Imagem and the call returns False
                ' before any field is written.
                If VerificaImagem() = False Then
                    cmd_Imagem.Focus()
                    Exit Function
                End If
                If VariaveisSalvaImagem() = False Then Exit Function
                If opimagens = "inclusão" Then
                    tbm_Imagens.Fields("USUCRI").Value = vag_NOMUSU
                    tbm_Imagens.Fields("DATCRI").Value = VB.Now
                    tbm_Imagens.Fields("TIPMOD").Value = 0
                Else
                    tbm_Imagens.Fields("USUMOD").Value = vag_NOMUSU
                    tbm_Imagens.Fields("DATMOD").Value = VB.Now
                End If
                tbm_Imagens.Update()
                ' Same numbering rule as the history branch: a change keeps NumImg, and an insert
                ' takes the largest NUMIMG after Requery.
                Num = NumImg
                If opimagens = "inclusão" Then
                    tbm_Imagens.Requery()
                    tbm_Imagens.MoveFirst()
                    Do While Not tbm_Imagens.EOF
                        If tbm_Imagens.Fields("NUMIMG").Value > Num Then Num = tbm_Imagens.Fields("NUMIMG").Value
                        tbm_Imagens.MoveNext()
                    Loop
                End If
                ' The picture chosen through frm_Fotografia (IMAGEM.PR1) becomes the image's file,
                ' named as VariaveisRecuperaImagem reads it.
                If vag_SISNOR Then
                    ' vag_SISNOR picks the folder: either vag_PATHIM, which the modify routine
                    ' reads from, or TEMP\IMAGENS under the application directory.
                    NomImg = vag_PATHIM & "\I" & Format(Num, "000000") & ".ima"
                Else
                    NomImg = My.Application.Info.DirectoryPath & "\TEMP\IMAGENS\I" & Format(Num, "000000") & ".ima"
                End If
                NomArq = My.Application.Info.DirectoryPath & "\IMAGEM.PR1"
                ' Only a present IMAGEM.PR1 replaces the stored file, and deleting it afterwards
                ' keeps it from reaching the next record. Without it, the stored file is left as
                ' it is.
                If Dir(NomArq) <> "" Then
                    FileCopy(NomArq, NomImg)
                    Kill(NomArq)
                End If
                operacao = ""
                opimagens = ""
                ' Only the single image is reloaded here, whereas the history branch first rereads
                ' the patient's list.
                LocalizarImagem(Num)
                HabilitaObjetosdeDadosImagem(False)
                HabilitaObjetosComandos()
                mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEPRI, operacao)
                EditarSalvarCadastro = True

        End Select
        Exit Function

TrataErro:
        ' Same retry rule as the other routines: True from mdg_TrataErro resumes at the failing
        ' statement, and anything else returns the False set at entry.
        If mdg_TrataErro(VB.Err.Number, VB.Err.Description, "Históricos") Then
            Resume
        End If
        Exit Function

TrataErro3:
        If mdg_TrataErro(VB.Err.Number, VB.Err.Description, "Imagens") Then
            Resume
        End If
        Exit Function

    End Function

End Class
