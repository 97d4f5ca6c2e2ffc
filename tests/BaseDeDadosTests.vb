''' <summary>The database rules the jobs rest on (DAO over the .MDB files), through the program's own functions.</summary>
<Collection("Programa")>
Public Class BaseDeDadosTests

    Public Sub New()
        Fechar()
    End Sub

    ''' <summary>The rows of a table in the database file itself, read through a connection of its own.</summary>
    Private Function NoArquivo(Tabela As String, Criterio As String) As Integer
        Dim Bd = DAODBEngine_definst.OpenDatabase(Path.Combine(Pasta, "siscon.mdb"))
        Dim Linhas = Bd.OpenRecordset("select * from " & Tabela & " where " & Criterio)
        If Not Linhas.EOF Then Linhas.MoveLast()
        NoArquivo = Linhas.RecordCount
        Bd.Close()
    End Function

    <Fact>
    Public Sub Usuarios_SeekPeloIndiceEEditChegamAoArquivo()
        Iniciar()
        mdg_UsuarioLogar("SUPERVISOR", True)
        Assert.Equal(1, NoArquivo("Usuarios", "NOMUSU = 'SUPERVISOR' and LOGUSU <> 0"))
        dbg_Sistema.Close()
        Assert.True(mdg_AbrirBDSistema())
        Assert.True(mdg_VerificaSeUsuarioEstaLogado("SUPERVISOR"))
        ' An unknown name: NoMatch.
        Assert.False(mdg_VerificaSeUsuarioEstaLogado("NINGUEM"))
    End Sub

    ''' <summary>A message sent is a new row in the file, which its reader's OK deletes.</summary>
    <Fact>
    Public Sub Mensagens_EnviadaChegaAoArquivoELidaEApagada()
        AbrirPrograma()
        dbg_Sistema.Execute("insert into Usuarios (NOMUSU, LOGUSU) values ('ANA', 0)")
        mdg_LerFormulario(Forms.frm_Mensagem, 0, 9)
        Forms.frm_Mensagem.txt_TXTMSG.Text = "Retornar a ligação"
        Forms.frm_Mensagem.lbo_Usuarios.SetItemChecked(0, True)
        Forms.frm_Mensagem.cmd_Enviar.PerformClick()
        Assert.Equal(1, NoArquivo("Mensagens", "REMMSG = 'SUPERVISOR' and DESMSG = 'ANA'"))
        ' ANA's station shows her message.
        vag_NOMUSU = "ANA"
        Responder("OK")
        mdg_VerificaMensagem()
        Assert.Contains(Mensagens, Function(M) M.StartsWith("MENSAGEM DO(a) SUPERVISOR") AndAlso M.EndsWith("Retornar a ligação"))
        Assert.Equal(0, NoArquivo("Mensagens", "true"))
    End Sub

    ''' <summary>A patient's histories of a period: the period is compared as
    ''' CLng(Year &amp; Format(Month, '00') &amp; Format(Day, '00')), both ends included, newest first.</summary>
    <Fact>
    Public Sub Historicos_DoPeriodoPorAnoMesEDia()
        Iniciar()
        For Each Dia In {"2024-03-14", "2024-03-15", "2024-04-30", "2024-05-01"}
            dbg_Sistema.Execute("insert into Historicos (NUMPAC, DATHIS, MEDICO, TI1PRO) values (7, #" & Dia & "#, 1, 1)")
        Next
        Dim Lista As String = mdg_ListaHistoricos(7, #3/15/2024#, #4/30/2024#)
        Assert.DoesNotContain("14/03/24", Lista)
        Assert.DoesNotContain("01/05/24", Lista)
        Assert.InRange(Lista.IndexOf("Data: 30/04/24"), 0, Lista.IndexOf("Data: 15/03/24"))
    End Sub

    ''' <summary>The booking form finds a first-visit patient already registered by trim(NOMPAC) in a
    ''' "select top 1" query, and fills a returning patient's data.</summary>
    <Fact>
    Public Sub Consultas_PacienteAchadoPeloNomeComTopETrim()
        AbrirPrograma()
        dbg_Sistema.Execute("insert into Pacientes (NUMPAC, NOMPAC, MEDICO, TE1PAC, NUMCON, EMAPAC) values " &
                            "(5, 'JOSE SILVA  ', 1, '5555-0101', 0, ''), (6, 'ANA LIMA', 1, '5555-0202', 0, 'ana@example.com')")
        Forms.frm_AgendaConsultas.Show()
        Forms.frm_AgendaConsultas.EditarIncluirCadastro()
        Responder()
        Assert.False(Forms.frm_CadConsultas.VerificaPaciente("JOSE SILVA"))
        Assert.Contains(Mensagens, Function(M) M.Contains("Paciente já cadastrado"))
        Assert.True(Forms.frm_CadConsultas.VerificaPaciente("MARIA NOVA"))
        ' Tipo "Retorno": the registered patient's phone and e-mail come from the register.
        Forms.frm_CadConsultas.cbo_Tipo.SelectedIndex = 1
        Assert.True(Forms.frm_CadConsultas.VerificaPaciente(" ANA LIMA "))
        Assert.Equal("5555-0202", Forms.frm_CadConsultas.txt_Telefone.Text)
        Assert.Equal("ana@example.com", Forms.frm_CadConsultas.txt_Email.Text)
        Responder("No", "No")
        Forms.frm_CadConsultas.Close()
        Forms.frm_AgendaConsultas.Close()
    End Sub

    ''' <summary>The survey's history expressions are Like '*...*' clauses: any case, anywhere in the
    ''' text; a patient is listed once.</summary>
    <Fact>
    Public Sub Levantamento_ExpressaoDoHistoricoComCuringas()
        AbrirPrograma()
        dbg_Sistema.Execute("insert into Pacientes (NUMPAC, NOMPAC, MEDICO, DTNPAC) values (1, 'ANA', 1, #1980-01-01#), (2, 'BIA', 1, #1990-01-01#)")
        dbg_Sistema.Execute("insert into Historicos (NUMPAC, DATHIS, MEDICO, TXTHIS) values (1, #2024-03-14#, 1, 'Queixa de Dor de cabeça'), " &
                            "(1, #2024-04-14#, 1, 'Sem dor'), (2, #2024-03-14#, 1, 'Febre')")
        mdg_LerFormulario(Forms.frm_LevEstatisticos, 0, 9)
        Forms.frm_LevEstatisticos.txt_Historico.Text = "DOR"
        Forms.frm_LevEstatisticos.cmd_Processar.PerformClick()
        Dim Lista = Forms.frm_ResultadoLevantamento.lst_Procura.Items.Cast(Of Object).Select(Function(I) I.ToString()).ToList()
        Assert.Equal({"ANA [1]"}, Lista)
        Forms.frm_ResultadoLevantamento.Close()
        Forms.frm_LevEstatisticos.Close()
    End Sub

    ''' <summary>The agenda lists the day's appointments by str(DATCOM) = the calendar's date.</summary>
    <Fact>
    Public Sub Compromissos_DoDiaPelaDataComoTexto()
        AbrirPrograma()
        dbg_Sistema.Execute("insert into AgendaCompromissos (MEDICO, DATCOM, HORCOM, DETCOM) values (1, '" & Today.AddDays(-1).ToString("yyyy-MM-dd") & "', 600, 'Ontem'), " &
                            "(1, '" & Today.ToString("yyyy-MM-dd") & "', 660, 'Hoje')")
        mdg_LerFormulario(Forms.frm_AgendaCompromissos, 0, 9)
        System.Windows.Forms.Application.DoEvents()
        Dim Detalhes = Forms.frm_AgendaCompromissos.grd_Compromisso.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells(5).Value)).Where(Function(D) D <> "")
        Assert.Equal({"Hoje"}, Detalhes)
        Forms.frm_AgendaCompromissos.Close()
    End Sub

    ''' <summary>Compacting (Utilitários, Compacta BD) replaces both files by their compacted copies,
    ''' with their rows.</summary>
    <Fact>
    Public Sub Compactar_ManterAsLinhas()
        Iniciar()
        dbg_Sistema.Execute("insert into Pacientes (NUMPAC, NOMPAC) values (9, 'PACIENTE NOVE')")
        mdg_FecharBD()
        Responder("Yes")
        mdg_CompactarBancoDeDados()
        Assert.Contains(Mensagens, Function(M) M.Contains("Compactação / Reparação realizada com sucesso."))
        Assert.Empty(Directory.GetFiles(Path.Combine(Pasta, "TEMP"), "*0.mdb"))
        Assert.True(mdg_AbrirBDRegistro() And mdg_AbrirBDSistema())
        Assert.Equal("PACIENTE NOVE", mdg_LocalizaBDNumero("Pacientes", 9).Fields("NOMPAC").Value)
    End Sub

End Class
