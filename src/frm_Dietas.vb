Option Strict Off
Option Explicit On
Friend Class frm_Dietas
	Inherits System.Windows.Forms.Form
	
	'Definição das Tabelas Recordsets
	Dim tbm_Dietas As DAO.Recordset 'Tabela de Dietas
	Dim tbc_Dietas As DAO.Recordset 'Tabela de Consulta Dietas
	Dim tbc_Especialidades As DAO.Recordset 'Tabela de Consulta de Especialidades
	
	Dim NUMDIE As Integer 'Código de identificação Dieta
	Dim TITANT As String 'Título anterior em mudanças de títulos
	Dim BOOKMA As String 'Bookmark (Posição) do registro atual
	Public operacao As String 'Operação sendo realizada (inclusão, alteração, etc)
	Const Tabela As String = "Dietas" 'Tabela que será aberta neste formulário
	
	Private Sub frm_Dietas_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        mdg_CentralizaFormulario(Me, 0)
		
		'Se a abertura das tabelas tiverem sucesso
		If AbrirTabelas = True Then
			
			'Inicializa Combo de Especialidades
			Call TabelaEspecialidades()
			
			'Configura os Tooltip dos Objetos-Comandos
			Call ConfiguraToolTipText()
			
			'Seleciona o registro na Dieta de acordo com Index
			tbm_Dietas.Index = "TITDIE"
			
			'Seleciona o último registro inserido
			If tbm_Dietas.RecordCount > 0 Then
				' Under the TITDIE index, MoveLast lands on the last title in index order.
				tbm_Dietas.MoveLast()
				Call VariaveisRecupera()
			Else
				Call VariaveisLimpa()
			End If
			
			' The data fields stay locked until Incluir or Modificar.
			Call HabilitaObjetosdeDados(False)
			Call HabilitaObjetosComandos()
			
			'Zera o código da operação
			operacao = ""
			
			'Informa que o Formulário está aberto
			vag_SITFRM = True
		Else
			'Houve erro ao abrir as tabelas, logo não há condições de carregar o formulário.
			vag_SITFRM = False
		End If
	End Sub
	
	Private Sub frm_Dietas_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		'Mantém o título do HelpProvider1
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Dietas")
		
		'Busca a última especialidade selecionada
		Dim COD_ESPECI As Short
		' The code must be read before TabelaEspecialidades clears the combo, because clearing
		' loses the selection.
		COD_ESPECI = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
		
		'Atualiza a Tabela de Especialidades
		Call TabelaEspecialidades()
		
		'Procura e seleciona a última especialidade selecionada
		cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(COD_ESPECI)
		
		'Mantém o título do HelpProvider1
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Dietas")
		
		' Edit objects are enabled on each activation and disabled on Deactivate and on close.
		Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEDIE, operacao)
		
	End Sub
	
	Private Sub frm_Dietas_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		
		Call mdg_ObjetosEdicaoDesabilita()
		
	End Sub
	
	Private Sub frm_Dietas_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		
		Select Case operacao
			
			' With no pending operation, the form closes without a prompt.
			Case ""
				Call mdg_ObjetosEdicaoDesabilita()
				
			Case Else
				' Yes saves and keeps the form open if the save fails. No closes without saving.
				' Cancel keeps the form open.
				Select Case MsgBox("Salva " & operacao & " do cadastro da Dieta ?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "ATENÇÃO")
					
					Case MsgBoxResult.Cancel
						'Se usuário quer cancelar operação
						vag_JanelasFechadas = False
						e.Cancel = True
						
					Case MsgBoxResult.Yes
						If EditarSalvarCadastro() = True Then
							Call mdg_ObjetosEdicaoDesabilita()
						Else
							vag_JanelasFechadas = False
							e.Cancel = True
						End If
						
					Case MsgBoxResult.No
						Call mdg_ObjetosEdicaoDesabilita()
				End Select
		End Select
	End Sub
	Private Sub frm_Dietas_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		If Not tbm_Dietas Is Nothing Then tbm_Dietas.Close()
		If Not tbc_Dietas Is Nothing Then tbc_Dietas.Close()
		If Not tbc_Especialidades Is Nothing Then tbc_Especialidades.Close()
	End Sub
	
	Private Sub cmd_Anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Anterior.Click
		
		Call EditarAnteriorCadastro()
	End Sub
	
	Private Sub cmd_Primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Primeiro.Click
		
		Call EditarPrimeiroCadastro()
	End Sub
	
	Private Sub cmd_Proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Proximo.Click
		
		Call EditarProximoCadastro()
	End Sub
	
	Private Sub cmd_Ultimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Ultimo.Click
		
		Call EditarUltimoCadastro()
	End Sub
	
	Private Sub cmd_Incluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Incluir.Click
		
		Call EditarIncluirCadastro()
	End Sub
	
	Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
		
		Call EditarExcluirCadastro()
	End Sub
	
	Private Sub cmd_Modificar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Modificar.Click
		
		Call EditarModificarCadastro()
	End Sub
	
	Private Sub cmd_Localizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Localizar.Click
		
		Call EditarLocalizarCadastro()
	End Sub
	
	Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
		
		Call EditarSalvarCadastro()
	End Sub
	
	Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
		
		Call EditarCancelarCadastro()
	End Sub
	
	Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
		'MouseMove trata a sua movimentação apenas dentro dos limites da sua área Cliente apenas do forms.
		
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = mdg_PixelsToTwips(eventArgs.X)
		Dim Y As Single = mdg_PixelsToTwips(eventArgs.Y)
		
		' The tooltip is set on mouse move so that it names the current operation.
		ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
		
	End Sub
	
	Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
		
		Call EditarFecharCadastro()
	End Sub
	
	Private Sub txt_TITDIE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_TITDIE.KeyPress
		
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		' The apostrophe is rejected. A KeyChar of 0 with Handled set drops the key.
		If KeyAscii = 39 Then
			'Tecla apóstrofo (') pressionada
			
			Call mdg_MensagemApostrofo()
			
			KeyAscii = 0
		Else
			' Every typed key is upper-cased, so titles typed here are stored in upper case and
			' compared exactly by Seek.
			KeyAscii = Asc(UCase(Chr(KeyAscii)))
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Public Sub VariaveisLimpa()
		
		'Zera todas as variáveis auxiliares aos objetos de dados
		NUMDIE = 0
		txt_TITDIE.Text = ""
		' This needs at least one specialty loaded in the combo.
		cbo_ESPECI.SelectedIndex = 0
		txt_TEXDIE.Text = ""
		
	End Sub
	
	Public Function VariaveisRecupera() As Boolean
        On Error GoTo TrataErro
		
		VariaveisRecupera = True
		
		NUMDIE = tbm_Dietas.Fields("NUMDIE").Value
		txt_TITDIE.Text = Trim(tbm_Dietas.Fields("TITDIE").Value)
		cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(tbm_Dietas.Fields("ESPECI").Value)
		txt_TEXDIE.Text = Trim(tbm_Dietas.Fields("TEXDIE").Value)
		
		Exit Function
