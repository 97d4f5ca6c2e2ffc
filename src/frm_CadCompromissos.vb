Option Explicit On
Option Strict Off

Friend Class frm_CadCompromissos
	Inherits System.Windows.Forms.Form
	
	Dim tbm_AgendaCompromissos As DAO.Recordset
	Dim tbc_Pacientes As DAO.Recordset
	
	Dim SelectGerPac, SelectManPac As String
	Dim FiltroMed, FiltroManPac As String
	
	Dim Medico As Short
	Dim NumPac As Integer
	Dim NomPac As String
	Public operacao As String
	
	Const Tabela As String = "CadCompromissos"
	
	Private Sub frm_CadCompromissos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        mdg_CentralizaFormulario(Me, 0)
		
		'Cria variável privada para cada formulário aberto gravar tipo de operação que esta sendo
		'realizada [inclusão, alteração, exclusão ou consulta] para cada tela aberta simultânea
		'que foi aberta no modo MDI, evitando assim problemas com alterações feitas em uma tela
		'serem refletidas em outra que esta aberta simultaneamente e também usando o mesmo código
		operacao = vag_OPERAC
		vag_OPERAC = ""
		
		'Ativa Todos os Filtros para as tabelas deste formulário
		Call AtivarFiltros()
		
		'Abrir tabelas deste formulario
		If AbrirTabelas Then
			
			'Configura ToolTipText dos componentes
			Call ConfiguraToolTipText()
			
			'Inicializar Opcoes do tipo de Status dos Compromisso
			Call OpcoesTipo()
			
			If operacao = "inclusão" Then
				
				'Inicializar variáveis
				Call VariaveisLimpa()
				' New entries go into the agenda of the logged-in doctor, overriding the 0 set by
				' VariaveisLimpa.
				Medico = vag_MEDNUM
				
				txt_Data.Value = vag_DATAGE
				
			Else 
				
				'Procura Compromisso
				If ProcuraAgenda(vag_NUMAGE) Then
					
					'Recuperar dados do Compromisso
					If VariaveisRecupera Then
					End If
					
				End If
				
			End If
			
			' modificar o titulo deste formulário
			Select Case vag_SEXMED(Medico)
				' vag_SEXMED 1 gives the masculine title and 2 the feminine one. Any other value
				' gets the neutral form.
				Case 1
					Me.Text = "Cadastro compromissos Médico " & vag_SIGMED(Medico)
				Case 2
					Me.Text = "Cadastro compromissos Médica " & vag_SIGMED(Medico)
				Case Else
					Me.Text = "Cadastro compromissos Médico(a) " & vag_SIGMED(Medico)
			End Select
			
			'Tabelas abertas, então o formulário está aberto
			vag_SITFRM = True
			
		Else
			
			'Tabelas fechadas, então o formulário está fechado
			vag_SITFRM = False
			
		End If
		
	End Sub
	
	Private Sub frm_CadCompromissos_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Compromissos")
		
		'Libera edição dos Dados do Formulário
        mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEAGC, operacao)
		
	End Sub
	
	Private Sub frm_CadCompromissos_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		
		'Proibe edição dos Dados do Formulário
        mdg_ObjetosEdicaoDesabilita()
		
	End Sub
	
	Private Sub frm_CadCompromissos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		
		' An empty operacao means nothing is pending, so the form closes without asking.
		If operacao <> "" Then
			' The style values add up to 3, which is the Yes/No/Cancel button set handled by the
			' cases below.
			Select Case MsgBox("Salva Compromisso ?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "ATENÇÃO")
				Case MsgBoxResult.Cancel
					vag_JanelasFechadas = False
					e.Cancel = True
				' If the save fails, the close is cancelled so the typed data stays on screen.
				Case MsgBoxResult.Yes
					If EditarSalvarCadastro = True Then
					Else
						vag_JanelasFechadas = False
						e.Cancel = True
					End If
				Case MsgBoxResult.No
                    mdg_ObjetosEdicaoDesabilita()
			End Select
		Else
            mdg_ObjetosEdicaoDesabilita()
		End If
		
	End Sub
	
	Private Sub cmd_Pacientes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Pacientes.Click
		
		'Localiza Paciente
		Call LocalizarPaciente()
		
	End Sub
	
	Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
		
		'Salva inclusão/alteração
		Call EditarSalvarCadastro()
		
	End Sub
	
	Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
		
		'Cancela inclusão/alteração
		Call EditarCancelarCadastro()
		
	End Sub
	
	Public Sub AtivarFiltros()
		'Função: Ativa os filtros para todos as tabelas deste formulário
		
		'Variável global vector que contém o número sequencial do médico cadastrado
		'ligado ao usuário que está utilizando o sistema
		'Se  = [0] ativa filtro e acessa todos os médicos
		'Se <> [0] ativa filtro e acessa somente algum médico específico
		Select Case vag_MEDNUM
			' A user with no linked doctor (0) sees every doctor. Otherwise only the own doctor
			' and the shared doctor 0 are visible.
			Case 0
				'Desativa filtro
                FiltroMed = "MEDICO > -1 "
			Case Else
				'Ativa filtro somente com o Médico logado e Médico = 0 (geral)
                FiltroMed = "(MEDICO = 0 or MEDICO = " & vag_MEDNUM & ")"
		End Select
		
	End Sub
	
	Public Function AbrirTabelas() As Boolean
        Dim Erro As Short
        Dim Err_Description As String
		
		'Abrir tabelas deste formulário
		On Error GoTo Erro_Abrir
		
		'Ajusta o Select de acesso de acesso a tabela de pacientes
        SelectGerPac = "select top 1 NUMPAC, NOMPAC from Pacientes"
        SelectManPac = SelectGerPac & " where " & FiltroMed
		'Faz acesso as tabelas deste formulário
        tbm_AgendaCompromissos = dbg_Sistema.OpenRecordset("AgendaCompromissos", DAO.RecordsetTypeEnum.dbOpenTable, DAO.RecordsetOptionEnum.dbSeeChanges, DAO.LockTypeEnum.dbOptimistic)
        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac)
		AbrirTabelas = True
		Exit Function
		
