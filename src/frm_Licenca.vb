' Shows and edits the licensee records of the Licenca table one at a time through DAO recordsets.
' Load opens the tables, fills the street-type list, shows the last record by the USULIC index,
' and locks the fields. The buttons call the Editar methods. Incluir and Modificar start an AddNew
' or Edit and set operacao, which decides which buttons and fields are enabled. Salvar validates
' the input, writes the fields through VariaveisSalva and calls Update, while Cancelar calls
' CancelUpdate and returns to the saved bookmark. The vag_ACELIC level and the vag_USUADM flag
' control who may change the identity fields or add and delete records.
Option Strict Off
Option Explicit On

Imports DAO
Imports System.Text

Friend Class frm_Licenca
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Editable table-type recordset behind the form. Navigation, AddNew, Edit, Delete and Seek all
    ''' act on its current record, which is what the fields show.
    ''' </summary>
    Private tbm_Licenca As Recordset
    ''' <summary>
    ''' Second, read-only recordset over the same table, used only by VerificaNome. Its Seek looks
    ''' up duplicate names without moving the record being edited in tbm_Licenca.
    ''' </summary>
    Private tbc_Licenca As Recordset

    ''' <summary>
    ''' Read-only recordset of street types, sorted by description, that fills cbo_ENDTIP.
    ''' </summary>
    Private tbc_TipoLogradouro As Recordset
    Private SelectTipoLogradouro As String
    ''' <summary>
    ''' Name and bookmark saved when an add or change starts. VerificaNome compares against NOMANT,
    ''' and EditarCancelarCadastro returns to BOOKMA.
    ''' </summary>
    Private NOMANT As String, BOOKMA As String
    ''' <summary>
    ''' Holds "" while browsing, "inclusão" during an add, or "alteração" during a change. Every
    ''' enabling routine and prompt switches on this value.
    ''' </summary>
    Public operacao As String
    ''' <summary>
    ''' Table label passed to mdg_TrataErro and mdg_ObjetosEdicaoHabilita.
    ''' </summary>
    Private Const Tabela As String = "Licença"

    Private Sub frm_Licenca_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        FuncoesDiversas.mdg_CentralizaFormulario(Me, 0)

        ' When the tables fail to open, vag_SITFRM is set to False and nothing else is set up.
        If AbrirTabelas() = True Then
            ConfiguraToolTipText()
            ' The street-type list must be filled before VariaveisRecupera or VariaveisLimpa runs,
            ' because both set cbo_ENDTIP.SelectedIndex.
            TabelaTipoLogradouro()
            ' Both recordsets use the USULIC index, so browsing follows name order and the Seek
            ' calls in VerificaNome and EditarSalvarCadastro can find a name.
            tbm_Licenca.Index = "USULIC"
            tbc_Licenca.Index = "USULIC"
            If tbm_Licenca.RecordCount > 0 Then
                ' With three records, the form opens on the third in USULIC order.
                tbm_Licenca.MoveLast(0)
                VariaveisRecupera()
            Else
                VariaveisLimpa()
            End If
            ' The form opens in browse mode: data fields disabled and operacao empty, so Salvar
            ' and Cancelar are off.
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            operacao = ""
            vag_SITFRM = True
        Else
            vag_SITFRM = False
        End If
    End Sub


    Private Sub frm_Licenca_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        frmMDI_Sistema.HelpProvider1.SetHelpKeyword(frmMDI_Sistema, "Identificação da Licença")
        FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACELIC, operacao)
        ' The administration frame is shown only when the access level is 9 or more and the user
        ' is an administrator. Level 9 with vag_USUADM False still hides it.
        If (vag_ACELIC < 9) Or (vag_USUADM = False) Then
            fra_Administracao.Visible = False
        Else
            fra_Administracao.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Undoes what Activated enabled, so the shared editing objects follow whichever form is
    ''' active.
    ''' </summary>
    Private Sub frm_Licenca_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
    End Sub

    Private Sub frm_Licenca_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When an add or change is pending, closing asks whether to save it. A failed save cancels
        ' the close so the typed data stays in place.
        If operacao <> "" Then
            Select Case MsgBox("Salva " & operacao & " do cadastro da Licença ?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + _
                           MsgBoxStyle.AbortRetryIgnore, "ATENÇÃO")
                Case MsgBoxResult.Cancel
                    ' This flag is cleared whenever the close is refused.
                    vag_JanelasFechadas = False
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    If EditarSalvarCadastro() Then
                        FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
                    Else
                        vag_JanelasFechadas = False
                        e.Cancel = True
                    End If
                Case MsgBoxResult.No
                    FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
            End Select
        Else
            FuncoesInicializacao.mdg_ObjetosEdicaoDesabilita()
        End If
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

    End Sub

    Private Sub cmd_Salvar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salvar.Click
        EditarSalvarCadastro()
    End Sub

    Private Sub cmd_Cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancelar.Click
        EditarCancelarCadastro()
    End Sub

    Private Sub cmd_Cancelar_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_Cancelar.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = mdg_PixelsToTwips(eventArgs.X)
        Dim Y As Single = mdg_PixelsToTwips(eventArgs.Y)
        ' The tooltip is rebuilt on each move from the current operacao, for example "Cancela
        ' alteração do cadastro atual" during a change.
        ToolTip1.SetToolTip(cmd_Cancelar, "Cancela " & operacao & " do cadastro atual")
    End Sub

    Private Sub cmd_Fechar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Fechar.Click
        EditarFecharCadastro()
    End Sub

    ''' <summary>
    ''' Forces the state abbreviation to upper case as it is typed, so "sp" is stored as "SP".
    ''' </summary>
    Private Sub txt_ESTLIC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_ESTLIC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        ' A null character is swallowed instead of being passed to the text box.
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' E-mail and home page (next handler) are forced to lower case key by key. Text pasted in is
    ''' not converted.
    ''' </summary>
    Private Sub txt_EMALIC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_EMALIC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(LCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txt_HPGLIC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_HPGLIC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Asc(LCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' Empties every field for a new record. The quantity starts at 1 and the street type at the
    ''' first list item, which needs cbo_ENDTIP to have at least one item.
    ''' </summary>
    Public Sub VariaveisLimpa()
        txt_REGLIC.Text = ""
        txt_QTMLIC.Text = "1"
        txt_USULIC.Text = ""
        txt_CGCLIC.Text = ""
        txt_CNELIC.Text = ""
        txt_PATLIC.Text = ""
        txt_PROLIC.Text = ""
        cbo_ENDTIP.SelectedIndex = 0
        txt_ENDLIC.Text = ""
        txt_ENDNUM.Text = ""
        txt_ENDCOM.Text = ""
        txt_ENDIBG.Text = ""
        txt_BAILIC.Text = ""
        txt_CIDLIC.Text = ""
        txt_ESTLIC.Text = ""
        txt_CEPLIC.Text = ""
        txt_TE1LIC.Text = ""
        txt_TE2LIC.Text = ""
        txt_FAXLIC.Text = ""
        txt_EMALIC.Text = ""
        txt_HPGLIC.Text = ""
    End Sub

    ''' <summary>
    ''' Copies the current tbm_Licenca record into the controls and returns True on success. The
    ''' caller must have moved to a valid record first.
    ''' </summary>
    Public Function VariaveisRecupera() As Boolean
        On Error GoTo Erro__Renamed

        ' These four identity fields are read without a null test, unlike the rest, so the record
        ' is expected to hold them.
        txt_REGLIC.Text = Trim(tbm_Licenca.Fields("REGLIC").Value)
        txt_QTMLIC.Text = Trim(tbm_Licenca.Fields("QTMLIC").Value)
        txt_USULIC.Text = Trim(tbm_Licenca.Fields("USULIC").Value)
        txt_CGCLIC.Text = Trim(tbm_Licenca.Fields("CGCLIC").Value)
        txt_CNELIC.Text = IIf(IsDBNull(tbm_Licenca.Fields("CNELIC").Value), "", Trim(tbm_Licenca.Fields("CNELIC").Value))
        txt_PATLIC.Text = IIf(IsDBNull(tbm_Licenca.Fields("PATLIC").Value), "", Trim(tbm_Licenca.Fields("PATLIC").Value))
        txt_PROLIC.Text = IIf(IsDBNull(tbm_Licenca.Fields("PROLIC").Value), "", Trim(tbm_Licenca.Fields("PROLIC").Value))
        If IsDBNull(tbm_Licenca.Fields("ENDTIP").Value) = False Then
            ' The stored street-type code is turned into a list position by ProcuraTipoLogradouro.
            ' An unknown code shows the first item.
            cbo_ENDTIP.SelectedIndex = ProcuraTipoLogradouro(tbm_Licenca.Fields("ENDTIP").Value)
        Else
            cbo_ENDTIP.SelectedIndex = 0
        End If
        If IsDBNull(tbm_Licenca.Fields("ENDLIC").Value) Then
            txt_ENDLIC.Text = ""
        Else
            txt_ENDLIC.Text = Trim(tbm_Licenca.Fields("ENDLIC").Value)
        End If
        If IsDBNull(tbm_Licenca.Fields("ENDNUM").Value) Then
            txt_ENDNUM.Text = ""
        Else
            txt_ENDNUM.Text = Trim(tbm_Licenca.Fields("ENDNUM").Value)
        End If
        If IsDBNull(tbm_Licenca.Fields("ENDCOM").Value) Then
            txt_ENDCOM.Text = ""
        Else
            txt_ENDCOM.Text = Trim(tbm_Licenca.Fields("ENDCOM").Value)
        End If
        If IsDBNull(tbm_Licenca.Fields("ENDIBG").Value) Then
            txt_ENDIBG.Text = ""
        Else
            txt_ENDIBG.Text = Trim(tbm_Licenca.Fields("ENDIBG").Value)
        End If
        If IsDBNull(tbm_Licenca.Fields("BAILIC").Value) Then
            txt_BAILIC.Text = ""
        Else
            txt_BAILIC.Text = Trim(tbm_Licenca.Fields("BAILIC").Value)
        End If
        If IsDBNull(tbm_Licenca.Fields("CIDLIC").Value) Then
            txt_CIDLIC.Text = ""
        Else
            txt_CIDLIC.Text = Trim(tbm_Licenca.Fields("CIDLIC").Value)
        End If
        If IsDBNull(tbm_Licenca.Fields("ESTLIC").Value) Then
            txt_ESTLIC.Text = ""
        Else
            txt_ESTLIC.Text = Trim(tbm_Licenca.Fields("ESTLIC").Value)
        End If
        If IsDBNull(tbm_Licenca.Fields("CEPLIC").Value) Then
            txt_CEPLIC.Text = ""
        Else
            txt_CEPLIC.Text = Trim(tbm_Licenca.Fields("CEPLIC").Value)
        End If
        If IsDBNull(tbm_Licenca.Fields("TE1LIC").Value) Then
            txt_TE1LIC.Text = ""
        Else
            txt_TE1LIC.Text = Trim(tbm_Licenca.Fields("TE1LIC").Value)
        End If
        If IsDBNull(tbm_Licenca.Fields("TE2LIC").Value) Then
            txt_TE2LIC.Text = ""
        Else
            txt_TE2LIC.Text = Trim(tbm_Licenca.Fields("TE2LIC").Value)
        End If
        If IsDBNull(tbm_Licenca.Fields("FAXLIC").Value) Then
            txt_FAXLIC.Text = ""
        Else
            txt_FAXLIC.Text = Trim(tbm_Licenca.Fields("FAXLIC").Value)
        End If
        If IsDBNull(tbm_Licenca.Fields("EMALIC").Value) Then
            txt_EMALIC.Text = ""
        Else
            txt_EMALIC.Text = Trim(tbm_Licenca.Fields("EMALIC").Value)
        End If
        If IsDBNull(tbm_Licenca.Fields("HPGLIC").Value) Then
            txt_HPGLIC.Text = ""
        Else
            txt_HPGLIC.Text = Trim(tbm_Licenca.Fields("HPGLIC").Value)
        End If
        VariaveisRecupera = True
        Exit Function
Erro__Renamed:
        ' If mdg_TrataErro returns True, Resume retries the statement that failed. Otherwise the
        ' function returns False and warns the user.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        VariaveisRecupera = False
        MsgBox("Licença não foi recuperado.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function

    ''' <summary>
    ''' Writes the controls into the pending AddNew or Edit buffer of tbm_Licenca. The caller must
    ''' call Update afterwards.
    ''' </summary>
    Public Function VariaveisSalva() As Boolean
        On Error GoTo Erro__Renamed
        ' Only a user with level 9 or more who is an administrator writes the six identity fields.
        ' For anyone else the buffer keeps their stored values.
        If vag_ACELIC > 8 And vag_USUADM = True Then
            tbm_Licenca.Fields("REGLIC").Value = txt_REGLIC.Text
            tbm_Licenca.Fields("QTMLIC").Value = txt_QTMLIC.Text
            tbm_Licenca.Fields("USULIC").Value = txt_USULIC.Text
            tbm_Licenca.Fields("CGCLIC").Value = txt_CGCLIC.Text
            tbm_Licenca.Fields("PATLIC").Value = txt_PATLIC.Text
            tbm_Licenca.Fields("PROLIC").Value = txt_PROLIC.Text
        End If
        ' Every user who can edit writes the contact and address fields. Empty boxes are stored as
        ' empty strings, not nulls.
        tbm_Licenca.Fields("CNELIC").Value = txt_CNELIC.Text
        ' Stores the code of the selected item, not its position, so the value round-trips through
        ' ProcuraTipoLogradouro.
        tbm_Licenca.Fields("ENDTIP").Value = GetItemDataCbox(cbo_ENDTIP, cbo_ENDTIP.SelectedIndex)
        tbm_Licenca.Fields("ENDLIC").Value = txt_ENDLIC.Text
        tbm_Licenca.Fields("ENDNUM").Value = txt_ENDNUM.Text
        tbm_Licenca.Fields("ENDCOM").Value = txt_ENDCOM.Text
        tbm_Licenca.Fields("ENDIBG").Value = txt_ENDIBG.Text
        tbm_Licenca.Fields("BAILIC").Value = txt_BAILIC.Text
        tbm_Licenca.Fields("CIDLIC").Value = txt_CIDLIC.Text
        tbm_Licenca.Fields("ESTLIC").Value = txt_ESTLIC.Text
        tbm_Licenca.Fields("CEPLIC").Value = txt_CEPLIC.Text
        tbm_Licenca.Fields("TE1LIC").Value = txt_TE1LIC.Text
        tbm_Licenca.Fields("TE2LIC").Value = txt_TE2LIC.Text
        tbm_Licenca.Fields("FAXLIC").Value = txt_FAXLIC.Text
        tbm_Licenca.Fields("EMALIC").Value = txt_EMALIC.Text
        tbm_Licenca.Fields("HPGLIC").Value = txt_HPGLIC.Text
        ' Both values are computed over the same concatenation of REGLIC, QTMLIC, USULIC, CGCLIC,
        ' PATLIC and PROLIC, in that order, read back from the buffer. Changing the order or the
        ' field set changes both results.
        tbm_Licenca.Fields("CR1LIC").Value = mdg_Cripitografia1(tbm_Licenca.Fields("REGLIC").Value & tbm_Licenca.Fields("QTMLIC").Value & tbm_Licenca.Fields("USULIC").Value & tbm_Licenca.Fields("CGCLIC").Value & tbm_Licenca.Fields("PATLIC").Value & tbm_Licenca.Fields("PROLIC").Value)
        tbm_Licenca.Fields("CR2LIC").Value = mdg_Cripitografia2(tbm_Licenca.Fields("REGLIC").Value & tbm_Licenca.Fields("QTMLIC").Value & tbm_Licenca.Fields("USULIC").Value & tbm_Licenca.Fields("CGCLIC").Value & tbm_Licenca.Fields("PATLIC").Value & tbm_Licenca.Fields("PROLIC").Value)
        VariaveisSalva = True
        Exit Function
Erro__Renamed:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        VariaveisSalva = False
        MsgBox("Licença não foi salvo.", MsgBoxStyle.Exclamation, "ATENÇÃO")
    End Function

    ''' <summary>
    ''' Returns True when NOM may be saved as the licence name. It shows its own message when it
    ''' returns False.
    ''' </summary>
    Public Function VerificaNome(ByRef NOM As String) As Boolean
        ' Names shorter than three characters after trimming are rejected: "Al" fails, "Ana"
        ' passes.
        If (Trim(NOM) <> "") And (Len(Trim(NOM)) > 2) Then
            ' Duplicates are looked up on every add, but on a change only when the name differs
            ' from NOMANT, so a record can be saved under its own name.
            If (operacao = "inclusão") Or (NOM <> NOMANT) Then
                tbc_Licenca.Index = "USULIC"
                ' This is an exact-match Seek on the USULIC index of the read-only copy. NOM is
                ' sought as typed, without trimming.
                tbc_Licenca.Seek("=", NOM)
                If tbc_Licenca.NoMatch Then
                    VerificaNome = True
                Else
                    ' The existing record's REGLIC number is shown so the user can find the clash.
                    Dim REG As Integer = tbc_Licenca.Fields("REGLIC").Value
                    MsgBox("Licença (No. " & CStr(REG) & ") já cadastrada com este nome !", _
                           MsgBoxStyle.Exclamation, "ATENÇÃO")
                    VerificaNome = False
                End If
            Else
                VerificaNome = True
            End If
        Else
            MsgBox("Nome inválido !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            VerificaNome = False
        End If
    End Function

    ''' <summary>
    ''' Opens both Licenca recordsets and returns True only if both open. Load relies on this result
    ''' to decide whether the form is usable.
    ''' </summary>
    Public Function AbrirTabelas() As Boolean
        On Error GoTo Erro__Renamed

        ' Opened as a table with optimistic locking, so Edit, AddNew and the index Seek are
        ' available, and the lock is taken only at Update.
        tbm_Licenca = dbg_Registro.OpenRecordset("Licenca", dao.RecordsetTypeEnum.dbOpenTable, dao.RecordsetOptionEnum.dbSeeChanges, dao.LockTypeEnum.dbOptimistic)
        tbc_Licenca = dbg_Registro.OpenRecordset("Licenca", , dao.RecordsetOptionEnum.dbReadOnly)
        ' Returns before the error label, so the handler runs only after a failure.
        Return True
Erro__Renamed:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        Return False
    End Function

    ''' <summary>
    ''' Edit mode enables only Salvar and Cancelar. Browse mode, meaning any other operacao value,
    ''' enables the navigation and edit buttons and disables those two.
    ''' </summary>
    Public Sub HabilitaObjetosComandos()
        Select Case operacao
            Case "alteração", "inclusão"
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
    ''' Enables or disables the data fields together. The six identity fields stay disabled for
    ''' users below level 9 or without vag_USUADM, whatever CON is.
    ''' </summary>
    Public Sub HabilitaObjetosdeDados(ByRef CON As String)
        If (vag_ACELIC < 9) Or (vag_USUADM = False) Then
            txt_REGLIC.Enabled = False
            txt_QTMLIC.Enabled = False
            txt_USULIC.Enabled = False
            txt_CGCLIC.Enabled = False
            txt_PATLIC.Enabled = False
            txt_PROLIC.Enabled = False
        Else
            txt_REGLIC.Enabled = CON
            txt_QTMLIC.Enabled = CON
            txt_USULIC.Enabled = CON
            txt_CGCLIC.Enabled = CON
            txt_PATLIC.Enabled = CON
            txt_PROLIC.Enabled = CON
        End If
        txt_CNELIC.Enabled = CON
        cbo_ENDTIP.Enabled = CON
        txt_ENDLIC.Enabled = CON
        txt_ENDNUM.Enabled = CON
        txt_ENDCOM.Enabled = CON
        txt_ENDIBG.Enabled = CON
        txt_BAILIC.Enabled = CON
        txt_CIDLIC.Enabled = CON
        txt_ESTLIC.Enabled = CON
        txt_CEPLIC.Enabled = CON
        txt_TE1LIC.Enabled = CON
        txt_TE2LIC.Enabled = CON
        txt_FAXLIC.Enabled = CON
        txt_EMALIC.Enabled = CON
        txt_HPGLIC.Enabled = CON
    End Sub

    ''' <summary>
    ''' Moves back one record and wraps from before the first to the last. With three records,
    ''' pressing this on the first shows the third.
    ''' </summary>
    Public Sub EditarAnteriorCadastro()
        If tbm_Licenca.RecordCount > 0 Then
            tbm_Licenca.MovePrevious()
            ' MovePrevious from the first record leaves the recordset at BOF with no current
            ' record, so a move is needed before reading fields.
            If tbm_Licenca.BOF Then
                tbm_Licenca.MoveLast(0)
            End If
            VariaveisRecupera()
        Else
            MsgBox("Não há nenhuma Licença cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the first record by index order, or warns when the table is empty.
    ''' </summary>
    Public Sub EditarPrimeiroCadastro()
        If tbm_Licenca.RecordCount > 0 Then
            tbm_Licenca.MoveFirst()
            VariaveisRecupera()
        Else
            MsgBox("Não há nenhuma Licença cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    ''' <summary>
    ''' Moves forward one record and wraps from past the last back to the first.
    ''' </summary>
    Public Sub EditarProximoCadastro()
        If tbm_Licenca.RecordCount > 0 Then
            tbm_Licenca.MoveNext()
            ' MoveNext from the last record lands at EOF, which has no current record to show.
            If tbm_Licenca.EOF Then
                tbm_Licenca.MoveFirst()
            End If
            VariaveisRecupera()
        Else
            MsgBox("Não há nenhuma Licença cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the last record by index order, or warns when the table is empty.
    ''' </summary>
    Public Sub EditarUltimoCadastro()
        If tbm_Licenca.RecordCount > 0 Then
            tbm_Licenca.MoveLast(0)
            VariaveisRecupera()
        Else
            MsgBox("Não há nenhuma Licença cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        End If
    End Sub

    ''' <summary>
    ''' Starts a new record. This needs level 9 or more and administrator rights.
    ''' </summary>
    Public Sub EditarIncluirCadastro()
        On Error GoTo Erro__Renamed
        If (vag_ACELIC < 9) Or (vag_USUADM = False) Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            ' The current name and position are saved before AddNew, so Cancel can return to the
            ' record that was showing.
            NOMANT = txt_USULIC.Text
            ' The bookmark bytes are kept as a string and converted back with the same Unicode
            ' encoding in EditarCancelarCadastro.
            BOOKMA = Encoding.Unicode.GetString(tbm_Licenca.Bookmark)
            ' AddNew opens an empty buffer that stays pending until Update or CancelUpdate.
            tbm_Licenca.AddNew()
            operacao = "inclusão"
            VariaveisLimpa()
            HabilitaObjetosdeDados(True)
            HabilitaObjetosComandos()
            FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACELIC, operacao)
            txt_REGLIC.Focus()
        End If
        Exit Sub
Erro__Renamed:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub

    ''' <summary>
    ''' Deletes the current record after a confirmation that defaults to No. This needs level 9 or
    ''' more and administrator rights.
    ''' </summary>
    Public Sub EditarExcluirCadastro()
        On Error GoTo Erro__Renamed
        If (vag_ACELIC < 9) Or (vag_USUADM = False) Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            If tbm_Licenca.RecordCount > 0 Then
                If MsgBox("Confirma exclusão do cadastro da Licença ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + _
                           MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                    ' After Delete there is no current record until the recordset is moved.
                    tbm_Licenca.Delete()
                    ' The form moves to the record before the deleted one, wrapping to the last,
                    ' or clears the fields when none remain.
                    If tbm_Licenca.RecordCount > 0 Then
                        tbm_Licenca.MovePrevious()
                        If tbm_Licenca.BOF Then
                            tbm_Licenca.MoveLast(0)
                        End If
                        VariaveisRecupera()
                    Else
                        VariaveisLimpa()
                    End If
                End If
            Else
                MsgBox("Não há nenhuma Licença cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        End If
        Exit Sub
Erro__Renamed:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub

    ''' <summary>
    ''' Puts the current record into Edit. Any level of 2 or more may do this, but only level 9 or
    ''' more with administrator rights can change the identity fields.
    ''' </summary>
    Public Sub EditarModificarCadastro()
        On Error GoTo Erro__Renamed
        If vag_ACELIC < 2 Then
            MsgBox("Operação não autorizada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            If tbm_Licenca.RecordCount > 0 Then
                NOMANT = txt_USULIC.Text
                BOOKMA = Encoding.Unicode.GetString(tbm_Licenca.Bookmark)
                tbm_Licenca.Edit()
                operacao = "alteração"
                ' Below level 9 the identity fields stay disabled, so focus starts at the first
                ' field the user can change.
                If vag_ACELIC < 9 Then
                    HabilitaObjetosdeDados(True)
                    txt_CNELIC.Focus()
                Else
                    HabilitaObjetosdeDados(True)
                    txt_REGLIC.Focus()
                End If
                HabilitaObjetosComandos()
                FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACELIC, operacao)
            Else
                MsgBox("Não há nenhuma Licença cadastrada !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        End If
        Exit Sub
Erro__Renamed:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub


    Public Function EditarSalvarCadastro() As Boolean
        On Error GoTo Erro__Renamed
        ' The function stays False on every early exit, so FormClosing keeps the form open after a
        ' failed validation.
        EditarSalvarCadastro = False
        ' The name is checked as VerificaNome does for an add or a changed name, when the user may
        ' write it (as in VariaveisSalva), and a typed e-mail must be valid. A failure keeps the
        ' AddNew or Edit pending.
        If vag_ACELIC > 8 And vag_USUADM = True AndAlso Not VerificaNome(txt_USULIC.Text) Then
            If txt_USULIC.Enabled Then txt_USULIC.Focus()
            Exit Function
        End If
        ' A blank e-mail is allowed. Only a non-blank one is checked by mdg_ValidEMail.
        If Trim(txt_EMALIC.Text) <> "" Then
            If Not mdg_ValidEMail(Trim(txt_EMALIC.Text)) Then
                txt_EMALIC.Focus()
                Exit Function
            End If
        End If
        ' VariaveisSalva writes the identity fields only for the administrator and recomputes
        ' CR1LIC and CR2LIC over the stored values, as the start-up check expects.
        If VariaveisSalva() Then
            tbm_Licenca.Update()
            ' A new record is sought in the USULIC index being browsed; an edited one stays current.
            If operacao = "inclusão" Then tbm_Licenca.Seek("=", txt_USULIC.Text)
            operacao = ""
            If Not tbm_Licenca.NoMatch Then VariaveisRecupera()
            ' The licensee data held for the whole program is read again.
            mdg_LerTabelaLicenca()
            HabilitaObjetosdeDados(False)
            HabilitaObjetosComandos()
            FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACELIC, operacao)
            EditarSalvarCadastro = True
        End If
        Exit Function
Erro__Renamed:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Function

    ''' <summary>
    ''' Drops a pending add or change after confirmation, restores the record shown before it, and
    ''' returns to browse mode.
    ''' </summary>
    Public Sub EditarCancelarCadastro()
        On Error GoTo Erro__Renamed
        If operacao <> "" Then
            If MsgBox("Abandona " & operacao & " do cadastro da Licença ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + _
                       MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                ' CancelUpdate discards the AddNew or Edit buffer, so none of the typed values
                ' reach the table.
                tbm_Licenca.CancelUpdate()
                operacao = ""
                ' The record shown when the edit began is found again by the bookmark kept then.
                If tbm_Licenca.RecordCount > 0 Then
                    tbm_Licenca.Bookmark = Encoding.Unicode.GetBytes(BOOKMA)
                    VariaveisRecupera()
                Else
                    VariaveisLimpa()
                End If
                HabilitaObjetosdeDados(False)
                HabilitaObjetosComandos()
                FuncoesInicializacao.mdg_ObjetosEdicaoHabilita(Tabela, vag_ACELIC, operacao)
            Else
                ' When the user answers No, the edit stays pending and focus returns to the form.
                txt_CNELIC.Focus()
            End If
        End If
        Exit Sub
Erro__Renamed:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
    End Sub

    ''' <summary>
    ''' Closing goes through FormClosing, so a pending edit is still offered for saving.
    ''' </summary>
    Public Sub EditarFecharCadastro()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads cbo_ENDTIP from the street-type table. Each item carries its Codigo value and shows
    ''' its trimmed Descricao.
    ''' </summary>
    Public Sub TabelaTipoLogradouro()
        Dim I As Short
        On Error GoTo Erro__Renamed

        SelectTipoLogradouro = "select * from TipoLogradouro order by Descricao"
        tbc_TipoLogradouro = dbg_Tabelas.OpenRecordset(SelectTipoLogradouro, , dao.RecordsetOptionEnum.dbReadOnly)
        cbo_ENDTIP.Items.Clear()
        I = 0
        If tbc_TipoLogradouro.EOF = False Then
            ' The list is hidden while it is filled. An empty table leaves it cleared and
            ' untouched.
            cbo_ENDTIP.Visible = False
            tbc_TipoLogradouro.MoveFirst()
            Do While Not tbc_TipoLogradouro.EOF
                cbo_ENDTIP.Items.Add(New MeuItemData(tbc_TipoLogradouro.Fields("Codigo").Value, Trim(tbc_TipoLogradouro.Fields("Descricao").Value)))
                tbc_TipoLogradouro.MoveNext()
                I = I + 1
            Loop
            cbo_ENDTIP.Visible = True
        End If
        Exit Sub
Erro__Renamed:
        If mdg_TrataErro(Err.Number, Err.Description, "Tipo Logradouro") Then Resume
    End Sub

    ''' <summary>
    ''' Returns the list position whose item code equals IND, found by a linear scan. For codes 3, 7
    ''' and 9, IND 7 gives 1.
    ''' </summary>
    Public Function ProcuraTipoLogradouro(ByVal IND As Short) As Short
        Dim I As Short, POS As Short
        Dim Achei As Boolean
        Achei = False
        For I = 0 To cbo_ENDTIP.Items.Count - 1
            If GetItemDataCbox(cbo_ENDTIP, I) = IND Then
                Achei = True
                Exit For
            End If
        Next I
        POS = IIf(Achei, I, 0)
        ProcuraTipoLogradouro = POS
    End Function

    ''' <summary>
    ''' Sets the fixed tooltip text for each button and field. Cancelar gets a general text here
    ''' that its MouseMove handler later replaces.
    ''' </summary>
    Public Sub ConfiguraToolTipText()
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
        ToolTip1.SetToolTip(txt_REGLIC, "Digite o número do regitro da Licença")
        ToolTip1.SetToolTip(txt_QTMLIC, "Digite a quantidade de Médicos ou Profissionais Licenciados")
        ToolTip1.SetToolTip(txt_USULIC, "Digite o nome da Licença")
        ToolTip1.SetToolTip(txt_CGCLIC, "Digite o C.N.P.J. ou C.P.F. da Licença")
        ToolTip1.SetToolTip(txt_CNELIC, "Digite o CNES (Cadastro Nacional de Estabelecimento de Saúde) da Licença")
        ToolTip1.SetToolTip(txt_PATLIC, "Digite o nome da empresa Patricinadora")
        ToolTip1.SetToolTip(txt_PROLIC, "Digite o nome do produto a ser divulgado para a Patrocinadora")
        ToolTip1.SetToolTip(cbo_ENDTIP, "Escolha o tipo de logradouro (endereço) da Licença")
        ToolTip1.SetToolTip(txt_ENDLIC, "Digite o logradouro (endereço) da Licença")
        ToolTip1.SetToolTip(txt_ENDNUM, "Digite o número do logradouro (endereço) da Licença")
        ToolTip1.SetToolTip(txt_ENDCOM, "Digite o complemento do logradouro (endereço) da Licença")
        ToolTip1.SetToolTip(txt_ENDIBG, "Digite o código do IBGE da cidade da Licença")
        ToolTip1.SetToolTip(txt_BAILIC, "Digite o bairro da Licença")
        ToolTip1.SetToolTip(txt_CIDLIC, "Digite o cidade da Licença")
        ToolTip1.SetToolTip(txt_ESTLIC, "Digite a sigla do estado da Licença")
        ToolTip1.SetToolTip(txt_CEPLIC, "Digite o número do CEP da Licença")
        ToolTip1.SetToolTip(txt_TE1LIC, "Digite o número do telefone(1) da Licença")
        ToolTip1.SetToolTip(txt_TE2LIC, "Digite o número do telefone(2) da Licença")
        ToolTip1.SetToolTip(txt_FAXLIC, "Digite o número do fax da Licença")
        ToolTip1.SetToolTip(txt_EMALIC, "Digite o e-mail (endereço eletrônico para correspondência) da Licença")
        ToolTip1.SetToolTip(txt_HPGLIC, "Digite a home-page (endereço eletrônico) da Licença")
    End Sub
End Class
