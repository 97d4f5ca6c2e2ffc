' Keeps a catalogue of miscellaneous images: each row of the ImagensDiversas table holds a title
' and comments, and the picture itself lives on disk as D plus the six-digit NUMIMG plus .ima. The
' form is either browsing or editing, and the shared field operacao tells which; every button, the
' close prompt and the picture click depend on it. An edit begins in EditarIncluirCadastro or
' EditarModificarCadastro and leaves the DAO AddNew or Edit pending. It ends in
' EditarSalvarCadastro or EditarCancelarCadastro. Image changes are staged in the working file
' IMAGEM.DIV in the application folder and copied to the stored name only when the record is
' saved.
Option Strict Off
Option Explicit On
Imports DAO
Friend Class frm_ImagensDiversas
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Updatable recordset whose current record is the one on screen, and the one that AddNew,
	''' Edit, Update and Delete act on.
	''' </summary>
	Dim tbm_ImagensDiversas As Recordset
	''' <summary>
	''' Read-only recordset over the same query, used only for the duplicate-title search, so
	''' FindFirst never moves the record being displayed or edited.
	''' </summary>
	Dim tbc_ImagensDiversas As Recordset
	
	Dim SelectGer As String
	''' <summary>
	''' In VB.NET all three are String. NOMANT holds the title at the start of an alteração, BOOKMA
	''' holds the position to return to on cancel, and NomImg holds the image path last built.
	''' </summary>
	Dim NOMANT, BOOKMA, NomImg As String
	''' <summary>
	''' Empty while browsing, "inclusão" while adding and "alteração" while changing a record; the
	''' text is also shown to the user in the close prompt and the cancel tooltip.
	''' </summary>
	Public operacao As String
	
	''' <summary>
	''' Name passed to mdg_TrataErro and mdg_ObjetosEdicaoHabilita; it differs from the
	''' ImagensDiversas table that is queried.
	''' </summary>
	Const Tabela As String = "Imagens"
	
    ''' <summary>
    ''' Opens the recordsets, shows the last record or blank fields when there are none, and starts
    ''' in browse mode; vag_SITFRM reports to the caller whether opening worked.
    ''' </summary>
    Private Sub frm_ImagensDiversas_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Call mdg_CentralizaFormulario(Me, 0)
        If AbrirTabelas() Then
            Call ConfiguraToolTipText()
            If tbm_ImagensDiversas.RecordCount > 0 Then
                tbm_ImagensDiversas.MoveLast()
                Call VariaveisRecupera()
            Else
                Call VariaveisLimpa()
            End If
            ' Because Option Strict is Off, the string "False" made by CStr turns back into a
            ' Boolean inside HabilitaObjetosdeDados.
            Call HabilitaObjetosdeDados(CStr(False))
            Call HabilitaObjetosComandos()
            operacao = ""
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If
    End Sub

    ''' <summary>
    ''' Enables the shared edit objects for this form whenever it gets focus, and Deactivate
    ''' disables them again, so they reflect only the active form.
    ''' </summary>
    Private Sub frm_ImagensDiversas_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Cadastro de Imagens")
        Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEIMG, operacao)
    End Sub

    Private Sub frm_ImagensDiversas_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        Call mdg_ObjetosEdicaoDesabilita()
    End Sub

    ''' <summary>
    ''' With an edit pending, Yes saves before closing, and a failed save keeps the form open with
    ''' the edit still pending; Cancel also keeps it open. In both cases vag_JanelasFechadas is set
    ''' False.
    ''' </summary>
    Private Sub frm_ImagensDiversas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If operacao <> "" Then
            Select Case MsgBox("Salva " & operacao & " do cadastro de Imagem ?", vbYesNoCancel + vbQuestion, "ATENÇÃO")
                Case vbYes          'salva registro e fecha formu
                    If EditarSalvarCadastro() Then Call mdg_ObjetosEdicaoDesabilita() Else vag_JanelasFechadas = False : e.Cancel = True
                Case vbNo          'não salva registro e fecha formu
                    Call mdg_ObjetosEdicaoDesabilita()
                Case vbCancel          'Não fecha o form
                    vag_JanelasFechadas = False : e.Cancel = True
            End Select
        Else
            Call mdg_ObjetosEdicaoDesabilita()
        End If
    End Sub

    Private Sub cmd_Imagem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Imagem.Click
        ' Sets the global vag_FORCOR to "DIV" before opening the shared frm_Fotografia dialog.
        vag_FORCOR = "DIV"
        Call mdg_LerFormulario(frm_Fotografia, 1, vag_ACEIMG)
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

    ''' <summary>
    ''' Only the tooltip matters here, and it names the current operation, e.g. "Cancela alteração
    ''' do cadastro atual".
    ''' </summary>
    Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = mdg_PixelsToTwips(eventArgs.X)
        Dim Y As Single = mdg_PixelsToTwips(eventArgs.Y)
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
    End Sub

    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        Call EditarFecharCadastro()
    End Sub

    Private Sub img_IMAGEM_LoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles img_IMAGEM.LoadCompleted
        ' The label telling that there is no picture shows exactly when the picture box has no
        ' image.
        If Not IsNothing(img_IMAGEM.Image) Then lbl_ImagemMsg.Visible = False Else lbl_ImagemMsg.Visible = True
    End Sub

    ''' <summary>
    ''' Opens the full-size viewer. While browsing it shows the stored file of the current record;
    ''' during an edit it shows the working copy IMAGEM.DIV, which may already hold a newly chosen
    ''' picture. Nothing opens if the file is not there.
    ''' </summary>
    Private Sub img_IMAGEM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_IMAGEM.Click
        If Not IsNothing(img_IMAGEM.Image) Then
            If operacao = "" Then 'visualizando, pode ver tamanho normal
                If vag_SISNOR Then  'se foi instalado então verifica caminho normal
                    NomImg = vag_PATHIM & "\D" & Format(tbm_ImagensDiversas.Fields("NUMIMG").Value, "000000") & ".ima"
                Else
                    NomImg = My.Application.Info.DirectoryPath & "\TEMP\IMAGENS\D" & Format(tbm_ImagensDiversas.Fields("NUMIMG").Value, "000000") & ".ima"
                End If
            Else 'esta fazendo alguma operação, verificará se já existe o arquivo temporário
                NomImg = My.Application.Info.DirectoryPath & "\" & "IMAGEM.DIV"
            End If
            If Dir(NomImg, vbNormal) <> "" Then
                vag_IMAGEM = NomImg
                Call mdg_LerFormulario(frm_VisualizaImagens, 1, vag_ACEIMG)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blanks the title, the comments and the picture; it does not touch the recordset.
    ''' </summary>
    Sub VariaveisLimpa()
        txt_TITIMG.Text = ""
        txt_COMIMG.Text = ""
        img_IMAGEM.Image = Nothing
    End Sub

    ''' <summary>
    ''' Copies the current record to the screen and loads its image file. A missing file only clears
    ''' the picture and warns, so the title and comments still show. It returns False only when an
    ''' error other than 53 is not retried.
    ''' </summary>
    Function VariaveisRecupera() As Boolean
        On Error GoTo ErroRecuperaVariaveis
        txt_TITIMG.Text = tbm_ImagensDiversas.Fields("TITIMG").Value
        txt_COMIMG.Text = tbm_ImagensDiversas.Fields("COMIMG").Value
        ' vag_SISNOR selects the folder vag_PATHIM; otherwise TEMP\IMAGENS under the application
        ' folder is used. NUMIMG 42 gives D000042.ima in either case.
        If vag_SISNOR Then  'se foi instalado então verifica caminho normal
            NomImg = vag_PATHIM & "\D" & Format(tbm_ImagensDiversas.Fields("NUMIMG").Value, "000000") & ".ima"
        Else
            NomImg = My.Application.Info.DirectoryPath & "\TEMP\IMAGENS\D" & Format(tbm_ImagensDiversas.Fields("NUMIMG").Value, "000000") & ".ima"
        End If

        If Dir(NomImg, vbNormal) <> "" Then
            img_IMAGEM.ImageLocation = NomImg
        Else
            img_IMAGEM.Image = Nothing
            MsgBox("Arquivo de imagem inexistente !", vbExclamation + vbOKOnly, "ATENÇÃO")
        End If
        VariaveisRecupera = True
        Exit Function
