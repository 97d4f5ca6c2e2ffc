Imports RaltaZa.DeclaraVariaveisGlobais
Imports RaltaZa.FuncoesDiversas
Imports RaltaZa.FuncoesTratarError

Partial Class frm_Usuarios
    Inherits System.Windows.Forms.Form
#Region "Funções e Rotinas"
    ''' <summary>
    ''' Copies the form's controls into the current record of tbm_usuarios, the table-type recordset
    ''' opened by AbrirTabelas. It only assigns fields and calls neither Edit, AddNew nor Update, so
    ''' under DAO the caller must put the record in edit or add mode first and commit it afterwards.
    ''' Returns True only when every assignment succeeds.
    ''' </summary>
    Public Function VariaveisSalva() As Boolean
       ' Any runtime error jumps to Erro_VariaveisSalva, where a plain Resume re-runs only the
       ' statement that failed, not the whole function.
       On Error GoTo Erro_VariaveisSalva

        'Salva o grupo de usuario
        tbm_usuarios.Fields("GRPUSU").Value = cbo_GRPUSU.SelectedIndex
        'Salva o codigo do usuario
        tbm_usuarios.Fields("NOMUSU").Value = txt_NOMUSU.Text
        tbm_usuarios.Fields("SENUSU").Value = txt_SENUSU.Text
        ' DTSSEN takes DATSEN exactly as it is held outside this function; nothing here refreshes
        ' it.
        tbm_usuarios.Fields("DTSSEN").Value = DATSEN
        ' Index 0 ("Sim" in OpcoesAviso) stores True; index 1 ("Não") or no selection (-1) stores
        ' False.
        tbm_usuarios.Fields("RECAVI").Value = IIf(cbo_RECAVI.SelectedIndex = 0, True, False)
        tbm_usuarios.Fields("MEDUSU").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", _
                                    GetItemDataCbox(cbo_MEDUSU, cbo_MEDUSU.SelectedIndex), 0)
        ' Only Unchecked stores False; Indeterminate counts as checked, and the box is then set to
        ' Checked so the form shows what was stored.
        If chk_TCTD.CheckState = CheckState.Unchecked Then
            tbm_usuarios.Fields("TCTD").Value = False
        Else
            chk_TCTD.CheckState = CheckState.Checked
            tbm_usuarios.Fields("TCTD").Value = True
        End If
        'Acessos modulo medico
        tbm_usuarios.Fields("ACEPAC").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEPAC.SelectedIndex, 2)
        ' Each ACE field stores the combo's SelectedIndex in the order TabelaAcessos inserts
        ' Acesso_Geral: 0 "Nenhum", 1 "Consulta", 2 "Total". SUPERVISOR always gets 2, and a combo
        ' with no selection stores -1.
        tbm_usuarios.Fields("ACEPRH").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEPRH.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEPRC").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEPRC.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEPRI").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEPRI.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEAGE").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEAGE.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEAGC").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEAGC.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEAGR").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEAGR.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEAGL").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEAGL.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEAGS").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEAGS.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEAGT").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEAGT.SelectedIndex, 2)
        tbm_usuarios.Fields("ACELIC").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACELIC.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEMED").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEMED.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEUSU").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEUSU.SelectedIndex, 2)
        ' ACECOP and ACEREC use the two-item Acesso_Restrito list ("Não", "Total"), so their
        ' highest value is 1, and SUPERVISOR gets 1 here instead of 2.
        tbm_usuarios.Fields("ACECOP").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACECOP.SelectedIndex, 1)
        tbm_usuarios.Fields("ACEREC").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEREC.SelectedIndex, 1)
        tbm_usuarios.Fields("ACECON").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACECON.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEIND").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEIND.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEESP").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEESP.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEDIA").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEDIA.SelectedIndex, 2)
        tbm_usuarios.Fields("ACECLI").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACECLI.SelectedIndex, 2)
        tbm_usuarios.Fields("ACECIR").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACECIR.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEEXA").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEEXA.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEREM").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEREM.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEDIE").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEDIE.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEORI").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEORI.SelectedIndex, 2)
        tbm_usuarios.Fields("ACELAU").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACELAU.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEANA").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEANA.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEANO").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEANO.SelectedIndex, 2)
        tbm_usuarios.Fields("ACEIMG").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", cbo_ACEIMG.SelectedIndex, 2)
        'Impressao modulo medico
        tbm_usuarios.Fields("ACIPRO").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACIPRO.CheckState, 1)
        ' Each ACI field stores the CheckState as its integer: Unchecked 0, Checked 1,
        ' Indeterminate 2. SUPERVISOR gets 1, the value of Checked.
        tbm_usuarios.Fields("ACIAGE").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACIAGE.CheckState, 1)
        tbm_usuarios.Fields("ACIAGC").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACIAGC.CheckState, 1)
        tbm_usuarios.Fields("ACIAGR").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACIAGR.CheckState, 1)
        tbm_usuarios.Fields("ACIAGL").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACIAGL.CheckState, 1)
        tbm_usuarios.Fields("ACIAGS").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACIAGS.CheckState, 1)
        tbm_usuarios.Fields("ACIAGT").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACIAGT.CheckState, 1)
        tbm_usuarios.Fields("ACIEXA").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACIEXA.CheckState, 1)
        tbm_usuarios.Fields("ACIRTA").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACIRTA.CheckState, 1)
        tbm_usuarios.Fields("ACIDIE").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACIDIE.CheckState, 1)
        tbm_usuarios.Fields("ACIORI").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACIORI.CheckState, 1)
        tbm_usuarios.Fields("ACILAU").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACILAU.CheckState, 1)
        tbm_usuarios.Fields("ACIREL").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACIREL.CheckState, 1)
        tbm_usuarios.Fields("ACIATE").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACIATE.CheckState, 1)
        tbm_usuarios.Fields("ACIREC").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACIREC.CheckState, 1)
        tbm_usuarios.Fields("ACIMOV").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACIMOV.CheckState, 1)
        tbm_usuarios.Fields("ACILIS").Value = IIf(txt_NOMUSU.Text <> "SUPERVISOR", chk_ACILIS.CheckState, 1)

        'Sai da Rotina
        VariaveisSalva = True
        ' Leaves before the label so that a successful run never falls into the error handler.
        Exit Function

