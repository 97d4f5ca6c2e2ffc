' Drives record editing on the users form over the recordset tbm_usuarios: moving through records,
' and adding, changing, deleting, finding, saving and cancelling. The shared string operacao
' ("inclusão", "alteração" or empty) decides which command buttons are enabled, so each edit entry
' sets it before calling HabilitaObjetosComandos, and save and cancel clear it first. Modify and
' delete first re-seek the current NUMUSU through LocalizaRegistro, which reports a record deleted
' meanwhile. Adding, modifying and deleting are refused when vag_ACEUSU is below 2. In the
' handlers that have one, a True result from mdg_TrataErro resumes at the failing statement.
Partial Friend Class frm_Usuarios
    Inherits System.Windows.Forms.Form

    Public Sub HabilitaObjetosComandos()

        ' While an add or change is pending, only Salvar and Cancelar stay enabled, so the user
        ' cannot navigate or start another operation until the pending one is saved or cancelled.
        ' An empty operacao, or any other value, gives the opposite browsing set.
        Select Case operacao
            Case "inclusão", "alteração"
                cmd_Anterior.Enabled = False
                cmd_Proximo.Enabled = False
                cmd_Primeiro.Enabled = False
                cmd_Ultimo.Enabled = False
                cmd_Incluir.Enabled = False
                cmd_Modificar.Enabled = False
                cmd_Excluir.Enabled = False
                cmd_Localizar.Enabled = False
                cmd_Salvar.Enabled = True
                cmd_Cancelar.Enabled = True
            Case Else
                cmd_Salvar.Enabled = False
                cmd_Anterior.Enabled = True
                cmd_Proximo.Enabled = True
                cmd_Primeiro.Enabled = True
                cmd_Ultimo.Enabled = True
                cmd_Incluir.Enabled = True
                cmd_Modificar.Enabled = True
                cmd_Excluir.Enabled = True
                cmd_Localizar.Enabled = True
                cmd_Cancelar.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Enables or disables every data-entry control together, including the eight cmd_Acesso
    ''' buttons. Callers pass True when an add or change starts and False after a save or cancel.
    ''' </summary>
    Public Sub HabilitaObjetosdeDados(ByRef CON As String)

        cbo_GRPUSU.Enabled = CON
        cbo_NOMMED.Enabled = CON
        txt_NOMUSU.Enabled = CON
        txt_SENUSU.Enabled = CON
        cbo_RECAVI.Enabled = CON
        cbo_MEDUSU.Enabled = CON
        chk_TCTD.Enabled = CON
        cbo_ACEPAC.Enabled = CON
        cbo_ACEPRH.Enabled = CON
        cbo_ACEPRC.Enabled = CON
        cbo_ACEPRI.Enabled = CON
        cbo_ACEAGE.Enabled = CON
        cbo_ACEAGC.Enabled = CON
        cbo_ACEAGR.Enabled = CON
        cbo_ACEAGL.Enabled = CON
        cbo_ACEAGS.Enabled = CON
        cbo_ACEAGT.Enabled = CON
        cbo_ACELIC.Enabled = CON
        cbo_ACEMED.Enabled = CON
        cbo_ACEUSU.Enabled = CON
        cbo_ACECOP.Enabled = CON
        cbo_ACEREC.Enabled = CON
        cbo_ACECON.Enabled = CON
        cbo_ACEIND.Enabled = CON
        cbo_ACEESP.Enabled = CON
        cbo_ACEDIA.Enabled = CON
        cbo_ACECLI.Enabled = CON
        cbo_ACECIR.Enabled = CON
        cbo_ACEEXA.Enabled = CON
        cbo_ACEREM.Enabled = CON
        cbo_ACEDIE.Enabled = CON
        cbo_ACEORI.Enabled = CON
        cbo_ACELAU.Enabled = CON
        cbo_ACEANA.Enabled = CON
        cbo_ACEANO.Enabled = CON
        cbo_ACEIMG.Enabled = CON
        chk_ACIPRO.Enabled = CON
        chk_ACIAGE.Enabled = CON
        chk_ACIAGC.Enabled = CON
        chk_ACIAGR.Enabled = CON
        chk_ACIAGL.Enabled = CON
        chk_ACIAGS.Enabled = CON
        chk_ACIAGT.Enabled = CON
        chk_ACIEXA.Enabled = CON
        chk_ACIRTA.Enabled = CON
        chk_ACIDIE.Enabled = CON
        chk_ACIORI.Enabled = CON
        chk_ACILAU.Enabled = CON
        chk_ACIREL.Enabled = CON
        chk_ACIATE.Enabled = CON
        chk_ACIREC.Enabled = CON
        chk_ACIMOV.Enabled = CON
        chk_ACILIS.Enabled = CON
        cmd_Acesso_0.Enabled = CON
        cmd_Acesso_1.Enabled = CON
        cmd_Acesso_2.Enabled = CON
        cmd_Acesso_3.Enabled = CON
        cmd_Acesso_4.Enabled = CON
        cmd_Acesso_5.Enabled = CON
        cmd_Acesso_6.Enabled = CON
        cmd_Acesso_7.Enabled = CON

    End Sub

    Public Sub EditarAnteriorCadastro()

        ' Navigation wraps around. Here, MovePrevious on the first record lands on BOF and is
        ' turned into MoveLast. With three records and the first one shown, the form shows the
        ' third. An empty table clears the fields and warns instead.
        If tbm_usuarios.RecordCount > 0 Then
            tbm_usuarios.MovePrevious()
            If tbm_usuarios.BOF Then tbm_usuarios.MoveLast()
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Usuário cadastrado !", 48 + 0, "ATENÇÃO")
        End If

    End Sub

    Public Sub EditarPrimeiroCadastro()

        If tbm_usuarios.RecordCount > 0 Then
            tbm_usuarios.MoveFirst()
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Usuário cadastrado !", 48 + 0, "ATENÇÃO")
        End If

    End Sub

    Public Sub EditarProximoCadastro()

        ' Wraps the other way. With three records and the third one shown, MoveNext hits EOF and
        ' MoveFirst shows the first.
        If tbm_usuarios.RecordCount > 0 Then
            tbm_usuarios.MoveNext()
            If tbm_usuarios.EOF Then tbm_usuarios.MoveFirst()
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Usuário cadastrado !", 48 + 0, "ATENÇÃO")
        End If

    End Sub

    Public Sub EditarUltimoCadastro()

        If tbm_usuarios.RecordCount > 0 Then
            tbm_usuarios.MoveLast()
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Usuário cadastrado !", 48 + 0, "ATENÇÃO")
        End If

    End Sub

    Public Sub EditarIncluirCadastro()

        On Error GoTo L0

        ' Add, modify and delete all need an access level of at least 2 in vag_ACEUSU.
        If vag_ACEUSU < 2 Then
            MsgBox("Operação não autorizada !", 48 + 0, "ATENÇÃO")
            Exit Sub
        End If
        NOMANT = txt_NOMUSU.Text
        ' The shown name and, when there is a current record, its bookmark are kept before AddNew
        ' moves to the blank row. The bookmark bytes are stored as a Unicode string.
        If tbm_usuarios.RecordCount <> 0 Then BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_usuarios.Bookmark)
        tbm_usuarios.AddNew()
        ' operacao must be set before HabilitaObjetosComandos so the browsing buttons are disabled
        ' during the add.
        operacao = "inclusão"
        TabelaMedicos()
        VariaveisLimpa()
        HabilitaObjetosdeDados(True)
        HabilitaObjetosComandos()
        ConfigurarTCTD()
        mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEUSU, operacao)
        cbo_GRPUSU.Focus()
        Exit Sub