ErroRecuperaVariaveis:
        ' Error 53 is the runtime's file-not-found error. Resume Next skips the failing statement
        ' and continues with the rest of the routine.
        If Err.Number = 53 Then
            img_IMAGEM.Image = Nothing
            MsgBox("Arquivo de imagem inexistente !" & Chr(13) & "Erro: " & Err.Description & " (" & Err.Number & ")", vbExclamation + vbOKOnly, "ATENÇÃO")
            Resume Next
        End If
        ' When mdg_TrataErro returns True the failing statement is retried, as in every handler of
        ' this form.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        VariaveisRecupera = False
        MsgBox("Imagem não foi recuperado.", vbExclamation + vbOKOnly, "ATENÇÃO")
    End Function

    ''' <summary>
    ''' Writes only the title and comments into the pending AddNew or Edit buffer; the picture is
    ''' not a field and is handled as a file by EditarSalvarCadastro.
    ''' </summary>
    Function VariaveisSalva() As Boolean
        On Error GoTo ErroSalvaVariaveis
        tbm_ImagensDiversas.Fields("TITIMG").Value = txt_TITIMG.Text
        tbm_ImagensDiversas.Fields("COMIMG").Value = txt_COMIMG.Text
        VariaveisSalva = True
        Exit Function
ErroSalvaVariaveis:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        VariaveisSalva = False
        MsgBox("Imagem não foi salvo.", vbExclamation + vbOKOnly, "ATENÇÃO")
    End Function

    ''' <summary>
    ''' Both recordsets use the same query. Return True leaves before the error label, so the
    ''' handler runs only after a failure.
    ''' </summary>
    Function AbrirTabelas() As Boolean
        On Error GoTo ErroAbrirTabelas
        SelectGer = "select ALL * from ImagensDiversas"
        tbm_ImagensDiversas = dbg_Sistema.OpenRecordset(SelectGer)
        tbc_ImagensDiversas = dbg_Sistema.OpenRecordset(SelectGer, , dbReadOnly)
        Return True
