Friend Class frm_AlteraSenha
    Inherits System.Windows.Forms.Form
    ' VARIAVEIS LOCAIS PARA ESTA ROTINA
    Private tbm_usuarios As DAO.Recordset

    ' VARIAVEIS PARAMETRO QUE VAI RECEBER DE OUTROS FORMULARIOS
    Public operacao As String 'INDICA A OPERAÇÃO QUE SERÁ EXECUTADA

    ' VARIAVEL PARA CONTAR AS VEZES QUE O USUARIO
    ' NÃO CONHECE SUA SENHA ATUAL
    Dim l As Short

    Private Sub frm_AlteraSenha_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' ROTINA QUE CENTRALIZA O FORMULARIO
        FuncoesDiversas.mdg_CentralizaFormulario(Me, 0)

        ' CONFIGURA OS TOOLTIP TEXT
        ConfiguraToolTipText()

        ' ABRE TODAS AS TABELAS QUE PODEM SER USADAS NA ALTERAÇÃO DE SENHA
        If AbrirTabelas() Then
            txt_SenhaAtual.Text = ""
            txt_NovaSenha1.Text = ""
            txt_NovaSenha2.Text = ""

            DeclaraVariaveisGlobais.vag_SITFRM = True
        Else
            DeclaraVariaveisGlobais.vag_SITFRM = False
        End If
    End Sub

    Private Sub frm_AlteraSenha_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        ' AJUDA DO FORMULÁRIO
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "")

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmd_Alterar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Alterar.Click
        ' ALTERA SENHA DO USUÁRIO
        If Len(Trim(txt_SenhaAtual.Text)) = 0 Then
            MsgBox("Senha atual inválida, re-digite-a !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            txt_SenhaAtual.Focus()
            Exit Sub
        End If

        If VerificaUsuario(DeclaraVariaveisGlobais.vag_NOMUSU, (txt_SenhaAtual.Text)) Then
            If Len(Trim(txt_NovaSenha1.Text)) = 0 Then
                MsgBox("Nova senha inválida, re-digite-a !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                txt_NovaSenha1.Focus()
                Exit Sub
            End If
            If Len(Trim(txt_NovaSenha2.Text)) = 0 Then
                MsgBox("Nova senha inválida, re-digite-a !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                txt_NovaSenha2.Focus()
                Exit Sub
            End If

            If Trim(txt_NovaSenha1.Text) <> Trim(txt_NovaSenha2.Text) Then
                MsgBox("Novas senhas não conferem, re-digite-as !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                txt_NovaSenha1.Focus()
                Exit Sub
            End If

            If SalvaNovaSenha() Then
                DeclaraVariaveisGlobais.vag_SENTRO = False
                DeclaraVariaveisGlobais.vag_DATSEN = Today
                Me.Close()
            End If
        Else
            l = l + 1
            MsgBox("Senha atual errada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            txt_SenhaAtual.Focus()
            If l > 2 Then
                If DeclaraVariaveisGlobais.vag_SENTRO Then
                    MsgBox("Você não esta autorizado utilizar o sistema, acesse novamente o sistema e troque sua senha !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                    FuncoesBancoDeDados.mdg_FecharBD()
                    DeclaraVariaveisGlobais.vag_USULOG = False
                    Me.Close()
                    frmMDI_Sistema.Close() 'FECHAR O MDI
                Else
                    MsgBox("Você não está autorizado a alterar a senha do usuário atual !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
                    DeclaraVariaveisGlobais.vag_USULOG = False
                    Me.Close()
                    frmMDI_Sistema.Close() 'FECHAR O MDI
                End If
            End If
        End If
    End Sub

    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        ' CANCELA ALTERAÇÃO DE SENHA
        If DeclaraVariaveisGlobais.vag_SENTRO Then
            MsgBox("Você não esta autorizado utilizar o sistema, acesse novamente o sistema e troque sua senha !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            Me.Close()
            frmMDI_Sistema.Close() 'FECHAR O MDI
        Else
            Me.Close()
        End If
    End Sub

    Function AbrirTabelas() As Boolean

        ' ABRIR UM RECORDSET POR ROTINA POIS ASSIM DA PERFORMANCE
        '   E, ABRINDO UM RECORDSET POR ROTINA, NÃO ESTA ABRINDO
        '   TABELAS 'DESNECESSARIAS'. SOMENTE AS USADA NA ROTINA
        On Error GoTo Erro

        tbm_usuarios = DeclaraVariaveisGlobais.dbg_Sistema.OpenRecordset("Usuarios", DAO.RecordsetTypeEnum.dbOpenTable)

        Return True

Erro:
        If mdg_TrataErro(Err.Number, Err.Description, "Usuários") Then
            Resume
        End If
        Return False
    End Function

    Function VerificaUsuario(ByRef NOM As String, ByRef SEN As String) As Boolean
        '-----------------------------------------------------------------------
        ' FUNÇÃO PARA VERIFICAR O USUÁRIO E SUA SENHA
        '-----------------------------------------------------------------------

        ' posiciona no usuário
        tbm_usuarios.Index = "NOMUSU"
        tbm_usuarios.Seek("=", NOM)

        ' verifica se achou o usuário
        If tbm_usuarios.NoMatch Then
            MsgBox("Usuário não cadastrado !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
            Return False
        End If

        ' verifica se a senha confere
        If Trim(tbm_usuarios.Fields("SENUSU").Value) <> SEN Then
            Return False
        End If

        Return True
    End Function

    Function SalvaNovaSenha() As Boolean
        On Error GoTo Erro

        ' ATUALIZA SENHA DO USUÁRIO NA TABELA
        tbm_usuarios.Edit()
        tbm_usuarios.Fields("SENUSU").Value = txt_NovaSenha1.Text
        tbm_usuarios.Fields("DTSSEN").Value = Today
        tbm_usuarios.Update(DAO.UpdateCriteriaEnum.dbUpdateRegular)

        ' ATUALIZA CRIPITOGRAFIA DOS CAMPOS DO REGISTRO DO USUÁRIO
        tbm_usuarios.Edit()
        tbm_usuarios.Fields("CR1USU").Value = FuncoesBancoDeDados.mdg_Cripitografia1(FuncoesUsuarios.mdg_UsuarioSomaCampo())
        tbm_usuarios.Fields("CR2USU").Value = FuncoesBancoDeDados.mdg_Cripitografia2(FuncoesUsuarios.mdg_UsuarioSomaCampo())
        tbm_usuarios.Update(DAO.UpdateCriteriaEnum.dbUpdateRegular)
        SalvaNovaSenha = True
        Exit Function

Erro:
        If mdg_TrataErro(Err.Number, Err.Description, "Usuário") Then
            Resume
        End If
        SalvaNovaSenha = False
        tbm_usuarios.CancelUpdate()
        MsgBox("Nova senha não foi salvo.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
        Exit Function
    End Function

    Sub ConfiguraToolTipText()
        ToolTip1.SetToolTip(txt_SenhaAtual, "Digite a senha atual")
        ToolTip1.SetToolTip(txt_NovaSenha1, "Digite a nova senha")
        ToolTip1.SetToolTip(txt_NovaSenha2, "Re-digite a nova senha")
        ToolTip1.SetToolTip(cmd_Alterar, "Altera senha do usuário")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela alteração da senha")
    End Sub
End Class