L0:
        ' When mdg_TrataErro returns True, Resume re-runs the statement that failed. Otherwise the
        ' sub ends.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume

    End Sub

    Public Sub EditarExcluirCadastro()

        On Error GoTo L0

        ' The SUPERVISOR user can never be deleted, whatever the caller's access level. This check
        ' runs before the permission check.
        If txt_NOMUSU.Text = "SUPERVISOR" Then
            MsgBox("Você não pode excluir este Usuário !", 48 + 0, "ATENÇÃO")
            Exit Sub
        End If
        If vag_ACEUSU < 2 Then
            MsgBox("Operação não autorizada !", 48 + 0, "ATENÇÃO")
            Exit Sub
        End If
        If tbm_usuarios.RecordCount > 0 Then
            ' Re-seeking NUMUSU makes sure the record still exists and is current before Delete.
            ' If it has vanished, LocalizaRegistro has already warned.
            If LocalizaRegistro(NUMUSU) Then
                ' Buttons 4+256+32 give a Yes/No question with No as the default button, so a
                ' stray Enter does not delete.
                If MsgBox("Confirma exclusão do cadastro do Usuário ?", 4 + 256 + 32, "ATENÇÃO") = MsgBoxResult.Yes Then
                    tbm_usuarios.Delete()
                    If tbm_usuarios.RecordCount > 0 Then
                        ' After a delete, the previous record is shown, wrapping to the last when
                        ' the deleted one was first. Deleting the only record clears the fields.
                        tbm_usuarios.MovePrevious()
                        If tbm_usuarios.BOF Then tbm_usuarios.MoveLast()
                        VariaveisRecupera()
                    Else
                        VariaveisLimpa()
                    End If
                End If
            End If
        Else
            MsgBox("Não há nenhum Usuário cadastrado !", 48 + 0, "ATENÇÃO")
        End If
        Exit Sub

