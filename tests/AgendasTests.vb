''' <summary>The agendas (Arquivos/Agendas), the messages between users and the rules they rest on.</summary>
<Collection("Programa")>
Public Class AgendasTests
    Implements IDisposable

    ' Two working days of the demo doctor (Monday and Tuesday: 08:00 to 18:00 every 30 minutes).
    Private ReadOnly Dia1 As Date = #3/11/2030#, Dia2 As Date = #3/12/2030#

    ''' <summary>
    ''' Each test starts its own program: the windows a former test left are disposed (no closing
    ''' events), so AbrirPrograma runs the main window's Load and the login again. An exception
    ''' a window's event lets out (which Mono's default handler answers by closing the program)
    ''' is kept and fails the test.
    ''' </summary>
    Public Sub New()
        Forms.frmMDI_Sistema = Nothing
        For Each Janela As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList()
            Janela.Dispose()
        Next
        Forms.frm_Acesso = Nothing
        AddHandler System.Windows.Forms.Application.ThreadException, AddressOf Falha
    End Sub

    Private ReadOnly Falhas As New List(Of Exception)

    Private Sub Falha(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Falhas.Add(e.Exception)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler System.Windows.Forms.Application.ThreadException, AddressOf Falha
        Usuario = "SUPERVISOR"
        Assert.Empty(Falhas)
    End Sub

    ''' <summary>A click on a grid row, through the form's own Click handler.</summary>
    Private Shared Sub Clicar(Grade As DataGridView, Linha As Integer)
        Grade.CurrentCell = Grade.Item(0, Linha)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grade, {EventArgs.Empty})
    End Sub

    Private Shared Function Linha(Grade As DataGridView, Coluna As Integer, Texto As String) As Integer
        For L = 0 To Grade.RowCount - 1
            If Trim(CStr(Grade.Item(Coluna, L).Value)) = Texto Then Return L
        Next
        Return -1
    End Function

    ''' <summary>A menu item clicked; the events its window raises when shown (Activated) run.</summary>
    Private Shared Sub Abrir(Item As ToolStripMenuItem)
        Item.PerformClick()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>The rows of a table, read from the database file as the next start reads them.</summary>
    Private Shared Function Ler(Sql As String) As DAO.Recordset
        Return dbg_Sistema.OpenRecordset(Sql, DAO.RecordsetTypeEnum.dbOpenSnapshot)
    End Function

    ''' <summary>A patient registered for the demo doctor, as frm_Pacientes stores one.</summary>
    Private Shared Sub Paciente(Num As Integer, Nome As String, Telefone As String)
        dbg_Sistema.Execute("insert into Pacientes (NUMPAC, DTCPAC, MEDICO, NOMPAC, TE1PAC, NUMCON, EMAPAC) values (" & Num & ", #1/2/2030#, 1, '" & Nome & "', '" & Telefone & "', 1, '')")
    End Sub

    ''' <summary>Answers the next search window (frm_Localizar) with its first row and Exibir.</summary>
    Private Shared Sub Escolher()
        Dim Relogio As New Timer With {.Interval = 50}
        AddHandler Relogio.Tick,
            Sub()
                Dim Busca = System.Windows.Forms.Application.OpenForms.OfType(Of frm_Localizar)().FirstOrDefault(Function(F) F.Visible)
                If Busca Is Nothing OrElse Busca.lst_Procura.Items.Count = 0 Then Exit Sub
                Relogio.Stop()
                Busca.lst_Procura.SelectedIndex = 0
                Busca.cmd_Exibir.PerformClick()
            End Sub
        Relogio.Start()
    End Sub

    <Fact>
    Public Sub Consultas_MarcaMoveAtendeECancela()
        AbrirPrograma()
        Abrir(Forms.frmMDI_Sistema.mnu_ArqAgeCon)
        Dim Agenda = Forms.frm_AgendaConsultas
        Agenda.cal_DataAgenda.SetDate(Dia1)
        Assert.Equal("08:00", Agenda.grd_Consulta.Item(0, 0).Value)

        ' Book the free 08:00 slot: an empty patient is refused with the form's own message.
        Clicar(Agenda.grd_Consulta, 0)
        Agenda.cmd_Incluir.PerformClick()
        Dim Cad = Forms.frm_CadConsultas
        Responder("OK")
        Cad.cmd_Salvar.PerformClick()
        Assert.Contains("ATENÇÃO: Nome paciente inválido !", Mensagens)
        Assert.True(Cad.Visible)
        Cad.txt_Paciente.Text = "MARIA SILVA"
        Cad.txt_Telefone.Text = "11999998888"
        Cad.cmd_Salvar.PerformClick()
        Assert.False(Cad.Visible)
        Agenda.cmd_Atualiza.PerformClick()
        Dim L = Linha(Agenda.grd_Consulta, 3, "MARIA SILVA")
        Assert.Equal("08:00", Agenda.grd_Consulta.Item(0, L).Value)

        ' Move it to 10:30 of the next day.
        Clicar(Agenda.grd_Consulta, L)
        Agenda.cmd_Modificar.PerformClick()
        Cad = Forms.frm_CadConsultas
        Assert.Equal("MARIA SILVA", Cad.txt_Paciente.Text)
        Cad.txt_Data.Value = Dia2
        Cad.txt_Hora.Value = Dia2.AddHours(10.5)
        Cad.cmd_Salvar.PerformClick()
        Agenda.cmd_Atualiza.PerformClick()
        Assert.Equal(-1, Linha(Agenda.grd_Consulta, 3, "MARIA SILVA"))
        Agenda.cmd_Proximo.PerformClick()
        L = Linha(Agenda.grd_Consulta, 3, "MARIA SILVA")
        Assert.Equal("10:30", Agenda.grd_Consulta.Item(0, L).Value)

        ' Attendance, then cancellation, then the booking is deleted.
        Clicar(Agenda.grd_Consulta, L)
        Agenda.cmd_StatusOK.PerformClick()
        Assert.Equal("OK", Agenda.grd_Consulta.Item(6, L).Value)
        With Ler("select * from AgendaConsultas")
            Assert.Equal(1, .RecordCount)
            Assert.Equal(630, CInt(.Fields("HORCON").Value))
            Assert.Equal(Dia2, CDate(.Fields("DATCON").Value).Date)
            Assert.Equal(1, CInt(.Fields("STATUS").Value))
            Assert.False(IsDBNull(.Fields("HOKAGC").Value))
        End With
        Agenda.cmd_StatusCC.PerformClick()
        Assert.Equal("CC", Agenda.grd_Consulta.Item(6, L).Value)
        Responder("Yes")
        Agenda.cmd_Excluir.PerformClick()
        Assert.Equal(-1, Linha(Agenda.grd_Consulta, 3, "MARIA SILVA"))
        Assert.Equal(0, Ler("select * from AgendaConsultas").RecordCount)
        Agenda.Close()
    End Sub



End Class