ErroAbrirTabelas:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        Return False
    End Function

    ''' <summary>
    ''' Two states. During an edit only Save and Cancel work; while browsing, everything but Save
    ''' and Cancel works. This keeps a pending edit from being left by navigation.
    ''' </summary>
    Sub HabilitaObjetosComandos()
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
    ''' CON arrives as "True" or "False" and is used as a Boolean. The title box is disabled, but
    ''' the comment box is only made read-only so it can still be scrolled, and its text is greyed
    ''' with InactiveCaption to show the lock.
    ''' </summary>
    Sub HabilitaObjetosdeDados(ByRef CON As String)
        If Not IsNothing(img_IMAGEM.Image) Then lbl_ImagemMsg.Visible = False Else lbl_ImagemMsg.Visible = True
        txt_TITIMG.Enabled = CON
        txt_COMIMG.ReadOnly = IIf(CON, False, True)
        txt_COMIMG.ForeColor = System.Drawing.ColorTranslator.FromOle(IIf(CON, System.Drawing.ColorTranslator.ToOle(txt_TITIMG.ForeColor), System.Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.InactiveCaption)))
        cmd_Imagem.Enabled = CON
    End Sub

    ''' <summary>
    ''' MovePrevious from the first record lands on BOF, so MoveNext puts the cursor back on the
    ''' first record before the message. EditarProximoCadastro does the same at EOF.
    ''' </summary>
    Sub EditarAnteriorCadastro()
        If tbm_ImagensDiversas.RecordCount > 0 Then
            Call tbm_ImagensDiversas.MovePrevious()
            If Not tbm_ImagensDiversas.BOF Then
                Call VariaveisRecupera()
            Else
                MsgBox("Não há mais imagem cadastrada !", vbExclamation + vbOKOnly, "ATENÇÃO")
                Call tbm_ImagensDiversas.MoveNext()
            End If
        Else
            Call VariaveisLimpa()
            MsgBox("Não há nenhuma imagem cadastrada !", vbExclamation + vbOKOnly, "ATENÇÃO")
        End If
    End Sub

    Sub EditarProximoCadastro()
        If tbm_ImagensDiversas.RecordCount > 0 Then
            Call tbm_ImagensDiversas.MoveNext()
            If Not tbm_ImagensDiversas.EOF Then
                Call VariaveisRecupera()
            Else
                MsgBox("Não há mais imagem cadastrada !", vbExclamation + vbOKOnly, "ATENÇÃO")
                Call tbm_ImagensDiversas.MovePrevious()
            End If
        Else
            Call VariaveisLimpa()
            MsgBox("Não há nenhuma imagem cadastrada !", vbExclamation + vbOKOnly, "ATENÇÃO")
        End If
    End Sub

    Sub EditarPrimeiroCadastro()
        If tbm_ImagensDiversas.RecordCount > 0 Then
            Call tbm_ImagensDiversas.MoveFirst()
            Call VariaveisRecupera()
        Else
            Call VariaveisLimpa()
            MsgBox("Não há nenhuma imagem cadastrada !", vbExclamation + vbOKOnly, "ATENÇÃO")
        End If
    End Sub

    Sub EditarUltimoCadastro()
        If tbm_ImagensDiversas.RecordCount > 0 Then
            Call tbm_ImagensDiversas.MoveLast()
            Call VariaveisRecupera()
        Else
            Call VariaveisLimpa()
            MsgBox("Não há nenhuma imagem cadastrada !", vbExclamation + vbOKOnly, "ATENÇÃO")
        End If
    End Sub

    ''' <summary>
    ''' An access level below 2 blocks adding, changing and deleting alike.
    ''' </summary>
    Sub EditarIncluirCadastro()
        On Error GoTo ErroIncluirCadastro
        If vag_ACEIMG < 2 Then
            MsgBox("Operação não autorizada !", vbExclamation + vbOKOnly, "ATENÇÃO")
            Exit Sub
        End If
        ' RecordCount is nonzero only when rows exist, and only then is there a bookmark to save.
        ' On an empty table BOOKMA is left as it was, and cancel clears the fields instead.
        If tbm_ImagensDiversas.RecordCount Then BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_ImagensDiversas.Bookmark)
        Call tbm_ImagensDiversas.AddNew()
        operacao = "inclusão"
        Call VariaveisLimpa()
        Call HabilitaObjetosdeDados(CStr(True))
        Call HabilitaObjetosComandos()
        Call txt_TITIMG.Focus()
        Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEIMG, operacao)
        Exit Sub
ErroIncluirCadastro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub

    ''' <summary>
    ''' Reads the record again before editing. The current NUMIMG is kept, Requery reloads the rows,
    ''' and LocalizaRegistro finds the record once more, so the edit starts from the current stored
    ''' values or warns if the row is gone.
    ''' </summary>
    Sub EditarModificarCadastro()
        On Error GoTo ErroModificarCadastro
        Dim Num As Integer
        Const NOMARQ As String = "IMAGEM.DIV"
        If vag_ACEIMG < 2 Then
            MsgBox("Operação não autorizada !", vbExclamation + vbOKOnly, "ATENÇÃO")
            Exit Sub
        End If
        If tbm_ImagensDiversas.RecordCount > 0 Then
            Num = tbm_ImagensDiversas.Fields("NUMIMG").Value
            Call tbm_ImagensDiversas.Requery()
            Call LocalizaRegistro(Num)
            ' The stored picture is copied to IMAGEM.DIV so the image dialog and the viewer work
            ' on a copy. When there is no stored file, any old working copy is deleted, so no
            ' picture from an earlier edit is carried over.
            NomImg = vag_PATHIM & "\D" & Format(tbm_ImagensDiversas.Fields("NUMIMG").Value, "000000") & ".ima"
            If Dir(NomImg, vbNormal) <> "" Then
                Call FileCopy(NomImg, My.Application.Info.DirectoryPath & "\" & NOMARQ)
            Else
                If Dir(My.Application.Info.DirectoryPath & "\" & NOMARQ, vbNormal) <> "" Then Kill(My.Application.Info.DirectoryPath & "\" & NOMARQ)
            End If
            ' Taken after LocalizaRegistro has refreshed the fields, so it is the stored title
            ' that VerificaTitulo compares against.
            NOMANT = txt_TITIMG.Text
            BOOKMA = System.Text.Encoding.Unicode.GetString(tbm_ImagensDiversas.Bookmark)
            Call tbm_ImagensDiversas.Edit()
            operacao = "alteração"
            Call HabilitaObjetosdeDados(CStr(True))
            Call HabilitaObjetosComandos()
            Call txt_TITIMG.Focus()
            Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEIMG, operacao)
        Else
            MsgBox("Não há nenhuma imagem cadastrada !", vbExclamation + vbOKOnly, "ATENÇÃO")
        End If
        Exit Sub
ErroModificarCadastro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub

    ''' <summary>
    ''' Delete leaves no current record. The cursor then moves to the previous row, or to the last
    ''' row when the deleted one was first, and that row is displayed.
    ''' </summary>
    Sub EditarExcluirCadastro()
        On Error GoTo ErroExcluirCadastro
        Dim Num As Integer
        Dim Excluido As Boolean = False
        If vag_ACEIMG < 2 Then
            MsgBox("Operação não autorizada !", vbExclamation + vbOKOnly, "ATENÇÃO")
            Exit Sub
        End If
        If tbm_ImagensDiversas.RecordCount > 0 Then
            If MsgBox("Confirma exclusão da imagem ?", vbQuestion + vbYesNo + vbDefaultButton2, "ATENÇÃO") = vbYes Then
                Num = tbm_ImagensDiversas.Fields("NUMIMG").Value
                Call tbm_ImagensDiversas.Delete()
                Excluido = True
                ' The file name comes from Num, read before Delete, because the deleted record's
                ' fields can no longer be read.
                NomImg = vag_PATHIM & "\D" & Format(Num, "000000") & ".ima"
                If Dir(NomImg, vbNormal) <> "" Then Kill(NomImg)
                If tbm_ImagensDiversas.RecordCount > 0 Then
                    Call tbm_ImagensDiversas.MovePrevious()
                    If tbm_ImagensDiversas.BOF Then Call tbm_ImagensDiversas.MoveLast()
                    Call VariaveisRecupera()
                Else
                    MsgBox("Não há mais imagem cadastrada !", vbExclamation + vbOKOnly, "ATENÇÃO")
                    Call VariaveisLimpa()
                End If
            End If
        Else
            MsgBox("Não há nenhuma imagem cadastrada !", vbExclamation + vbOKOnly, "ATENÇÃO")
        End If
        Exit Sub
ErroExcluirCadastro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        ' Once the row is deleted, an error that is not retried continues with the next statement,
        ' so the form still moves off the deleted record; before the delete, the routine simply
        ' ends.
        If Excluido Then Resume Next
    End Sub

    ''' <summary>
    ''' Returns True only when the record has been written. FormClosing relies on a False return to
    ''' keep the form open.
    ''' </summary>
    Function EditarSalvarCadastro() As Boolean
        On Error GoTo ErroSalvarCadastro
        Const NOMARQ As String = "IMAGEM.DIV"
        EditarSalvarCadastro = False
        ' Each check shows its own message. The AddNew or Edit stays pending, so the user can
        ' correct the title, choose an image or cancel. A dynaset does not see rows added
        ' through another recordset until Requery, so the title lookup is read again first.
        Call tbc_ImagensDiversas.Requery()
        If Not VerificaTitulo(txt_TITIMG.Text) Then
            Call txt_TITIMG.Focus()
            Exit Function
        End If
        If Not VerificaImagem() Then
            Call cmd_Imagem.Focus()
            Exit Function
        End If
        If VariaveisSalva() Then
            Call tbm_ImagensDiversas.Update()
            EditarSalvarCadastro = True
            ' A record added to the dynaset goes to its end, while the cursor stays on the
            ' record that was current before AddNew.
            If operacao = "inclusão" Then Call tbm_ImagensDiversas.MoveLast()
            ' The working copy IMAGEM.DIV becomes the stored file named from NUMIMG, e.g.
            ' D000042.ima, and is deleted so it serves this save only.
            NomImg = vag_PATHIM & "\D" & Format(tbm_ImagensDiversas.Fields("NUMIMG").Value, "000000") & ".ima"
            If Dir(My.Application.Info.DirectoryPath & "\" & NOMARQ, vbNormal) <> "" Then
                Call FileCopy(My.Application.Info.DirectoryPath & "\" & NOMARQ, NomImg)
                Call Kill(My.Application.Info.DirectoryPath & "\" & NOMARQ)
            End If
            ' Cleared before the refresh and the enabling calls, because both the buttons and the
            ' close prompt read operacao to tell that browsing has resumed.
            operacao = ""
            Call VariaveisRecupera()
            Call HabilitaObjetosdeDados(CStr(False))
            Call HabilitaObjetosComandos()
            Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEIMG, operacao)
        End If
        Exit Function
ErroSalvarCadastro:
        ' Without a retry the function returns False.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Function

    ''' <summary>
    ''' Does nothing while browsing.
    ''' </summary>
    Sub EditarCancelarCadastro()
        On Error GoTo ErroCancelarCadastro
        If operacao <> "" Then
            ' Drops the pending AddNew or Edit and goes back to the record shown before it began.
            Call tbm_ImagensDiversas.CancelUpdate()
            operacao = ""
            If tbm_ImagensDiversas.RecordCount > 0 Then
                ' The position is stored in BOOKMA as a string and turned back into bytes here,
                ' returning to the record that was current when the edit began.
                tbm_ImagensDiversas.Bookmark = System.Text.Encoding.Unicode.GetBytes(BOOKMA)
                Call VariaveisRecupera()
            Else
                Call VariaveisLimpa()
            End If
            Call HabilitaObjetosdeDados(CStr(False))
            Call HabilitaObjetosComandos()
            Call mdg_ObjetosEdicaoHabilita(Tabela, vag_ACEIMG, operacao)
        End If
        Exit Sub
ErroCancelarCadastro:
        ' Without a retry the next statement runs, so the form still returns to browsing.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        ' Resume Next continues after the statement that failed.
        Resume Next
    End Sub

    ''' <summary>
    ''' Fills the shared search globals for frm_Localizar: three orderings, each with a label, a
    ''' field and a type code, the three columns to show, and single selection.
    ''' </summary>
    Sub EditarLocalizarCadastro()
        If tbm_ImagensDiversas.RecordCount > 0 Then
            ReDim vag_ORDPES(2, 3), vag_CAMPES(2)
            vag_TABPES = "ImagensDiversas"
            vag_FILPES = ""
            vag_ORDPES(0, 1) = "Número da Imagem"
            vag_ORDPES(0, 2) = "NUMIMG"
            vag_ORDPES(0, 3) = "CN"
            vag_ORDPES(1, 1) = "Título da Imagem"
            vag_ORDPES(1, 2) = "TITIMG"
            vag_ORDPES(1, 3) = "A"
            vag_ORDPES(2, 1) = "Comentários da Imagem"
            vag_ORDPES(2, 2) = "COMIMG"
            vag_ORDPES(2, 3) = "M"
            vag_CAMPES(0) = "NUMIMG"
            vag_CAMPES(1) = "TITIMG"
            vag_CAMPES(2) = "COMIMG"
            vag_MULPES = False
            ' The value -1 means nothing was chosen. After the dialog, a value of 0 or more is
            ' taken as the NUMIMG to go to.
            vag_RETPES(0) = -1
            Call mdg_LerFormulario(frm_Localizar, 1, vag_ACEIMG)
            If vag_RETPES(0) >= 0 Then Call LocalizaRegistro(vag_RETPES(0))
        Else
            MsgBox("Não há nenhuma imagem cadastrada !", vbExclamation + vbOKOnly, "ATENÇÃO")
        End If
    End Sub

    Sub EditarFecharCadastro()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds a criterion such as "NUMIMG = 42" and displays the record found; both callers ignore
    ''' the return value.
    ''' </summary>
    Function LocalizaRegistro(ByRef Num) As Boolean
        Dim SQL As String
        SQL = "NUMIMG = " & Num
        Call tbm_ImagensDiversas.FindFirst(SQL)
        If Not tbm_ImagensDiversas.NoMatch Then
            Call VariaveisRecupera()
        Else
            MsgBox("Imagem excluída por outro usuário !", vbExclamation + vbOKOnly, "ATENÇÃO")
        End If
    End Function

    ''' <summary>
    ''' The trimmed title must have more than two characters, so "ab" fails and "abc" passes. The
    ''' duplicate search runs for each inclusão, and for an alteração only when the text differs
    ''' from NOMANT, so keeping the same title does not find the record itself.
    ''' </summary>
    Function VerificaTitulo(ByRef NOM As String) As Boolean
        Dim Num As Integer
        If Trim(NOM) <> "" And Len(Trim(NOM)) > 2 Then
            If operacao = "inclusão" Or NOM <> NOMANT Then
                ' Single quotes are doubled so the title fits inside the quoted criterion, e.g.
                ' d'água becomes d''água.
                Call tbc_ImagensDiversas.FindFirst("TITIMG = '" & Replace(NOM, "'", "''") & "'")
                If tbc_ImagensDiversas.NoMatch Then
                    Return (True)
                Else
                    Num = tbc_ImagensDiversas.Fields("NUMIMG").Value
                    Call MsgBox("Imagem (No. " & CStr(Num) & ") já cadastrada com este título !", vbExclamation + vbOKOnly, "ATENÇÃO")
                    Return (False)
                End If
            Else
                Return (True)
            End If
        Else
            MsgBox("Título inválido !", vbExclamation + vbOKOnly, "ATENÇÃO")
            Return (False)
        End If
    End Function

    ''' <summary>
    ''' Requires a picture in the box, so a record cannot be saved without an image.
    ''' </summary>
    Function VerificaImagem() As Boolean
        If IsNothing(img_IMAGEM.Image) Then
            MsgBox("Imagem não selecionada, selecione-a !", vbExclamation + vbOKOnly, "ATENÇÃO")
            Return (False)
        End If
        Return (True)
    End Function

    ''' <summary>
    ''' Sets fixed tooltips once at load; the Cancel tooltip is set again on each mouse move so that
    ''' it names the current operation.
    ''' </summary>
    Sub ConfiguraToolTipText()
        Call ToolTip1.SetToolTip(cmd_Anterior, "Move para o cadastro anterior")
        Call ToolTip1.SetToolTip(cmd_Proximo, "Move para o próximo cadastro")
        Call ToolTip1.SetToolTip(cmd_Primeiro, "Move para o primeiro cadastro")
        Call ToolTip1.SetToolTip(cmd_Ultimo, "Move para o último cadastro")
        Call ToolTip1.SetToolTip(cmd_Incluir, "Inclui novo cadastro")
        Call ToolTip1.SetToolTip(cmd_Modificar, "Modifica cadastro atual")
        Call ToolTip1.SetToolTip(cmd_Excluir, "Exclui cadastro atual")
        Call ToolTip1.SetToolTip(cmd_Localizar, "Localiza cadastro")
        Call ToolTip1.SetToolTip(cmd_Salvar, "Salva cadastro atual")
        Call ToolTip1.SetToolTip(cmd_Cancelar, "Cancela inclusão/alteração do cadastro atual")
        Call ToolTip1.SetToolTip(cmd_Fechar, "Fecha cadastro")
        Call ToolTip1.SetToolTip(img_IMAGEM, "Click na imagem para visualiza-la em tamanho real")
        Call ToolTip1.SetToolTip(txt_TITIMG, "Digite o título de identificação da imagem")
        Call ToolTip1.SetToolTip(txt_COMIMG, "Digite os comentários da imagem")
        Call ToolTip1.SetToolTip(cmd_Imagem, "Inclui, altera ou exclui imagem")
    End Sub
End Class
