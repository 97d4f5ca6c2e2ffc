''' <summary>
''' Edits one secretary message or appointment record in the DAO table AgendaSecretaria, either
''' adding it or changing it according to the operation text taken from vag_OPERAC on load. Load
''' fills the recipient combo from the Usuarios query first, then opens the table and either clears
''' the fields or seeks the record numbered vag_NUMAGE and copies it into the controls. Saving
''' validates the date and text, writes the fields back, commits, and may append a notice to
''' Mensagens for the recipient. The operacao field is shared by every path: while it is non-empty,
''' closing the form asks whether to save, and a successful save or abandon clears it.
''' </summary>
Friend Class frm_CadAgSecretaria
	Inherits System.Windows.Forms.Form
	Dim tbm_AgendaSecretaria As DAO.Recordset
	Dim tbc_Usuarios As DAO.Recordset
	''' <summary>
	''' Original date and time of the record: today and the current clock on a new record, or the
	''' stored values on an edit, so saving writes them back unchanged.
	''' </summary>
	Dim DatOri As Date
	Dim HorOri As String
	''' <summary>
	''' Holds "inclusão" or "alteração" while editing, and "" after a save or abandon.
	''' </summary>
	Public operacao As String
    Private Const Tabela As String = "CadAgSecretaria"
    Private Sub frm_CadAgSecretaria_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call mdg_CentralizaFormulario(Me, 0)
        ' The global is copied and then reset so that a later form does not inherit this
        ' operation.
        operacao = vag_OPERAC
        vag_OPERAC = ""
        ' The combo must be filled before VariaveisRecupera, because ProcuraUsuario searches its
        ' items.
        Call TabelaUsuarios()
        If AbrirTabelas() = True Then
            Call ConfiguraToolTipText()
            If operacao = "inclusão" Then
                Call VariaveisLimpa()
                txt_Data.Value = vag_DATAGE.Date
            Else
                If ProcuraAgenda(vag_NUMAGE) = True Then
                    If VariaveisRecupera = True Then
                    End If
                End If
            End If

            ' vag_SITFRM tells the caller whether the table could be opened.
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If
    End Sub
    Private Sub frm_CadAgSecretaria_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro Recado e Compromisso da Secretária")
        txt_Recado.Focus()
        ' Puts the caret after the existing text, so typing continues where the text ends.
        txt_Recado.Select(Len(txt_Recado.Text), 1)
        Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEAGS, operacao)
    End Sub
    Private Sub frm_CadAgSecretaria_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub
    Private Sub frm_CadAgSecretaria_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Mgb As Short
        If operacao <> "" Then
            ' The MsgBox results checked below are 2 for Cancel, 6 for Yes and 7 for No. Cancel or
            ' a failed save keeps the form open.
            Mgb = MsgBox("Salva Recado/Compromisso ?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "ATENÇÃO")
            If Mgb = 2 Then
                vag_JanelasFechadas = False
                e.Cancel = True
            ElseIf Mgb = 6 Then
                If EditarSalvarCadastro() = True Then
                Else
                    vag_JanelasFechadas = False
                    e.Cancel = True
                End If
            ElseIf Mgb = 7 Then
                Call mdg_ObjetosEdicaoDesabilita()
            End If
        Else
            Call mdg_ObjetosEdicaoDesabilita()
        End If
    End Sub
    Private Sub txt_Recado_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Recado.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = mdg_Data(KeyAscii)
        ' Enter saves instead of inserting a line break. Handled stops the key from reaching the
        ' text box.
        If KeyAscii = 13 Then
            eventArgs.Handled = True
            Call EditarSalvarCadastro()
        End If
    End Sub
    Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
        Call EditarSalvarCadastro()
    End Sub
    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        Call EditarCancelarCadastro()
	End Sub

	Function AbrirTabelas() As Boolean
		On Error GoTo TrataErro
		' A table-type recordset is required because ProcuraAgenda uses Index and Seek.
		tbm_AgendaSecretaria = dbg_Sistema.OpenRecordset("AgendaSecretaria", DAO.RecordsetTypeEnum.dbOpenTable, DAO.RecordsetOptionEnum.dbSeeChanges, DAO.LockTypeEnum.dbOptimistic)
		AbrirTabelas = True
		Exit Function
TrataErro: 
		' When the handler returns True, Resume retries the failing open. Otherwise the form
		' reports failure through the return value.
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If
		AbrirTabelas = False
		Exit Function
	End Function

	Sub TabelaUsuarios()
		On Error GoTo TrataErro
		Dim Ind As Short
		Dim QtdUSU As Short
		Dim Cmd As Object
		Cmd = "select * from Usuarios where GRPUSU=2 order by NOMUSU"
		' 2-secretaria
		tbc_Usuarios = dbg_Sistema.OpenRecordset(Cmd, , DAO.RecordsetOptionEnum.dbReadOnly)
		' MoveLast is needed so that RecordCount reflects every row before the loop uses it as its
		' bound.
		If Not tbc_Usuarios.EOF Then tbc_Usuarios.MoveLast()
		QtdUSU = tbc_Usuarios.RecordCount
		cbo_Para.Items.Clear()
		If QtdUSU > 0 Then
			tbc_Usuarios.MoveFirst()
			For Ind = 0 To QtdUSU - 1
				cbo_Para.Items.Insert(Ind, tbc_Usuarios.Fields("NOMUSU").Value)
				tbc_Usuarios.MoveNext()
			Next 
		End If
		Exit Sub
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, "Usuários") Then
			Resume
		End If
	End Sub
	''' <summary>
	''' Walks the items by setting SelectedIndex on each one. A name that is not found returns 0, so
	''' the first secretary is selected rather than none.
	''' </summary>
	Function ProcuraUsuario(ByRef USU As String) As Short
		'Retorna o indice do nome procurado na combobox
		Dim Achou As Boolean
		Dim Ind As Short
		Achou = False
		For Ind = 0 To cbo_Para.Items.Count - 1
			cbo_Para.SelectedIndex = Ind
			If cbo_Para.SelectedItem = USU Then
				Achou = True
				Exit For
			End If
		Next 
		ProcuraUsuario = IIf(Achou, Ind, 0)
	End Function

	Function ProcuraAgenda(ByRef Num As Integer) As Boolean
		tbm_AgendaSecretaria.Index = "NUMAGE"
		' On a match, the recordset stays positioned on that record, which VariaveisRecupera reads
		' and VariaveisSalva edits.
		tbm_AgendaSecretaria.Seek("=", Num)
		If Not tbm_AgendaSecretaria.NoMatch Then
			ProcuraAgenda = True
		Else
			ProcuraAgenda = False
			MsgBox("Recado/Compromisso excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Function

	Sub VariaveisLimpa()

		DatOri = Today

		' Only hours and minutes are kept, in the "HH:mm" layout that VariaveisSalva slices by
		' position.
		HorOri = Format(Now, "HH:mm")
		cbo_Para.SelectedIndex = IIf(cbo_Para.Items.Count <> 0, 0, -1)


		txt_Recado.Text = ""

	End Sub
	Function VariaveisRecupera() As Boolean
		On Error GoTo TrataErro
		txt_Data.Value = tbm_AgendaSecretaria.Fields("DATAGE").Value

		DatOri = tbm_AgendaSecretaria.Fields("DATORI").Value

		Dim Hor As Short
		Dim Min As Short
		' HORAGE holds minutes since midnight. For example, 570 gives Hor 9 and Min 30, so HorOri
		' becomes "09:30".
		Hor = Int(CShort(tbm_AgendaSecretaria.Fields("HORAGE").Value) / 60)

		Min = CShort(tbm_AgendaSecretaria.Fields("HORAGE").Value) - Hor * 60

		HorOri = Format(Hor, "00") & ":" & Format(Min, "00")

        ' If the stored recipient is missing from the combo, the first entry is selected.
        cbo_Para.SelectedIndex = ProcuraUsuario(CStr(tbm_AgendaSecretaria.Fields("PARAGE").Value))

		txt_Recado.Text = Trim(tbm_AgendaSecretaria.Fields("TXTAGE").Value)
        VariaveisRecupera = True
        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        VariaveisRecupera = False
        MsgBox("Recado não foi recuperado.", vbExclamation, "ATENÇÃO")
    End Function
    Function VariaveisSalva() As Boolean
        On Error GoTo TrataErro
        Select Case operacao
            Case "inclusão"
                ' AddNew or Edit leaves the recordset in an edit mode that EditarSalvarCadastro
                ' must end with Update or CancelUpdate.
                tbm_AgendaSecretaria.AddNew()
            Case "alteração"
                tbm_AgendaSecretaria.Edit()
        End Select
        tbm_AgendaSecretaria.Fields("DATAGE").Value = txt_Data.Value

        tbm_AgendaSecretaria.Fields("DATORI").Value = DatOri

        ' Converts "HH:mm" back to minutes. For example, "09:30" gives 9*60+30 = 570.
        tbm_AgendaSecretaria.Fields("HORAGE").Value = CShort(Mid(HorOri, 1, 2)) * 60 + CShort(Mid(HorOri, 4, 2))

        If operacao = "inclusão" Then
            ' The sender is recorded only on creation, so an edit keeps the original author.
            tbm_AgendaSecretaria.Fields("DEEAGE").Value = vag_NOMUSU
        End If

        tbm_AgendaSecretaria.Fields("PARAGE").Value = cbo_Para.SelectedItem
        tbm_AgendaSecretaria.Fields("TXTAGE").Value = Trim(txt_Recado.Text)
        VariaveisSalva = True
        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        VariaveisSalva = False
        MsgBox("Recado não foi salvo.", vbExclamation, "ATENÇÃO")
    End Function

    Sub EnviaMensagem()
        On Error GoTo TrataErro
        Dim Msg As DAO.Recordset
        ' No notice is sent when the recipient is the logged-in user, nor when the recipient has
        ' RECAVI off.
        If Trim(vag_NOMUSU) <> cbo_Para.SelectedItem Then
            tbg_Usuarios.Index = "NOMUSU"
            tbg_Usuarios.Seek("=", cbo_Para.SelectedItem)
            If Not tbg_Usuarios.NoMatch Then
                If tbg_Usuarios.Fields("RECAVI").Value Then
                    Msg = dbg_Sistema.OpenRecordset("Mensagens", , DAO.RecordsetOptionEnum.dbAppendOnly)
                    Msg.AddNew()
                    Msg.Fields("DATMSG").Value = Today
                    Msg.Fields("HORMSG").Value = TimeOfDay
                    Msg.Fields("REMMSG").Value = vag_NOMUSU
                    Msg.Fields("DESMSG").Value = cbo_Para.SelectedItem
                    If operacao = "inclusão" Then
                        Msg.Fields("TXTMSG").Value = "Inclui um recado para você, no dia " & txt_Data.Value & "," & Chr(13) & "conforme segue abaixo:" & vbCr & vbCr & txt_Recado.Text
                    Else
                        Msg.Fields("TXTMSG").Value = "Alterei o seu recado do dia " & txt_Data.Value & "," & Chr(13) & "conforme segue abaixo:" & vbCr & vbCr & txt_Recado.Text
                    End If
                    ' The message is committed and closed at once, because the recordset is local
                    ' to this call.
                    Msg.Update(1, False)
                    Msg.Close()
                End If
            End If
        End If
        Exit Sub
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, "Mensagem") Then
            Resume
        End If
        MsgBox("Mensagem não foi enviada !", vbExclamation, "ATENÇÃO")
        ' After a failed append, Msg is closed if it was opened.
        If Not Msg Is Nothing Then Msg.Close()
    End Sub
    Function Verificadata(ByRef DAT As String) As Boolean
        ' An empty string counts as valid. Only non-empty text that is not a date is rejected.
        If Not IsDate(DAT) And DAT <> "" Then
            MsgBox("Data inválida, digite no formato dia/mês/ano !", vbExclamation, "ATENÇÃO")
            Verificadata = False
        Else
            Verificadata = True
        End If
    End Function
    Function VerificaRecado(ByRef Txt As String) As Boolean
        ' Text made only of spaces counts as empty and is refused.
        If Len(Trim(Txt)) > 0 Then
            VerificaRecado = True
        Else
            MsgBox("Texto recado/compromisso inválido ", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaRecado = False
        End If
    End Function
    Function EditarSalvarCadastro() As Boolean
        On Error GoTo TrataErro
        ' The result starts False so that the error handler can tell whether the commit has
        ' already happened.
        EditarSalvarCadastro = False
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If Not mdg_VerificaData(txt_Data.Value) Then
            txt_Data.Focus()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If
        If Not VerificaRecado(txt_Recado.Text) Then
            txt_Recado.Focus()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If
        ' Validation runs first, date and then text, and focus goes to the offending control. Only
        ' then are the fields written and committed.
        If VariaveisSalva() Then
            tbm_AgendaSecretaria.Update(1, False)
            EditarSalvarCadastro = True
            If mdg_VerificaSeUsuarioEstaLogado(cbo_Para.SelectedItem) Then
                ' The notice goes out for every new record, and for edits only while STATUS is 0.
                ' Both cases also require the recipient to be logged in.
                If tbm_AgendaSecretaria.Fields("STATUS").Value = 0 Or operacao = "inclusão" Then
                    Call EnviaMensagem()
                End If
            End If
        Else
            ' Discards the partial AddNew or Edit so the recordset is not left in edit mode.
            tbm_AgendaSecretaria.CancelUpdate(1)
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If
        ' operacao is cleared before Me.Close so that FormClosing takes its branch that does not
        ' prompt.
        operacao = ""
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Me.Close()
        Exit Function
TrataErro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        ' Before the commit, the error cancels any pending edit and leaves the form open. After
        ' the commit, Resume Next carries on to close the form.
        If Not EditarSalvarCadastro Then
            If tbm_AgendaSecretaria.EditMode <> DAO.EditModeEnum.dbEditNone Then
                tbm_AgendaSecretaria.CancelUpdate(1)
            End If
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Function
        End If
        Resume Next
    End Function
    Public Sub EditarCancelarCadastro()
        '===> DESFAZ CONFIRMAÇÃO DE EDIÇÃO DO CADASTRO
        If operacao <> "" Then
            ' No is the default button, so pressing Enter keeps the edit. Choosing No returns
            ' focus to the date field.
            If MsgBox("Abandona " & operacao & " do cadastro do Recado/Compromisso ?", MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.Yes Then
                operacao = ""
                Me.Close()
                Exit Sub
            Else
                txt_Data.Focus()
                Exit Sub
            End If
        Else
            Exit Sub
        End If

    End Sub

    Public Sub ConfiguraToolTipText()
        ToolTip1.SetToolTip(cmd_Salvar, "Salva cadastro atual")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        ToolTip1.SetToolTip(txt_Data, "Digite a data do recado/compromisso (dia/mês/ano)")
        ToolTip1.SetToolTip(cbo_Para, "Escolha o nome da secretaria(o)")
        ToolTip1.SetToolTip(txt_Recado, "Digite os detalhes do recado/compromisso (máximo de 100 caracteres) e ao final tecle [Enter] ou clique no botão [Salvar]")
    End Sub

End Class