Erro_Abrir: 
        Erro = Err.Number
        Err_Description = Err.Description
        ' When mdg_TrataErro returns True, Resume retries the failing statement. Otherwise the
        ' original error number and text are restored and False is returned.
        If mdg_TrataErro(Erro, Err_Description, Tabela) Then
            Err.Description = Err_Description
            Err.Number = Erro
            Resume
        End If
        Err.Description = Err_Description
        Err.Number = Erro
        AbrirTabelas = False
		Exit Function
		
	End Function
	
	Public Sub OpcoesTipo()
		
        Dim LOOPCTL As Short
		
		cbo_Tipo.Items.Clear()
        ' Entry 0 of vag_TPCOMP is skipped. Combo position N shows vag_TPCOMP(N + 1), which keeps
        ' combo index + 1 equal to the stored TIPCOM.
        For LOOPCTL = 0 To UBound(vag_TPCOMP) - 1
            cbo_Tipo.Items.Insert(LOOPCTL, vag_TPCOMP(LOOPCTL + 1))
        Next LOOPCTL
		
	End Sub
	
	Public Function ProcuraAgenda(ByRef Num As Integer) As Boolean
		
		' Seek works only on table-type recordsets with an index set, which is why the agenda
		' table is opened with dbOpenTable.
		tbm_AgendaCompromissos.Index = "NUMAGE"
		tbm_AgendaCompromissos.Seek("=", Num)
		
		If tbm_AgendaCompromissos.NoMatch = False Then
			ProcuraAgenda = True
		Else 
			ProcuraAgenda = False
			MsgBox("Compromisso excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
		
	End Function
	
	Public Sub VariaveisLimpa()
		
		Medico = 0
		
		txt_Data.Value = Today
		txt_Hora.Value = Now
		cbo_Tipo.SelectedIndex = 0
		
		txt_Paciente.Text = ""
		txt_Detalhes.Text = ""
		
	End Sub
	
	Public Function VariaveisRecupera() As Boolean
		Dim Erro As Short
        Dim Err_Description As String
		Dim Horas, Min As Short
		
		'Recuperar os dados da tabela Compromissos
		On Error GoTo Erro_Carregar
		
		Medico = tbm_AgendaCompromissos.Fields("MEDICO").Value
		
		txt_Data.Value = tbm_AgendaCompromissos.Fields("DATCOM").Value
		' This rebuilds the time from HORCOM minutes: 875 gives Fix(875 / 60) = 14 hours and 875 -
		' 840 = 35 minutes, which is attached to the appointment date.
		Horas = Fix(tbm_AgendaCompromissos.Fields("HORCOM").Value / 60)
		Min = tbm_AgendaCompromissos.Fields("HORCOM").Value - (Horas * 60)
		txt_Hora.Value = txt_Data.Value & " " & Horas & ":" & Min
		cbo_Tipo.SelectedIndex = tbm_AgendaCompromissos.Fields("TIPCOM").Value - 1
		
		NumPac = tbm_AgendaCompromissos.Fields("NUMPAC").Value
		Call LocalizaPaciente(NumPac)
		
		txt_Detalhes.Text = tbm_AgendaCompromissos.Fields("DETCOM").Value
		
		VariaveisRecupera = True
		Exit Function
		
Erro_Carregar: 
        Erro = Err.Number
        Err_Description = Err.Description
        If mdg_TrataErro(Erro, Err_Description, Tabela) Then
            Err.Description = Err_Description
            Err.Number = Erro
            Resume
        End If
        Err.Description = Err_Description
        Err.Number = Erro
        VariaveisRecupera = False
        MsgBox("Consulta não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Exit Function
		
	End Function
	
	Public Function VariaveisSalva() As Boolean
		Dim Erro As Short
        Dim Err_Description As String
		
		'Sava os dados da tabela Compromissos
		On Error GoTo Erro_Salvar
		
		Select Case operacao
			Case "inclusão"
				tbm_AgendaCompromissos.AddNew()
			Case "alteração"
				tbm_AgendaCompromissos.Edit()
		End Select
		
		tbm_AgendaCompromissos.Fields("MEDICO").Value = Medico
		
		tbm_AgendaCompromissos.Fields("DATCOM").Value = txt_Data.Value
		' HORCOM holds minutes since midnight, so 14:35 is stored as 14 * 60 + 35 = 875. Seconds
		' and the date part of the picker are dropped.
		tbm_AgendaCompromissos.Fields("HORCOM").Value = (txt_Hora.Value.Hour * 60) + txt_Hora.Value.Minute
		' TIPCOM is 1-based while the combo index is 0-based, so index 0 is stored as 1. This
		' matches OpcoesTipo and the "- 1" in VariaveisRecupera.
		tbm_AgendaCompromissos.Fields("TIPCOM").Value = cbo_Tipo.SelectedIndex + 1
		tbm_AgendaCompromissos.Fields("NUMPAC").Value = NumPac
		tbm_AgendaCompromissos.Fields("DETCOM").Value = txt_Detalhes.Text
		
		VariaveisSalva = True
		Exit Function
		
Erro_Salvar: 
        Erro = Err.Number
        Err_Description = Err.Description
        If mdg_TrataErro(Erro, Err_Description, Tabela) Then
            Err.Description = Err_Description
            Err.Number = Erro
            Resume
        End If
        Err.Description = Err_Description
        Err.Number = Erro
        VariaveisSalva = False
        MsgBox("Compromisso não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")
		Exit Function
		
	End Function
	
	Public Sub EnviaMensagem()
        Dim tbl_Mensagens As DAO.Recordset
        Dim Erro As Short
		Dim Err_Description As String
		
		On Error GoTo Erro_Enviar
		
		'Verificar se médico está usando o sistema, não enviar mensagem sobre
		'sua própria agenda
		If Trim(vag_NOMUSU) <> Trim(vag_SIGMED(Medico)) Then
			
			'Só enviar mensagem para o médico responsável pela consulta do agendamento
			'dono da agenda
			tbg_Usuarios.Index = "NOMUSU"
			tbg_Usuarios.Seek("=", vag_SIGMED(Medico))
			If tbg_Usuarios.NoMatch = False Then
				
				'Verificar se o médico visualiza a sua agenda
				If tbg_Usuarios.Fields("RECAVI").Value = True Then
					
					'Incluir mensagem na tabela de Mensagens
					'Médico logado esta incluindo/alterando a agenda deste médico
					tbl_Mensagens = dbg_Sistema.OpenRecordset("Mensagens", , DAO.RecordsetOptionEnum.dbAppendOnly)
					
					tbl_Mensagens.AddNew()
					tbl_Mensagens.Fields("DATMSG").Value = Today
					tbl_Mensagens.Fields("HORMSG").Value = TimeOfDay
					tbl_Mensagens.Fields("REMMSG").Value = vag_NOMUSU
					tbl_Mensagens.Fields("DESMSG").Value = vag_SIGMED(Medico)
					If operacao = "inclusão" Then
						tbl_Mensagens.Fields("TXTMSG").Value = "Coloquei um compromisso para você, no dia " & txt_Data.Value & " as " & txt_Hora.Value & " hs," & vbCr & "conforme segue abaixo:" & vbCr & vbCr & "Tipo: " & Trim(CStr(cbo_Tipo.SelectedItem)) & vbCr & "Paciente: " & txt_Paciente.Text & vbCr & "Detalhes: " & txt_Detalhes.Text
					Else
						tbl_Mensagens.Fields("TXTMSG").Value = "Alterei o seu compromisso do dia " & txt_Data.Value & " as " & txt_Hora.Value & " hs," & vbCr & "conforme segue abaixo:" & vbCr & vbCr & "Tipo: " & Trim(CStr(cbo_Tipo.SelectedItem)) & vbCr & "Paciente: " & txt_Paciente.Text & vbCr & "Detalhes: " & txt_Detalhes.Text
					End If
					' This is a regular DAO update (1) without forcing over concurrent changes.
					tbl_Mensagens.Update(1, False)
					tbl_Mensagens.Close()
					
				End If
				
			End If
			
		End If
		
		Exit Sub
		
Erro_Enviar: 
        Erro = Err.Number
        Err_Description = Err.Description
        If mdg_TrataErro(Erro, Err_Description, "Mensagem") Then
            Err.Description = Err_Description
            Err.Number = Erro
            Resume
        End If
        Err.Description = Err_Description
        Err.Number = Erro
        If Not tbl_Mensagens Is Nothing Then tbl_Mensagens.Close()
        MsgBox("Mensagem não foi enviada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		Exit Sub
		
	End Sub
	
	''' <summary>
	''' Checks the name and, when an active patient matches, loads its NUMPAC for saving, unless the
	''' name is still that of the patient LocalizaPaciente last loaded (a namesake chosen in the
	''' search stays). Otherwise the NUMPAC that gets saved is whichever one LocalizaPaciente last
	''' loaded.
	''' </summary>
	Public Function VerificaPaciente(ByRef NOM As String) As Boolean
        Dim Rst_Consultas As DAO.Recordset
		
		'Verifica se o nome do Paciente é válido
        'verificar se nome existente não exluído, óbito ou transferido para outro médico
		If Len(Trim(NOM)) < 3 Then
			MsgBox("Nome paciente inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
			VerificaPaciente = False
		Else
			
			' Single quotes are doubled so the name stays inside the SQL string literal.
			FiltroManPac = " and NOMPAC = '" & Replace(Trim(NOM), "'", "''") & "'"
            SelectManPac = SelectGerPac & " where " & FiltroMed & vag_FilPacExcObtCan & FiltroManPac
			If Not tbc_Pacientes Is Nothing Then tbc_Pacientes.Close()
			tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac)
			
			If tbc_Pacientes.RecordCount > 0 Then
				
				'Nome existente não exluído, óbito ou transferido para outro médico
				If StrComp(Trim(NOM), Trim(NomPac), CompareMethod.Text) <> 0 Then NumPac = tbc_Pacientes.Fields("NUMPAC").Value
				VerificaPaciente = True
				
			Else
				
				'Verificar se nome existe, só que excluído, óbito ou transferido para outro médico
				Rst_Consultas = mdg_LocalizaBDNome("Pacientes", NOM)
				If Rst_Consultas.RecordCount = 0 Then
					MsgBox("Paciente inexistente !" & vbCr & "Digite parcialmente o nome paciente e clique" & vbCr & "na Lupa ao lado para localizá-lo", MsgBoxStyle.Exclamation, "ATENÇÃO")
					VerificaPaciente = False
				Else
					
					' An inactive patient blocks a new appointment but is only a warning on an
					' edit, so existing appointments can still be saved.
					If operacao = "inclusão" Then
						MsgBox("Paciente excluído, óbito ou cancelado !" & vbCr & "Marcação de compromisso bloqueada para este paciente," & vbCr & "escolha outro paciente ou modifique o cadastro deste" & vbCr & "paciente.", MsgBoxStyle.Exclamation, "ATENÇÃO")
						VerificaPaciente = False
					Else
						MsgBox("Paciente excluído, óbito ou cancelado !", MsgBoxStyle.Exclamation, "ATENÇÃO")
						VerificaPaciente = True
					End If
					
				End If
				
				'Ajusta o Select de acesso de acesso a tabela de pacientes
                SelectManPac = SelectGerPac & " where " & FiltroMed
				'Refaz acesso a tabela de Pacientes
                tbc_Pacientes.Close()
                tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac)
				
			End If
			
		End If
		
	End Function
	
	Public Function EditarSalvarCadastro() As Boolean
        Dim Erro As Short
		Dim Err_Description As String
		
		On Error GoTo Erro_Salva_Cadastro
		
		EditarSalvarCadastro = False
		
		Cursor.Current = Cursors.WaitCursor
		
		'Verificar se o nome do paciente é válido
		If VerificaPaciente(txt_Paciente.Text) = False Then
			txt_Paciente.Focus()
			Cursor.Current = Cursors.Default
			Exit Function
		End If
		
		'Salvar Cadastro de Compromissos
		If VariaveisSalva Then
			
			tbm_AgendaCompromissos.Update(1, False)
			EditarSalvarCadastro = True
			
			'Compromisso salvo com sucesso, então desmarcado
			'Verificar se médico está usando o sistema
            If mdg_VerificaSeUsuarioEstaLogado(vag_SIGMED(Medico)) Then
                'Verificar se é alteração e compromisso não está desmarcado
                If tbm_AgendaCompromissos.Fields("STATUS").Value = vbFalse Or operacao = "inclusão" Then
                    'Enviar mensagem ao médico sobre compromisso agendado
                    Call EnviaMensagem()
                End If
            End If
			
		Else
			tbm_AgendaCompromissos.CancelUpdate(1)
			Cursor.Current = Cursors.Default
			Exit Function
		End If
		
		'Inicializar variável para indicar que nenhuma operação está sendo feita neste formulário
		operacao = ""
		Cursor.Current = Cursors.Default
		Me.Close()
		Exit Function
		
Erro_Salva_Cadastro: 
        Erro = Err.Number
        Err_Description = Err.Description
        If mdg_TrataErro(Erro, Err_Description, Tabela) Then
            Err.Description = Err_Description
            Err.Number = Erro
            Resume
        End If
        Err.Description = Err_Description
        Err.Number = Erro
        ' After an unhandled error before the record is saved, the function leaves without
        ' clearing the operation or closing the form; once it is saved, execution goes on at the
        ' statement after the failing one.
        If Not EditarSalvarCadastro Then
            If tbm_AgendaCompromissos.EditMode <> DAO.EditModeEnum.dbEditNone Then tbm_AgendaCompromissos.CancelUpdate(1)
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        Resume Next
		
	End Function
	
	Public Sub EditarCancelarCadastro()

        If operacao <> "" Then
            If MsgBox("Abandona " & operacao & " do cadastro do Compromisso ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                ' Clearing this before closing stops FormClosing from asking whether to save.
                operacao = ""
                Me.Close()
            Else
                txt_Data.Focus()
            End If
        Else

        End If

	End Sub
	
	Public Sub LocalizarPaciente()
		
		'Localiza Paciente
        vag_ORDPES = New Object(2, 3) {}
        vag_CAMPES = New Object(2) {}
		
		' 1.Tabela principal, 2.Titulo, 3.Filtro, 4.Texto
		vag_TABPES = "Pacientes"
		vag_FILPES = FiltroMed
		vag_TXTPES = Trim(txt_Paciente.Text)
		
		'Título
		vag_ORDPES(0, 1) = "Código do Paciente"
		vag_ORDPES(0, 2) = "NUMPAC"
		vag_ORDPES(0, 3) = "CN"
		
		vag_ORDPES(1, 1) = "Nome do Paciente"
		vag_ORDPES(1, 2) = "NOMPAC"
		vag_ORDPES(1, 3) = "A"
		
		vag_ORDPES(2, 1) = "Sobrenome do Paciente"
		vag_ORDPES(2, 2) = "NOMPAC"
		vag_ORDPES(2, 3) = "S"
		
		'MOME DAS COLUNAS QUE DEVE SER EXIBIDO O TEXTO
		vag_CAMPES(0) = "NUMPAC"
		vag_CAMPES(1) = "NOMPAC"
		vag_CAMPES(2) = "DTNPAC"
		
		'Variável global para indicar se a peaquisa é de multiplos registros
		vag_MULPES = False
		
		'Inicializar variável global com 1ª coluna do vetor para indicar que não foi feita a seleção
		vag_RETPES(0) = -1
		
		'Chama tela de localizar
        mdg_LerFormulario(frm_Localizar, 1, 9)
		
		'Se linha selecionada então carrega dados do Paciente
		If vag_RETPES(0) >= 0 Then
			Call LocalizaPaciente(vag_RETPES(0))
		End If
		
	End Sub
	
	Public Sub LocalizaPaciente(ByRef Num As Object)
		
		'Localiza Paciente no BD
        FiltroManPac = " and NUMPAC = " & Trim(CStr(Num))
        SelectManPac = SelectGerPac & " where " & FiltroMed & FiltroManPac
        If Not tbc_Pacientes Is Nothing Then tbc_Pacientes.Close()
        tbc_Pacientes = dbg_Sistema.OpenRecordset(SelectManPac)
		
		'Verifica se o Paciente ainda existe
		If tbc_Pacientes.RecordCount > 0 Then
			
			NumPac = tbc_Pacientes.Fields("NUMPAC").Value
			
			'Inicializar dados do Paciente
			txt_Paciente.Text = tbc_Pacientes.Fields("NOMPAC").Value
			NomPac = txt_Paciente.Text
			
		Else
			' An empty result also covers a patient who is now outside FiltroMed, not only a
			' deleted one.
			MsgBox("Paciente excluído por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
		End If
		
	End Sub
	
	Public Sub ConfiguraToolTipText()
		
		'Configura ToolTipText dos componentes
		ToolTip1.SetToolTip(cmd_Pacientes, "Localiza Paciente cadastrado, para agilizar consulta digite parte do nome ao lado")
		ToolTip1.SetToolTip(cmd_Salvar, "Salva cadastro atual")
		ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
		
		ToolTip1.SetToolTip(txt_Data, "Digite a data do compromisso (dia/mês/ano)")
		ToolTip1.SetToolTip(txt_Hora, "Digite a hora do compromisso (hora:minuto)")
		ToolTip1.SetToolTip(cbo_Tipo, "Escolha o tipo de compromisso")
		ToolTip1.SetToolTip(txt_Paciente, "Digite o nome do Paciente")
		ToolTip1.SetToolTip(txt_Detalhes, "Digite os detalhes do compromisso")
		
	End Sub
End Class
