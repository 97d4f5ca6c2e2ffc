''' <summary>
''' Lets the current user write a message and send it to other users picked from a checked list. On
''' load it fills the list from the Usuarios table, leaving out the current user and adding " (Log)"
''' to users marked as logged in. It then takes any pending text and recipient name from shared
''' globals, ticks that recipient and clears the globals. Pressing Enter in the text box or clicking
''' Enviar runs Enviar_MSG, which adds one Mensagens record per checked user and closes the form.
''' </summary>
Friend Class frm_Mensagem

    Dim tbc_Usuarios As DAO.Recordset
    Dim tbm_Mensagens As DAO.Recordset

    Private Sub frm_Mensagem_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        mdg_CentralizaFormulario(Me, 0)

        ConfiguraToolTipText()

        ' ****************************
        ' SUB-ROTINA PARA CARREGAR TABELA DE USUÁRIOS
        ' ****************************
        Call TabelaUsuarios()

        ' The text and recipient globals are only read, and then cleared, when a caller has left
        ' text in vag_TXTMSG; otherwise the recipient name is ignored.
        If vag_TXTMSG = "" Then
            Me.txt_TXTMSG.Text = ""

        Else
            Me.txt_TXTMSG.Text = vag_TXTMSG

            ' **********************************
            ' MARCA USUÁRIO CASO SEJA INFORMADO NO CHAMANTE
            ' **********************************
            If vag_MEDNOM <> "" Then Call ProcuraUsuario(vag_MEDNOM)

            ' Clearing the globals here keeps the next opening of this form from reusing this
            ' message and recipient.
            vag_MEDNUM = 0
            vag_MEDNOM = ""
            vag_TXTMSG = ""

        End If

    End Sub

    Private Sub frm_Mensagem_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the help keyword is set again each time this form gets
        ' focus.
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Mensagem")
    End Sub

    Private Sub txt_TXTMSG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_TXTMSG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' The key code is passed through mdg_Data first, and the test below uses its return value,
        ' not the raw key.
        KeyAscii = mdg_Data(KeyAscii)
        ' 13 is Enter; marking the key handled stops the text box from processing it before the
        ' message is sent.
        If KeyAscii = 13 Then
            eventArgs.Handled = True
            Call Enviar_MSG()
        End If
    End Sub

    Private Sub cmd_Enviar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Enviar.Click
        Call Enviar_MSG()
    End Sub

    Private Sub Enviar_MSG()
        ' ****************************
        ' VERIFICA SE UM USUÁRIO SELECONADO OU SE ESCREVEU ALGO
        ' ****************************
        If Me.txt_TXTMSG.Text <> "" And Me.lbo_Usuarios.CheckedIndices.Count > 0 Then

            ' ***************************
            ' ABRE TABELA DE MENSSAGEM
            ' ***************************
            tbm_Mensagens = dbg_Sistema.OpenRecordset("Mensagens", , DAO.RecordsetOptionEnum.dbAppendOnly)

            ' Usu receives the number stored with each list item, which TabelaUsuarios set to the
            ' length of the bare user name.
            Dim i, Usu As Short
            ' Finally closes the append-only recordset even if AddNew or Update throws partway
            ' through the loop, so recipients already saved stay written.
            Try
            ' Every item is visited and only checked ones are written, so a message to three users
            ' adds three records with the same date, time, sender and text.
            For i = 0 To (Me.lbo_Usuarios.Items.Count - 1)
                If Me.lbo_Usuarios.GetItemChecked(i) = True Then

                    Usu = GetItemDataCLbox(Me.lbo_Usuarios, i)

                    ' ***************************
                    ' ACICIONA UM NOVO REGISTRO PARA ARMAZENAMENTO DOS DADOS
                    ' ***************************
                    tbm_Mensagens.AddNew()

                    ' ***************************
                    ' ATUALIZA E SALVA OS REGISTROS
                    ' ***************************
                    tbm_Mensagens.Fields("DATMSG").Value = Today
                    ' Date and time are stored in separate fields, both taken from the local clock
                    ' at the moment each record is written.
                    tbm_Mensagens.Fields("HORMSG").Value = TimeOfDay
                    tbm_Mensagens.Fields("REMMSG").Value = vag_NOMUSU
                    ' The stored length trims the " (Log)" tag off the display text: for the item
                    ' "Ana (Log)" with length 3, Mid gives "Ana".
                    tbm_Mensagens.Fields("DESMSG").Value = Mid(GetItemStringCLbox(Me.lbo_Usuarios, i), 1, Usu)
                    tbm_Mensagens.Fields("TXTMSG").Value = Me.txt_TXTMSG.Text
                    tbm_Mensagens.Update(1, False)

                End If
            Next i
            Finally
                ' The form closes only after this runs; if saving fails, the exception passes on
                ' and the form stays open.
                tbm_Mensagens.Close()
            End Try

            ' ***************************
            ' FECHA FORMULÁRIO
            ' ***************************
            Me.Close()

        Else
            ' The text is checked first, so when both checks fail only the empty-message warning
            ' is shown.
            If Me.txt_TXTMSG.Text = "" Then
                MsgBox("Nenhuma mensagem descrita, escreva a mensagem !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Me.txt_TXTMSG.Focus()

            ElseIf Me.lbo_Usuarios.CheckedIndices.Count <= 0 Then
                MsgBox("Nenhum usuário selecionado, escolha o(s) usuários !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                Me.lbo_Usuarios.Focus()

            End If

        End If

    End Sub

    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click

        ' ****************************
        ' FECHA JANELA DE MENSAGEM CANCELANDO ENVIO
        ' ****************************
        Me.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds the recipient list on every call by clearing the items and reloading them from
    ''' Usuarios.
    ''' </summary>
    Sub TabelaUsuarios()

        ' ****************************
        ' PROCEDIMENTO LÊ OS USUÁRIOS CADASTRADOS E
        ' POPULA O CONTROLE COM OS TODOS OS USUÁRIOS EXCETO O
        ' USUÁRIO QUE ESTANDO LOGADO NO SISTEMA
        ' ****************************
        Dim sSql As String
        Dim vl_TotalRegistros As Short
        Dim vl_Cont As Short
        Dim Itens As Short

        ' ****************************
        ' SELECIONA TABELA DE USUÁRIOS
        ' ****************************
        sSql = "Select all * from Usuarios where true order by NOMUSU"
        ' A read-only recordset is enough because this routine only reads names and login flags.
        tbc_Usuarios = dbg_Sistema.OpenRecordset(sSql, , DAO.RecordsetOptionEnum.dbReadOnly)

        ' ****************************
        ' SELECIONA TODOS OS REGISTROS DA TABELA DE USUÁRIOS
        ' ****************************
        Call tbc_Usuarios.MoveLast()
        ' A DAO recordset's RecordCount is only complete after moving to the last row, which is
        ' why MoveLast comes first and MoveFirst then returns to the start.
        vl_TotalRegistros = tbc_Usuarios.RecordCount
        Call tbc_Usuarios.MoveFirst()

        ' ****************************
        ' LIMPA A LISTBOX DE USUÁRIOS DA TELA
        ' ****************************
        Me.lbo_Usuarios.Items.Clear()
        Itens = 0
        For vl_Cont = 0 To vl_TotalRegistros - 1

            ' ****************************
            ' CARREGA LISTBOX COM OS USUÁRIOS
            ' ****************************
            If vag_NOMUSU <> tbc_Usuarios.Fields("NOMUSU").Value Then

                ' *************************
                ' USUÁRIO NÃO ESTA LOGADO
                ' *************************
                If Not (tbc_Usuarios.Fields("LOGUSU").Value = True) Then
                    ' The length is taken from the bare name before any tag is added, so both
                    ' branches store the same kind of number for Enviar_MSG.
                    Me.lbo_Usuarios.Items.Add(New MeuItemData(Len(tbc_Usuarios.Fields("NOMUSU").Value), tbc_Usuarios.Fields("NOMUSU").Value))

                    ' *************************
                    ' USUÁRIO ESTA LOGADO
                    ' *************************
                Else
                    ' A logged-in user appears with " (Log)", but the stored length still covers
                    ' only the name.
                    Me.lbo_Usuarios.Items.Add(New MeuItemData(Len(tbc_Usuarios.Fields("NOMUSU").Value), tbc_Usuarios.Fields("NOMUSU").Value & " (Log)"))

                End If

                Itens = Itens + 1
            End If
            Call tbc_Usuarios.MoveNext()
        Next
        ' The recordset is closed after the loop, so tbc_Usuarios cannot be read again until this
        ' routine reopens it.
        tbc_Usuarios.Close()

    End Sub

    ''' <summary>
    ''' Compares against the trimmed name plus " (Log)", so only logged-in users can be preselected,
    ''' and only the first match is checked.
    ''' </summary>
    Sub ProcuraUsuario(ByRef NOM As Object)
        Dim I As Short

        For I = 0 To (Me.lbo_Usuarios.Items.Count - 1)
            If GetItemStringCLbox(Me.lbo_Usuarios, I) = Trim(NOM) + " (Log)" Then
                Me.lbo_Usuarios.SelectedIndex = I
                Me.lbo_Usuarios.SetItemChecked(I, True)
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' The tooltips are attached once at load, one for each of the four input controls.
    ''' </summary>
    Sub ConfiguraToolTipText()
        ' *****************************************************
        ' Informações ToolTip
        ' *****************************************************
        Me.ToolTip1.SetToolTip(txt_TXTMSG, "Digite o texto da mensgam, escolha os usuário(s) baixo destino da mensagem e ao final tecle [Enter] ou clique no botão [Enviar]")
        Me.ToolTip1.SetToolTip(lbo_Usuarios, "Escolha o(s) usuário(s) destino da mensagem")
        Me.ToolTip1.SetToolTip(cmd_Cancelar, "Cancela o envio da mensagem")
        Me.ToolTip1.SetToolTip(cmd_Enviar, "Envia mensagem para usuário(s) selecionado(s) acima")
    End Sub

End Class