L0:
        ' When retry is declined, the sub ends, like the other handlers.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        Exit Sub

    End Sub

    Public Sub EditarModificarCadastro()

        On Error GoTo L0

        If vag_ACEUSU < 2 Then
            MsgBox("Operação não autorizada !", 48 + 0, "ATENÇÃO")
            Exit Sub
        End If
        If tbm_usuarios.RecordCount > 0 Then
            If LocalizaRegistro(NUMUSU) Then
                ' With the group at index 1, the name to keep comes from the practitioner combo
                ' and not from the name box.
                If cbo_GRPUSU.SelectedIndex <> 1 Then
                    NOMANT = txt_NOMUSU.Text
                Else
                    NOMANT = Trim(GetItemStringCbox(cbo_NOMMED, cbo_NOMMED.SelectedIndex))
                End If
                BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_usuarios.Bookmark)
                tbm_usuarios.Edit()
                operacao = "alteração"
                ' Only a user whose vag_ACEUSU is 9 may fully edit SUPERVISOR. Others get only the
                ' password box enabled, and the other data controls keep their current state.
                If txt_NOMUSU.Text = "SUPERVISOR" And Not vag_ACEUSU = 9 Then
                    MsgBox("Este Usuário você só pode alterar a" & Chr(13) & "senha, cuidado para não esquece-la !", 48 + 0, "ATENÇÃO")
                    txt_SENUSU.Enabled = True
                    txt_SENUSU.Focus()
                Else
                    HabilitaObjetosdeDados(True)
                    cbo_GRPUSU.Focus()
                End If
                HabilitaObjetosComandos()
                mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEUSU, operacao)
            End If
        Else
            MsgBox("Não há nenhum Usuário cadastrado !", 48 + 0, "ATENÇÃO")
        End If
        Exit Sub