Erro_VariaveisSalva:
        ' mdg_TrataErro decides, given Tabela, whether to retry. While it keeps returning True,
        ' Resume repeats the failing statement again and again.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            ' Tenta novamente
            Resume
        End If
        ' Field assignments made before the failing one are not undone here.
        VariaveisSalva = False
        MsgBox("Usuário não foi salvo.", vbExclamation, "ATENÇÃO")

    End Function

    ''' <summary>
    ''' Accepts a user name only if its trimmed text has more than two characters and no other
    ''' Usuarios record holds it. On failure it shows a message and returns False.
    ''' </summary>
    Public Function VerificaNome(ByVal NOM As String) As Boolean
        ' The length test alone already rejects empty names: "ab" and " ab " fail, while "abc"
        ' passes.
        If Trim(NOM) <> "" And Len(Trim(NOM)) > 2 Then
            ' The lookup runs whenever operacao is "inclusão". In any other mode it runs only when
            ' NOM differs from NOMANT, so a name equal to NOMANT is accepted without searching.
            If operacao = "inclusão" Or NOM <> NOMANT Then
                ' Seek needs a table-type recordset with an active index, so the NOMUSU index is
                ' selected first. The search uses NOM untrimmed, so leading or trailing spaces
                ' take part in the match.
                tbc_Usuarios.Index = "NOMUSU"
                tbc_Usuarios.Seek("=", NOM)
                ' NoMatch is True when no record has this name, which is the only case accepted as
                ' new.
                If tbc_Usuarios.NoMatch Then
                    VerificaNome = True
                Else
                    VerificaNome = False
                    MsgBox("Usuário já cadastrado com este nome !", vbExclamation, "ATENÇÃO")
                End If
            Else
                VerificaNome = True
            End If
        Else
            VerificaNome = False
            MsgBox("Nome inválido !", vbExclamation, "ATENÇÃO")
        End If

    End Function

    ''' <summary>
    ''' Counts characters after trimming only the ends, so "  abcd " (length 4) fails, while "ab cd"
    ''' counts its inner space and passes with 5.
    ''' </summary>
    Public Function VerificaSenha(ByVal SEN As String) As Boolean
        If Len(Trim(SEN)) >= 5 Then
            VerificaSenha = True
        Else
            VerificaSenha = False
            MsgBox("Senha inválido (mínimo 5 dígitos) !", vbExclamation, "ATENÇÃO")
        End If
    End Function

    ''' <summary>
    ''' Opens Usuarios twice. tbm_usuarios is the writable table-type recordset that VariaveisSalva
    ''' fills, and tbc_Usuarios is the read-only one that VerificaNome searches. Because they are
    ''' separate recordsets, a Seek never moves the record being edited. It must run before either
    ''' of those functions.
    ''' </summary>
    Public Function AbrirTabelas() As Boolean

       On Error GoTo Erro_AbrirTabelas

        tbm_usuarios = dbg_Sistema.OpenRecordset("Usuarios", DAO.RecordsetTypeEnum.dbOpenTable)
        tbc_Usuarios = dbg_Sistema.OpenRecordset("Usuarios", , DAO.RecordsetOptionEnum.dbReadOnly)

        ' Se passar por todos os comandos sem erro retorna True
        AbrirTabelas = True
        Exit Function

