' Routes the main MDI window's menu items and toolbar buttons to shared helpers. Most entries open
' a form through mdg_LerFormulario, passing the form instance, a flag of 0 or 1, and either a
' global access value or the literal 9. Record and editing commands pass a lowercase action word
' to OperacaoBD, so menu and toolbar reach the same code. Database maintenance entries stop the
' message timer, close the database with mdg_FecharBD, run their dialog or routine only if that
' returns True, and then reopen through mdg_Iniciar. Several handlers first check a global value
' or flag and show a refusal box instead.
Option Strict On
Option Explicit On

Partial Friend Class frmMDI_Sistema
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after the main window has closed, whether through the Exit menu entry or the window's
    ''' own close button, so both routes end the program the same way.
    ''' </summary>
    Private Sub frmMDI_Sistema_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Application.Exit()
        ' Application.Exit returns to this handler, so this call still runs after the exit
        ' request. The Boolean that mdg_FecharBD returns is ignored here, unlike in the
        ' maintenance entries.
        mdg_FecharBD()
    End Sub
    ''' <summary>
    ''' Has no Handles clause. The ByRef parameters are not read, and the body only passes a
    ''' one-space string to mdg_MostraMensagem.
    ''' </summary>
    Private Sub MDIForm_MouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef Y As Single)

        ' Essa opção é utilizada somente para limpar as mensagens da barra de status

        Dim vla_Mensagem As String

        vla_Mensagem = " "
        mdg_MostraMensagem(vla_Mensagem)

    End Sub

    ''' <summary>
    ''' Pattern for the File menu entries that follow: each one calls mdg_LerFormulario with its own
    ''' form instance, the flag 0 and the vag_ACE global for that area. The entries differ only in
    ''' those two arguments.
    ''' </summary>
    Public Sub mnu_ArqPac_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqPac.Click
        mdg_LerFormulario(frm_Pacientes, 0, vag_ACEPAC)
    End Sub
    Public Sub mnu_ArqPro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqPro.Click
        ' Medical records reuse the patient value vag_ACEPAC instead of a value of their own, so
        ' any change to vag_ACEPAC affects both this entry and the patient entry.
        mdg_LerFormulario(frm_Prontuarios1, 0, vag_ACEPAC)
    End Sub
    Public Sub mnu_ArqAgeCon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqAgeCon.Click
        ' Each scheduling entry from here to the telephone agenda passes a separate vag_ACEAG
        ' value, so each one can be granted or refused on its own.
        mdg_LerFormulario(frm_AgendaConsultas, 0, vag_ACEAGE)
    End Sub
    Public Sub mnu_ArqAgeCom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqAgeCom.Click
        mdg_LerFormulario(frm_AgendaCompromissos, 0, vag_ACEAGC)
    End Sub
    Public Sub mnu_ArqAgeRec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqAgeRec.Click
        mdg_LerFormulario(frm_AgendaRecados, 0, vag_ACEAGR)
    End Sub
    Public Sub mnu_ArqAgeEsp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqAgeEsp.Click
        mdg_LerFormulario(frm_AgendaEspera, 0, vag_ACEAGL)
    End Sub
    Public Sub mnu_ArqAgeSec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqAgeSec.Click
        mdg_LerFormulario(frm_AgendaSecretaria, 0, vag_ACEAGS)
    End Sub
    Public Sub mnu_ArqAgeTel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqAgeTel.Click
        mdg_LerFormulario(frm_AgendaTelefonica, 0, vag_ACEAGT)
    End Sub
    Public Sub mnu_ArqImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqImg.Click
        mdg_LerFormulario(frm_ImagensDiversas, 0, vag_ACEIMG)
    End Sub
    Public Sub mnu_ArqTabCon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqTabCon.Click
        ' The table entries from here through Anotacoes each pair one lookup form with its own
        ' vag_ACE value.
        mdg_LerFormulario(frm_Convenios, 0, vag_ACECON)
    End Sub
    Public Sub mnu_ArqTabInd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqTabInd.Click
        mdg_LerFormulario(frm_Indicacoes, 0, vag_ACEIND)
    End Sub
    Public Sub mnu_ArqTabEsp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqTabEsp.Click
        mdg_LerFormulario(frm_Especialidades, 0, vag_ACEESP)
    End Sub
    Public Sub mnu_ArqTabDia_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqTabDia.Click
        mdg_LerFormulario(frm_Diagnosticos, 0, vag_ACEDIA)
    End Sub
    Public Sub mnu_ArqTabCli_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqTabCli.Click
        mdg_LerFormulario(frm_TratClinicos, 0, vag_ACECLI)
    End Sub
    Public Sub mnu_ArqTabCir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqTabCir.Click
        mdg_LerFormulario(frm_TratCirurgicos, 0, vag_ACECIR)
    End Sub
    Public Sub mnu_ArqTabExa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqTabExa.Click
        mdg_LerFormulario(frm_Exames, 0, vag_ACEEXA)
    End Sub
    Public Sub mnu_ArqTabRem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqTabRem.Click
        mdg_LerFormulario(frm_Remedios, 0, vag_ACEREM)
    End Sub
    Public Sub mnu_ArqTabDie_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqTabDie.Click
        mdg_LerFormulario(frm_Dietas, 0, vag_ACEDIE)
    End Sub
    Public Sub mnu_ArqTabOri_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqTabOri.Click
        mdg_LerFormulario(frm_Orientacoes, 0, vag_ACEORI)
    End Sub
    Public Sub mnu_ArqTabLau_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqTabLau.Click
        mdg_LerFormulario(frm_Laudos, 0, vag_ACELAU)
    End Sub
    Public Sub mnu_ArqTabAna_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqTabAna.Click
        mdg_LerFormulario(frm_Anamneses, 0, vag_ACEANA)
    End Sub
    Public Sub mnu_ArqTabAno_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqTabAno.Click
        mdg_LerFormulario(frm_Anotacoes, 0, vag_ACEANO)
    End Sub
    Public Sub mnu_ArqLic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqLic.Click
        mdg_LerFormulario(frm_Licenca, 0, vag_ACELIC)
    End Sub
    Public Sub mnu_ArqMed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqMed.Click
        mdg_LerFormulario(frm_Medicos, 0, vag_ACEMED)
    End Sub
    Public Sub mnu_ArqUsuMan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqUsuMan.Click
        mdg_LerFormulario(frm_Usuarios, 0, vag_ACEUSU)
    End Sub
    Public Sub mnu_ArqUsuSen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqUsuSen.Click
        ' The password-change and login forms pass the flag 1 and the literal 9 instead of a
        ' global, so no per-user access value is supplied for them. The About-style help entries
        ' further down do the same.
        mdg_LerFormulario(frm_AlteraSenha, 1, 9)
    End Sub
    Public Sub mnu_ArqUsuUsu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqUsuUsu.Click
        mdg_LerFormulario(frm_Acesso, 1, 9)
    End Sub
    Public Sub mnu_ArqImpCID_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqImpCID.Click
        ' One form instance serves all five import entries, and vag_TABELA is the only thing that
        ' tells them apart. It must be assigned before mdg_LerFormulario is called, or the form
        ' would see whatever table name the global last held.
        vag_TABELA = "Diagnosticos"
        mdg_LerFormulario(frm_ImportaTabelas, 1, 9)
    End Sub
    Public Sub mnu_ArqImpCli_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqImpCli.Click
        vag_TABELA = "TratClinicos"
        mdg_LerFormulario(frm_ImportaTabelas, 1, 9)
    End Sub
    Public Sub mnu_ArqImpCir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqImpCir.Click
        vag_TABELA = "TratCirurgicos"
        mdg_LerFormulario(frm_ImportaTabelas, 1, 9)
    End Sub
    Public Sub mnu_ArqImpExa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqImpExa.Click
        vag_TABELA = "Exames"
        mdg_LerFormulario(frm_ImportaTabelas, 1, 9)
    End Sub
    Public Sub mnu_ArqImpRem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqImpRem.Click
        vag_TABELA = "Remedios"
        mdg_LerFormulario(frm_ImportaTabelas, 1, 9)
    End Sub
    Public Sub mnu_ArqExp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqExp.Click
        ' Export depends on vag_ACECOP: a value of 0 or below shows the refusal box and nothing
        ' opens. When allowed, the form receives vag_ACILIS, the same value the listing and label
        ' entries pass. The database copy entry checks vag_ACECOP too.
        If vag_ACECOP < 1 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "ATENÇÃO")
        Else
            mdg_LerFormulario(frm_Exporta, 0, vag_ACILIS)
        End If
    End Sub
    Public Sub mnu_ArqSai_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ArqSai.Click
        ' Only a Yes answer closes the window. Closing then raises FormClosed, which exits the
        ' application and closes the database.
        If MsgBox("Confirma a Finalização?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "RaltaZa") = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub
    Public Sub mnu_EdiRec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_EdiRec.Click
        ' Cut, copy and paste delegate to Recorta, Copia and Cola, which the matching toolbar
        ' buttons at the end of the class also call.
        Recorta()
    End Sub
    Public Sub mnu_EdiCop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_EdiCop.Click
        Copia()
    End Sub
    Public Sub mnu_EdiCol_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_EdiCol.Click
        Cola()
    End Sub
    Public Sub mnu_EdiLim_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_EdiLim.Click
        ' Clearing applies only when the focused control in the active child is a TextBox. The
        ' Nothing check comes first because AndAlso then skips the TypeOf test when no child is
        ' open, which avoids a null reference on ActiveControl. When ActiveControl is itself
        ' Nothing, the TypeOf test is False, so focus on any other control, or on none, leaves
        ' everything unchanged.
        If Me.ActiveMdiChild IsNot Nothing AndAlso TypeOf Me.ActiveMdiChild.ActiveControl Is TextBox Then
            Me.ActiveMdiChild.ActiveControl.Text = ""
        End If
    End Sub
    Public Sub mnu_EdiAnt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_EdiAnt.Click
        ' Record commands pass a lowercase word to OperacaoBD, and these words must stay identical
        ' to the ones the toolbar handlers pass, for example "proximo" both here and in
        ' ToolStripButtonProximo_Click. The menu offers no first or last record entry.
        OperacaoBD("anterior")
    End Sub
    Public Sub mnu_EdiPro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_EdiPro.Click
        OperacaoBD("proximo")
    End Sub
    Public Sub mnu_EdiLoc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_EdiLoc.Click
        OperacaoBD("localizar")
    End Sub
    Public Sub mnu_EdiInc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_EdiInc.Click
        OperacaoBD("incluir")
    End Sub
    Public Sub mnu_EdiMod_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_EdiMod.Click
        OperacaoBD("modificar")
    End Sub
    Public Sub mnu_EdiExc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_EdiExc.Click
        OperacaoBD("excluir")
    End Sub
    Public Sub mnu_EdiImp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_EdiImp.Click
        OperacaoBD("imprimir")
    End Sub
    Public Sub mnu_EdiSal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_EdiSal.Click
        OperacaoBD("salvar")
    End Sub
    Public Sub mnu_EdiCan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_EdiCan.Click
        OperacaoBD("cancelar")
    End Sub
    Public Sub mnu_ImpAge_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ImpAge.Click
        ' Agenda printing passes the sum of four access values. If they are 0, 1, 0 and 0, the
        ' form receives 1, the same total as any other single value set to 1.
        mdg_LerFormulario(frm_ImpAgenda, 0, vag_ACIAGE + vag_ACIAGC + vag_ACIAGR + vag_ACIAGS)
    End Sub
    Public Sub mnu_ImpPro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ImpPro.Click
        mdg_LerFormulario(frm_ImpProntuario, 0, vag_ACIPRO)
    End Sub
    Public Sub mnu_ImpExa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ImpExa.Click
        mdg_LerFormulario(frm_ImpSolExame, 0, vag_ACIEXA)
    End Sub
    Public Sub mnu_ImpRta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ImpRta.Click
        mdg_LerFormulario(frm_ImpReceita, 0, vag_ACIRTA)
    End Sub
    Public Sub mnu_ImpDie_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ImpDie.Click
        mdg_LerFormulario(frm_ImpDieta, 0, vag_ACIDIE)
    End Sub
    Public Sub mnu_ImpOri_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ImpOri.Click
        mdg_LerFormulario(frm_ImpOrientacao, 0, vag_ACIORI)
    End Sub
    Public Sub mnu_ImpLau_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ImpLau.Click
        mdg_LerFormulario(frm_ImpLaudo, 0, vag_ACILAU)
    End Sub
    Public Sub mnu_ImpAteCom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ImpAteCom.Click
        ' The attendance and leave certificates both pass vag_ACIATE, so one value governs both
        ' forms.
        mdg_LerFormulario(frm_AtComparecimento, 0, vag_ACIATE)
    End Sub
    Public Sub mnu_ImpAteDis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ImpAteDis.Click
        mdg_LerFormulario(frm_AtDispensa, 0, vag_ACIATE)
    End Sub
    Public Sub mnu_ImpRboImp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ImpRboImp.Click
        ' Issuing receipts and listing them share vag_ACIREC.
        mdg_LerFormulario(frm_Recibos, 0, vag_ACIREC)
    End Sub
    Public Sub mnu_ImpRboLis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ImpRboLis.Click
        mdg_LerFormulario(frm_ImpListagemRecibos, 0, vag_ACIREC)
    End Sub
    Public Sub mnu_ImpMov_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ImpMov.Click
        mdg_LerFormulario(frm_ImpListagemMovimento, 0, vag_ACIMOV)
    End Sub
    Public Sub mnu_ImpLis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ImpLis.Click
        ' Listings and labels share vag_ACILIS with the export entry above.
        mdg_LerFormulario(frm_ImpListagens, 0, vag_ACILIS)
    End Sub
    Public Sub mnu_ImpEti_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ImpEti.Click
        mdg_LerFormulario(frm_ImpEtiquetas, 0, vag_ACILIS)
    End Sub
    Public Sub mnu_ConBarFer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ConBarFer.Click
        ' The check mark is read to decide, and the check mark and the toolbar's visibility are
        ' always set together. This keeps the menu in step with what is shown.
        If mnu_ConBarFer.Checked Then
            mnu_ConBarFer.Checked = False
            ToolbarPrincipal.Visible = False
        Else
            mnu_ConBarFer.Checked = True
            ToolbarPrincipal.Visible = True
        End If
    End Sub
    Public Sub mnu_ConBarSta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ConBarSta.Click
        ' Same toggle as above, applied to the status bar stb_Sistema.
        If mnu_ConBarSta.Checked Then
            mnu_ConBarSta.Checked = False
            stb_Sistema.Visible = False
        Else
            mnu_ConBarSta.Checked = True
            stb_Sistema.Visible = True
        End If
    End Sub
    Public Sub mnu_ConImp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ConImp.Click
        ' Printer setup goes straight to mdg_ConfiguraImpressora without opening a form or
        ' checking any access value.
        mdg_ConfiguraImpressora()
    End Sub
    Public Sub mnu_ConOpc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_ConOpc.Click
        mdg_LerFormulario(frm_Configuracoes, 0, 9)
    End Sub
    Public Sub mnu_UtiCopBD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_UtiCopBD.Click

        Dim vlb_Fechar As Boolean

        ' Backup requires vag_ACECOP of at least 1. The confirmation uses DefaultButton2, so
        ' pressing Enter answers No and nothing is closed.
        If vag_ACECOP < 1 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "ATENÇÃO")
        Else
            vlb_Fechar = (MsgBox("Esta operação fechará todas as janelas ativas no momento." & Chr(13) & Chr(13) & "Para que esta operação seja realizada com sucesso, não pode haver " & Chr(13) & "outro usuário utilizando o sistema no momento." & Chr(13) & Chr(13) & "Deseja continuar ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes)
            If vlb_Fechar Then
                ' The flag is raised and the message timer stopped before the database is closed,
                ' so no tick calls mdg_VerificaMensagem during the copy.
                vag_JanelasFechadas = True
                tim_TimerMensagem.Enabled = False

                ' The copy dialog opens only when mdg_FecharBD reports success. On False the
                ' handler ends with the timer still disabled. mdg_Iniciar runs only after the
                ' modal dialog has returned.
                If mdg_FecharBD() Then
                    Cursor.Current = Cursors.WaitCursor
                    frm_CopiaBD.ShowDialog()
                    mdg_Iniciar()
                    If Not vag_USULOG Then
                        Exit Sub
                    End If

                End If
            End If
        End If

    End Sub
    Public Sub mnu_UtiRecBD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_UtiRecBD.Click
        Dim vlb_Fechar As Boolean

        ' Restore follows the same confirm, close, dialog and restart sequence as the copy entry,
        ' but checks vag_ACEREC instead of vag_ACECOP.
        If vag_ACEREC < 1 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "ATENÇÃO")
        Else
            vlb_Fechar = (MsgBox("Esta operação fechará todas as janelas ativas no momento." & Chr(13) & Chr(13) & "Para que esta operação seja realizada com sucesso, não pode haver " & Chr(13) & "outro usuário utilizando o sistema no momento." & Chr(13) & Chr(13) & "Deseja continuar ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes)
            If vlb_Fechar Then
                vag_JanelasFechadas = True
                tim_TimerMensagem.Enabled = False


                If mdg_FecharBD() Then
                    Cursor.Current = Cursors.WaitCursor
                    frm_RecuperaBD.ShowDialog()
                    mdg_Iniciar()
                    If Not vag_USULOG Then
                        Exit Sub
                    End If

                End If
            End If
        End If

    End Sub
    Public Sub mnu_UtiComBD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_UtiComBD.Click

        ' Compaction checks no access value. Its confirmation adds a line saying the operation
        ' cannot be interrupted, and it also defaults to No.
        If MsgBox("Esta operação fechará todas as janelas ativas no momento." & Chr(13) & Chr(13) & "Para que esta operação seja realizada com sucesso, não pode haver " & Chr(13) & "outro usuário utilizando o sistema no momento." & Chr(13) & Chr(13) & "Esta operação não poderá ser interrompida de forma alguma." & Chr(13) & Chr(13) & "Deseja continuar ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
            vag_JanelasFechadas = True
            tim_TimerMensagem.Enabled = False

            If mdg_FecharBD() Then
                Cursor.Current = Cursors.WaitCursor
                ' Runs mdg_CompactarBancoDeDados directly instead of showing a dialog, between
                ' closing the database and mdg_Iniciar, while the wait cursor is set.
                mdg_CompactarBancoDeDados()
                mdg_Iniciar()
                If Not vag_USULOG Then
                    Exit Sub
                End If

            End If
        End If

    End Sub
    Public Sub mnu_UtiTem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_UtiTem.Click
        Dim vlb_Fechar As Boolean

        ' Same close-and-restart sequence with no access check, showing frm_CriaBDTemporario while
        ' the database is closed.
        vlb_Fechar = (MsgBox("Esta operação fechará todas as janelas ativas no momento." & Chr(13) & Chr(13) & "Para que esta operação seja realizada com sucesso, não pode haver " & Chr(13) & "outro usuário utilizando o sistema no momento." & Chr(13) & Chr(13) & "Deseja continuar ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes)
        If vlb_Fechar Then
            vag_JanelasFechadas = True
            tim_TimerMensagem.Enabled = False


            If mdg_FecharBD() Then
                Cursor.Current = Cursors.WaitCursor
                frm_CriaBDTemporario.ShowDialog()
                mdg_Iniciar()
                If Not vag_USULOG Then
                    Exit Sub
                End If

            End If
        End If

    End Sub
    Public Sub mnu_UtiAtuBD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_UtiAtuBD.Click
        Dim vlb_Fechar As Boolean

        ' License update uses the same confirmation and closing steps as the other maintenance
        ' entries, with frm_AtualizaLicenca as the modal dialog.
        vlb_Fechar = (MsgBox("Esta operação fechará todas as janelas ativas no momento." & Chr(13) & Chr(13) & "Para que esta operação seja realizada com sucesso, não pode haver " & Chr(13) & "outro usuário utilizando o sistema no momento." & Chr(13) & Chr(13) & "Deseja continuar ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes)
        If vlb_Fechar Then
            vag_JanelasFechadas = True
            tim_TimerMensagem.Enabled = False


            If mdg_FecharBD() Then
                Cursor.Current = Cursors.WaitCursor
                frm_AtualizaLicenca.ShowDialog()
                mdg_Iniciar()
                If Not vag_USULOG Then
                    Exit Sub
                End If

            End If
            ' Unlike the other maintenance entries, this one turns the message timer back on after
            ' a confirmed run, including when mdg_FecharBD returned False. It is skipped only when
            ' the early exit above is taken.
            tim_TimerMensagem.Enabled = True
        End If


    End Sub
    Public Sub mnu_UtiMen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_UtiMen.Click
        ' Messaging is allowed only while vag_SISNOR is True; otherwise the same refusal box as
        ' the access checks appears.
        If vag_SISNOR = True Then
            mdg_LerFormulario(frm_Mensagem, 0, 9)
        Else
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If
    End Sub
    Public Sub mnu_UtiRec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_UtiRec.Click
        If vag_SISNOR = True Then
            ' Before the note form opens, the shared globals are set for a new entry: the
            ' operation word "inclusão", vag_MEDNUM 0, today's date, and the current time as
            ' 24-hour text, for example 14:05. The form is then opened with vag_ACEAGR, the same
            ' value as the messages agenda.
            vag_OPERAC = "inclusão"
            vag_MEDNUM = 0
            vag_DATAGE = Today
            vag_HORAGE = CStr(Format(TimeOfDay, "HH:mm"))
            mdg_LerFormulario(frm_CadRecados, 0, vag_ACEAGR)
        Else
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "ATENÇÃO")
        End If
    End Sub
    Public Sub mnu_UtiCal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_UtiCal.Click
        ' The tool entries from here to the browser pass flag 0 and the literal 9, as the options
        ' entry does.
        mdg_LerFormulario(frm_Calculadora, 0, 9)
    End Sub
    Public Sub mnu_UtiTIS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_UtiTIS.Click
        mdg_LerFormulario(frm_TISS_XML, 0, 9)
    End Sub
    Public Sub mnu_UtiLev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_UtiLev.Click
        mdg_LerFormulario(frm_LevEstatisticos, 0, 9)
    End Sub
    Public Sub mnu_UtiInt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_UtiInt.Click
        mdg_LerFormulario(frm_Browser, 0, 9)
    End Sub
    Public Sub mnu_UtiSup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_UtiSup.Click
        ' The Utilities menu and the help menu's support entry both call mdg_SuporteRemoto.
        mdg_SuporteRemoto()
    End Sub
    Public Sub mnu_JanArrCas_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_JanArrCas.Click
        ' LayoutMdi arranges only the open MDI child windows. ArrangeIcons, used further down,
        ' lines up just the minimized ones.
        LayoutMdi(MdiLayout.Cascade)
    End Sub
    Public Sub mnu_JanArrHor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_JanArrHor.Click
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub
    Public Sub mnu_JanArrVer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_JanArrVer.Click
        LayoutMdi(MdiLayout.TileVertical)
    End Sub
    Public Sub mnu_JanOrg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_JanOrg.Click
        LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub
    Public Sub mnu_SocCon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_SocCon.Click
        mdg_AjudaConteudo()
    End Sub
    Public Sub mnu_SocLoc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_SocLoc.Click
        mdg_AjudaContexto()
    End Sub
    Public Sub mnu_SocAtu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_SocAtu.Click
        ' Updates and information open with flag 1 and the literal 9, like the password and login
        ' forms.
        mdg_LerFormulario(frm_Avisos, 1, 9)
    End Sub
    Public Sub mnu_SocReg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_SocReg.Click
        mdg_AjudaRegistro()
    End Sub

    Private Sub mnu_SolPac_Click(sender As Object, e As EventArgs) Handles mnu_SolPac.Click
        ' Sends the new-package request through mdg_EnviaEmailSolNovoPacote with no confirmation
        ' or access check.
        mdg_EnviaEmailSolNovoPacote()
    End Sub

    Public Sub mnu_SocErr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_SocErr.Click
        mdg_EnviaErroSuporte()
    End Sub
    Public Sub mnu_SocSup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_SocSup.Click
        mdg_SuporteRemoto()
    End Sub
    Public Sub mnu_SocInf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_SocInf.Click
        mdg_LerFormulario(frm_Informacoes, 1, 9)
    End Sub
    Private Sub tim_TimerMensagem_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tim_TimerMensagem.Tick
        ' Each tick polls through mdg_VerificaMensagem. The maintenance entries disable this timer
        ' before closing the database.
        mdg_VerificaMensagem()
    End Sub
    Private Sub ToolStripButtonNovo_Click(sender As Object, e As EventArgs) Handles ToolStripButtonNovo.Click
        ' Toolbar buttons pass the same action words as the Edit menu entries, so both routes
        ' reach OperacaoBD the same way.
        OperacaoBD("incluir")
    End Sub
    Private Sub ToolStripButtonModifica_Click(sender As Object, e As EventArgs) Handles ToolStripButtonModifica.Click
        OperacaoBD("modificar")
    End Sub
    Private Sub ToolStripButtonSalva_Click(sender As Object, e As EventArgs) Handles ToolStripButtonSalva.Click
        OperacaoBD("salvar")
    End Sub
    Private Sub ToolStripButtonExclui_Click(sender As Object, e As EventArgs) Handles ToolStripButtonExclui.Click
        OperacaoBD("excluir")
    End Sub
    Private Sub ToolStripButtonImprime_Click(sender As Object, e As EventArgs) Handles ToolStripButtonImprime.Click
        OperacaoBD("imprimir")
    End Sub
    Private Sub ToolStripButtonCancela_Click(sender As Object, e As EventArgs) Handles ToolStripButtonCancela.Click
        OperacaoBD("cancelar")
    End Sub
    Private Sub ToolStripButtonPrimeiro_Click(sender As Object, e As EventArgs) Handles ToolStripButtonPrimeiro.Click
        ' "primeiro" and "ultimo" are passed only from these two toolbar buttons; no menu entry
        ' sends them.
        OperacaoBD("primeiro")
    End Sub
    Private Sub ToolStripButtonAnterior_Click(sender As Object, e As EventArgs) Handles ToolStripButtonAnterior.Click
        OperacaoBD("anterior")
    End Sub
    Private Sub ToolStripButtonLocaliza_Click(sender As Object, e As EventArgs) Handles ToolStripButtonLocaliza.Click
        OperacaoBD("localizar")
    End Sub
    Private Sub ToolStripButtonProximo_Click(sender As Object, e As EventArgs) Handles ToolStripButtonProximo.Click
        OperacaoBD("proximo")
    End Sub
    Private Sub ToolStripButtonUltimo_Click(sender As Object, e As EventArgs) Handles ToolStripButtonUltimo.Click
        OperacaoBD("ultimo")
    End Sub
    Private Sub ToolStripButtonRecorta_Click(sender As Object, e As EventArgs) Handles ToolStripButtonRecorta.Click
        ' Same helpers as the Edit menu's cut, copy and paste entries.
        Recorta()
    End Sub
    Private Sub ToolStripButtonCopia_Click(sender As Object, e As EventArgs) Handles ToolStripButtonCopia.Click
        Copia()
    End Sub
    Private Sub ToolStripButtonCola_Click(sender As Object, e As EventArgs) Handles ToolStripButtonCola.Click
        Cola()
    End Sub

End Class
