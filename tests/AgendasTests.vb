''' <summary>The agendas (Arquivos/Agendas), the messages between users and the rules they rest on.</summary>
<Collection("Programa")>
Public Class AgendasTests
    Implements IDisposable

    ' Two working days of the demo doctor (Monday and Tuesday: 08:00 to 18:00 every 30 minutes).
    Private ReadOnly Dia1 As Date = #3/11/2030#, Dia2 As Date = #3/12/2030#

    ''' <summary>
    ''' An exception a window's event lets out (which Mono's default handler answers by closing
    ''' the program) is kept and fails the test.
    ''' </summary>
    Public Sub New()
        ' xUnit builds a new instance of the class for each test, so the handler is added once per
        ' test here and taken away again in Dispose; without it an exception thrown inside a
        ' form's event handler would end the program instead of failing the test that caused it.
        AddHandler System.Windows.Forms.Application.ThreadException, AddressOf Falha
    End Sub

    ''' <summary>
    ''' Filled by Falha from the UI thread's exception event and checked in Dispose, so a test whose
    ''' asserts all passed still fails if one of its windows let an exception out.
    ''' </summary>
    Private ReadOnly Falhas As New List(Of Exception)

    Private Sub Falha(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Falhas.Add(e.Exception)
    End Sub

    ''' <summary>
    ''' The handler is removed before the assert, so it is gone even when Assert.Empty throws and
    ''' the next test starts with a fresh list and a single handler.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler System.Windows.Forms.Application.ThreadException, AddressOf Falha
        ' Resets the login credentials that a test may change
        ' (Mensagem_DeixadaParaUmUsuarioApareceParaEle logs in as ANA), so the next test's
        ' AbrirPrograma starts as SUPERVISOR with an empty password.
        Usuario = "SUPERVISOR" : Senha = ""
        Assert.Empty(Falhas)
    End Sub

    ''' <summary>A click on a grid row, through the form's own Click handler.</summary>
    Private Shared Sub Clicar(Grade As DataGridView, Linha As Integer)
        ' The current cell goes to column 0 of the row first, because the form's Click handler
        ' reads the selected row from the grid's current position, not from the mouse.
        Grade.CurrentCell = Grade.Item(0, Linha)
        ' OnClick is protected on Control, so it is invoked by reflection to raise the grid's
        ' Click event as a user click would. A row index of -1 (Linha finding nothing) makes
        ' Grade.Item throw before any click happens.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grade, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Returns the index of the first row whose cell in the given column, trimmed, equals Texto, or
    ''' -1 when no row matches; an empty cell reads as "" through CStr and Trim, which Esperar uses
    ''' to find the first free row.
    ''' </summary>
    Private Shared Function Linha(Grade As DataGridView, Coluna As Integer, Texto As String) As Integer
        For L = 0 To Grade.RowCount - 1
            If Trim(CStr(Grade.Item(Coluna, L).Value)) = Texto Then Return L
        Next
        Return -1
    End Function

    ''' <summary>A menu item clicked; the events its window raises when shown (Activated) run.</summary>
    Private Shared Sub Abrir(Item As ToolStripMenuItem)
        ' PerformClick runs the menu item's handler, which opens the window; DoEvents then pumps
        ' the queued messages so the events raised as the window is shown, such as Activated, have
        ' run before the test reads the window.
        Item.PerformClick()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>The window gets the focus back (its Activated event), as when the one above it closes.</summary>
    Private Shared Sub Ativar(Janela As Form)
        ' OnActivated is protected, so reflection raises Activated directly; the tests use it
        ' after an edit window closes and rely on it before reading the list's grid again.
        GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Janela, {EventArgs.Empty})
    End Sub

    ''' <summary>The rows of a table, read from the database file as the next start reads them.</summary>
    Private Shared Function Ler(Sql As String) As DAO.Recordset
        ' A snapshot is a static copy of the rows at the time of the call, so the asserts see what
        ' the program wrote to the database, not what a form is showing.
        Return dbg_Sistema.OpenRecordset(Sql, DAO.RecordsetTypeEnum.dbOpenSnapshot)
    End Function

    ''' <summary>A patient registered for the demo doctor, as frm_Pacientes stores one.</summary>
    Private Shared Sub Paciente(Num As Integer, Nome As String, Telefone As String)
        ' Stores a registered patient for doctor 1 with registration number 1, a fixed
        ' registration date and an empty e-mail; the number given becomes NUMPAC, which the
        ' booking tests later find in AgendaConsultas.
        dbg_Sistema.Execute("insert into Pacientes (NUMPAC, DTCPAC, MEDICO, NOMPAC, TE1PAC, NUMCON, EMAPAC) values (" & Num & ", #1/2/2030#, 1, '" & Nome & "', '" & Telefone & "', 1, '')")
    End Sub

    ''' <summary>
    ''' Answers the next search window (frm_Localizar) with its first row and Exibir; the rows it
    ''' listed are returned.
    ''' </summary>
    Private Shared Function Escolher() As List(Of String)
        ' Returned at once and still empty: it fills only when the tick below finds the search
        ' window, so the caller must call Escolher before the click that opens the search and read
        ' the list after that click returns.
        Dim Lista As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread through the message loop, so it keeps
        ' firing while the search window's own loop runs inside the caller's click.
        Dim Relogio As New Timer With {.Interval = 50}
        AddHandler Relogio.Tick,
            Sub()
                Dim Busca = System.Windows.Forms.Application.OpenForms.OfType(Of frm_Localizar)().FirstOrDefault(Function(F) F.Visible)
                ' Waits until a visible search window has listed at least one row; until then each
                ' tick does nothing, and if none ever appears the timer keeps ticking and the list
                ' stays empty.
                If Busca Is Nothing OrElse Busca.lst_Procura.Items.Count = 0 Then Exit Sub
                ' Stopped before the click on Exibir, so the window is answered only once even
                ' though its closing may pump further ticks.
                Relogio.Stop()
                Lista.AddRange(Busca.lst_Procura.Items.Cast(Of Object).Select(Function(I) I.ToString()))
                ' The first row is the one chosen; the tests that need a particular record set up
                ' their data so that this record is listed first.
                Busca.lst_Procura.SelectedIndex = 0
                Busca.cmd_Exibir.PerformClick()
            End Sub
        Relogio.Start()
        Return Lista
    End Function

    <Fact>
    Public Sub Consultas_MarcaMoveAtendeECancela()
        AbrirPrograma()
        Abrir(Forms.frmMDI_Sistema.mnu_ArqAgeCon)
        Dim Agenda = Forms.frm_AgendaConsultas
        Agenda.cal_DataAgenda.SetDate(Dia1)
        ' The demo doctor's day begins at 08:00, so an empty agenda shows that slot in the first
        ' row.
        Assert.Equal("08:00", Agenda.grd_Consulta.Item(0, 0).Value)

        ' Book the free 08:00 slot: an empty patient is refused with the form's own message.
        Clicar(Agenda.grd_Consulta, 0)
        Agenda.cmd_Incluir.PerformClick()
        Dim Cad = Forms.frm_CadConsultas
        ' The refusal's message box opens inside the click on Salvar, so its answer is given
        ' before the click, and Mensagens is checked afterwards for the text it showed.
        Responder("OK")
        Cad.cmd_Salvar.PerformClick()
        Assert.Contains("ATENÇÃO: Nome paciente inválido !", Mensagens)
        ' A refused save leaves the booking window open so the entry can be corrected.
        Assert.True(Cad.Visible)
        Cad.txt_Paciente.Text = "MARIA SILVA"
        Cad.txt_Telefone.Text = "11999998888"
        Cad.cmd_Salvar.PerformClick()
        Assert.False(Cad.Visible)
        ' The agenda grid is reloaded only here, so the saved booking appears after Atualiza;
        ' column 3 holds the patient's name and column 0 the time.
        Agenda.cmd_Atualiza.PerformClick()
        Dim L = Linha(Agenda.grd_Consulta, 3, "MARIA SILVA")
        Assert.Equal("08:00", Agenda.grd_Consulta.Item(0, L).Value)

        ' Move it to 10:30 of the next day.
        Clicar(Agenda.grd_Consulta, L)
        Agenda.cmd_Modificar.PerformClick()
        Cad = Forms.frm_CadConsultas
        Assert.Equal("MARIA SILVA", Cad.txt_Paciente.Text)
        Cad.txt_Data.Value = Dia2
        ' Dia2 plus 10.5 hours is 10:30, which is stored as HORCON 630 (10 × 60 + 30 minutes), as
        ' checked below.
        Cad.txt_Hora.Value = Dia2.AddHours(10.5)
        Cad.cmd_Salvar.PerformClick()
        Agenda.cmd_Atualiza.PerformClick()
        ' Once moved, the booking is gone from Dia1; Proximo then shows the next day, Dia2, where
        ' it sits at 10:30.
        Assert.Equal(-1, Linha(Agenda.grd_Consulta, 3, "MARIA SILVA"))
        Agenda.cmd_Proximo.PerformClick()
        L = Linha(Agenda.grd_Consulta, 3, "MARIA SILVA")
        Assert.Equal("10:30", Agenda.grd_Consulta.Item(0, L).Value)

        ' Attendance, then cancellation, then the booking is deleted.
        Clicar(Agenda.grd_Consulta, L)
        Agenda.cmd_StatusOK.PerformClick()
        ' Column 6 holds the status; attendance shows "OK", which the database keeps as STATUS 1,
        ' and it also fills HOKAGC, checked below not to be null.
        Assert.Equal("OK", Agenda.grd_Consulta.Item(6, L).Value)
        With Ler("select * from AgendaConsultas")
            Assert.Equal(1, .RecordCount)
            Assert.Equal(630, CInt(.Fields("HORCON").Value))
            ' Only the date part is compared, so a time kept in DATCON would not fail the check;
            ' the time of day is HORCON's.
            Assert.Equal(Dia2, CDate(.Fields("DATCON").Value).Date)
            Assert.Equal(1, CInt(.Fields("STATUS").Value))
            Assert.False(IsDBNull(.Fields("HOKAGC").Value))
        End With
        Agenda.cmd_StatusCC.PerformClick()
        Assert.Equal("CC", Agenda.grd_Consulta.Item(6, L).Value)
        ' Excluir asks for confirmation, answered Yes; afterwards the row is gone from the grid
        ' and the table is empty.
        Responder("Yes")
        Agenda.cmd_Excluir.PerformClick()
        Assert.Equal(-1, Linha(Agenda.grd_Consulta, 3, "MARIA SILVA"))
        Assert.Equal(0, Ler("select * from AgendaConsultas").RecordCount)
        Agenda.Close()
    End Sub

    <Fact>
    Public Sub Consultas_LocalizaOPacienteCadastrado()
        AbrirPrograma()
        ' Patient 7 is written straight to the database, so the search in frm_CadConsultas has a
        ' registered patient to find by the text typed in txt_Paciente.
        Paciente(7, "JOAO PEREIRA", "1133334444")
        Abrir(Forms.frmMDI_Sistema.mnu_ArqAgeCon)
        Dim Agenda = Forms.frm_AgendaConsultas
        Agenda.cal_DataAgenda.SetDate(Dia1)
        ' Row 2 is the 09:00 slot (08:00, 08:30, 09:00), which is why HORCON is checked below as
        ' 540, that is 9 × 60 minutes.
        Clicar(Agenda.grd_Consulta, 2)
        Agenda.cmd_Incluir.PerformClick()
        Dim Cad = Forms.frm_CadConsultas
        Cad.cbo_Tipo.SelectedIndex = 1
        Cad.txt_Paciente.Text = "JOAO"
        ' Set up before the click on cmd_Pacientes that opens the search, so the first patient
        ' listed for "JOAO" is picked.
        Escolher()
        Cad.cmd_Pacientes.PerformClick()
        Assert.Equal("JOAO PEREIRA", Cad.txt_Paciente.Text)
        Assert.Equal("1133334444", Cad.txt_Telefone.Text)
        Cad.cmd_Salvar.PerformClick()
        With Ler("select * from AgendaConsultas")
            Assert.Equal(7, CInt(.Fields("NUMPAC").Value))
            Assert.Equal(540, CInt(.Fields("HORCON").Value))
        End With
        Agenda.cmd_Atualiza.PerformClick()
        Clicar(Agenda.grd_Consulta, Linha(Agenda.grd_Consulta, 3, "JOAO PEREIRA"))
        ' The patient number shown for the booking links it to patient 7, and the medical record
        ' button is enabled for it.
        Assert.Equal("7", Agenda.lbl_NUMPAC.Text)
        Assert.True(Agenda.cmd_Prontuario.Enabled)
        Agenda.Close()
    End Sub

    ''' <summary>A registered patient with no phone or e-mail on record, picked in the search.</summary>
    <Fact>
    Public Sub Consultas_PacienteSemTelefoneNemEmail()
        AbrirPrograma()
        ' TE1PAC and EMAPAC are left out, so they hold Null; the assert below shows they reach the
        ' text boxes as empty strings and the save still stores NUMPAC 8.
        dbg_Sistema.Execute("insert into Pacientes (NUMPAC, DTCPAC, MEDICO, NOMPAC, NUMCON) values (8, #1/2/2030#, 1, 'LUIZA ROCHA', 1)")
        Abrir(Forms.frmMDI_Sistema.mnu_ArqAgeCon)
        Dim Agenda = Forms.frm_AgendaConsultas
        Agenda.cal_DataAgenda.SetDate(Dia1)
        Clicar(Agenda.grd_Consulta, 2)
        Agenda.cmd_Incluir.PerformClick()
        Dim Cad = Forms.frm_CadConsultas
        Cad.cbo_Tipo.SelectedIndex = 1
        Cad.txt_Paciente.Text = "LUIZA"
        Escolher()
        Cad.cmd_Pacientes.PerformClick()
        Assert.Equal({"LUIZA ROCHA", "", ""}, {Cad.txt_Paciente.Text, Cad.txt_Telefone.Text, Cad.txt_Email.Text})
        Cad.cmd_Salvar.PerformClick()
        Assert.Equal(8, CInt(Ler("select * from AgendaConsultas").Fields("NUMPAC").Value))
        Agenda.Close()
    End Sub

    <Fact>
    Public Sub Compromissos_IncluiAlteraResolveEExclui()
        AbrirPrograma()
        Paciente(7, "JOAO PEREIRA", "1133334444")
        Abrir(Forms.frmMDI_Sistema.mnu_ArqAgeCom)
        Dim Agenda = Forms.frm_AgendaCompromissos
        Agenda.cal_DataAgenda.SetDate(Dia1)
        Clicar(Agenda.grd_Compromisso, 0)
        Agenda.cmd_Incluir.PerformClick()
        Dim Cad = Forms.frm_CadCompromissos
        ' 14:00 on Dia1, stored as HORCOM 840 (14 × 60 minutes).
        Cad.txt_Hora.Value = Dia1.AddHours(14)
        ' Index 2 of the type list is shown as "Cirurgia" and stored as TIPCOM 3, as checked
        ' further down.
        Cad.cbo_Tipo.SelectedIndex = 2
        Cad.txt_Detalhes.Text = "CIRURGIA NO HOSPITAL"
        ' The first save has no patient and is refused with the same message as a consultation.
        Responder("OK")
        Cad.cmd_Salvar.PerformClick()
        Assert.Contains("ATENÇÃO: Nome paciente inválido !", Mensagens)
        Cad.txt_Paciente.Text = "JOAO"
        Escolher()
        Cad.cmd_Pacientes.PerformClick()
        Cad.cmd_Salvar.PerformClick()
        Assert.False(Cad.Visible)
        Agenda.cmd_Atualiza.PerformClick()
        With Agenda.grd_Compromisso
            ' Columns 0 to 4 hold the time, type, patient, phone and status; the status is empty
            ' while the appointment is still open.
            Assert.Equal({"14:00", "Cirurgia", "JOAO PEREIRA", "1133334444", ""}, {.Item(0, 0).Value, .Item(1, 0).Value, .Item(2, 0).Value, .Item(3, 0).Value, .Item(4, 0).Value})
        End With

        ' Move it to the next day, mark it done, then delete it.
        Clicar(Agenda.grd_Compromisso, 0)
        Agenda.cmd_Modificar.PerformClick()
        Cad = Forms.frm_CadCompromissos
        Assert.Equal("JOAO PEREIRA", Cad.txt_Paciente.Text)
        Cad.txt_Data.Value = Dia2
        Cad.cmd_Salvar.PerformClick()
        Agenda.cmd_Atualiza.PerformClick()
        ' With its only appointment moved away, Dia1 shows just a blank first row.
        Assert.Equal("", Agenda.grd_Compromisso.Item(0, 0).Value)
        Agenda.cmd_Proximo.PerformClick()
        Assert.Equal("14:00", Agenda.grd_Compromisso.Item(0, 0).Value)
        Clicar(Agenda.grd_Compromisso, 0)
        Agenda.cmd_StatusOK.PerformClick()
        Assert.Equal("OK", Agenda.grd_Compromisso.Item(4, 0).Value)
        With Ler("select * from AgendaCompromissos")
            Assert.Equal(1, .RecordCount)
            ' DATCOM is compared as a whole value, so the move stored the bare date Dia2.
            Assert.Equal(Dia2, CDate(.Fields("DATCOM").Value))
            ' HORCOM 840 is 14:00, TIPCOM 3 comes from type index 2, NUMPAC 7 from the picked
            ' patient, and STATUS 1 from StatusOK.
            Assert.Equal({840, 3, 7, 1}, {CInt(.Fields("HORCOM").Value), CInt(.Fields("TIPCOM").Value), CInt(.Fields("NUMPAC").Value), CInt(.Fields("STATUS").Value)})
        End With
        Responder("Yes")
        Agenda.cmd_Excluir.PerformClick()
        Assert.Equal(0, Ler("select * from AgendaCompromissos").RecordCount)
        Agenda.Close()
    End Sub

    ''' <summary>A patient's whole name typed without the search books the appointment for that patient.</summary>
    <Fact>
    Public Sub Compromissos_NomeDigitadoGravaOPaciente()
        AbrirPrograma()
        Paciente(7, "JOAO PEREIRA", "1133334444")
        Abrir(Forms.frmMDI_Sistema.mnu_ArqAgeCom)
        Dim Agenda = Forms.frm_AgendaCompromissos
        Agenda.cal_DataAgenda.SetDate(Dia1)
        Clicar(Agenda.grd_Compromisso, 0)
        Agenda.cmd_Incluir.PerformClick()
        Dim Cad = Forms.frm_CadCompromissos
        ' The full registered name is typed without using the search; the save still stores that
        ' patient's number 7.
        Cad.txt_Paciente.Text = "JOAO PEREIRA"
        Cad.cmd_Salvar.PerformClick()
        Assert.False(Cad.Visible)
        Assert.Equal(7, CInt(Ler("select * from AgendaCompromissos").Fields("NUMPAC").Value))
        Agenda.Close()
    End Sub

    <Fact>
    Public Sub Recados_IncluiAdiaResolveEOMenuDeRecadoParaMedico()
        AbrirPrograma()
        Abrir(Forms.frmMDI_Sistema.mnu_ArqAgeRec)
        Dim Agenda = Forms.frm_AgendaRecados
        Agenda.cal_DataAgenda.SetDate(Dia1)
        Clicar(Agenda.grd_Recado, 0)
        Agenda.cmd_Incluir.PerformClick()
        Dim Cad = Forms.frm_CadRecados
        ' Opened from the notes agenda, the doctor combo stays hidden.
        Assert.False(Cad.cbo_MEDICO.Visible)
        Responder("OK")
        Cad.cmd_Salvar.PerformClick()
        ' Assert.Equal with a one-element array also proves that no other message was shown; the
        ' text ends with a space.
        Assert.Equal({"ATENÇÃO: Texto recado inválido "}, Mensagens)
        Cad.txt_Recado.Text = "LIGAR PARA O LABORATORIO"
        Cad.cmd_Salvar.PerformClick()
        Assert.False(Cad.Visible)
        Agenda.cmd_Atualiza.PerformClick()
        ' Columns 0 to 2 hold the sender (the logged-in user), the text and the status, empty
        ' while open.
        Assert.Equal({"SUPERVISOR", "LIGAR PARA O LABORATORIO", ""}, {Agenda.grd_Recado(0, 0).Value, Agenda.grd_Recado(1, 0).Value, Agenda.grd_Recado(2, 0).Value})

        ' Postponed to the next working day (Tuesday), where it is marked done.
        Clicar(Agenda.grd_Recado, 0)
        ' Adiar moves the note to the next working day: from Monday Dia1 to Tuesday Dia2, leaving
        ' Dia1's first row blank.
        Agenda.cmd_Adiar.PerformClick()
        Assert.Equal("", Agenda.grd_Recado(0, 0).Value)
        Agenda.cmd_Proximo.PerformClick()
        Assert.Equal("LIGAR PARA O LABORATORIO", Agenda.grd_Recado(1, 0).Value)
        Clicar(Agenda.grd_Recado, 0)
        Agenda.cmd_StatusOK.PerformClick()
        Agenda.Close()

        ' Utilitários/Cadastra recado p/Médico: today's note, the doctor chosen on the form.
        Abrir(Forms.frmMDI_Sistema.mnu_UtiRec)
        Cad = Forms.frm_CadRecados
        Assert.True(Cad.cbo_MEDICO.Visible)
        Assert.Equal("MEDICO", Cad.cbo_MEDICO.Text)
        Cad.txt_Recado.Text = "RETORNAR A LIGACAO DA FARMACIA"
        Cad.cmd_Salvar.PerformClick()
        ' Ordered by NUMAGE, so the postponed note comes first: DATREC is Dia2 after Adiar, while
        ' DATORI keeps the day it was entered (today), even though the agenda showed Dia1.
        With Ler("select * from AgendaRecados order by NUMAGE")
            Assert.Equal({Dia2, Today}, {CDate(.Fields("DATREC").Value), CDate(.Fields("DATORI").Value)})
            Assert.Equal({1, 1}, {CInt(.Fields("STATUS").Value), CInt(.Fields("MEDICO").Value)})
            .MoveNext()
            Assert.Equal(Today, CDate(.Fields("DATREC").Value))
            Assert.Equal({"RETORNAR A LIGACAO DA FARMACIA", "SUPERVISOR"}, {.Fields("TXTREC").Value, .Fields("DEEREC").Value})
            Assert.Equal(1, CInt(.Fields("MEDICO").Value))
            .MoveNext()
            ' EOF after the second row shows exactly two notes were stored.
            Assert.True(.EOF)
        End With
    End Sub

    ''' <summary>A message found by the search is the one selected, so Modificar opens it.</summary>
    <Fact>
    Public Sub Recados_LocalizarSelecionaORecadoAchado()
        AbrirPrograma()
        ' Inserted out of time order: 700 minutes (11:40) first, 600 minutes (10:00) second, so
        ' the first one found by the search is not the first row of the day.
        For Each Entrada In {(700, "SEGUNDO DO DIA"), (600, "PRIMEIRO DO DIA")}
            dbg_Sistema.Execute("insert into AgendaRecados (MEDICO, DATORI, DATREC, HORREC, DEEREC, TXTREC, STATUS) values (1, #" & Format(Dia1, "MM/dd/yyyy") & "#, #" & Format(Dia1, "MM/dd/yyyy") & "#, " & Entrada.Item1 & ", 'SUPERVISOR', '" & Entrada.Item2 & "', 0)")
        Next
        Abrir(Forms.frmMDI_Sistema.mnu_ArqAgeRec)
        Dim Agenda = Forms.frm_AgendaRecados
        ' The calendar is on Dia2, so both notes are off screen and only the search can bring them
        ' up.
        Agenda.cal_DataAgenda.SetDate(Dia2)
        Dim Achados = Escolher()
        Agenda.cmd_Localizar.PerformClick()
        Assert.StartsWith("SEGUNDO DO DIA", Achados(0))
        ' After the search the grid shows Dia1 in time order, so the note that was found sits in
        ' row 1, not row 0.
        Assert.Equal({"PRIMEIRO DO DIA", "SEGUNDO DO DIA"}, {Agenda.grd_Recado(1, 0).Value, Agenda.grd_Recado(1, 1).Value})
        ' Modificar opens the found note, which shows that the search moved the selection to its
        ' row.
        Agenda.cmd_Modificar.PerformClick()
        Assert.Equal("SEGUNDO DO DIA", Forms.frm_CadRecados.txt_Recado.Text)
        ' Cancelar asks for confirmation, answered Yes, so the window closes without saving.
        Responder("Yes")
        Forms.frm_CadRecados.cmd_Cancelar.PerformClick()
        Agenda.Close()
    End Sub

    ''' <summary>A waiting-list entry typed on frm_CadEspera (type 1a.vez, a name not registered).</summary>
    Private Shared Sub Esperar(Lista As frm_AgendaEspera, Dia As Date, Nome As String)
        ' Clicks the first row whose name column is empty; a list with no such row gives -1 and
        ' Clicar throws.
        Clicar(Lista.grd_Consultas, Linha(Lista.grd_Consultas, 1, ""))
        Lista.cmd_Incluir.PerformClick()
        Dim Cad = Forms.frm_CadEspera
        Cad.txt_Data.Value = Dia
        Cad.txt_Paciente.Text = Nome
        Cad.txt_Telefone.Text = "1144445555"
        Cad.cmd_Salvar.PerformClick()
        ' The list only shows the new entry after its Activated event runs, as it would when the
        ' edit window above it closes.
        Ativar(Lista)
    End Sub

    <Fact>
    Public Sub Espera_ListaPorDataCadastraOPacienteEAgendaAConsulta()
        AbrirPrograma()
        Abrir(Forms.frmMDI_Sistema.mnu_ArqAgeEsp)
        Dim Lista = Forms.frm_AgendaEspera
        ' Incluir is clicked with no row selected; the first save, without a name, is refused.
        Lista.cmd_Incluir.PerformClick()
        Responder("OK")
        Forms.frm_CadEspera.cmd_Salvar.PerformClick()
        Assert.Equal({"ATENÇÃO: Nome paciente inválido !"}, Mensagens)
        Forms.frm_CadEspera.txt_Paciente.Text = "ANA COSTA"
        Forms.frm_CadEspera.txt_Data.Value = Dia2
        Forms.frm_CadEspera.txt_Telefone.Text = "1144445555"
        Forms.frm_CadEspera.cmd_Salvar.PerformClick()
        Esperar(Lista, Dia1, "BRUNO LIMA")
        Esperar(Lista, Dia2, "CARLA DIAS")
        With Lista.grd_Consultas
            ' The list is ordered by date, so BRUNO LIMA (Dia1) comes first, and within Dia2 ANA
            ' COSTA, entered before CARLA DIAS, comes before her.
            Assert.Equal({"BRUNO LIMA", "ANA COSTA", "CARLA DIAS"}, {.Item(2, 0).Value, .Item(2, 1).Value, .Item(2, 2).Value})
            Assert.Equal(Dia1, CDate(.Item(0, 0).Value))
        End With
        ' The entry found by the search (the first by number: ANA COSTA) is the one Modificar opens.
        Clicar(Lista.grd_Consultas, 2)
        Escolher()
        Lista.cmd_Localizar.PerformClick()
        Lista.cmd_Modificar.PerformClick()
        Assert.Equal("ANA COSTA", Forms.frm_CadEspera.txt_Paciente.Text)
        Responder("Yes")
        Forms.frm_CadEspera.cmd_Cancelar.PerformClick()
        Ativar(Lista)

        ' ANA COSTA becomes a registered patient, then gets her appointment.
        Clicar(Lista.grd_Consultas, 1)
        ' Registering the waiting entry as a patient puts the new patient's number in column 6;
        ' the row is clicked again so the form reads the updated entry before the checks and the
        ' booking.
        Lista.cmd_Cadastrar.PerformClick()
        Clicar(Lista.grd_Consultas, 1)
        Assert.NotEqual("0", CStr(Lista.grd_Consultas.Item(6, 1).Value))
        Assert.True(Lista.cmd_Prontuario.Enabled)
        ' Agendar opens frm_CadConsultas already filled with the entry's name and phone; only the
        ' type is chosen before saving.
        Lista.cmd_Agendar.PerformClick()
        Dim Cad = Forms.frm_CadConsultas
        Assert.Equal({"ANA COSTA", "1144445555"}, {Cad.txt_Paciente.Text, Cad.txt_Telefone.Text})
        Cad.cbo_Tipo.SelectedIndex = 1
        Cad.cmd_Salvar.PerformClick()
        With Ler("select * from AgendaConsultas")
            ' DATCON plus HORCON minutes must give noon on Dia2, that is HORCON 720; both sides
            ' are compared as strings.
            Assert.Equal({"ANA COSTA", Dia2.AddHours(12).ToString()}, {.Fields("NOMPAC").Value, CDate(.Fields("DATCON").Value).AddMinutes(.Fields("HORCON").Value).ToString()})
            ' TIPCON 2 comes from type index 1, the same shift by one as the appointment types.
            Assert.Equal({1, 2}, {CInt(.Fields("MEDICO").Value), CInt(.Fields("TIPCON").Value)})
            Assert.Equal(CInt(Lista.grd_Consultas.Item(6, 1).Value), CInt(.Fields("NUMPAC").Value))
        End With
        ' The first waiting entry by NUMESP, ANA COSTA's, keeps TIPCON 1, so booking with type 2
        ' did not change the waiting list's type.
        With Ler("select * from AgendaEspera order by NUMESP")
            Assert.Equal({1, 1}, {CInt(.Fields("MEDICO").Value), CInt(.Fields("TIPCON").Value)})
        End With
    End Sub

    ''' <summary>A user added in Arquivos/Usuários/Manutenção (group 2: secretary).</summary>
    Private Shared Sub NovoUsuario(Nome As String, SenhaNova As String, Grupo As Integer)
        Abrir(Forms.frmMDI_Sistema.mnu_ArqUsuMan)
        With Forms.frm_Usuarios
            .cmd_Incluir.PerformClick()
            ' The group is chosen by its index in the combo; the window is closed at the end so
            ' the next menu click opens it fresh.
            .cbo_GRPUSU.SelectedIndex = Grupo
            .txt_NOMUSU.Text = Nome
            .txt_SENUSU.Text = SenhaNova
            .cmd_Salvar.PerformClick()
            .Close()
        End With
    End Sub

    <Fact>
    Public Sub Secretarias_IncluiParaASecretariaAdiaEResolve()
        AbrirPrograma()
        NovoUsuario("ANA", "12345", 2)
        Abrir(Forms.frmMDI_Sistema.mnu_ArqAgeSec)
        Dim Agenda = Forms.frm_AgendaSecretaria
        Agenda.cal_DataAgenda.SetDate(Dia1)
        Clicar(Agenda.grd_Recado, 0)
        Agenda.cmd_Incluir.PerformClick()
        Dim Cad = Forms.frm_CadAgSecretaria
        ' The recipient combo preselects ANA, the user just added.
        Assert.Equal("ANA", Cad.cbo_Para.Text)
        Responder("OK")
        Cad.cmd_Salvar.PerformClick()
        ' Like the other notes, an empty text is refused with the form's message, and nothing else
        ' is shown.
        Assert.Equal({"ATENÇÃO: Texto recado/compromisso inválido "}, Mensagens)
        Cad.txt_Recado.Text = "CONFIRMAR AS CONSULTAS DE AMANHA"
        Cad.cmd_Salvar.PerformClick()
        Agenda.cmd_Atualiza.PerformClick()
        With Agenda.grd_Recado
            ' Columns 0 to 3 hold the sender, the recipient, the text and the status.
            Assert.Equal({"SUPERVISOR", "ANA", "CONFIRMAR AS CONSULTAS DE AMANHA", ""}, {.Item(0, 0).Value, .Item(1, 0).Value, .Item(2, 0).Value, .Item(3, 0).Value})
        End With
        Clicar(Agenda.grd_Recado, 0)
        Agenda.cmd_Adiar.PerformClick()
        Assert.Equal("", Agenda.grd_Recado.Item(0, 0).Value)
        Agenda.cmd_Proximo.PerformClick()
        Clicar(Agenda.grd_Recado, 0)
        Agenda.cmd_StatusOK.PerformClick()
        Assert.Equal("OK", Agenda.grd_Recado.Item(3, 0).Value)
        With Ler("select * from AgendaSecretaria")
            ' After Adiar, DATAGE is Dia2, while DATORI keeps the day it was entered, today;
            ' STATUS is compared through CStr.
            Assert.Equal({Dia2, Today}, {CDate(.Fields("DATAGE").Value), CDate(.Fields("DATORI").Value)})
            Assert.Equal({"SUPERVISOR", "ANA", "1"}, {.Fields("DEEAGE").Value, .Fields("PARAGE").Value, CStr(.Fields("STATUS").Value)})
        End With
    End Sub

    ''' <summary>A message found by the search is the one selected, so Modificar opens it.</summary>
    <Fact>
    Public Sub Secretarias_LocalizarSelecionaORecadoAchado()
        AbrirPrograma()
        NovoUsuario("ANA", "12345", 2)
        ' As in Recados_LocalizarSelecionaORecadoAchado, the 11:40 entry (700) is inserted before
        ' the 10:00 one (600), so the entry found sits in row 1 of Dia1.
        For Each Entrada In {(700, "ARQUIVAR OS EXAMES"), (600, "LIGAR PARA O HOSPITAL")}
            dbg_Sistema.Execute("insert into AgendaSecretaria (DATAGE, DATORI, HORAGE, DEEAGE, PARAGE, TXTAGE, STATUS) values (#" & Format(Dia1, "MM/dd/yyyy") & "#, #" & Format(Dia1, "MM/dd/yyyy") & "#, " & Entrada.Item1 & ", 'SUPERVISOR', 'ANA', '" & Entrada.Item2 & "', 0)")
        Next
        Abrir(Forms.frmMDI_Sistema.mnu_ArqAgeSec)
        Dim Agenda = Forms.frm_AgendaSecretaria
        Agenda.cal_DataAgenda.SetDate(Dia2)
        Dim Achados = Escolher()
        Agenda.cmd_Localizar.PerformClick()
        Assert.StartsWith("ARQUIVAR OS EXAMES", Achados(0))
        Assert.Equal({"LIGAR PARA O HOSPITAL", "ARQUIVAR OS EXAMES"}, {Agenda.grd_Recado.Item(2, 0).Value, Agenda.grd_Recado.Item(2, 1).Value})
        Agenda.cmd_Modificar.PerformClick()
        Assert.Equal("ARQUIVAR OS EXAMES", Forms.frm_CadAgSecretaria.txt_Recado.Text)
        Responder("Yes")
        Forms.frm_CadAgSecretaria.cmd_Cancelar.PerformClick()
        Agenda.Close()
    End Sub

    <Fact>
    Public Sub Mensagem_DeixadaParaUmUsuarioApareceParaEle()
        AbrirPrograma()
        NovoUsuario("ANA", "12345", 2)
        Abrir(Forms.frmMDI_Sistema.mnu_UtiMen)
        Dim Janela = Forms.frm_Mensagem
        ' The recipient list holds exactly ANA; SUPERVISOR, the sender, is not offered.
        Assert.Equal({"ANA"}, Janela.lbo_Usuarios.Items.Cast(Of Object).Select(Function(I) I.ToString()))
        Responder("OK")
        Janela.cmd_Enviar.PerformClick()
        ' Sending with no text is refused with a single message.
        Assert.Equal({"ATENÇÃO: Nenhuma mensagem descrita, escreva a mensagem !"}, Mensagens)
        Janela.txt_TXTMSG.Text = "A PACIENTE DAS 10H DESMARCOU"
        Janela.lbo_Usuarios.SetItemChecked(0, True)
        Janela.cmd_Enviar.PerformClick()
        ' A message with text and a checked recipient is sent, and the window closes.
        Assert.False(Janela.Visible)

        ' The main window's timer shows nothing to the sender, then shows it to ANA once she logs in.
        Dim Relogio = Forms.frmMDI_Sistema.tim_TimerMensagem
        ' OnTick is protected, so it is invoked by reflection to run the main window's message
        ' timer at once instead of waiting for its interval.
        Dim Tique = GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' No answer is given and Mensagens stays empty, which shows that the tick shows nothing to
        ' SUPERVISOR, who is not the recipient.
        Responder()
        Tique.Invoke(Relogio, {EventArgs.Empty})
        Assert.Empty(Mensagens)
        ' Trocar Usuário
        Usuario = "ANA" : Senha = "12345" : Logar = True
        Responder()
        Abrir(Forms.frmMDI_Sistema.mnu_ArqUsuUsu)
        Assert.Equal("ANA", vag_NOMUSU)
        Responder("OK")
        ' The same tick now shows exactly one message to ANA, in the form "MENSAGEM DO(a) sender
        ' (dd/MM/yy-…): text".
        Tique.Invoke(Relogio, {EventArgs.Empty})
        Assert.Single(Mensagens)
        Assert.StartsWith("MENSAGEM DO(a) SUPERVISOR (" & Format(Today, "dd/MM/yy") & "-", Mensagens(0))
        Assert.EndsWith("): A PACIENTE DAS 10H DESMARCOU", Mensagens(0))
        ' OK deletes it, so it shows only once.
        Assert.True(Ler("select * from Mensagens").EOF)
    End Sub

    <Fact>
    Public Sub Telefonica_IncluiContatosNavegaEEnviaEmail()
        Dim Correio = Path.Combine(Path.GetTempPath(), "raltaza-agenda-correio")
        If Directory.Exists(Correio) Then Directory.Delete(Correio, True)
        Environment.SetEnvironmentVariable("RALTAZA_CORREIO", Correio)
        AbrirPrograma()
        Abrir(Forms.frmMDI_Sistema.mnu_ArqAgeTel)
        Dim Agenda = Forms.frm_AgendaTelefonica
        Agenda.cmd_Incluir.PerformClick()
        ' The first phone-book entry gets number 1.
        Assert.Equal("1", Agenda.txt_NUMAGT.Text)
        Responder("OK")
        Agenda.cmd_Salvar.PerformClick()
        Assert.Equal({"ATENÇÃO: Nome inválido !"}, Mensagens)
        Agenda.txt_NOMAGT.Text = "LABORATORIO CENTRAL"
        Agenda.txt_TE1AGT.Text = "1130304040"
        Agenda.txt_EMAAGT.Text = "lab@central.example"
        Agenda.cmd_Salvar.PerformClick()
        Agenda.cmd_Incluir.PerformClick()
        Agenda.txt_NOMAGT.Text = "FARMACIA BOA SAUDE"
        ' Index 1 of the doctor combo is "MEDICO", as read back below; the second contact has no
        ' phone or e-mail.
        Agenda.cbo_MEDAGT.SelectedIndex = 1
        Agenda.cmd_Salvar.PerformClick()
        ' Primeiro and Proximo move through the contacts in number order, 1 then 2.
        Agenda.cmd_Primeiro.PerformClick()
        Assert.Equal("LABORATORIO CENTRAL", Agenda.txt_NOMAGT.Text)
        Agenda.cmd_Proximo.PerformClick()
        Assert.Equal({"2", "FARMACIA BOA SAUDE", "MEDICO"}, {Agenda.txt_NUMAGT.Text, Agenda.txt_NOMAGT.Text, Agenda.cbo_MEDAGT.Text})

        Agenda.cmd_Primeiro.PerformClick()
        Assert.True(Agenda.cmd_Email.Enabled)
        ' Two message boxes open during the send, each answered OK; the last one reports success.
        Responder("OK", "OK")
        Agenda.cmd_Email.PerformClick()
        Assert.Equal("ATENÇÃO: Envio do e-mail realizado com sucesso !", Mensagens.Last())
        Dim Eml = File.ReadAllText(Directory.GetFiles(Correio, "*.eml").Single())
        Assert.Contains("To: lab@central.example", Eml)
        Assert.Contains("Subject: Aviso", Eml)
        Dim Corpo = Eml.Substring(Eml.IndexOf("base64") + 6).Split({"--"}, StringSplitOptions.None)(0)
        ' Trim drops the surrounding line breaks, and Convert.FromBase64String skips the breaks
        ' inside the block.
        Assert.StartsWith("Prezado(a) LABORATORIO CENTRAL,", Text.Encoding.UTF8.GetString(Convert.FromBase64String(Corpo.Trim())))
        Agenda.Close()
    End Sub

    ''' <summary>A booking stored as frm_CadConsultas stores one (HORCON in minutes).</summary>
    Private Shared Sub Consulta(Medico As Integer, Dia As Date, Minutos As Integer, Tipo As Integer, Nome As String)
        ' HORCON counts minutes from midnight; NUMPAC 0 marks a name that is not registered, and
        ' STATUS 0 an open booking.
        dbg_Sistema.Execute("insert into AgendaConsultas (MEDICO, DATCON, HORCON, TIPCON, MODCON, NUMPAC, NOMPAC, TELPAC, CONNUM, EMAPAC, OBSCON, STATUS) values (" &
                            Medico & ", #" & Format(Dia, "MM/dd/yyyy") & "#, " & Minutos & ", " & Tipo & ", 0, 0, '" & Nome & "', '', -1, '', '', 0)")
    End Sub

    ''' <summary>
    ''' The day of one doctor: bookings of another day or of another doctor (a second doctor's rows,
    ''' as a licence for more doctors keeps them) stay out; a booking on a slot takes its place, a
    ''' second one at the same time is listed too (nothing refuses a time already taken), one off
    ''' the slots sits between them; a blocked slot offers no change and the search leaves it out.
    ''' </summary>
    <Fact>
    Public Sub Consultas_DiaMedicoHorariosEBloqueio()
        AbrirPrograma()
        ' 480 minutes is 08:00 and 490 is 08:10: two bookings on the 08:00 slot and one off the
        ' half-hour grid.
        Consulta(1, Dia1, 480, 1, "MARIA SILVA")
        Consulta(1, Dia1, 480, 2, "JOSE SOUZA")
        Consulta(1, Dia1, 490, 5, "PEDRO ALVES")
        Consulta(1, Dia2, 480, 1, "OUTRO DIA")
        Consulta(2, Dia1, 540, 1, "OUTRO MEDICO")
        Abrir(Forms.frmMDI_Sistema.mnu_ArqAgeCon)
        Dim Agenda = Forms.frm_AgendaConsultas
        Agenda.cal_DataAgenda.SetDate(Dia1)
        Dim Grade = Agenda.grd_Consulta
        Assert.Equal({"08:00 MARIA SILVA", "08:00 JOSE SOUZA", "08:10 PEDRO ALVES", "08:30 ", "09:00 "},
                     Enumerable.Range(0, 5).Select(Function(L) Grade.Item(0, L).Value & " " & Grade.Item(3, L).Value))
        ' 08:00 to 18:00 every 30 minutes: 21 slots, one taken, plus the three bookings and three blank rows.
        Assert.Equal(20 + 3 + 3, Grade.RowCount)
        Assert.Equal(-1, Linha(Grade, 3, "OUTRO MEDICO"))

        ' Row 3 is the free 08:30 slot; Bloquear asks for confirmation, answered Yes, and the slot
        ' then shows "Bloqueado." in column 1.
        Clicar(Grade, 3)
        Responder("Yes")
        Agenda.cmd_Bloquear.PerformClick()
        Assert.Equal({"08:30", "Bloqueado."}, {Grade.Item(0, 3).Value, Grade.Item(1, 3).Value})
        Clicar(Grade, 3)
        ' A blocked slot can be deleted but not modified.
        Assert.False(Agenda.cmd_Modificar.Enabled)
        Assert.True(Agenda.cmd_Excluir.Enabled)

        Dim Achadas = Escolher()
        Agenda.cmd_Localizar.PerformClick()
        ' Each listed row begins with the name, followed by two spaces; the search lists the
        ' bookings in name order, includes the other day's booking, and leaves out the other
        ' doctor's booking and the blocked slot.
        Assert.Equal({"JOSE SOUZA", "MARIA SILVA", "OUTRO DIA", "PEDRO ALVES"}, Achadas.Select(Function(A) A.Split({"  "}, StringSplitOptions.None)(0)))
        Agenda.Close()
    End Sub

    ''' <summary>
    ''' FiltroDat and the doctor filter of Compromissos and Recados: the day's entries of the doctor
    ''' and those of the whole practice (MEDICO 0) show; another day's or another doctor's do not.
    ''' </summary>
    <Fact>
    Public Sub CompromissosERecados_FiltrosDoDiaEDoMedico()
        AbrirPrograma()
        ' Each tuple gives the doctor (0 for the whole practice), the day and the text, and is
        ' written to both tables at 600 minutes (10:00).
        For Each Entrada In {(1, Dia1, "DO MEDICO"), (0, Dia1, "DO CONSULTORIO"), (2, Dia1, "DE OUTRO MEDICO"), (1, Dia2, "DE OUTRO DIA")}
            dbg_Sistema.Execute("insert into AgendaCompromissos (MEDICO, DATCOM, HORCOM, TIPCOM, NUMPAC, DETCOM, STATUS) values (" & Entrada.Item1 & ", #" & Format(Entrada.Item2, "MM/dd/yyyy") & "#, 600, 1, 0, '" & Entrada.Item3 & "', 0)")
            dbg_Sistema.Execute("insert into AgendaRecados (MEDICO, DATORI, DATREC, HORREC, DEEREC, TXTREC, STATUS) values (" & Entrada.Item1 & ", #" & Format(Entrada.Item2, "MM/dd/yyyy") & "#, #" & Format(Entrada.Item2, "MM/dd/yyyy") & "#, 600, 'SUPERVISOR', '" & Entrada.Item3 & "', 0)")
        Next
        Abrir(Forms.frmMDI_Sistema.mnu_ArqAgeCom)
        Forms.frm_AgendaCompromissos.cal_DataAgenda.SetDate(Dia1)
        With Forms.frm_AgendaCompromissos.grd_Compromisso
            ' The blank third row shows that exactly two entries pass the filter: the doctor's and
            ' the practice's, in the order they were inserted.
            Assert.Equal({"DO MEDICO", "DO CONSULTORIO", ""}, {.Item(5, 0).Value, .Item(5, 1).Value, .Item(5, 2).Value})
        End With
        Abrir(Forms.frmMDI_Sistema.mnu_ArqAgeRec)
        Forms.frm_AgendaRecados.cal_DataAgenda.SetDate(Dia1)
        With Forms.frm_AgendaRecados.grd_Recado
            Assert.Equal({"DO MEDICO", "DO CONSULTORIO", ""}, {.Item(1, 0).Value, .Item(1, 1).Value, .Item(1, 2).Value})
        End With
    End Sub

End Class
