Option Strict Off
Option Explicit On
''' <summary>
''' Maintenance of the report models (Laudos/Rel.Médicos). frm_ImpLaudo searches this table by
''' specialty and inserts TEXLAU into the report, using CABLAU as the report title when its own
''' title is still blank.
''' </summary>
Friend Class frm_Laudos
	Inherits System.Windows.Forms.Form
	
	'Definição das Tabelas Recordsets
	Dim tbm_Laudos As DAO.Recordset 'Tabela de Laudos
	Dim tbc_Laudos As DAO.Recordset 'Tabela de Consulta Laudos
	Dim tbc_Especialidades As DAO.Recordset 'Tabela de Consulta de Especialidades
	
	Dim NUMLAU As Integer 'Código de identificação do Laudo
	Dim TITANT As String 'Título anterior em mudanças de títulos
	Dim BOOKMA As String 'Bookmark (Posição) do registro atual
	Public operacao As String 'Operação sendo realizada (inclusão, alteração, etc)
	Const Tabela As String = "Laudos" 'Tabela que será aberta neste formulário
	
	Private Sub frm_Laudos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		mdg_CentralizaFormulario(Me, 0)
		
		'Se a abertura das tabelas tiverem sucesso
		If AbrirTabelas = True Then
			
			'Inicializa Combo de Especialidades
			Call TabelaEspecialidades()
			
			'Configura os Tooltip dos Objetos-Comandos
			Call ConfiguraToolTipText()
			
			'Seleciona o registro do Laudo de acordo com Index
			tbm_Laudos.Index = "TITLAU"
			
			'Seleciona o último registro inserido
			If tbm_Laudos.RecordCount > 0 Then
				tbm_Laudos.MoveLast()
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
	
	Private Sub frm_Laudos_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		'Busca a última especialidade selecionada
		Dim COD_ESPECI As Short
		' Read before TabelaEspecialidades clears the combo, which loses the selection.
		COD_ESPECI = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
		
		'Atualiza a Tabela de Especialidades
		Call TabelaEspecialidades()
		
		'Procura e seleciona a última especialidade selecionada
		cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(COD_ESPECI)
		
		'Mantém o título do HelpProvider1
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Laudos")
		
		Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACELAU, operacao)
		
	End Sub
	
	Private Sub frm_Laudos_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		
		Call mdg_ObjetosEdicaoDesabilita()
		
	End Sub
	
	Private Sub frm_Laudos_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		
		Select Case operacao
			
			Case ""
				Call mdg_ObjetosEdicaoDesabilita()
				
			Case Else
				' Yes saves and keeps the form open if the save fails. No closes without saving.
				' Cancel keeps the form open.
				Select Case MsgBox("Salva " & operacao & " do cadastro do Laudo ?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "ATENÇÃO")
					
					Case MsgBoxResult.Cancel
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
		' The tooltip is set on mouse move so that it names the current operation.
		ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
	End Sub
	
	Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
		Call EditarFecharCadastro()
	End Sub
	
	Private Sub txt_TITLAU_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_TITLAU.KeyPress
		
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		' The apostrophe is rejected and every other key upper-cased, so titles are stored in
		' upper case and compared exactly by Seek.
		If KeyAscii = 39 Then
			Call mdg_MensagemApostrofo()
			KeyAscii = 0
		Else
			KeyAscii = Asc(UCase(Chr(KeyAscii)))
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Public Sub VariaveisLimpa()
		
		'Zera todas as variáveis auxiliares aos objetos de dados
		NUMLAU = 0
		txt_TITLAU.Text = ""
		' This needs at least one specialty loaded in the combo.
		cbo_ESPECI.SelectedIndex = 0
		txt_CABLAU.Text = ""
		txt_TEXLAU.Text = ""
		
	End Sub
	
	Public Function VariaveisRecupera() As Boolean
		On Error GoTo TrataErro
		
		VariaveisRecupera = True
		
		NUMLAU = tbm_Laudos.Fields("NUMLAU").Value
		txt_TITLAU.Text = Trim(tbm_Laudos.Fields("TITLAU").Value)
		cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(tbm_Laudos.Fields("ESPECI").Value)
		txt_CABLAU.Text = IIf(IsDBNull(tbm_Laudos.Fields("CABLAU").Value), "", Trim(tbm_Laudos.Fields("CABLAU").Value))
		txt_TEXLAU.Text = Trim(tbm_Laudos.Fields("TEXLAU").Value)
		
		Exit Function
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If
		VariaveisRecupera = False
		
		MsgBox("Laudo não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")
	End Function
	
	Public Function VariaveisSalva() As Boolean
		On Error GoTo TrataErro
		
		VariaveisSalva = True
		
		tbm_Laudos.Fields("TITLAU").Value = txt_TITLAU.Text
		tbm_Laudos.Fields("ESPECI").Value = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
		' frm_ImpLaudo trims CABLAU and uses it only when not blank, so a blank header is stored
		' as a single space, like an empty text.
		tbm_Laudos.Fields("CABLAU").Value = IIf(txt_CABLAU.Text <> "", txt_CABLAU.Text, " ")
		tbm_Laudos.Fields("TEXLAU").Value = IIf(txt_TEXLAU.Text <> "", txt_TEXLAU.Text, " ")
		
		Exit Function
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If
		VariaveisSalva = False
		
		MsgBox("Laudo não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")
	End Function
	
	Public Function VerificaTitulo(ByRef TIT As String) As Boolean
		
		VerificaTitulo = True
		
		'Verifica se há título no Laudo e se o tamanho é válido
		If Trim(TIT) <> "" And Len(Trim(TIT)) > 2 Then
			
			'Verifica se o Título mudou ou se está sendo feita uma inclusão
			If operacao = "inclusão" Or TIT <> TITANT Then
				
				' The separate read-only recordset keeps tbm_Laudos on the record being added
				' or edited.
				tbc_Laudos.Index = "TITLAU"
				tbc_Laudos.Seek("=", TIT)
				
				If tbc_Laudos.NoMatch = False Then
					Dim Num As String = tbc_Laudos.Fields("NUMLAU").Value
					MsgBox("Laudo (No: " & Num & ") já cadastrado com este título !", MsgBoxStyle.Exclamation, "ATENÇÃO")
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
		
		'Verifica o texto do Laudo no que tange suas informações (tamanho)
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
		' Not found, or an empty list, yields 0.
		ProcuraEspecialidade = IIf(EXISTE = True, POS, 0)
	End Function
	
	Public Function AbrirTabelas() As Boolean
		
		'Esta função abre as tabelas que serão utilizadas neste programa
		On Error GoTo TrataErro
		
		tbm_Laudos = dbg_Sistema.OpenRecordset(Tabela)
		' Separate recordsets let searches run without moving the record on screen.
		tbc_Laudos = dbg_Sistema.OpenRecordset(Tabela, , DAO.RecordsetOptionEnum.dbReadOnly)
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
		
		TOT_ESPECI = tbc_Especialidades.RecordCount
		
		'Lê todas as Especialidades do arquivo e coloca no Combo cbo_ESPECI
		tbc_Especialidades.Index = "NOMESP"
		cbo_ESPECI.Items.Clear()
		
		If TOT_ESPECI > 0 Then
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
		
		' While an AddNew or Edit is pending, only Salvar and Cancelar stay enabled.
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
	
	Public Sub HabilitaObjetosdeDados(ByRef CON As String)
		
		txt_TITLAU.Enabled = CON
		cbo_ESPECI.Enabled = CON
		txt_CABLAU.Enabled = CON
		' The text box uses ReadOnly instead of Enabled, so a long text can still be scrolled
		' while browsing. The gray colour marks it as not editable.
		txt_TEXLAU.ReadOnly = IIf(CON, False, True)
		
		txt_TEXLAU.ForeColor = System.Drawing.ColorTranslator.FromOle(IIf(CON, System.Drawing.ColorTranslator.ToOle(txt_TITLAU.ForeColor), System.Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.GrayText)))
		
	End Sub
	
	Public Sub EditarAnteriorCadastro()
		
		'Move para o registro anterior
		If tbm_Laudos.RecordCount > 0 Then
			' MovePrevious from the first record reaches BOF, so it wraps to the last record.
			tbm_Laudos.MovePrevious()
			If tbm_Laudos.BOF = True Then
				tbm_Laudos.MoveLast()
			End If
			Call VariaveisRecupera()
		Else
			Call VariaveisLimpa()
			MsgBox("Não há nenhum Laudo cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Sub
	
	Public Sub EditarPrimeiroCadastro()
		
		'Move para o primeiro registro
		If tbm_Laudos.RecordCount > 0 Then
			tbm_Laudos.MoveFirst()
			Call VariaveisRecupera()
		Else
			Call VariaveisLimpa()
			MsgBox("Não há nenhum Laudo cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Sub
	
	Public Sub EditarProximoCadastro()
		
		'Move para o próximo registro
		If tbm_Laudos.RecordCount > 0 Then
			' MoveNext past the last record reaches EOF, so it wraps to the first record.
			tbm_Laudos.MoveNext()
			If tbm_Laudos.EOF = True Then
				tbm_Laudos.MoveFirst()
			End If
			Call VariaveisRecupera()
		Else
			Call VariaveisLimpa()
			MsgBox("Não há nenhum Laudo cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Sub
	
	Public Sub EditarUltimoCadastro()
		
		'Move para o último registro
		If tbm_Laudos.RecordCount > 0 Then
			tbm_Laudos.MoveLast()
			Call VariaveisRecupera()
		Else
			Call VariaveisLimpa()
			MsgBox("Não há nenhum Laudo cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Sub
	
	Public Sub EditarIncluirCadastro()
		On Error GoTo TrataErro
		
		'Se usuário tem nível de acesso para incluir cadastro
		If vag_ACELAU < 2 Then
			MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			Exit Sub
		End If
		
		'Armazena o título anterior
		TITANT = txt_TITLAU.Text
		
		'Armazena o bookmark (posição) do registro anterior, se houver
		If tbm_Laudos.RecordCount <> 0 Then
			BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Laudos.Bookmark)
		End If
		
		'Muda a operação
		tbm_Laudos.AddNew()
		operacao = "inclusão"
		
		Call VariaveisLimpa()
		Call HabilitaObjetosdeDados(True)
		Call HabilitaObjetosComandos()
		Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACELAU, operacao)
		
		txt_TITLAU.Focus()
		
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
		If vag_ACELAU < 2 Then
			MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			Exit Sub
		End If
		
		If tbc_Laudos.RecordCount > 0 Then
			' The form is repositioned on NUMLAU first, so Delete acts on the record shown.
			LOC = LocalizaRegistro(NUMLAU)
			If LOC = True Then
				If MsgBox("Confirma exclusão do cadastro do Laudo ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
					tbm_Laudos.Delete()
					If tbm_Laudos.RecordCount > 0 Then
						tbm_Laudos.MovePrevious()
						If tbm_Laudos.BOF = True Then
							tbm_Laudos.MoveLast()
						End If
						Call VariaveisRecupera()
					Else
						Call VariaveisLimpa()
					End If
				End If
			End If
		Else
			MsgBox("Não há nenhum Laudo cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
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
		If vag_ACELAU < 2 Then
			MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			Exit Sub
		End If
		
		If tbm_Laudos.RecordCount > 0 Then
			' The form is repositioned before Edit, so the edit applies to the record shown.
			LOC = LocalizaRegistro(NUMLAU)
			
			If LOC = True Then
				'Armazena informações para o caso de cancelamento posterior
				TITANT = txt_TITLAU.Text
				BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Laudos.Bookmark)
				
				'Muda a operação
				tbm_Laudos.Edit()
				operacao = "alteração"
				
				Call HabilitaObjetosdeDados(True)
				Call HabilitaObjetosComandos()
				Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACELAU, operacao)
				
				txt_TITLAU.Focus()
			End If
		Else
			MsgBox("Não há nenhum Laudo cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
		
		Exit Sub
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If
	End Sub
	
	''' <summary>
	''' Checks title and text, then writes the pending AddNew or Edit and returns to browsing on the
	''' saved record. A failed check leaves the edit pending and returns False, so the close prompt
	''' keeps the form open.
	''' </summary>
	Public Function EditarSalvarCadastro() As Boolean
		On Error GoTo TrataErro
		
		EditarSalvarCadastro = False
		
		If VerificaTitulo(txt_TITLAU.Text) = False Then
			txt_TITLAU.Focus()
			Exit Function
		End If
		
		If VerificaTexto(txt_TEXLAU.Text) = False Then
			txt_TEXLAU.Focus()
			Exit Function
		End If
		
		If VariaveisSalva() = True Then
			tbm_Laudos.Update()
			operacao = ""
			
			' After Update the recordset is not on the saved record, so it is sought by its
			' title under the browsing index.
			tbm_Laudos.Index = "TITLAU"
			tbm_Laudos.Seek("=", txt_TITLAU.Text)
			If tbm_Laudos.NoMatch = False Then
				Call VariaveisRecupera()
			End If
			
			Call HabilitaObjetosdeDados(False)
			Call HabilitaObjetosComandos()
			Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACELAU, operacao)
			
			EditarSalvarCadastro = True
		End If
		
		Exit Function
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If
	End Function
	
	Public Sub EditarCancelarCadastro()
		On Error GoTo TrataErro
		
		If operacao <> "" Then
			If MsgBox("Abandona " & operacao & " do cadastro do Laudo ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
				tbm_Laudos.CancelUpdate()
				operacao = ""
				
				' The record shown when the edit began is found again by the bookmark kept then.
				If tbm_Laudos.RecordCount > 0 Then
					tbm_Laudos.Bookmark = System.Text.Encoding.Unicode.GetBytes(BOOKMA)
					Call VariaveisRecupera()
				Else
					Call VariaveisLimpa()
				End If
				
				Call HabilitaObjetosdeDados(False)
				Call HabilitaObjetosComandos()
				Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACELAU, operacao)
			Else
				txt_TITLAU.Focus()
			End If
		End If
		
		Exit Sub