L0:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume

    End Sub

    Public Sub EditarLocalizarCadastro()

        ' ReDim without Preserve resets both arrays on every call, so no search settings carry
        ' over from an earlier search.
        ReDim vag_CAMPES(1)
        ReDim vag_ORDPES(1, 3)

        If tbm_usuarios.RecordCount > 0 Then
            vag_TABPES = "Usuarios"
            vag_FILPES = ""
            ' Each row of vag_ORDPES describes one sort option for the search form: a caption in
            ' column 1, a field in column 2 and a code in column 3. vag_CAMPES lists the fields it
            ' shows.
            vag_ORDPES(0, 1) = "Código do Usuário"
            vag_ORDPES(0, 2) = "NUMUSU"
            vag_ORDPES(0, 3) = "CN"
            vag_ORDPES(1, 1) = "Nome do Usuário"
            vag_ORDPES(1, 2) = "NOMUSU"
            vag_ORDPES(1, 3) = "A"
            vag_CAMPES(0) = "NUMUSU"
            vag_CAMPES(1) = "NOMUSU"
            vag_MULPES = False
            ' -1 marks that nothing was chosen. After the search form closes, a value of 0 or more
            ' is taken as the chosen user number.
            vag_RETPES(0) = -1
            mdg_LerFormulario(My.Forms.frm_Localizar, 1, 9)
            If vag_RETPES(0) >= 0 Then LocalizaRegistro(vag_RETPES(0))
        Else
            MsgBox("Não há nenhum Usuário cadastrado !", 48 + 0, "ATENÇÃO")
        End If

    End Sub

    Public Function EditarSalvarCadastro() As Boolean

        On Error GoTo L0

        Dim NOM As String

        ' The result stays False on every early exit, so only a complete save returns True.
        EditarSalvarCadastro = False

        ' With the group at index 1 the user's name is the practitioner chosen in cbo_NOMMED, as
        ' in EditarModificarCadastro. It is copied to the name box, which VariaveisSalva writes.
        If cbo_GRPUSU.SelectedIndex = 1 Then
            NOM = Trim(GetItemStringCbox(cbo_NOMMED, cbo_NOMMED.SelectedIndex))
        Else
            NOM = txt_NOMUSU.Text
        End If
        ' A failed check keeps the AddNew or Edit pending so the entry can be corrected.
        If Not VerificaNome(NOM) Then
            If cbo_GRPUSU.SelectedIndex = 1 Then
                If cbo_NOMMED.Enabled Then cbo_NOMMED.Focus()
            Else
                If txt_NOMUSU.Enabled Then txt_NOMUSU.Focus()
            End If
            Exit Function
        End If
        ' Runs only after the name has passed its check. A rejected password also keeps the record
        ' pending.
        If Not VerificaSenha(txt_SENUSU.Text) Then
            txt_SENUSU.Focus()
            Exit Function
        End If
        If cbo_GRPUSU.SelectedIndex = 1 Then txt_NOMUSU.Text = NOM

        If VariaveisSalva() Then
            tbm_usuarios.Update()
            ' CR1USU and CR2USU are computed as frm_AlteraSenha does: mdg_UsuarioSomaCampo reads
            ' tbg_Usuarios, so it is first placed on the saved user.
            PosicionaRegistroPrincipal()
            ' Seeking by name leaves tbm_usuarios on the NOMUSU index after the save.
            tbm_usuarios.Index = "NOMUSU"
            tbm_usuarios.Seek("=", txt_NOMUSU.Text)
            ' The checksum fields are written in a second Edit/Update on the saved row, after its
            ' other fields are committed. If the name is not found, they are left unchanged.
            If Not tbm_usuarios.NoMatch Then
                tbm_usuarios.Edit()
                tbm_usuarios.Fields("CR1USU").Value = mdg_Cripitografia1(mdg_UsuarioSomaCampo())
                tbm_usuarios.Fields("CR2USU").Value = mdg_Cripitografia2(mdg_UsuarioSomaCampo())
                tbm_usuarios.Update()
            End If
            ' tbg_Usuarios goes back to the logged user, whose record frm_AlteraSenha expects
            ' there.
            tbg_Usuarios.Seek("=", vag_NOMUSU)
            ' Cleared before HabilitaObjetosComandos so the browsing buttons come back.
            operacao = ""
            TabelaMedicos()
            If Not tbm_usuarios.NoMatch Then VariaveisRecupera()
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEUSU, operacao)
            EditarSalvarCadastro = True
        End If
        Exit Function

