Imports System.Drawing

''' <summary>Prontuário (histories, conducts, images), receipts and the financial listings.</summary>
<Collection("Programa")>
Public Class ProntuarioTests

    ''' <summary>The model and price tables a record uses, as the table forms would leave them.</summary>
    Private Sub Tabelas()
        dbg_Sistema.Execute("insert into Convenios (NUMCON, SIGCON, NOMCON, VCOCON, TABCON, STATUS) values (2, 'UNIMED', 'UNIMED', 80, 0, 1)")
        dbg_Sistema.Execute("insert into TratClinicos (AMBCLI, NOMCLI, QCHCLI) values ('10101012', 'CONSULTA EM CONSULTORIO', 100)")
        dbg_Sistema.Execute("insert into Diagnosticos (CIDDIA, NOMDIA) values ('J00', 'NASOFARINGITE AGUDA')")
        dbg_Sistema.Execute("insert into Remedios (NOCREM, NOQREM, APRREM, USOREM, POSREM, FORREM, ORIREM) values ('DIPIRONA', 'DIPIRONA SODICA', '500MG', 'ORAL', '1 COMP 6/6H', '', '')")
        dbg_Sistema.Execute("insert into Anamneses (TITANA, TEXANA) values ('GERAL', 'Queixa principal: ')")
    End Sub

    ''' <summary>Adds a patient through Arquivos/Pacientes and leaves that form on it.</summary>
    Private Sub NovoPaciente(Nome As String)
        Forms.frmMDI_Sistema.mnu_ArqPac.PerformClick()
        With Forms.frm_Pacientes
            .cmd_Incluir.PerformClick()
            .txt_NOMPAC.Text = Nome
            .cmd_Salvar.PerformClick()
        End With
    End Sub

    Private Sub Historico(P As Object, Data As Date, Texto As String)
        P.cmd_Incluir.PerformClick()
        P.txt_DATHIS.Value = Data
        P.cbo_CONHIS.SelectedIndex = Enumerable.Range(0, P.cbo_CONHIS.Items.Count).First(Function(I) P.cbo_CONHIS.Items(I).ToString() = "UNIMED")
        P.cbo_TIPPRO0.SelectedIndex = 3     ' Trat.Clínico
        P.cbo_NUMPRO0.SelectedIndex = 1
        P.txt_VALPRO0.Text = "150"
        P.cbo_NUMDIA0.SelectedIndex = 1
        P.txt_TEXHIS.Text = Texto
        P.cmd_Salvar.PerformClick()
    End Sub

    <Fact>
    Public Sub Prontuario_HistoricosEmDuasDatasComConvenioEProcedimentos()
        AbrirPrograma()
        Tabelas()
        NovoPaciente("MARIA DA SILVA")
        Forms.frm_Pacientes.cmd_Prontuario.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Dim P = Forms.frm_Prontuarios1
        Assert.Equal(1, P.SSTab1.SelectedIndex)
        Historico(P, #12/10/2026#, "Dor de garganta")
        Historico(P, #12/01/2026#, "Febre")
        Assert.Equal({"2026-12-01 00:00:00|2|3|1|150|Febre|1", "2026-12-10 00:00:00|2|3|1|150|Dor de garganta|1"},
                     Linhas("select strftime('%Y-%m-%d %H:%M:%S', DATHIS), NUMCON, TI1PRO, NU1PRO, VL1PRO, TXTHIS, NU1DIA from Historicos order by DATHIS"))
        Assert.Equal("Históricos (2)", P.SSTab1.TabPages(1).Text)
        ' Moving through the histories follows their dates.
        P.cmd_Primeiro.PerformClick()
        Assert.Equal("Febre", P.txt_TEXHIS.Text)
        P.cmd_Proximo.PerformClick()
        Assert.Equal("Dor de garganta", P.txt_TEXHIS.Text)
        P.Close()
    End Sub

    ''' <summary>A history's exam list offers the exams of the insurer's table (UNIMED: 0) and none of another table.</summary>
    <Fact>
    Public Sub Prontuario_ExamesDaTabelaDoConvenio()
        AbrirPrograma()
        Tabelas()
        dbg_Sistema.Execute("insert into Exames (AMBEXA, NOMEXA, QCHEXA, TABEXA) values ('40304361', 'HEMOGRAMA COMPLETO', 0, 0)")
        dbg_Sistema.Execute("insert into Exames (AMBEXA, NOMEXA, QCHEXA, TABEXA) values ('40808041', 'RX DE TORAX', 0, 5)")
        NovoPaciente("MARIA DA SILVA")
        Forms.frm_Pacientes.cmd_Prontuario.PerformClick()
        Dim P = Forms.frm_Prontuarios1
        P.cmd_Incluir.PerformClick()
        P.cbo_CONHIS.SelectedIndex = Enumerable.Range(0, P.cbo_CONHIS.Items.Count).First(Function(I) P.cbo_CONHIS.Items(I).ToString() = "UNIMED")
        P.cbo_TIPPRO0.SelectedIndex = 2     ' Exame
        Assert.Equal({"<Nenhum>", "HEMOGRAMA COMPLETO"}, P.cbo_NUMPRO0.Items.Cast(Of Object).Select(Function(I) I.ToString()))
        P.cmd_Cancelar.PerformClick()
        P.Close()
    End Sub

    ''' <summary>What leaving a box does: its Leave handlers run.</summary>
    Private Sub Sair(Caixa As Control)
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Caixa, {EventArgs.Empty})
    End Sub

    ''' <summary>A value box left holding a lone comma keeps it, after the change handler's warning.</summary>
    <Fact>
    Public Sub Prontuario_ValorNaoNumericoAoSairDaCaixa()
        AbrirPrograma()
        Tabelas()
        NovoPaciente("MARIA DA SILVA")
        Forms.frm_Pacientes.cmd_Prontuario.PerformClick()
        Dim P = Forms.frm_Prontuarios1
        P.cmd_Incluir.PerformClick()
        For Each Caixa In {P.txt_VALPRO0, P.txt_VALPRO1, P.txt_VALPRO2}
            Responder("OK")
            Caixa.Text = ","
            Sair(Caixa)
            Assert.Equal({"ATENÇÃO: Valor inválido, favor corrigir!"}, Mensagens)
            Assert.Equal(",", Caixa.Text)
        Next
        P.cmd_Cancelar.PerformClick()
        P.Close()
    End Sub

    Private Function Recibo(Valor As String) As String()
        Dim R = Forms.frm_Recibos
        Dim Antes = Directory.GetFiles(Impressora)
        R.cmd_Incluir.PerformClick()
        R.txt_DATREC.Value = #12/05/2026#
        R.txt_NOMPAC.Text = "MARIA DA SILVA"
        R.cbo_TIPPRO0.SelectedIndex = 1     ' Consulta
        R.txt_VALPRO0.Text = Valor
        R.Cbo_Vias.SelectedIndex = 1        ' 1 via
        R.cmd_Salvar.PerformClick()
        Return Directory.GetFiles(Impressora).Except(Antes).ToArray()
    End Function

    Private ReadOnly Impressora As String = Path.Combine(Path.GetTempPath(), "raltaza-prn-" & Process.GetCurrentProcess().Id)

    <Fact>
    Public Sub Recibos_EmiteModificaAnulaEImprime()
        Directory.CreateDirectory(Impressora)
        Environment.SetEnvironmentVariable("RALTAZA_IMPRESSORA", Impressora)
        AbrirPrograma()
        NovoPaciente("MARIA DA SILVA")
        Forms.frmMDI_Sistema.mnu_ImpRboImp.PerformClick()
        Dim R = Forms.frm_Recibos
        ' Saved with no procedure: the form's own check answers.
        R.cmd_Incluir.PerformClick()
        Responder("OK")
        R.cmd_Salvar.PerformClick()
        Assert.Contains("ATENÇÃO: Valor inválido, selecione algum procedimento !", Mensagens)
        R.cmd_Cancelar.PerformClick()
        Responder("Yes")
        Assert.Single(Recibo("150"))
        Assert.Single(Recibo("80"))
        ' The first receipt gets a second procedure.
        R.cmd_Primeiro.PerformClick()
        R.cmd_Modificar.PerformClick()
        R.cbo_TIPPRO1.SelectedIndex = 1
        R.txt_VALPRO1.Text = "50"
        R.Cbo_Vias.SelectedIndex = 0        ' Nenhuma: saved, not printed
        R.cmd_Salvar.PerformClick()
        Responder("Yes")
        R.cmd_Ultimo.PerformClick()
        R.cmd_Excluir.PerformClick()
        Assert.Equal({"1|2026-12-05|1|150|50|False", "2|2026-12-05|1|80|0|True"},
                     Linhas("select NUMREC, date(DATREC), NUMPAC, VL1PRO, VL2PRO, ANULAD from Recibos order by NUMREC"))
        R.Close()
        Directory.Delete(Impressora, True)
    End Sub

    ''' <summary>
    ''' A user tied to a professional who has no receipt yet is offered the number after the
    ''' table's last one, though that receipt is another professional's.
    ''' </summary>
    <Fact>
    Public Sub Recibos_NumeroSeguinteComRecibosDeOutroProfissional()
        AbrirPrograma()
        dbg_Sistema.Execute("insert into Recibos (NUMREC, DATREC, VL1PRO, VL2PRO, ANULAD, MEDICO, NUMPAC, AUTREC) values (1, '2026-12-02', 100, 0, 0, 2, 1, 0)")
        vag_MEDUSU = 1
        Forms.frmMDI_Sistema.mnu_ImpRboImp.PerformClick()
        Dim R = Forms.frm_Recibos
        R.cmd_Incluir.PerformClick()
        vag_MEDUSU = 0
        Assert.Equal("2", R.txt_NUMREC.Text)
        Responder("Yes")
        R.cmd_Cancelar.PerformClick()
        R.Close()
    End Sub

    <Fact>
    Public Sub Listagens_RecibosEMovimentoDoPeriodoComTotais()
        AbrirPrograma()
        Tabelas()
        NovoPaciente("MARIA DA SILVA")
        For Each V In {"1, '2026-12-02', 100, 0, 0", "2, '2026-12-03', 40, 20, 0", "3, '2026-12-04', 500, 0, 1", "4, '2026-11-30', 70, 0, 0"}
            dbg_Sistema.Execute("insert into Recibos (NUMREC, DATREC, VL1PRO, VL2PRO, ANULAD, MEDICO, NUMPAC, AUTREC) values (" & V & ", 1, 1, 0)")
        Next
        For Each V In {"'2026-12-02', 0, 1, 100, 0, 0", "'2026-12-03', 2, 3, 150, 1, 50", "'2026-11-30', 2, 1, 70, 0, 0"}
            dbg_Sistema.Execute("insert into Historicos (DATHIS, NUMCON, TI1PRO, VL1PRO, TI2PRO, VL2PRO, MEDICO, NUMPAC, NUMREC) values (" & V & ", 1, 1, 0)")
        Next
        Forms.frmMDI_Sistema.mnu_ImpRboLis.PerformClick()
        With Forms.frm_ImpListagemRecibos
            .txt_DataInicio.Value = #12/01/2026#
            .txt_DataFim.Value = #12/31/2026#
            .cmd_Visualizar.PerformClick()
        End With
        ' The cancelled receipt is listed but left out of the total.
        With Forms.frm_VisListagemRecibos
            Assert.Equal(3, .grd_Mostra.RowCount)
            Assert.Equal("Anulado", .grd_Mostra.Item(6, 2).Value)
            Assert.Equal("160,00", .lbl_TotRec.Text)
            .Close()
        End With
        Forms.frm_ImpListagemRecibos.Close()
        Forms.frmMDI_Sistema.mnu_ImpMov.PerformClick()
        With Forms.frm_ImpListagemMovimento
            .txt_DataInicio.Value = #12/01/2026#
            .txt_DataFim.Value = #12/31/2026#
            .cmd_Visualizar.PerformClick()
        End With
        ' Particular (plans 0 and 1), convênio and the period's total, with the doctor's share.
        With Forms.frm_VisListagemMovimentos
            Assert.Equal({"100,00 ", "200,00 ", "300,00 "}, {0, 1, 2}.Select(Function(L) CStr(.grd_Valores.Item(1, L).Value)))
            Assert.Equal(3, .grd_Mostra.RowCount)
            .Close()
        End With
        Forms.frm_ImpListagemMovimento.Close()
    End Sub

    <Fact>
    Public Sub Prontuario_CondutaDaReceitaAnamneseAlteracaoExclusaoEAcessos()
        Directory.CreateDirectory(Impressora)
        Environment.SetEnvironmentVariable("RALTAZA_IMPRESSORA", Impressora)
        AbrirPrograma()
        Tabelas()
        NovoPaciente("MARIA DA SILVA")
        Forms.frm_Pacientes.cmd_Prontuario.PerformClick()
        Dim P = Forms.frm_Prontuarios1
        Historico(P, #12/01/2026#, "Febre")
        ' Modified with the anamnesis model's text, then deleted.
        P.cmd_Modificar.PerformClick()
        P.txt_TEXHIS.Text = ""
        P.LocalizaAnamnese(1)
        P.cmd_Salvar.PerformClick()
        Assert.Equal({"Queixa principal: " & vbCrLf}, Linhas("select TXTHIS from Historicos"))
        ' Deleted with the TISS guide made for it.
        dbg_Sistema.Execute("insert into GuiaConsultaTISS (NumeroHistorico, NumeroGuia) values (1, 100)")
        Responder("Yes", "Yes")
        P.cmd_Excluir.PerformClick()
        Assert.Empty(Linhas("select * from Historicos"))
        Assert.Empty(Linhas("select * from GuiaConsultaTISS"))
        Assert.Equal("Históricos (0)", P.SSTab1.TabPages(1).Text)
        ' A prescription from the remedies table, printed and kept as a conduct.
        P.cmd_Receita.PerformClick()
        Forms.frm_ImpReceita.LocalizaRemedio(1)
        Responder("Yes")
        Forms.frm_ImpReceita.cmd_Imprimir.PerformClick()
        Assert.Contains(Mensagens, Function(M) M.Contains("Salva receita no cadastro de condutas"))
        Assert.StartsWith("Receita|Uso: ORAL" & vbCrLf & "DIPIRONA - DIPIRONA SODICA" & vbCrLf & "Apresentação: 500MG" & vbCrLf & "1 COMP 6/6H",
                          Linhas("select TIPCON, TEXCON from Condutas").Single())
        ' Conducts are only listed here: no inclusion nor change on their tab (mdg_HabilitaObjetosProntuario).
        P.Activate()
        P.SSTab1.SelectedIndex = 2
        Assert.Equal("Condutas (1)", P.SSTab1.TabPages(2).Text)
        Assert.False(P.cmd_Incluir.Enabled)
        Assert.False(Forms.frmMDI_Sistema.mnu_EdiMod.Enabled)
        Assert.True(P.cmd_Excluir.Enabled)
        Responder("Yes")
        P.cmd_Excluir.PerformClick()
        Assert.Empty(Linhas("select * from Condutas"))
        Assert.Equal("Condutas (0)", P.SSTab1.TabPages(2).Text)
        P.SSTab1.SelectedIndex = 1
        Assert.True(P.cmd_Incluir.Enabled)
        ' Without the right to add histories, the record says so.
        vag_ACEPRH = 1
        Responder()
        P.cmd_Incluir.PerformClick()
        Assert.Equal({"ATENÇÃO: Operação não autorizada !"}, Mensagens)
        P.Close()
        Directory.Delete(Impressora, True)
    End Sub

    ''' <summary>
    ''' A prescription opened from one patient's record with another patient's name typed over
    ''' it: the conduct kept after the print belongs to the patient the page names.
    ''' </summary>
    <Fact>
    Public Sub Receita_PacienteDigitadoSobreODoProntuario()
        Directory.CreateDirectory(Impressora)
        Environment.SetEnvironmentVariable("RALTAZA_IMPRESSORA", Impressora)
        AbrirPrograma()
        NovoPaciente("JOSE SOUZA")
        NovoPaciente("MARIA TESTE")
        Forms.frm_Pacientes.cmd_Prontuario.PerformClick()
        Forms.frm_Prontuarios1.cmd_Receita.PerformClick()
        With Forms.frm_ImpReceita
            Assert.Equal("MARIA TESTE", .txt_NOMPAC.Text)
            .txt_NOMPAC.Text = "JOSE SOUZA"
            .txt_TEXTOO.Text = "Dipirona 500 mg, 6/6 h"
            Responder("Yes")
            .cmd_Imprimir.PerformClick()
        End With
        Assert.Contains("JOSE SOUZA", Assert.Single(Impressos()))
        Assert.Equal({"1|JOSE SOUZA"}, Linhas("select Condutas.NUMPAC, NOMPAC from Condutas join Pacientes on Pacientes.NUMPAC = Condutas.NUMPAC"))
        Forms.frm_Prontuarios1.Close()
        Directory.Delete(Impressora, True)
    End Sub

    ''' <summary>
    ''' Another patient's record asked for from Pacientes while a history is being added: the record
    ''' says that patient is not loaded and keeps showing the open patient's conducts only.
    ''' </summary>
    <Fact>
    Public Sub Prontuario_OutroPacientePedidoDuranteInclusaoNaoTrazSuasCondutas()
        AbrirPrograma()
        Tabelas()
        NovoPaciente("MARIA DA SILVA")
        Forms.frm_Pacientes.cmd_Prontuario.PerformClick()
        Dim P = Forms.frm_Prontuarios1
        P.cmd_Incluir.PerformClick()
        NovoPaciente("JOSE SOUZA")
        dbg_Sistema.Execute("insert into Condutas (NUMPAC, DATCON, MEDICO, TIPCON, TEXCON) values (2, #12/01/2026#, 1, 'Receita', 'Dipirona 500 mg')")
        Responder()
        Forms.frm_Pacientes.cmd_Prontuario.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Assert.Contains(Mensagens, Function(M) M.Contains("JOSE SOUZA não recuperado"))
        Assert.Equal("Condutas (0)", P.SSTab1.TabPages(2).Text)
        P.cmd_Cancelar.PerformClick()
        P.Close()
    End Sub

    ''' <summary>The value in words a receipt prints (mdg_ValorExtenso).</summary>
    <Fact>
    Public Sub Recibos_ValorPorExtenso()
        Assert.Equal("Cento e Cinquenta Reais", mdg_ValorExtenso(150D))
        Assert.Equal("Um Real", mdg_ValorExtenso(1D))
        Assert.Equal("Cem Reais", mdg_ValorExtenso(100D))
        Assert.Equal("Mil e Cinquenta Reais", mdg_ValorExtenso(1050D))
        Assert.Equal("Dois Mil, Trezentos e Quarenta e Cinco Reais e Vinte e Cinco centavos", mdg_ValorExtenso(2345.25D))
        Assert.Equal("Um Real e Dez centavos", mdg_ValorExtenso(1.1D))
        Assert.Equal("Cinquenta centavos", mdg_ValorExtenso(0.5D))
        Assert.Equal("Zero Reais", mdg_ValorExtenso(0D))
        ' Cents that round up to a whole real carry into the reais.
        Assert.Equal("Treze Reais", mdg_ValorExtenso(12.995D))
    End Sub

    ''' <summary>
    ''' Arquivos/Prontuário opens the record with no patient; its Prontuário button opens the second
    ''' record window (frm_Prontuarios2), where a typed unknown name is refused and a patient is
    ''' searched for and gets a history.
    ''' </summary>
    <Fact>
    Public Sub Prontuario2_PeloMenuSemPacienteEDepoisComHistorico()
        AbrirPrograma()
        Tabelas()
        NovoPaciente("MARIA DA SILVA")
        Forms.frm_Pacientes.Close()
        Forms.frmMDI_Sistema.mnu_ArqPro.PerformClick()
        Dim P1 = Forms.frm_Prontuarios1
        ' The histories tab clicked before a patient is chosen: the record stays on the patient tab.
        P1.SSTab1.SelectedIndex = 1
        Assert.Equal(0, P1.SSTab1.SelectedIndex)
        P1.cmd_Prontuario.PerformClick()
        Dim P2 = Forms.frm_Prontuarios2
        P2.SSTab1.SelectedIndex = 1
        Assert.Equal(0, P2.SSTab1.SelectedIndex)
        ' A typed name of no patient: both windows refuse it there.
        For Each P In {P1, P2}
            P.txt_NOMPAC.Text = "FULANO INEXISTENTE"
            Responder()
            P.SSTab1.SelectedIndex = 1
            Assert.Contains("ATENÇÃO: Paciente inexistente !", Mensagens)
            Assert.Equal(0, P.SSTab1.SelectedIndex)
        Next
        P2.txt_NOMPAC.Text = "MARIA"
        Localizar("MARIA", P2.cmd_Paciente)
        Assert.EndsWith("MARIA DA SILVA (Código: 1)", P2.Text)
        P2.SSTab1.SelectedIndex = 1
        Historico(P2, #12/01/2026#, "Febre")
        Assert.Equal({"2026-12-01 00:00:00|1|2|3|1|150|Febre|1"},
                     Linhas("select strftime('%Y-%m-%d %H:%M:%S', DATHIS), NUMPAC, NUMCON, TI1PRO, NU1PRO, VL1PRO, TXTHIS, NU1DIA from Historicos"))
        Assert.Equal("Históricos (1)", P2.SSTab1.TabPages(1).Text)
        ' A lone comma left in a value box stays there.
        P2.cmd_Incluir.PerformClick()
        Responder("OK")
        P2.txt_VALPRO0.Text = ","
        Sair(P2.txt_VALPRO0)
        Assert.Equal(",", P2.txt_VALPRO0.Text)
        P2.cmd_Cancelar.PerformClick()
        ' An unknown name typed over the loaded patient is refused too.
        P2.SSTab1.SelectedIndex = 0
        P2.txt_NOMPAC.Text = "FULANO INEXISTENTE"
        Responder()
        P2.SSTab1.SelectedIndex = 1
        Assert.Equal(0, P2.SSTab1.SelectedIndex)
        P2.Close()
        P1.Close()
    End Sub

    <Fact>
    Public Sub Prontuario_ImagemDeArquivoEFotoDaCameraGuardadasMostradasEExcluida()
        AbrirPrograma()
        NovoPaciente("MARIA DA SILVA")
        Forms.frm_Pacientes.cmd_Prontuario.PerformClick()
        Dim P = Forms.frm_Prontuarios1
        Dim Imagens As String = vag_PATHIM.Replace("\", "/")
        Array.ForEach(Directory.GetFiles(Imagens), AddressOf File.Delete)
        Retrato("exame.jpg", 200, 100)
        ' On the images tab: a file chosen in frm_Fotografia, then a photo from the test camera.
        P.SSTab1.SelectedIndex = 3
        P.cmd_Incluir.PerformClick()
        Dialogo("frm_Fotografia", Sub(J) Escolher(J, "exame.jpg"), P.cmd_Imagem)
        P.txt_TEXIMG.Text = "Raio X"
        P.cmd_Salvar.PerformClick()
        P.cmd_Incluir.PerformClick()
        Dialogo("frm_Fotografia", Sub(J) Fotografar(J), P.cmd_Imagem)
        P.txt_TEXIMG.Text = "Lesão"
        P.cmd_Salvar.PerformClick()
        Assert.Equal({"1|1|Raio X", "2|1|Lesão"}, Linhas("select NUMIMG, NUMPAC, TEXIMG from Imagens"))
        Assert.Equal({"I000001.ima", "I000002.ima"}, Directory.GetFiles(Imagens).Select(AddressOf Path.GetFileName).OrderBy(Function(N) N))
        ' Each shown again from its file.
        P.cmd_Primeiro.PerformClick()
        Esperar(Function() P.img_IMAGEM.Image IsNot Nothing AndAlso P.img_IMAGEM.Image.Size = New Size(200, 100))
        Assert.Equal(New Size(200, 100), P.img_IMAGEM.Image.Size)
        P.cmd_Proximo.PerformClick()
        Esperar(Function() P.img_IMAGEM.Image IsNot Nothing AndAlso P.img_IMAGEM.Image.Size = New Size(320, 240))
        Assert.Equal(New Size(320, 240), P.img_IMAGEM.Image.Size)
        ' The photo deleted, with its file.
        Responder("Yes")
        P.cmd_Excluir.PerformClick()
        Assert.Equal({"1|1|Raio X"}, Linhas("select NUMIMG, NUMPAC, TEXIMG from Imagens"))
        Assert.Equal({Path.Combine(Imagens, "I000001.ima")}, Directory.GetFiles(Imagens))
        Assert.Equal("Imagens (1)", P.SSTab1.TabPages(3).Text)
        P.Close()
    End Sub

End Class