Erro_AbrirTabelas:
        ' The retry works as in VariaveisSalva, but on giving up this function returns False
        ' without showing a message.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            ' Tenta novamente
            Resume
        End If
        AbrirTabelas = False

    End Function

    ''' <summary>
    ''' Rebuilds the doctor list while keeping the selection. It remembers the selected item's
    ''' doctor number, refills the list, then reselects by number, because the list positions can
    ''' change between fills.
    ''' </summary>
    Public Sub AtualizaMedicos()

        Dim num As Short
        If IsNumeric(cbo_MEDUSU.SelectedIndex) And cbo_MEDUSU.SelectedIndex >= 0 Then
            num = GetItemDataCbox(cbo_MEDUSU, cbo_MEDUSU.SelectedIndex)
        Else
            num = 0
        End If

        'Atualiza os nomes dos medicos
        TabelaMedicos()

        ' Whatever ProcuraMedicoNumero returns for num becomes the new selected index.
        cbo_MEDUSU.SelectedIndex = ProcuraMedicoNumero(num)

    End Sub

    ''' <summary>
    ''' Fills cbo_MEDUSU and cbo_NOMMED from the global arrays indexed 1 to vag_QTDMED. cbo_MEDUSU
    ''' also gets a leading item numbered 0, so each doctor sits one position later there than in
    ''' cbo_NOMMED. Doctors with vag_CANMED set are skipped only in "inclusão"; in any other mode
    ''' every doctor is listed.
    ''' </summary>
    Public Sub TabelaMedicos()

        Dim SUBCODIGO, num, i As Short
        cbo_MEDUSU.Items.Clear()
        cbo_NOMMED.Items.Clear()

        'Adiciona o consultorio para administrador
        cbo_MEDUSU.Items.Add(New MeuItemData(0, "Consultório (todos)"))

        Dim f As Short = 1
        ' The arrays are read from index 1. If vag_QTDMED is 0, cbo_MEDUSU holds only the fixed
        ' first item and cbo_NOMMED stays empty.
        For SUBCODIGO = 1 To vag_QTDMED
            If operacao = "inclusão" Then
                If vag_CANMED(SUBCODIGO) Then
                    'Se estiver Cancelado
                Else
                    cbo_MEDUSU.Items.Add(New MeuItemData(vag_NUMMED(SUBCODIGO), vag_SIGMED(SUBCODIGO)))
                    cbo_NOMMED.Items.Add(New MeuItemData(vag_NUMMED(SUBCODIGO), vag_SIGMED(SUBCODIGO)))
                    f += 1
                End If
            Else
                cbo_MEDUSU.Items.Add(New MeuItemData(vag_NUMMED(SUBCODIGO), vag_SIGMED(SUBCODIGO)))
                cbo_NOMMED.Items.Add(New MeuItemData(vag_NUMMED(SUBCODIGO), vag_SIGMED(SUBCODIGO)))
            End If
        Next

    End Sub

    ''' <summary>
    ''' The order matters: VariaveisSalva stores True for index 0, so "Sim" must stay first.
    ''' </summary>
    Public Sub OpcoesAviso()

        cbo_RECAVI.Items.Clear()
        cbo_RECAVI.Items.Insert(0, "Sim")
        cbo_RECAVI.Items.Insert(1, "Não")

    End Sub

    Public Sub OpcoesGrupoUsuario()

        cbo_GRPUSU.Items.Clear()

        ' The loop inserts one item per element, from 0 to UBound, so each item's index equals its
        ' vag_GRUPOU index, and that index is what VariaveisSalva stores as GRPUSU.
        For i As Short = 0 To UBound(vag_GRUPOU)
            cbo_GRPUSU.Items.Insert(i, vag_GRUPOU(i))
        Next

    End Sub

    ''' <summary>
    ''' Fills the access combos. The position of each string in Acesso_Geral and Acesso_Restrito is
    ''' the number VariaveisSalva saves, so reordering them changes the meaning of stored records.
    ''' </summary>
    Public Sub TabelaAcessos()

        Dim i As Short
        Dim Acesso_Geral() As String = {"Nenhum", "Consulta", "Total"}
        Dim Acesso_Restrito() As String = {"Não", "Total"}

        'Acesso geral
        cbo_ACEPAC.Items.Clear()
        cbo_ACEPRH.Items.Clear()
        cbo_ACEPRC.Items.Clear()
        cbo_ACEPRI.Items.Clear()
        cbo_ACEAGE.Items.Clear()
        cbo_ACEAGC.Items.Clear()
        cbo_ACEAGR.Items.Clear()
        cbo_ACEAGL.Items.Clear()
        cbo_ACEAGS.Items.Clear()
        cbo_ACEAGT.Items.Clear()
        cbo_ACELIC.Items.Clear()
        cbo_ACEMED.Items.Clear()
        cbo_ACEUSU.Items.Clear()
        cbo_ACECOP.Items.Clear()
        cbo_ACEREC.Items.Clear()
        cbo_ACECON.Items.Clear()
        cbo_ACEIND.Items.Clear()
        cbo_ACEESP.Items.Clear()
        cbo_ACEDIA.Items.Clear()
        cbo_ACECLI.Items.Clear()
        cbo_ACECIR.Items.Clear()
        cbo_ACEEXA.Items.Clear()
        cbo_ACEREM.Items.Clear()
        cbo_ACEDIE.Items.Clear()
        cbo_ACEORI.Items.Clear()
        cbo_ACELAU.Items.Clear()
        cbo_ACEANA.Items.Clear()
        cbo_ACEANO.Items.Clear()
        cbo_ACEIMG.Items.Clear()
        ' The loop bounds 0 to 2 match the three Acesso_Geral entries; cbo_ACECOP and cbo_ACEREC
        ' are left out here and filled below.
        For i = 0 To 2
            cbo_ACEPAC.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEPRH.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEPRC.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEPRI.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEAGE.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEAGC.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEAGR.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEAGL.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEAGS.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEAGT.Items.Insert(i, Acesso_Geral(i))
            cbo_ACELIC.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEMED.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEUSU.Items.Insert(i, Acesso_Geral(i))
            cbo_ACECON.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEIND.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEESP.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEDIA.Items.Insert(i, Acesso_Geral(i))
            cbo_ACECLI.Items.Insert(i, Acesso_Geral(i))
            cbo_ACECIR.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEEXA.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEREM.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEDIE.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEORI.Items.Insert(i, Acesso_Geral(i))
            cbo_ACELAU.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEANA.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEANO.Items.Insert(i, Acesso_Geral(i))
            cbo_ACEIMG.Items.Insert(i, Acesso_Geral(i))
        Next
        'Acesso restrito
        For i = 0 To 1
            ' These two combos get only "Não" (0) and "Total" (1).
            cbo_ACECOP.Items.Insert(i, Acesso_Restrito(i))
            cbo_ACEREC.Items.Insert(i, Acesso_Restrito(i))
        Next

    End Sub

#End Region

End Class