L0:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume

    End Function

    Public Sub EditarCancelarCadastro()

        ' Does nothing when no add or change is pending. When the user declines, focus goes back
        ' to a field of the pending entry.
        If operacao <> "" Then
            If MsgBox("Abandona " & operacao & " do cadastro do Usuário ?", 4 + 256 + 32, "ATENÇÃO") = MsgBoxResult.Yes Then
                ' An abandoned add has no saved record of its own, so the last record is shown. A
                ' change reloads the original values of its record, or falls back to the last
                ' record if it was deleted meanwhile.
                If operacao = "inclusão" Then
                    EditarUltimoCadastro()
                Else
                    If LocalizaRegistro(NUMUSU) Then
                        VariaveisRecupera()
                    Else
                        EditarUltimoCadastro()
                    End If
                End If
                operacao = ""
                HabilitaObjetosdeDados(False)
                HabilitaObjetosComandos()
                mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEUSU, operacao)
            Else
                If operacao = "inclusão" Then
                    txt_NOMUSU.Focus()
                Else
                    txt_SENUSU.Focus()
                End If
            End If
        End If

    End Sub

    Public Sub EditarFecharCadastro()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Seeks user number Num on the NUMUSU index and loads the fields on success. If the NOMUSU
    ''' index was active before, it re-seeks the same record by name so that index stays active. A
    ''' miss restores the prior index and warns. An empty table leaves the result at False.
    ''' </summary>
    Public Function LocalizaRegistro(ByVal Num As Short) As Boolean

        Dim Nom As String
        Dim ind As String

        If tbm_usuarios.RecordCount <> 0 Then
            ind = tbm_usuarios.Index
            tbm_usuarios.Index = "NUMUSU"
            tbm_usuarios.Seek("=", Num)
            If Not tbm_usuarios.NoMatch Then
                If ind = "NOMUSU" Then
                    Nom = tbm_usuarios.Fields("NOMUSU").Value
                    tbm_usuarios.Index = "NOMUSU"
                    tbm_usuarios.Seek("=", Nom)
                    If Not tbm_usuarios.NoMatch Then
                        LocalizaRegistro = True
                        VariaveisRecupera()
                    Else
                        LocalizaRegistro = False
                        MsgBox("Usuário excluído por outro Usuário !", 48 + 0, "ATENÇÃO")
                    End If
                Else
                    LocalizaRegistro = True
                    VariaveisRecupera()
                End If
            Else
                tbm_usuarios.Index = ind
                LocalizaRegistro = False
                MsgBox("Usuário excluído por outro Usuário !", 48 + 0, "ATENÇÃO")
            End If
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhum Usuário cadastrado !", 48 + 0, "ATENÇÃO")
        End If

    End Function

    ''' <summary>
    ''' Places tbg_Usuarios on the user named in txt_NOMUSU. A miss only shows a message, and the
    ''' caller goes on regardless.
    ''' </summary>
    Public Sub PosicionaRegistroPrincipal()

        tbg_Usuarios.Index = "NOMUSU"
        tbg_Usuarios.Seek("=", txt_NOMUSU.Text)
        If Not tbg_Usuarios.NoMatch Then
        Else
            MsgBox("Usuário excluído por outro usuário !", 48 + 0, "ATENÇÃO")
        End If

    End Sub

    ''' <summary>
    ''' Returns the combo index whose trimmed text equals NOM. A match at index 0 and no match both
    ''' give 0.
    ''' </summary>
    Public Function ProcuraMedicoNome(ByVal NOM As String) As Short

        Dim IND As Short
        Dim FIND As Boolean

        FIND = False
        For IND = 0 To cbo_NOMMED.Items.Count - 1
            If Trim(GetItemStringCbox(cbo_NOMMED, IND)) = NOM Then
                FIND = True
                Exit For
            End If
        Next

        Return IIf(FIND, IND, 0)

    End Function

    ''' <summary>
    ''' Same search over cbo_MEDUSU, matching item data instead of text. A match at index 0 and no
    ''' match both return 0.
    ''' </summary>
    Public Function ProcuraMedicoNumero(ByVal CON As Short) As Short

        Dim IND As Short
        Dim FIND As Boolean

        FIND = False
        For IND = 0 To cbo_MEDUSU.Items.Count - 1
            If GetItemDataCbox(cbo_MEDUSU, IND) = CON Then
                FIND = True
                Exit For
            End If
        Next

        Return IIf(FIND, IND, 0)

    End Function

End Class