TrataErro: 
		' A True result makes Resume retry the statement that raised the error. Otherwise the
		' function returns False.
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If
		VariaveisRecupera = False
		
		MsgBox("Dieta não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")
	End Function
	
	Public Function VariaveisSalva() As Boolean
        On Error GoTo TrataErro
		
		VariaveisSalva = True
		
		tbm_Dietas.Fields("TITDIE").Value = txt_TITDIE.Text
		' This stores the specialty code kept with the item, not the list position.
		tbm_Dietas.Fields("ESPECI").Value = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
		' An empty text is stored as a single space rather than an empty string. VariaveisRecupera
		' trims it back to "" on reading.
		tbm_Dietas.Fields("TEXDIE").Value = IIf(txt_TEXDIE.Text <> "", txt_TEXDIE.Text, " ")
		
		Exit Function
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If
		VariaveisSalva = False
		
		MsgBox("Dieta não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")
	End Function
	
	Public Function VerificaTitulo(ByRef TIT As String) As Boolean
		
		VerificaTitulo = True
		
		'Verifica se há nome na Dieta e se o tamanho é válido
		If Trim(TIT) <> "" And Len(Trim(TIT)) > 2 Then
			
			'Verifica se o Título mudou ou se está sendo feita uma inclusão
			If operacao = "inclusão" Or TIT <> TITANT Then
				
				'Busca um registro com o mesmo título de dieta digitado para verificar a existência na tabela
				tbc_Dietas.Index = "TITDIE"
				' This uses the separate read-only recordset, so the duplicate check never moves
				' tbm_Dietas off the record being added or edited.
				tbc_Dietas.Seek("=", TIT)
				
				'Testa se há título já cadastrado
				If tbc_Dietas.NoMatch = True Then
					
				Else
					Dim Num As String = tbc_Dietas.Fields("NUMDIE").Value
					MsgBox("Dieta (No: " & Num & ") já cadastrada com este nome !", MsgBoxStyle.Exclamation, "ATENÇÃO")
					VerificaTitulo = False
				End If
			End If
		Else
			MsgBox("Título inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			VerificaTitulo = False
		End If
	End Function
	
	Public Function VerificaTexto(ByRef TEX As String) As Boolean
		
		VerificaTexto = True
		
		'Verifica o texto da Dieta no que tange suas informações (tamanho)
		If Len(Trim(TEX)) < 5 Then
			MsgBox("Texto inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			VerificaTexto = False
		End If
	End Function
	
	Public Function ProcuraEspecialidade(ByVal CON As Short) As Short
		
		Dim POS As Short
		Dim ITEM_TOP As Short
		Dim EXISTE As Boolean
		
		EXISTE = False
		ITEM_TOP = cbo_ESPECI.Items.Count - 1
		For POS = 0 To ITEM_TOP
			If GetItemDataCbox(cbo_ESPECI, POS) = CON Then
				EXISTE = True
				Exit For
			End If
		Next POS
		' After a full loop without a match, POS is one past the last item, so the IIf is needed.
		' Not found, or an empty list, yields 0.
		ProcuraEspecialidade = IIf(EXISTE = True, POS, 0)
	End Function
	
	Public Function AbrirTabelas() As Boolean
		
		'Esta função abre as tabelas que serão utilizadas neste programa
		On Error GoTo TrataErro
		
		tbm_Dietas = dbg_Sistema.OpenRecordset(Tabela)
		' Separate recordsets let searches run without moving the record on screen.
		tbc_Dietas = dbg_Sistema.OpenRecordset(Tabela, , DAO.RecordsetOptionEnum.dbReadOnly)
		tbc_Especialidades = dbg_Sistema.OpenRecordset("Especialidades", , DAO.RecordsetOptionEnum.dbReadOnly)
		AbrirTabelas = True
		
		Exit Function
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If
		AbrirTabelas = False
	End Function
	
	Public Sub TabelaEspecialidades()
		
		Dim TOT_ESPECI As Short
		Dim POS As Short
		
		On Error GoTo TrataErro
		
		'Zera o Combo de Especialidades
		TOT_ESPECI = tbc_Especialidades.RecordCount
		
		'Lê todas as Especialidades do arquivo e coloca no Combo cbo_ESPECI
		tbc_Especialidades.Index = "NOMESP"
		' The combo is cleared first, because this runs on every activation and would otherwise
		' repeat items.
		cbo_ESPECI.Items.Clear()
		
		If TOT_ESPECI > 0 Then
			' A previous fill leaves the cursor at EOF, so the fill starts again from the first
			' record.
			tbc_Especialidades.MoveFirst()
			For POS = 0 To TOT_ESPECI - 1
				cbo_ESPECI.Items.Add(New MeuItemData(tbc_Especialidades.Fields("NUMESP").Value, tbc_Especialidades.Fields("NOMESP").Value))
				tbc_Especialidades.MoveNext()
			Next 
		End If
		
		Exit Sub
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, "Especialidades") Then
			Resume
		End If
	End Sub
	
	Public Sub HabilitaObjetosComandos()
		
		'Esta sub-rotina habilita ou não os objetos-comandos,
		'dependendo da operação que está sendo realizada
		
		Select Case operacao
			' While an AddNew or Edit is pending, only Salvar and Cancelar stay enabled. In DAO,
			' moving to another record would drop the pending changes.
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
	
	Public Sub HabilitaObjetosdeDados(ByRef CON As String)
		
        ' CON is text such as "True" or "False". Option Strict Off converts it to Boolean here.
        txt_TITDIE.Enabled = CON
		cbo_ESPECI.Enabled = CON
		' The text box uses ReadOnly instead of Enabled, so a long text can still be scrolled
		' while browsing. The gray colour marks it as not editable.
		txt_TEXDIE.ReadOnly = IIf(CON, False, True)
		
		txt_TEXDIE.ForeColor = System.Drawing.ColorTranslator.FromOle(IIf(CON, System.Drawing.ColorTranslator.ToOle(txt_TITDIE.ForeColor), System.Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.GrayText)))
		
	End Sub
	
	Public Sub EditarAnteriorCadastro()
		
		'Move para o registro anterior
		If tbm_Dietas.RecordCount > 0 Then
			' MovePrevious from the first record reaches BOF, so it wraps to the last record.
			tbm_Dietas.MovePrevious()
			If tbm_Dietas.BOF = True Then
				tbm_Dietas.MoveLast()
			End If
			Call VariaveisRecupera()
		Else
			Call VariaveisLimpa()
			MsgBox("Não há nenhuma Dieta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Sub
	
	Public Sub EditarPrimeiroCadastro()
		
		'Move para o primeiro registro
		If tbm_Dietas.RecordCount > 0 Then
			tbm_Dietas.MoveFirst()
			Call VariaveisRecupera()
		Else
			Call VariaveisLimpa()
			MsgBox("Não há nenhuma Dieta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Sub
	
	Public Sub EditarProximoCadastro()
		
		'Move para o próximo registro
		If tbm_Dietas.RecordCount > 0 Then
			' MoveNext past the last record reaches EOF, so it wraps to the first record.
			tbm_Dietas.MoveNext()
			If tbm_Dietas.EOF = True Then
				tbm_Dietas.MoveFirst()
			End If
			Call VariaveisRecupera()
		Else
			Call VariaveisLimpa()
			MsgBox("Não há nenhuma Dieta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Sub
	
	Public Sub EditarUltimoCadastro()
		
		'Move para o último registro
		If tbm_Dietas.RecordCount > 0 Then
			tbm_Dietas.MoveLast()
			Call VariaveisRecupera()
		Else
			Call VariaveisLimpa()
			MsgBox("Não há nenhuma Dieta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Sub
	
	Public Sub EditarIncluirCadastro()
        On Error GoTo TrataErro
		
		'Se usuário tem nível de acesso para incluir cadastro
		If vag_ACEDIE < 2 Then
			MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			Exit Sub
		End If
		
		'Armazena o título anterior
		TITANT = txt_TITDIE.Text
		
		'Armazena o bookmark (posição) do registro anterior, se houver
		If tbm_Dietas.RecordCount <> 0 Then
			' The bookmark bytes are kept as a String. Turning it back into a bookmark needs the
			' same Unicode encoding back to bytes.
			BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Dietas.Bookmark)
		End If
		
		'Muda a operação
		tbm_Dietas.AddNew()
		operacao = "inclusão"
		
		Call VariaveisLimpa()
		Call HabilitaObjetosdeDados(True)
		Call HabilitaObjetosComandos()
		Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEDIE, operacao)
		
		txt_TITDIE.Focus()
		
		Exit Sub
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If
	End Sub
	
	Public Sub EditarExcluirCadastro()
		On Error GoTo TrataErro
		
		Dim LOC As Boolean
		
		'Exclui cadastro apenas se usuário tem nível de acesso suficiente
		If vag_ACEDIE < 2 Then
			MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			Exit Sub
		End If
		
		If tbc_Dietas.RecordCount > 0 Then
			' The form is repositioned on NUMDIE first, so Delete acts on the record shown, or
			' stops if it has been removed meanwhile.
			LOC = LocalizaRegistro(NUMDIE)
			If LOC = True Then
				If MsgBox("Confirma exclusão do cadastro da Dieta ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
					' After Delete there is no current record. Moving back, with a wrap to the
					' last record at BOF, shows a neighbouring record.
					tbm_Dietas.Delete()
					If tbm_Dietas.RecordCount > 0 Then
						tbm_Dietas.MovePrevious()
						If tbm_Dietas.BOF = True Then
							tbm_Dietas.MoveLast()
						End If
						Call VariaveisRecupera()
					Else
						Call VariaveisLimpa()
					End If
				End If
			End If
		Else
			MsgBox("Não há nenhuma Dieta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
		
		Exit Sub
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If
	End Sub
	
	Public Sub EditarModificarCadastro()
        On Error GoTo TrataErro
		
		Dim LOC As Boolean
		
		'Modifica cadastro apenas se usuário tem nível de acesso suficiente
		If vag_ACEDIE < 2 Then
			MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			Exit Sub
		End If
		
		If tbm_Dietas.RecordCount > 0 Then
            ' The form is repositioned before Edit, so the edit applies to the record shown on
            ' screen.
            LOC = LocalizaRegistro(NUMDIE)
            
			If LOC = True Then
				'Armazena informações para o caso de cancelamento posterior
				TITANT = txt_TITDIE.Text
				BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Dietas.Bookmark)
				
				'Muda a operação
				tbm_Dietas.Edit()
				operacao = "alteração"
                
				Call HabilitaObjetosdeDados(True)
				Call HabilitaObjetosComandos()
                Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEDIE, operacao)
				
				txt_TITDIE.Focus()
			End If
		Else
			MsgBox("Não há nenhuma Dieta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
		
		Exit Sub
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If
	End Sub
	
	Public Function EditarSalvarCadastro() As Boolean
		' Salva a inclusão ou alteração do cadastro

		On Error GoTo TrataErro

		EditarSalvarCadastro = False

		' Each check shows its own message. The AddNew or Edit stays pending, so the user can
		' correct the field or cancel.
		If Not VerificaTitulo(txt_TITDIE.Text) Then
			txt_TITDIE.Focus()
			Exit Function
		End If

		If Not VerificaTexto(txt_TEXDIE.Text) Then
			txt_TEXDIE.Focus()
			Exit Function
		End If

		If VariaveisSalva() Then

			tbm_Dietas.Update()

			EditarSalvarCadastro = True

			' NUMDIE is given by the table on Update. A new record is found by its title, which
			' VerificaTitulo keeps unique, on the read-only recordset.
			If operacao = "inclusão" Then
				tbc_Dietas.Index = "TITDIE"
				tbc_Dietas.Seek("=", txt_TITDIE.Text)
				If Not tbc_Dietas.NoMatch Then NUMDIE = tbc_Dietas.Fields("NUMDIE").Value
			End If

			operacao = ""

			' Shows the saved record, found again in the browse order.
			LocalizaRegistro(NUMDIE)

			HabilitaObjetosdeDados(False)
			HabilitaObjetosComandos()
			mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEDIE, operacao)

		End If

		Exit Function

TrataErro:
		' Without a retry the function returns False and the record stays pending.
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If

	End Function

	Public Sub EditarCancelarCadastro()
		' Cancela a inclusão ou alteração do cadastro

		On Error GoTo TrataErro

		If operacao <> "" Then

			' Drops the pending AddNew or Edit and goes back to the record shown before it began.
			tbm_Dietas.CancelUpdate()

			operacao = ""

			If tbm_Dietas.RecordCount > 0 Then
				tbm_Dietas.Bookmark = System.Text.Encoding.Unicode.GetBytes(BOOKMA)
				VariaveisRecupera()
			Else
				VariaveisLimpa()
			End If

			HabilitaObjetosdeDados(False)
			HabilitaObjetosComandos()
			mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEDIE, operacao)

		End If

		Exit Sub

TrataErro:
		' Without a retry the next statement runs, so the form still returns to browsing.
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If
		Resume Next

	End Sub
	
	Public Sub EditarLocalizarCadastro()
		'Chama janela de localização
		
		ReDim vag_CAMPES(1)
		' Column 0 of vag_ORDPES is not filled. Columns 1 to 3 hold the label, the field and the
		' code.
		ReDim vag_ORDPES(1, 3)
		
		If tbm_Dietas.RecordCount > 0 Then
			'Prepara Array de referência dos campos
			vag_TABPES = Tabela
			vag_FILPES = ""
			
			vag_ORDPES(0, 1) = "Número da Dieta"
			vag_ORDPES(0, 2) = "NUMDIE"
			vag_ORDPES(0, 3) = "CN"
			vag_ORDPES(1, 1) = "Título da Dieta"
			vag_ORDPES(1, 2) = "TITDIE"
			vag_ORDPES(1, 3) = "A"
			
			vag_CAMPES(0) = "NUMDIE"
			vag_CAMPES(1) = "TITDIE"
			vag_MULPES = False
			
			'Testa se sucedeu a operação
			vag_RETPES(0) = -1 'Inicializa retorno
            Call mdg_LerFormulario(frm_Localizar, 1, 9) 'Roda formulário
                        
			If vag_RETPES(0) >= 0 Then
				Call LocalizaRegistro(vag_RETPES(0))
			End If
		Else
			MsgBox("Não há nenhuma Dieta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Sub
	
	Public Sub EditarFecharCadastro()
		'Fecha o formulário
		
		Me.Close()
	End Sub
	
	Public Function LocalizaRegistro(ByRef Num As Short) As Boolean
		'Move para o cadastro que tem o No. passado
		
		Dim INDATU As String
		Dim CON As String
		
		If tbm_Dietas.RecordCount > 0 Then
			
			INDATU = tbm_Dietas.Index
			
			'Muda o índice para o número do cadastro e procura pelo registro
			tbm_Dietas.Index = "NUMDIE"
			tbm_Dietas.Seek("=", Num)
			
			'Se localizou registro
			If tbm_Dietas.NoMatch = False Then
				' Seek only works under the NUMDIE index. If the form was browsing by title, the
				' found record is sought again under TITDIE so that navigation goes on in title
				' order from the same record.
				Select Case INDATU
					
					Case "NUMDIE"
						LocalizaRegistro = True
						Call VariaveisRecupera()
						
					Case "TITDIE"
						
                        ' The title is read while the record found by number is still current,
                        ' before the index changes.
                        CON = tbm_Dietas.Fields("TITDIE").Value
						tbm_Dietas.Index = "TITDIE"
						tbm_Dietas.Seek("=", CON)
						
						'Se localizou registro
						If tbm_Dietas.NoMatch = False Then
							LocalizaRegistro = True
							Call VariaveisRecupera()
						Else
							LocalizaRegistro = False
							MsgBox("Dieta excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
						End If
						
				End Select
			Else
				
				' Not found means the number is gone. The previous index is restored before the
				' form falls back to the last record.
				tbm_Dietas.Index = INDATU
				LocalizaRegistro = False
				MsgBox("Dieta excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                ' Another record is shown, because the form's record no longer exists.
                Call EditarUltimoCadastro()
                
			End If
		Else
			Call VariaveisLimpa()
			MsgBox("Não há nenhuma Dieta cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Function
	
	Public Sub ConfiguraToolTipText()
		
		'Configura o ToolTipText dos comandos
		ToolTip1.SetToolTip(cmd_Anterior, "Move para o cadastro anterior")
		ToolTip1.SetToolTip(cmd_Proximo, "Move para o próximo cadastro")
		ToolTip1.SetToolTip(cmd_Primeiro, "Move para o primeiro cadastro")
		ToolTip1.SetToolTip(cmd_Ultimo, "Move para o último cadastro")
		ToolTip1.SetToolTip(cmd_Incluir, "Inclui novo cadastro")
		ToolTip1.SetToolTip(cmd_Modificar, "Modifica cadastro atual")
		ToolTip1.SetToolTip(cmd_Excluir, "Exclui cadastro atual")
		ToolTip1.SetToolTip(cmd_Localizar, "Localiza cadastro")
		ToolTip1.SetToolTip(cmd_Salvar, "Salva cadastro atual")
		ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
		ToolTip1.SetToolTip(cmd_Fechar, "Fecha cadastro")
		
		'Configura o ToolTipText dos objetos de dados
		ToolTip1.SetToolTip(txt_TITDIE, "Digite o título da Dieta")
		ToolTip1.SetToolTip(cbo_ESPECI, "Escolha a especialidade a qual a Dieta pertence")
		ToolTip1.SetToolTip(txt_TEXDIE, "Digite o texto da Dieta")
	End Sub
	
End Class