TrataErro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume
		End If
	End Sub
	
	Public Sub EditarLocalizarCadastro()
		'Chama janela de localização
		
		ReDim vag_CAMPES(1)
		ReDim vag_ORDPES(1, 3)
		
		If tbm_Laudos.RecordCount > 0 Then
			vag_TABPES = Tabela
			vag_FILPES = ""
			
			vag_ORDPES(0, 1) = "Número do Laudo/Rel.Médico"
			vag_ORDPES(0, 2) = "NUMLAU"
			vag_ORDPES(0, 3) = "CN"
			vag_ORDPES(1, 1) = "Título do Laudo/Rel.Médico"
			vag_ORDPES(1, 2) = "TITLAU"
			vag_ORDPES(1, 3) = "A"
			
			vag_CAMPES(0) = "NUMLAU"
			vag_CAMPES(1) = "TITLAU"
			vag_MULPES = False
			
			vag_RETPES(0) = -1 'Inicializa retorno
			Call mdg_LerFormulario(frm_Localizar, 1, 9) 'Roda formulário
			
			If vag_RETPES(0) >= 0 Then
				Call LocalizaRegistro(vag_RETPES(0))
			End If
		Else
			MsgBox("Não há nenhum Laudo cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
	End Sub
	
	Public Sub EditarFecharCadastro()
		'Fecha o formulário
		
		Me.Close()
	End Sub
	
	Public Function LocalizaRegistro(ByRef Num As Integer) As Boolean
		'Move para o cadastro que tem o No. passado
		
		Dim INDATU As String
		Dim CON As String
		
		If tbm_Laudos.RecordCount > 0 Then
			
			INDATU = tbm_Laudos.Index
			
			tbm_Laudos.Index = "NUMLAU"
			tbm_Laudos.Seek("=", Num)
			
			If tbm_Laudos.NoMatch = False Then
				' When browsing by title, the found record is sought again under TITLAU so that
				' navigation goes on in title order from the same record.
				Select Case INDATU
					
					Case "NUMLAU"
						LocalizaRegistro = True
						Call VariaveisRecupera()
						
					Case "TITLAU"
						CON = tbm_Laudos.Fields("TITLAU").Value
						tbm_Laudos.Index = "TITLAU"
						tbm_Laudos.Seek("=", CON)
						
						If tbm_Laudos.NoMatch = False Then
							LocalizaRegistro = True
							Call VariaveisRecupera()
						Else
							LocalizaRegistro = False
							MsgBox("Laudo excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
						End If
						
				End Select
			Else
				tbm_Laudos.Index = INDATU
				LocalizaRegistro = False
				MsgBox("Laudo excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
				Call EditarUltimoCadastro()
			End If
		Else
			Call VariaveisLimpa()
			MsgBox("Não há nenhum Laudo cadastrado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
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
		ToolTip1.SetToolTip(txt_TITLAU, "Digite o título do Laudo/Rel.Médico")
		ToolTip1.SetToolTip(cbo_ESPECI, "Escolha a especialidade a qual o Laudo/Rel.Médico pertence")
		ToolTip1.SetToolTip(txt_CABLAU, "Digite o cabeçalho que será impresso no Laudo/Rel.Médico (opcional)")
		ToolTip1.SetToolTip(txt_TEXLAU, "Digite o texto do Laudo/Rel.Médico")
	End Sub
	
End Class
