Option Strict Off
Option Explicit On
''' <summary>
''' Maintenance form for the Exames table. tbm_Exames is the cursor that is browsed and edited,
''' tbc_Exames is used only for duplicate seeks, and tbc_Especialidades fills the specialty list.
''' </summary>
Friend Class frm_Exames
	Inherits System.Windows.Forms.Form
	' ESTE CADASTRO VAI MANTER AS TABELAS DE EXAMES.
	'
	' OS CADASTROS EFETUADOS NESTA TABELA DE EXAMES SERAO
	' USADOS PELAS TABELAS DE PROCEDIMENTOS  E PELOS HISTORICOS.
	'
	Dim tbm_Exames, tbc_Exames, tbc_Especialidades As DAO.Recordset
	''' <summary>
	''' NUMEXA is the key of the record shown on the form. AMBANT, CODANT and NOMANT hold its code,
	''' suffix and name from before editing.
	''' </summary>
	Dim NUMEXA As Integer
	Dim AMBANT, CODANT, NOMANT, BOOKMA As String
	''' <summary>
	''' "" when browsing, "inclusão" or "alteração" while a record is pending. The value also
	''' appears in messages.
	''' </summary>
	Public operacao As String
	Const Tabela As String = "Exames"
	
	Private Sub frm_Exames_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' EVENTO LOAD DO FORMULARIO
		
		' CENTRALIZA FORMULARIO NA TELA
		mdg_CentralizaFormulario(Me, 0)
		' CARREGA TABELAS E EXIBI DADOS DE PRIMEIRA OCORRENCIA NO FORMULARIO
		If AbrirTabelas = True Then
			TabelaEspecialidades()
			TabelaProcedimentos()
			ConfiguraToolTipText()
			' The form opens ordered by code and shows the last record, or empty fields when the
			' table is empty.
			tbm_Exames.Index = "AMBEXA"
			If tbm_Exames.RecordCount > 0 Then
				tbm_Exames.MoveLast()
				VariaveisRecupera()
			Else
				VariaveisLimpa()
			End If
			
			' The fields start read-only; only Incluir and Modificar unlock them.
			HabilitaObjetosdeDados(False)
			HabilitaObjetosComandos()
			HabilitaObjetosOrdem(True)
			operacao = ""
			vag_SITFRM = True
		Else
			' vag_SITFRM reports whether the tables opened.
			vag_SITFRM = False
		End If
		
	End Sub
	
	Private Sub frm_Exames_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' EVENTO ACTIVATED DO FORMULARIO
		
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Exames")
		
		Dim CON As Short
		' The specialty list is rebuilt on every activation and sorted by name, so positions can
		' shift. The selection is saved by its key and restored by key, not by index.
		CON = GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
		TabelaEspecialidades()
		cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(CON)
		mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEEXA, operacao)
		HabilitaObjetosComandos()
		
	End Sub
	
	Private Sub frm_Exames_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		' EVENTO DEACTIVATE DO FORMULARIO
		
		mdg_ObjetosEdicaoDesabilita()
		
	End Sub
	
	Private Sub frm_Exames_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' EVENTO FORMCLOSING DO FORMULARIO
		
		Select Case operacao
			Case "" : mdg_ObjetosEdicaoDesabilita()
			Case Else
				' Closing during an insert or edit asks whether to save. Cancel or a failed save
				' keeps the form open and clears vag_JanelasFechadas.
				Select Case MsgBox("Salva " & operacao & " do cadastro do Exame ?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
					Case MsgBoxResult.Cancel : vag_JanelasFechadas = False : e.Cancel = True
					Case MsgBoxResult.Yes
						If EditarSalvarCadastro() = True Then
							mdg_ObjetosEdicaoDesabilita()
						Else
							vag_JanelasFechadas = False : e.Cancel = True
						End If
					Case MsgBoxResult.No : mdg_ObjetosEdicaoDesabilita()
				End Select
		End Select
		
	End Sub
	Private Sub frm_Exames_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		If Not tbm_Exames Is Nothing Then tbm_Exames.Close()
		If Not tbc_Exames Is Nothing Then tbc_Exames.Close()
		If Not tbc_Especialidades Is Nothing Then tbc_Especialidades.Close()
	End Sub
	
	Private Sub cmd_Anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Anterior.Click
		' EVENTO CLICK DO BOTAO ANTERIOR
		
		EditarAnteriorCadastro()
	End Sub
	
	Private Sub cmd_Primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Primeiro.Click
		' EVENTO CLICK DO BOTAO PRIMEIRO
		
		EditarPrimeiroCadastro()
	End Sub
	
	Private Sub cmd_Proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Proximo.Click
		' EVENTO CLICK DO BOTAO PROXIMO
		
		EditarProximoCadastro()
	End Sub
	
	Private Sub cmd_Ultimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Ultimo.Click
		' EVENTO CLICK DO BOTAO ULTIMO
		
		EditarUltimoCadastro()
	End Sub
	
	Private Sub cmd_OrdNome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdNome.Click
		' EVENTO CLICK DO BOTAO ORDENA NOME
		
		tbm_Exames.Index = "NOMEXA"
		cmd_OrdCodigo.Enabled = True
		cmd_OrdNome.Enabled = False
		
	End Sub
	
	Private Sub cmd_OrdCodigo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OrdCodigo.Click
		' EVENTO CLICK DO BOTAO ORDENA CODIGO
		
		tbm_Exames.Index = "AMBEXA"
		cmd_OrdCodigo.Enabled = False
		cmd_OrdNome.Enabled = True
		
	End Sub
	
	Private Sub cmd_Incluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Incluir.Click
		' EVENTO CLICK DO BOTAO INCLUIR
		
		EditarIncluirCadastro()
	End Sub
	
	Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
		' EVENTO CLICK DO BOTAO EXCLUIR
		
		EditarExcluirCadastro()
	End Sub
	
	Private Sub cmd_Modificar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Modificar.Click
		' EVENTO CLICK DO BOTAO MODIFICAR
		
		EditarModificarCadastro()
	End Sub
	
	Private Sub cmd_Localizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Localizar.Click
		' EVENTO CLICK DO BOTAO LOCALIZAR
		
		EditarLocalizarCadastro()
	End Sub
	
	Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
		' EVENTO CLICK DO BOTAO SALVAR
		
		EditarSalvarCadastro()
	End Sub
	
	Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
		' EVENTO CLICK DO BOTAO CANCELAR
		
		EditarCancelarCadastro()
	End Sub
	
	Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
		' EVENTO MOUSEMOVE DO BOTAO CANCELAR
		
		Dim Button, Shift As Short
		Dim X, Y As Single
		Button = eventArgs.Button \ &H100000
		Shift = System.Windows.Forms.Control.ModifierKeys \ &H10000
		X = mdg_PixelsToTwips(CShort(eventArgs.X))
		Y = mdg_PixelsToTwips(CShort(eventArgs.Y))
		
		' The tooltip follows the current operation, so it names the insert or the edit in
		' progress.
		ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
		
	End Sub
	
    Private Sub cmd_Importar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Importar.Click
        ' EVENTO CLICK DO BOTAO IMPORTAR

        vag_TABELA = Tabela
        mdg_LerFormulario(My.Forms.frm_ImportaTabelas, 1, 9)
        ' After the import the cursor is moved to the last record.
        If tbm_Exames.RecordCount > 0 Then
            tbm_Exames.MoveLast()
            VariaveisRecupera()
        End If

    End Sub
	
	Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
		' EVENTO CLICK DO BOTAO FECHAR
		
		EditarFecharCadastro()
	End Sub
	
	Private Sub txt_CODEXA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_CODEXA.KeyPress
		' EVENTO KEYPRESS DA CAIXA DE TEXTO CODIGO
		
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Typed letters are upper-cased here, so VerificaCod's A to Z check also accepts lowercase
		' input.
		KeyAscii = Asc(UCase(Chr(KeyAscii)))
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
	Private Sub txt_NOMEXA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_NOMEXA.KeyPress
		' EVENTO KEYPRESS DA CAIXA DE TEXTO NOME
		
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' The apostrophe (39) is rejected with a message. Any key turned into 0 is marked handled
		' and not inserted.
		If KeyAscii = 39 Then
			mdg_MensagemApostrofo()
			KeyAscii = 0
		Else
			KeyAscii = Asc(UCase(Chr(KeyAscii)))
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
	Private Sub txt_QCHEXA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_QCHEXA.KeyPress
		' EVENTO KEYPRESS DA CAIXA DE TEXTO QUANTIDADE DE CH'S
		
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' A key that mdg_NumeroInteiro returns as 0 is dropped.
		KeyAscii = mdg_NumeroInteiro(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
	''' <summary>
	''' A blank box gives 0, so leaving it empty shows "0". For example, 1234567 becomes
	''' "1,234,567" with the culture's group separator.
	''' </summary>
	Private Sub txt_QCHEXA_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_QCHEXA.Leave
		' EVENTO LOST FOCUS DA CAIXA DE TEXTO QUANTIDADE DE CH'S
		
		txt_QCHEXA.Text = Format(If(IsNumeric(txt_QCHEXA.Text), CDbl(txt_QCHEXA.Text), 0), "###,###,##0")
		
	End Sub
	
	Public Sub VariaveisLimpa()
		' ESTA ROTINA LIMPA AS VARIAVEIS DO FORMULARIO
		NUMEXA = 0 'chave EXA
        txt_AMBEXA.Text = "" 'codigo EXA
        txt_CODEXA.Text = "" 'complemento do codigo EXA
        cbo_ESPECI.SelectedIndex = 0 'numero da ESPECIALIDADE
        txt_NOMEXA.Text = "" 'nome da EXA
        txt_ORIEXA.Text = "" 'orientacao de EXA
        txt_QCHEXA.Text = "" 'quantidade de CH's
        cbo_TABEXA.SelectedIndex = 0 'numero da tabela
	End Sub
	
	''' <summary>
	''' Fills the form from the current record. Returns False when reading fails and the error
	''' handler does not resume.
	''' </summary>
	Public Function VariaveisRecupera() As Boolean
		' ESTA ROTINA RECUPERA OS VALORES DA TABELA PARA AS VARIAVEIS
		
		On Error GoTo Trata_Erro
		
		Dim CODEXA As String
		
		NUMEXA = tbm_Exames.Fields("NUMEXA").Value
		
		CODEXA = Trim(tbm_Exames.Fields("AMBEXA").Value)
		' AMBEXA always holds the code plus one suffix character, so the last character is split
		' off. For example "10101012A" shows as code "10101012" with suffix "A", and "10101012*"
		' shows an empty suffix.
		txt_AMBEXA.Text = Mid(CODEXA, 1, Len(CODEXA) - 1)
        txt_CODEXA.Text = IIf(Mid(CODEXA, Len(CODEXA), 1) <> "*", Mid(CODEXA, Len(CODEXA), 1), "")
		
		cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(tbm_Exames.Fields("ESPECI").Value)
		txt_NOMEXA.Text = Trim(tbm_Exames.Fields("NOMEXA").Value)
		If IsDBNull(tbm_Exames.Fields("ORIEXA").Value) Then
			txt_ORIEXA.Text = ""
		Else
			txt_ORIEXA.Text = Trim(tbm_Exames.Fields("ORIEXA").Value)
		End If
		txt_QCHEXA.Text = Trim(tbm_Exames.Fields("QCHEXA").Value)
		' A null TABEXA shows the first table.
		cbo_TABEXA.SelectedIndex = IIf(IsDbNull(tbm_Exames.Fields("TABEXA").Value), 0, tbm_Exames.Fields("TABEXA").Value)
		VariaveisRecupera = True
		Exit Function
		
Trata_Erro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		Else
			VariaveisRecupera = False
			MsgBox("Exame não foi recuperado.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
		End If
	End Function
	
	''' <summary>
	''' Copies the form into the pending record. The caller still has to call Update.
	''' </summary>
	Public Function VariaveisSalva() As Boolean
		' ESTA ROTINA SALVA O VALOR DAS VARIAVEIS NA TABELA
		
		On Error GoTo Trata_Erro
		
		Dim CODIGO As String
		
		' An empty suffix is stored as "*" so every saved code ends in exactly one suffix
		' character, which VariaveisRecupera strips off. Both sides must change together.
		CODIGO = IIf(Trim(txt_CODEXA.Text) <> "", txt_CODEXA.Text, "*")
		tbm_Exames.Fields("AMBEXA").Value = txt_AMBEXA.Text & CODIGO
        tbm_Exames.Fields("ESPECI").Value = GetItemDataCbox(Me.cbo_ESPECI, Me.cbo_ESPECI.SelectedIndex)
		tbm_Exames.Fields("NOMEXA").Value = Trim(txt_NOMEXA.Text)
		tbm_Exames.Fields("ORIEXA").Value = Trim(txt_ORIEXA.Text)
		' A blank or non-numeric quantity is saved as 0.
		tbm_Exames.Fields("QCHEXA").Value = IIf(IsNumeric(txt_QCHEXA.Text), txt_QCHEXA.Text, 0)
		' The table is saved as the combo position, not as text.
		tbm_Exames.Fields("TABEXA").Value = cbo_TABEXA.SelectedIndex
		
		VariaveisSalva = True
		Exit Function
		
Trata_Erro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		Else
			VariaveisSalva = False
			MsgBox("Exame não foi salvo.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
		End If
	End Function
	
	Public Function VerificaAMB(ByRef AMB As Object, ByRef COD As String) As Boolean
		' ESTA ROTINA VERIFICA A VALIDADE DO CODIGO DA EXA
		
		If Trim(CStr(AMB)) <> "" Then
			' On an edit that keeps the same code and suffix, the check is skipped, so the record
			' is not reported as a duplicate of itself. AMBANT and CODANT must be captured before
			' editing starts.
			If operacao = "inclusão" Or AMB <> AMBANT Or COD <> CODANT Then
				' testa se  jah existe exame com este codigo
				tbc_Exames.Index = "AMBEXA"
				' The seek key is built the same way VariaveisSalva builds AMBEXA ("*" for no
				' suffix). If the two differ, duplicates are missed.
				tbc_Exames.Seek("=", AMB & IIf(Trim(COD) <> "", COD, "*"))
				If tbc_Exames.NoMatch Then
					VerificaAMB = True
				Else
					Dim NOM As String
					NOM = RTrim(tbc_Exames.Fields("NOMEXA").Value)
					VerificaAMB = False
					MsgBox("Exame (" & NOM & ") já cadastrada com este código !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
				End If
			Else
				VerificaAMB = True
			End If
		Else
			VerificaAMB = False
			MsgBox("AMB inválido !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
        End If
	End Function
	
	Public Function VerificaCod(ByRef COD As String) As Boolean
		' ESTA ROTINA VERIFICA O COMPLEMENTO DO CODIGO DA EXA
		
		If Trim(COD) <> "" Then
			' The suffix box takes one character, so this is a single-letter range test. Digits
			' and symbols are rejected; an empty suffix is allowed.
			If COD < "A" Or COD > "Z" Then
				VerificaCod = False
				MsgBox("Complemento inválido, digite somente letra de A à Z !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
			Else
				VerificaCod = True
			End If
		Else
			VerificaCod = True
		End If
		
	End Function
	
	Public Function VerificaNome(ByRef NOM As String) As Boolean
		' ESTA ROTINA VERIFICA A VALIDADE DO NOME DA EXA
		
		If Trim(NOM) <> "" And Len(Trim(NOM)) > 2 Then
			' Same rule as the code check: a rename is checked, an unchanged name on edit is not.
			If operacao = "inclusão" Or NOM <> NOMANT Then
				' testa se  jah existe exame com este nome
				tbc_Exames.Index = "NOMEXA"
				tbc_Exames.Seek("=", NOM)
				If tbc_Exames.NoMatch Then
					VerificaNome = True
				Else
					Dim AMB As String
					AMB = tbc_Exames.Fields("AMBEXA").Value
					VerificaNome = False
					MsgBox("Exame (Código " & AMB & ") já cadastrada com este nome !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
				End If
			Else
				VerificaNome = True
			End If
		Else
			VerificaNome = False
			MsgBox("Nome inválido !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
		End If
		
	End Function
	
	Public Function VerificaQuantidade(ByRef Num As Object) As Boolean
		' ESTA ROTINA VERIFICA A QUANTIDADE DIGITADA
		'
		If Len(Trim(CStr(Num))) > 0 Then
			If IsNumeric(Num) Then
				If Num < 0 Then
					VerificaQuantidade = False
					MsgBox("Quantidade inválido, digite apenas número positivo !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
				Else
					VerificaQuantidade = True
				End If
			Else
				VerificaQuantidade = False
				MsgBox("Quantidade inválido, digite apenas números !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
			End If
		Else
			VerificaQuantidade = True
		End If
		
	End Function
	
	Public Function ProcuraEspecialidade(ByVal CON As Short) As Short
		' ESTA ROTINA PROCURA NO CBOESPECI O CONTEUDO DA ESPECIALIDADE
		
		Dim BOL As Boolean
		Dim PCC As Short
		
		BOL = False
		For PCC = 0 To cbo_ESPECI.Items.Count - 1
			If GetItemDataCbox(cbo_ESPECI, PCC) = CON Then
				BOL = True
				Exit For
			End If
		Next PCC
		' After Exit For, PCC still holds the matching index. An unknown key falls back to item 0.
		ProcuraEspecialidade = IIf(BOL = True, PCC, 0)
		
	End Function
	
	Public Function AbrirTabelas() As Boolean
		' ESTA ROTINA ABRE A TABELA PARA A MANUTENCAO DO ARQUIVO
		
		On Error GoTo Trata_Erro
		
		' Duplicate checks seek on the separate read-only tbc_Exames, so the cursor of tbm_Exames
		' stays on the record being added or edited.
		tbm_Exames = dbg_Sistema.OpenRecordset(Tabela)
		tbc_Exames = dbg_Sistema.OpenRecordset(Tabela, , DAO.RecordsetOptionEnum.dbReadOnly)
		tbc_Especialidades = dbg_Sistema.OpenRecordset("Especialidades", , DAO.RecordsetOptionEnum.dbReadOnly)
		
		AbrirTabelas = True
		
		Exit Function
		
Trata_Erro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		Else
			AbrirTabelas = False
		End If
	End Function
	
	Public Sub TabelaEspecialidades()
		' ESTA ROTINA CARREGA O CBO DAS ESPECIALIDADES
		
		On Error GoTo Trata_Erro
		
		Dim QTD, PCC As Short
		' The loop runs RecordCount times in NOMESP order. Each item carries NUMESP, which
		' ProcuraEspecialidade and VariaveisSalva read back.
		QTD = tbc_Especialidades.RecordCount
		tbc_Especialidades.Index = "NOMESP"
		cbo_ESPECI.Items.Clear()
		If QTD > 0 Then
			tbc_Especialidades.MoveFirst()
			For PCC = 0 To QTD - 1
                cbo_ESPECI.Items.Add(New MeuItemData(tbc_Especialidades.Fields("NUMESP").Value, CStr(tbc_Especialidades.Fields("NOMESP").Value)))
				tbc_Especialidades.MoveNext()
			Next PCC
		End If
		Exit Sub
		
Trata_Erro: 
		If mdg_TrataErro(Err.Number, Err.Description, "Especialidades") Then
			Resume 
		End If
	End Sub
	
	Public Sub TabelaProcedimentos()
		' ESTA ROTINA CARREGA O CBO DAS TABELAS DOS PROCEDIMENTOS
		
		Dim i, X As Short
		X = UBound(vag_TABPRO)
		For i = 0 To X
			' TABEXA is stored as the position in this list, so the order of vag_TABPRO must stay
			' fixed for saved exams to keep their table.
			cbo_TABEXA.Items.Insert(i, vag_TABPRO(i))
		Next i
		
	End Sub
	
	Public Sub HabilitaObjetosComandos()
		' ESTA ROTINA HABILITA OBJETOS DE COMANDOS
		
		Select Case operacao
			' While a record is pending, only Salvar and Cancelar stay enabled, so the cursor
			' cannot leave the new or edited record.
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
				cmd_Importar.Enabled = False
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
				cmd_Importar.Enabled = True
		End Select
		
	End Sub
	
	Public Sub HabilitaObjetosdeDados(ByRef CON As String)
		' ESTA ROTINA HABILITA OS OBJETOS DE DADOS
		
		txt_AMBEXA.Enabled = CON
		txt_CODEXA.Enabled = CON
		cbo_ESPECI.Enabled = CON
		txt_NOMEXA.Enabled = CON
		txt_ORIEXA.Enabled = CON
		txt_QCHEXA.Enabled = CON
		cbo_TABEXA.Enabled = CON
		
	End Sub
	
	Public Sub HabilitaObjetosOrdem(ByRef CON As String)
		' ESTA ROTINA HABILITA OBJETOS DA ORDEM
		
		If CON = True Then
			' The disabled button marks the active order, so only the other order can be chosen.
			Select Case tbm_Exames.Index
				Case "AMBEXA"
					cmd_OrdCodigo.Enabled = False
					cmd_OrdNome.Enabled = True
				Case "NOMEXA"
					cmd_OrdCodigo.Enabled = True
					cmd_OrdNome.Enabled = False
				Case Else
					cmd_OrdCodigo.Enabled = True
					cmd_OrdNome.Enabled = True
			End Select
		Else
			' During an insert or edit both order buttons are disabled, so the index cannot change
			' under a pending record.
			cmd_OrdCodigo.Enabled = CON
			cmd_OrdNome.Enabled = CON
		End If
		
	End Sub
	
	Public Sub EditarAnteriorCadastro()
		' ESTA ROTINA EXIBE O EXAME ANTERIOR NO FORMULARIO
		
		If tbm_Exames.RecordCount > 0 Then
			tbm_Exames.MovePrevious()
			' Navigation wraps around: moving before the first record goes to the last.
			If tbm_Exames.BOF Then tbm_Exames.MoveLast()
			VariaveisRecupera()
		Else
			VariaveisLimpa()
			MsgBox("Não há nenhum Exame cadastrado !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
		End If
		
	End Sub
	
	Public Sub EditarPrimeiroCadastro()
		' ESTA ROTINA EXIBE O PRIMEIRO EXAME NO FORMULARIO
		
		If tbm_Exames.RecordCount > 0 Then
			tbm_Exames.MoveFirst()
			VariaveisRecupera()
		Else
			VariaveisLimpa()
			MsgBox("Não há nenhum Exame cadastrado !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
		End If
		
	End Sub
	
	Public Sub EditarProximoCadastro()
		' ESTA ROTINA EXIBE O PROXIMO EXAME NO FORMULARIO
		
		If tbm_Exames.RecordCount > 0 Then
			tbm_Exames.MoveNext()
			' Moving past the last record goes to the first.
			If tbm_Exames.EOF Then tbm_Exames.MoveFirst()
			VariaveisRecupera()
		Else
			VariaveisLimpa()
			MsgBox("Não há nenhum Exame cadastrado !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
		End If
		
	End Sub
	
	Public Sub EditarUltimoCadastro()
		' ESTA ROTINA EXIBE O ULTIMO EXAME NO FORMULARIO
		
		If tbm_Exames.RecordCount > 0 Then
			tbm_Exames.MoveLast()
			VariaveisRecupera()
		Else
			VariaveisLimpa()
			MsgBox("Não há nenhum Exame cadastrado !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
		End If
		
	End Sub
	
	Public Sub EditarIncluirCadastro()
		' ESTA ROTINA INCLUI NOVO EXAME
		
		On Error GoTo Trata_Erro
		
		' Insert, modify and delete are refused when vag_ACEEXA is below 2.
		If vag_ACEEXA < 2 Then
			MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
		Else
			' Kept for the duplicate checks. With operacao set to "inclusão" they are always
			' checked anyway.
			AMBANT = txt_AMBEXA.Text
			CODANT = txt_CODEXA.Text
			NOMANT = txt_NOMEXA.Text
			If tbm_Exames.RecordCount <> 0 Then
				BOOKMA = System.Text.Encoding.Unicode.GetString(CType(tbm_Exames.Bookmark, Byte()))
			End If
			' AddNew comes before operacao is set and the fields are cleared. Save and cancel rely
			' on a pending AddNew or Edit.
			tbm_Exames.AddNew()
			operacao = "inclusão"
			VariaveisLimpa()
			HabilitaObjetosdeDados(True)
			HabilitaObjetosComandos()
			HabilitaObjetosOrdem(False)
			mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEEXA, operacao)
			txt_AMBEXA.Focus()
		End If
		Exit Sub
		
Trata_Erro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		End If
	End Sub
	
	Public Sub EditarExcluirCadastro()
		' ESTA ROTINA EXCLUI O EXAME ATUAL
		
		On Error GoTo Trata_Erro
		
		If vag_ACEEXA < 2 Then
			MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
		Else
			If tbm_Exames.RecordCount > 0 Then
				' Re-reads the record by its key before deleting or editing. A record removed by
				' another user is then reported, and the form shows the stored values.
				If LocalizaRegistro(NUMEXA) Then
					If MsgBox("A exclusão do Exame afetará todas os cadastros de" & " Históricos dos Pacientes e Recibos relacionados ao mesmo." & Chr(13) & Chr(13) & "Confirma exclusão do cadastro do Exame ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
						tbm_Exames.Delete()
						' After Delete there is no valid current record. The cursor steps back one
						' and wraps to the last record when it runs past the start.
						If tbm_Exames.RecordCount > 0 Then
							tbm_Exames.MovePrevious()
							If tbm_Exames.BOF Then
								tbm_Exames.MoveLast()
							End If
							VariaveisRecupera()
						Else
							VariaveisLimpa()
						End If
					End If
				End If
			Else
				MsgBox("Não há nenhum Exame cadastrado !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
			End If
		End If
		Exit Sub
		
Trata_Erro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		End If
	End Sub
	
	Public Sub EditarModificarCadastro()
		' ESTA ROTINA MODIFICA O EXAME ATUAL
		
		On Error GoTo Trata_Erro
		
		If vag_ACEEXA < 2 Then
			MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
		Else
			If tbm_Exames.RecordCount > 0 Then
				If LocalizaRegistro(NUMEXA) Then
					If MsgBox("As alterações realizadas no Exame afetaram todas os cadastros de" & " Históricos dos Pacientes e Recibos relacionados ao mesmo." & Chr(13) & Chr(13) & "Confirma alteração do cadastro do Exame ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
						' Captured after LocalizaRegistro reloaded the fields, so they hold the
						' stored values that the duplicate checks compare against.
						AMBANT = txt_AMBEXA.Text
						CODANT = txt_CODEXA.Text
						NOMANT = txt_NOMEXA.Text
						BOOKMA = System.Text.Encoding.Unicode.GetString(CType(tbm_Exames.Bookmark, Byte()))
						tbm_Exames.Edit()
						operacao = "alteração"
						HabilitaObjetosdeDados(True)
						HabilitaObjetosComandos()
						HabilitaObjetosOrdem(False)
						mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEEXA, operacao)
						txt_AMBEXA.Focus()
					End If
				End If
			Else
				MsgBox("Não há nenhum Exame cadastrado !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
			End If
		End If
		Exit Sub
		
Trata_Erro: 
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		End If
	End Sub
	
	Public Function EditarSalvarCadastro() As Boolean
		' ESTA ROTINA SALVA A INCLUSAO OU ALTERACAO DO EXAME
		On Error GoTo Trata_Erro
		EditarSalvarCadastro = False
		' Each check shows its own message. The AddNew or Edit stays pending, so the user can
		' correct the field or cancel. The name is checked trimmed, as VariaveisSalva stores it.
		If Not VerificaAMB(txt_AMBEXA.Text, txt_CODEXA.Text) Then
			txt_AMBEXA.Focus()
			Exit Function
		End If
		If Not VerificaCod(txt_CODEXA.Text) Then
			txt_CODEXA.Focus()
			Exit Function
		End If
		If Not VerificaNome(Trim(txt_NOMEXA.Text)) Then
			txt_NOMEXA.Focus()
			Exit Function
		End If
		If Not VerificaQuantidade(txt_QCHEXA.Text) Then
			txt_QCHEXA.Focus()
			Exit Function
		End If
		If VariaveisSalva() Then
			tbm_Exames.Update()
			EditarSalvarCadastro = True
			' NUMEXA is given by the table on Update. A new record is found by its name, which
			' VerificaNome keeps unique, on the read-only recordset.
			If operacao = "inclusão" Then
				tbc_Exames.Index = "NOMEXA"
				tbc_Exames.Seek("=", Trim(txt_NOMEXA.Text))
				If Not tbc_Exames.NoMatch Then NUMEXA = tbc_Exames.Fields("NUMEXA").Value
			End If
			operacao = ""
			' Shows the saved record, found again in the order the user chose.
			LocalizaRegistro(NUMEXA)
			HabilitaObjetosdeDados(False)
			HabilitaObjetosComandos()
			HabilitaObjetosOrdem(True)
			mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEEXA, operacao)
		End If
		Exit Function
Trata_Erro: 
		' Without a retry the function returns False and the record stays pending.
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		End If
	End Function
	
	Public Sub EditarCancelarCadastro()
		' ESTA ROTINA CANCELA A INCLUSAO OU ALTERACAO DO EXAME
		On Error GoTo Trata_Erro
		If operacao <> "" Then
			' Drops the pending AddNew or Edit and goes back to the record shown before it began.
			tbm_Exames.CancelUpdate()
			operacao = ""
			If tbm_Exames.RecordCount > 0 Then
				tbm_Exames.Bookmark = System.Text.Encoding.Unicode.GetBytes(BOOKMA)
				VariaveisRecupera()
			Else
				VariaveisLimpa()
			End If
			HabilitaObjetosdeDados(False)
			HabilitaObjetosComandos()
			HabilitaObjetosOrdem(True)
			mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEEXA, operacao)
		End If
		Exit Sub
Trata_Erro: 
		' Without a retry the next statement runs, so the form still returns to browsing.
		If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
			Resume 
		End If
		Resume Next
	End Sub
	
	Public Sub EditarLocalizarCadastro()
		' ESTA ROTINA PERMITE LOCALIZAR UM DETERMINADO EXAME
		
		Dim BOL As Boolean
		ReDim vag_CAMPES(2)
		ReDim vag_ORDPES(2, 3)
		BOL = tbm_Exames.RecordCount > 0
		If BOL Then
			vag_TABPES = Tabela
			vag_FILPES = ""
			' Each row gives a label, a field name and a type flag for the search form; vag_CAMPES
			' lists the columns it shows.
			vag_ORDPES(0, 1) = "Número do Exame"
			vag_ORDPES(0, 2) = "NUMEXA"
			vag_ORDPES(0, 3) = "CN"
			vag_ORDPES(1, 1) = "Nome do Exame"
			vag_ORDPES(1, 2) = "NOMEXA"
			vag_ORDPES(1, 3) = "A"
			vag_ORDPES(2, 1) = "Código do Exame"
			vag_ORDPES(2, 2) = "AMBEXA"
			vag_ORDPES(2, 3) = "CA"
			vag_CAMPES(0) = "NUMEXA"
			vag_CAMPES(1) = "NOMEXA"
			vag_CAMPES(2) = "AMBEXA"
			vag_MULPES = False
			' -1 means nothing was chosen; a value of 0 or more is the NUMEXA picked in the search
			' form.
			vag_RETPES(0) = -1
			mdg_LerFormulario(My.Forms.frm_Localizar, 1, 9)
			' verifica se foi encontrado registro
			BOL = vag_RETPES(0) >= 0
			If BOL Then LocalizaRegistro(vag_RETPES(0))
		Else
			MsgBox("Não há nenhum Exame cadastrado !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
		End If
	End Sub
	
	Public Sub EditarFecharCadastro()
		' ESTA ROTINA FECHA O FORMULARIO
		
		Me.Close()
	End Sub
	
	''' <summary>
	''' Finds the record by NUMEXA, then seeks it again under the index that was active. This way
	''' the following Previous and Next moves follow the order the user chose. Returns False when
	''' the record is no longer found.
	''' </summary>
	Public Function LocalizaRegistro(ByRef Num As Object) As Boolean
		' ESTA ROTINA LOCALIZA UM REGISTRO DETERMINADO
		
		If tbm_Exames.RecordCount Then
			Dim ORD As String
			ORD = tbm_Exames.Index
			tbm_Exames.Index = "NUMEXA"
			tbm_Exames.Seek("=", Num)
			If Not tbm_Exames.NoMatch Then
				Select Case ORD
					Case "AMBEXA"
						Dim COD As String
						COD = tbm_Exames.Fields("AMBEXA").Value
						tbm_Exames.Index = "AMBEXA"
						tbm_Exames.Seek("=", COD)
						If Not tbm_Exames.NoMatch Then
							LocalizaRegistro = True
							VariaveisRecupera()
						Else
							LocalizaRegistro = False
							MsgBox("Exame excluído por outro usuário !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
						End If
					Case "NOMEXA"
						Dim NOM As String
						NOM = tbm_Exames.Fields("NOMEXA").Value
						tbm_Exames.Index = "NOMEXA"
						tbm_Exames.Seek("=", NOM)
						If Not tbm_Exames.NoMatch Then
							LocalizaRegistro = True
							VariaveisRecupera()
						Else
							LocalizaRegistro = False
							MsgBox("Exame excluído por outro usuário !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
						End If
				End Select
			Else
				' When the record is gone, the previous index is restored and the last record is
				' shown instead.
				tbm_Exames.Index = ORD
				LocalizaRegistro = False
				MsgBox("Exame excluído por outro usuário !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
				EditarUltimoCadastro()
			End If
		Else
			VariaveisLimpa()
			MsgBox("Não há nenhum Exame cadastrado !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly + MsgBoxStyle.DefaultButton1, "ATENÇÃO")
		End If
	End Function
	
	Public Sub ConfiguraToolTipText()
		' CONFIGURA OS TOOLTIPTEXT DO BARRA DE FERRAMENTAS
        ToolTip1.SetToolTip(cmd_Anterior, "Move para o cadastro anterior")
        ToolTip1.SetToolTip(cmd_Proximo, "Move para o próximo cadastro")
        ToolTip1.SetToolTip(cmd_Primeiro, "Move para o primeiro cadastro")
        ToolTip1.SetToolTip(cmd_Ultimo, "Move para o último cadastro")
        ToolTip1.SetToolTip(cmd_OrdNome, "Ordena cadastro por nome")
        ToolTip1.SetToolTip(cmd_OrdCodigo, "Ordena cadastro por código")
        ToolTip1.SetToolTip(cmd_Incluir, "Inclui novo cadastro")
        ToolTip1.SetToolTip(cmd_Modificar, "Modifica cadastro atual")
        ToolTip1.SetToolTip(cmd_Excluir, "Exclui cadastro atual")
        ToolTip1.SetToolTip(cmd_Localizar, "Localiza cadastro")
        ToolTip1.SetToolTip(cmd_Salvar, "Salva cadastro atual")
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        ToolTip1.SetToolTip(cmd_Importar, "Importar da tabela A.M.B")
        ToolTip1.SetToolTip(cmd_Fechar, "Fecha cadastro")
        ToolTip1.SetToolTip(txt_AMBEXA, "Digite o código do Exame (AMB, TUSS, CBHPM, etc.)")
        ToolTip1.SetToolTip(txt_CODEXA, "Digite o complemento do código do Exame (letra de A à Z)")
        ToolTip1.SetToolTip(cbo_ESPECI, "Escolha a especialidade a qual o Exame pertence")
        ToolTip1.SetToolTip(txt_NOMEXA, "Digite o nome do Exame")
        ToolTip1.SetToolTip(txt_ORIEXA, "Digite as orientações e/ou observações que deseja que saia na solicitação do Exame")
        ToolTip1.SetToolTip(txt_QCHEXA, "Digite a quantidade de CH's do Exame")
        ToolTip1.SetToolTip(cbo_TABEXA, "Escolha a tabela de procedimentos a qual o Exame pertence")
    End Sub

End Class
