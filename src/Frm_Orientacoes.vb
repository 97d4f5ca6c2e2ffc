Option Explicit On
Imports DAO
Friend Class frm_Orientacoes
    Inherits System.Windows.Forms.Form
    '---------------------------------------------------------------------------------------
    ' Formulário     : Frm_Orientacoes
    '
    ' Objetivo       : Faz a manutenção da tabela de conteúdo de Orientações
    '
    ' Alterações     : 06/06/2002 - atualização para o Visual Basic 6
    '---------------------------------------------------------------------------------------

    Dim tbm_Orientacoes As Recordset ' TABELA PRINCIPAL
    Dim tbc_Orientacoes As Recordset ' TABELA CONSULTA
    Dim tbc_Especialidades As Recordset ' TABELA CONSULTA

    Dim NUMORI As Integer ' Numero da Orientação - Campo Auto-Incremento
    Dim TITANT As String ' Título da Orientação
    Dim BOOKMA As String ' Book Mark do Último Registro Lido
    Public operacao As String ' INCLUSAO / ALTERACAO

    Const Tabela = "Orientações"

    Private Sub frm_Orientacoes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Centraliza o formulário
        FuncoesDiversas.mdg_CentralizaFormulario(Me, 0)

        ' Abre as tabelas
        If AbrirTabelas() Then
            ' Carrega a tabela de entradas do sistema
            TabelaEspecialidades()

            ' Inicializa o texto do tooltip
            ConfiguraToolTipText()

            ' Inicializa o tipo de pesquisa
            tbm_Orientacoes.Index = "TITORI"

            ' Carrega primeiro registro da tabela principal
            If tbm_Orientacoes.RecordCount > 0 Then
                ' The index was set to TITORI just before, so the form opens on the last record in
                ' title order.
                tbm_Orientacoes.MoveLast()
                VariaveisRecupera()
            Else
                VariaveisLimpa()
            End If

            ' Habilita objetos de dados e objetos de comandos
            HabilitaObjetosdeDados(CStr(False))
            HabilitaObjetosComandos()

            ' Limpa variável de controle de operações
            operacao = ""

            ' vag_SITFRM tells the caller whether the tables opened.
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If
    End Sub

    ''' <summary>
    ''' The combo is rebuilt on every activation. The chosen specialty is saved by its item data
    ''' first and looked up again afterwards; if it no longer exists, the first item is selected.
    ''' </summary>
    Private Sub frm_Orientacoes_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Dim CON As Short

        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Orientações")

        ' Salva a especialidade selecionada
        CON = CShort(FuncoesDiversas.GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex))

        ' Carrega a tabela de especialidades
        TabelaEspecialidades()

        ' Recupera a especialidade escolhida
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(CON)

        ' Redefine a chave de ajuda do formulário
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Orientações")
        ' Habilita objetos
        FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEORI, operacao)
    End Sub

    Private Sub frm_Orientacoes_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
    End Sub

    Private Sub frm_Orientacoes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Verifica se objetos estão habilitados indicando inclusão ou alteração
        If operacao <> "" Then
            ' Mensagem de salva
            Select Case MsgBox("Salva " & operacao & " do cadastro da Orientação ?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "ATENÇÃO")
                ' Cancel keeps the form open and clears vag_JanelasFechadas.
                Case MsgBoxResult.Cancel
                    ' Nao fecha a pagina
                    vag_JanelasFechadas = False
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    ' Salva cadastro
                    If EditarSalvarCadastro() Then
                        ' Sem erro de validação dos dados
                        FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
                    Else
                        ' Não fecha a pagina
                        vag_JanelasFechadas = False
                        ' A save refused by validation also keeps the form open with its data.
                        e.Cancel = True
                    End If
                Case MsgBoxResult.No
                    ' Desabilita objetos cliente e sai fora do form
                    FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
            End Select
        Else
            ' Desabilita objetos cliente e sai fora do form
            FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
        End If
    End Sub
    Private Sub frm_Orientacoes_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Not tbm_Orientacoes Is Nothing Then tbm_Orientacoes.Close()
        If Not tbc_Orientacoes Is Nothing Then tbc_Orientacoes.Close()
        If Not tbc_Especialidades Is Nothing Then tbc_Especialidades.Close()
    End Sub

    Private Sub cmd_Anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Anterior.Click
        EditarAnteriorCadastro()
    End Sub

    Private Sub cmd_Primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Primeiro.Click
        EditarPrimeiroCadastro()
    End Sub

    Private Sub cmd_Proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Proximo.Click
        EditarProximoCadastro()
    End Sub

    Private Sub cmd_Ultimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Ultimo.Click
        EditarUltimoCadastro()
    End Sub

    Private Sub cmd_Incluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Incluir.Click
        EditarIncluirCadastro()
    End Sub

    Private Sub cmd_Excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Excluir.Click
        EditarExcluirCadastro()
    End Sub

    Private Sub cmd_Modificar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Modificar.Click
        EditarModificarCadastro()
    End Sub

    Private Sub cmd_Localizar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Localizar.Click
        EditarLocalizarCadastro()
    End Sub

    Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
        EditarSalvarCadastro()
    End Sub

    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        EditarCancelarCadastro()
    End Sub

    Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
        Dim Button As Short = CShort(eventArgs.Button \ &H100000)
        Dim Shift As Short = CShort(System.Windows.Forms.Control.ModifierKeys \ &H10000)
        Dim X As Single = FuncoesDiversas.mdg_PixelsToTwips(eventArgs.X)
        Dim Y As Single = FuncoesDiversas.mdg_PixelsToTwips(eventArgs.Y)

        ' The tooltip follows operacao, so it names the operation in progress, or none.
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")

    End Sub

    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        EditarFecharCadastro()
    End Sub

    Private Sub txt_TITORI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_TITORI.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Character 39 is the apostrophe. It is refused with a message and the key is discarded;
        ' every other typed character is uppercased.
        If KeyAscii = 39 Then
            FuncoesDiversas.mdg_MensagemApostrofo()
            KeyAscii = 0
        Else
            ' maiusculo
            KeyAscii = Asc(UCase(Chr(KeyAscii)))
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        ' Handled = True stops the zeroed character from reaching the text box.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Public Sub VariaveisLimpa()
        ' LIMPA CAMPOS DE DADOS DO REGISTRO ( TELA )

        NUMORI = 0
        txt_TITORI.Text = ""
        ' Selecting index 0 requires the combo to hold at least one specialty.
        cbo_ESPECI.SelectedIndex = 0
        txt_TEXORI.Text = ""
    End Sub

    Public Function VariaveisRecupera() As Boolean
        ' Recupera campos do Recordset para as variáveis

        On Error GoTo TrataErro

        ' NUMORI is only read here; VariaveisSalva never writes it.
        NUMORI = tbm_Orientacoes.Fields("NUMORI").Value
        txt_TITORI.Text = Trim(tbm_Orientacoes.Fields("TITORI").Value)
        cbo_ESPECI.SelectedIndex = ProcuraEspecialidade(tbm_Orientacoes.Fields("ESPECI").Value)
        txt_TEXORI.Text = Trim(tbm_Orientacoes.Fields("TEXORI").Value)

        VariaveisRecupera = True
        Exit Function

' When mdg_TrataErro returns True, Resume retries the statement that failed, and it keeps retrying
' for as long as that function returns True.
TrataErro:
        ' Trata erros do VB e SQL
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        VariaveisRecupera = False
        MsgBox("Orientação não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function

    Public Function VariaveisSalva() As Boolean
        ' Salva campos da tela para o Recordset

        On Error GoTo TrataErro

        tbm_Orientacoes.Fields("TITORI").Value = txt_TITORI.Text
        tbm_Orientacoes.Fields("ESPECI").Value = FuncoesDiversas.GetItemDataCbox(cbo_ESPECI, cbo_ESPECI.SelectedIndex)
        ' An empty text is written as a single space, never as a zero-length string.
        ' VariaveisRecupera trims it back to empty.
        tbm_Orientacoes.Fields("TEXORI").Value = IIf(txt_TEXORI.Text <> "", txt_TEXORI.Text, " ")

        VariaveisSalva = True
        Exit Function

TrataErro:
        ' Trata erros do VB e SQL
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If

        VariaveisSalva = False

        MsgBox("Orientação não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")

    End Function

    Public Function VerificaTitulo(ByRef TIT As String) As Boolean
        ' Verifica valores dos valores informados (titulo da especialidade)

        If Trim(TIT) <> "" And Len(Trim(TIT)) > 2 Then
            ' Pesquisa a equivalência na tabela
            If operacao = "inclusão" Or TIT <> TITANT Then
                Dim NUM As String
                ' The title lookup uses the separate read-only recordset, so tbm_Orientacoes stays
                ' on the record held by AddNew or Edit.
                tbc_Orientacoes.Index = "TITORI"
                tbc_Orientacoes.Seek("=", TIT)
                If tbc_Orientacoes.NoMatch Then
                    VerificaTitulo = True
                Else
                    NUM = tbc_Orientacoes.Fields("NUMORI").Value
                    MsgBox("Orientação (No: " & NUM & ") já cadastrada com este nome !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                    VerificaTitulo = False
                End If
            Else
                VerificaTitulo = True
            End If
        Else
            MsgBox("Título inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaTitulo = False
        End If
    End Function

    Public Function VerificaTexto(ByRef TEX As String) As Boolean
        ' Verifica valores dos valores informados (Texto da Especialidade)

        If Len(Trim(TEX)) < 5 Then
            MsgBox("Texto inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaTexto = False
        Else
            VerificaTexto = True
        End If
    End Function

    Public Function ProcuraEspecialidade(ByVal CON As Short) As Short
        Dim INX As Short
        Dim ACHEI As Boolean

        ACHEI = False

        For INX = 0 To cbo_ESPECI.Items.Count - 1
            If FuncoesDiversas.GetItemDataCbox(cbo_ESPECI, INX) = CON Then
                ACHEI = True
                Exit For
            End If
        Next

        ' When no item matches, the loop ends with INX equal to the item count, one past the last
        ' index, so 0 is returned. For example, with 4 items INX ends at 4. A record whose
        ' specialty is missing from the combo then shows the first specialty, and saving stores
        ' that specialty.
        ProcuraEspecialidade = IIf(ACHEI, INX, 0)
    End Function

    Public Function AbrirTabelas() As Boolean
        On Error GoTo TrataErro

        ' Tabelas de leitura/gravação
        tbm_Orientacoes = dbg_Sistema.OpenRecordset("Orientacoes")

        ' Tabelas de consulta
        tbc_Orientacoes = dbg_Sistema.OpenRecordset("Orientacoes", , RecordsetOptionEnum.dbReadOnly)
        tbc_Especialidades = dbg_Sistema.OpenRecordset("Especialidades", , RecordsetOptionEnum.dbReadOnly)

        AbrirTabelas = True
        Exit Function

TrataErro:
        ' Trata erros VB e SQL
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        AbrirTabelas = False
    End Function

    Public Sub TabelaEspecialidades()
        '---------------------------------------------------------------------------------------
        ' Procedure : TabelaEspecialidades
        '
        ' Objetivo  : Carrega as especialidades existentes no combo
        '
        ' Alterações: 06/06/2002 - atualização para o visual basic 6
        '---------------------------------------------------------------------------------------

        On Error GoTo TrataErro

        Dim TABTMP As Short
        Dim INXTMP As Short

        ' On a table-type recordset RecordCount is the full row count. TABTMP is a Short, so the
        ' count must stay within 32767.
        TABTMP = tbc_Especialidades.RecordCount

        ' Ativa índice da tabela
        tbc_Especialidades.Index = "NOMESP"

        ' Define os itens do combo a partir da tabela
        cbo_ESPECI.Items.Clear()

        If TABTMP > 0 Then
            ' MoveFirst comes after the index is set, so items are added in NOMESP order.
            tbc_Especialidades.MoveFirst()
            For INXTMP = 0 To TABTMP - 1
                ' The item data is NUMESP, the number stored in ESPECI; the name is only
                ' displayed.
                cbo_ESPECI.Items.Add(New MeuItemData(tbc_Especialidades.Fields("NUMESP").Value, CStr(tbc_Especialidades.Fields("NOMESP").Value)))
                tbc_Especialidades.MoveNext()
            Next
        End If

        Exit Sub
TrataErro:
        ' Trata erros VB e SQL
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Especialidades") Then
            Resume
        End If
    End Sub

    Public Sub HabilitaObjetosComandos()
        ' Habilita/desabilita objetos de comando

        Select Case operacao
            Case "inclusão", "alteração"
                ' Operação de inclusão ou alteração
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
                ' Sem operação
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
    ''' CON carries "True" or "False" as text. Each assignment converts it to Boolean, and any other
    ''' text raises a conversion error.
    ''' </summary>
    Public Sub HabilitaObjetosdeDados(ByRef CON As String)
        ' Habilita/desabilita objetos de dados da tela

        txt_TITORI.Enabled = CON
        cbo_ESPECI.Enabled = CON
        txt_TEXORI.ReadOnly = IIf(CON, False, True)
        ' While read-only the text box shows gray text; when editable it takes the title box's
        ' colour.
        txt_TEXORI.ForeColor = System.Drawing.ColorTranslator.FromOle(IIf(CON, System.Drawing.ColorTranslator.ToOle(txt_TITORI.ForeColor), System.Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.GrayText)))
    End Sub

    Public Sub EditarAnteriorCadastro()
        ' Volta a exibição para o cadastro anterior (esquerda)

        If tbm_Orientacoes.RecordCount > 0 Then
            ' Volta para o cadastro anterior
            tbm_Orientacoes.MovePrevious()

            ' Verifica se está no inicio da tabela
            If tbm_Orientacoes.BOF Then
                ' Posiciona no final da tabela
                tbm_Orientacoes.MoveLast()
            End If

            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhuma Orientação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    Public Sub EditarPrimeiroCadastro()
        ' Vai para o primeiro cadastro

        If tbm_Orientacoes.RecordCount > 0 Then
            tbm_Orientacoes.MoveFirst()
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhuma Orientação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    Public Sub EditarProximoCadastro()
        ' Vai para o próximo cadastro

        If tbm_Orientacoes.RecordCount > 0 Then
            ' Vai para o próximo cadastro
            tbm_Orientacoes.MoveNext()

            ' Verifica se está no final da tabela
            If tbm_Orientacoes.EOF Then
                ' Está no final da tabela
                tbm_Orientacoes.MoveFirst()
            End If

            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhuma Orientação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    Public Sub EditarUltimoCadastro()
        ' Vai para o último cadastro

        If tbm_Orientacoes.RecordCount > 0 Then
            tbm_Orientacoes.MoveLast()
            VariaveisRecupera()
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhuma Orientação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    Public Sub EditarIncluirCadastro()

        On Error GoTo TrataErro
        ' Inclusão de novo cadastro

        Dim CON As String

        ' Access level vag_ACEORI must be 2 or more to add, modify or delete.
        If vag_ACEORI < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If

        ' Guarda título da Orientação (caso alteração)
        TITANT = txt_TITORI.Text

        ' Guarda book mark do último cadastro
        If tbm_Orientacoes.RecordCount <> 0 Then
            ' The bookmark is read only when a record exists, because an empty recordset has no
            ' current record to mark. Its bytes are kept as a Unicode string.
            BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Orientacoes.Bookmark)
        End If

        tbm_Orientacoes.AddNew()

        ' Limpa campos
        operacao = "inclusão"
        VariaveisLimpa()
        CON = CStr(True)
        HabilitaObjetosdeDados(CON)
        HabilitaObjetosComandos()

        ' Habilita objetos cliente
        CON = Tabela
        FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(CON, vag_ACEORI, operacao)

        txt_TITORI.Focus()

        Exit Sub
TrataErro:
        ' Trata erros VB e SQL
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Sub

    Public Sub EditarExcluirCadastro()

        On Error GoTo TrataErro
        ' Exclusão de cadastro
        If vag_ACEORI < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If

        ' Procura cadastro a ser excluído
        If tbm_Orientacoes.RecordCount > 0 Then
            Dim RES As String

            ' Seeking the shown NUMORI again makes Delete act on the displayed record. It also
            ' reports when another user has already removed that record.
            If Me.LocalizaRegistro(NUMORI) Then
                ' Verifica exclusão
                RES = MsgBox("Confirma exclusão do cadastro da Orientação ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO")
                ' Exclui registro
                If RES = MsgBoxResult.Yes Then
                    ' After Delete there is no current record. The move below lands on the record
                    ' before it in the active index, wrapping to the last one when the deleted
                    ' record was first.
                    tbm_Orientacoes.Delete()
                    If tbm_Orientacoes.RecordCount > 0 Then
                        ' Movimenta para o anterior
                        tbm_Orientacoes.MovePrevious()

                        ' Testa se está no começo tabela
                        If tbm_Orientacoes.BOF Then
                            tbm_Orientacoes.MoveLast()
                        End If

                        VariaveisRecupera()
                    Else
                        VariaveisLimpa()
                    End If
                End If
            End If
        Else
            MsgBox("Não há nenhuma Orientação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        Exit Sub
TrataErro:
        ' Trata erros VB e SQL
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Sub

    Public Sub EditarModificarCadastro()
        ' Modificação do cadastro

        On Error GoTo TrataErro

        Dim TAB As String

        If vag_ACEORI < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Sub
        End If

        ' Procura cadastro a ser modificado
        If tbm_Orientacoes.RecordCount > 0 Then
            ' This is the same seek as for deletion. It also reloads the fields, so TITANT below
            ' takes the stored, trimmed title.
            If Me.LocalizaRegistro(NUMORI) Then
                ' Guarda título para alteração
                TITANT = txt_TITORI.Text

                ' Guarda o bookmark
                BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_Orientacoes.Bookmark)

                ' Modifica o registro
                tbm_Orientacoes.Edit()
                operacao = "alteração"


                ' Habilita objetos cliente
                HabilitaObjetosdeDados(CStr(True))
                HabilitaObjetosComandos()
                TAB = Tabela
                FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(TAB, vag_ACEORI, operacao)

                txt_TITORI.Focus()
            End If
        Else
            MsgBox("Não há nenhuma Orientação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If

        Exit Sub
TrataErro:
        ' Trata erros VB e SQL
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
    End Sub

    Public Function EditarSalvarCadastro() As Boolean
        ' Salva a inclusão ou alteração do cadastro

        On Error GoTo TrataErro

        EditarSalvarCadastro = False

        ' Each check shows its own message. The AddNew or Edit stays pending, so the user can
        ' correct the field or cancel.
        If Not VerificaTitulo(txt_TITORI.Text) Then
            txt_TITORI.Focus()
            Exit Function
        End If

        If Not VerificaTexto(txt_TEXORI.Text) Then
            txt_TEXORI.Focus()
            Exit Function
        End If

        If VariaveisSalva() Then

            tbm_Orientacoes.Update()

            EditarSalvarCadastro = True

            ' NUMORI is given by the table on Update. A new record is found by its title, which
            ' VerificaTitulo keeps unique, on the read-only recordset.
            If operacao = "inclusão" Then
                tbc_Orientacoes.Index = "TITORI"
                tbc_Orientacoes.Seek("=", txt_TITORI.Text)
                If Not tbc_Orientacoes.NoMatch Then NUMORI = tbc_Orientacoes.Fields("NUMORI").Value
            End If

            operacao = ""

            ' Shows the saved record, found again in the browse order.
            LocalizaRegistro(NUMORI)

            HabilitaObjetosdeDados(CStr(False))
            HabilitaObjetosComandos()
            FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEORI, operacao)

        End If

        Exit Function

TrataErro:
        ' Without a retry the function returns False and the record stays pending.
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If

    End Function

    Public Sub EditarCancelarCadastro()
        ' Cancela a inclusão ou alteração do cadastro

        On Error GoTo TrataErro

        If operacao <> "" Then

            ' Drops the pending AddNew or Edit and goes back to the record shown before it began.
            tbm_Orientacoes.CancelUpdate()

            operacao = ""

            If tbm_Orientacoes.RecordCount > 0 Then
                tbm_Orientacoes.Bookmark = System.Text.Encoding.Unicode.GetBytes(BOOKMA)
                VariaveisRecupera()
            Else
                VariaveisLimpa()
            End If

            HabilitaObjetosdeDados(CStr(False))
            HabilitaObjetosComandos()
            FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEORI, operacao)

        End If

        Exit Sub

TrataErro:
        ' Without a retry the next statement runs, so the form still returns to browsing.
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, Tabela) Then
            Resume
        End If
        Resume Next

    End Sub

    Public Sub EditarLocalizarCadastro()
        '-------------------------------------------------------------------------------
        'LocalizarRegistro
        '-------------------------------------------------------------------------------

        Dim RES As Boolean

        ' Only columns 1 to 3 of vag_ORDPES are filled; column 0 is left empty.
        ReDim vag_CAMPES(1)
        ReDim vag_ORDPES(1, 3)

        RES = tbm_Orientacoes.RecordCount > 0

        If RES Then
            ' Define 2 campos de pesquisa
            vag_TABPES = "Orientacoes"
            vag_FILPES = ""

            vag_ORDPES(0, 1) = "Número da Orientação"
            vag_ORDPES(0, 2) = "NUMORI"
            vag_ORDPES(0, 3) = "CN"
            vag_ORDPES(1, 1) = "Título da Orientação"
            vag_ORDPES(1, 2) = "TITORI"
            vag_ORDPES(1, 3) = "A"

            vag_CAMPES(0) = "NUMORI"
            vag_CAMPES(1) = "TITORI"

            ' Pesquisa por um único registro
            vag_MULPES = False

            ' -1 means nothing was chosen; any value of 0 or more is sought as a NUMORI.
            vag_RETPES(0) = -1

            FuncoesDiversas.mdg_LerFormulario(frm_Localizar, 1, 9)

            If vag_RETPES(0) >= 0 Then
                Me.LocalizaRegistro(vag_RETPES(0))
            End If
        Else
            MsgBox("Não há nenhuma Orientação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    Public Sub EditarFecharCadastro()
        ' Fecha formulário
        Me.Close()
    End Sub

    Public Function LocalizaRegistro(ByRef Num As Short) As Boolean
        ' Localiza registro selecionado

        If tbm_Orientacoes.RecordCount <> 0 Then
            Dim INX As String

            ' Guarda índice ativo da tabela
            INX = tbm_Orientacoes.Index

            ' Procura Orientação atual
            tbm_Orientacoes.Index = "NUMORI"

            tbm_Orientacoes.Seek("=", Num)

            If Not tbm_Orientacoes.NoMatch Then
                ' The record was found through the NUMORI index. When the caller's active index
                ' was TITORI, that index is put back and the same record is sought again by its
                ' title, so navigation keeps title order from this record. Any other active index
                ' returns False with no message and leaves NUMORI active.
                Select Case INX
                    Case "NUMORI"
                        LocalizaRegistro = True
                        VariaveisRecupera()
                    Case "TITORI"
                        ' Orientação foi encontrada
                        Dim TIT As String
                        ' VerificaTitulo keeps titles unique, so seeking this title lands on the
                        ' record just found.
                        TIT = tbm_Orientacoes.Fields("TITORI").Value
                        tbm_Orientacoes.Index = "TITORI"
                        tbm_Orientacoes.Seek("=", TIT)
                        If Not tbm_Orientacoes.NoMatch Then
                            LocalizaRegistro = True
                            VariaveisRecupera()
                        Else
                            LocalizaRegistro = False
                            MsgBox("Orientação excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                        End If
                End Select
            Else
                ' Retorna ao índice inicial da tabela
                tbm_Orientacoes.Index = INX
                LocalizaRegistro = False
                MsgBox("Orientação excluída por outro usuário !", MsgBoxStyle.Exclamation, "ATENÇÃO")
                ' The vanished record is replaced on screen by the last record in the restored
                ' index.
                EditarUltimoCadastro()
            End If
        Else
            VariaveisLimpa()
            MsgBox("Não há nenhuma Orientação cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Function

    Public Sub ConfiguraToolTipText()
        '-------------------------------------------------------------------------------
        'ConfiguraToolTipText
        'Configura as mensagens das dicas de orientação de preenchimento
        '-------------------------------------------------------------------------------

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

        ToolTip1.SetToolTip(txt_TITORI, "Digite o título da Orientação")
        ToolTip1.SetToolTip(cbo_ESPECI, "Escolha a especialidade a qual a Orientação pertence")
        ToolTip1.SetToolTip(txt_TEXORI, "Digite o texto da Orientação")

    End Sub
End Class
