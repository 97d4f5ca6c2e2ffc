Imports System.Xml.Linq

''' <summary>
''' TISS guides: the consultation, fees and expenses guides of a history (frm_TISS, from the
''' record's TISS button) and their lots exported as TISS XML (Utilitários/Guia TISS (XML)).
''' </summary>
<Collection("Programa")>
Public Class TissTests

    ''' <summary>An insurer, an exam, a treatment and a patient of that insurer, as their forms leave them.</summary>
    Private Sub Tabelas()
        dbg_Sistema.Execute("insert into Convenios (NUMCON, SIGCON, PLACON, NOMCON, ANSCON, CPOCON, VCOCON, TABCON, STATUS) values (2, 'UNIMED', 'OURO', 'UNIMED RIO', '393321', '', 150, 5, 1)")
        dbg_Sistema.Execute("insert into Exames (AMBEXA, NOMEXA, QCHEXA, TABEXA) values ('40304361', 'HEMOGRAMA COMPLETO', 0, 5)")
        dbg_Sistema.Execute("insert into TratClinicos (AMBCLI, NOMCLI, QCHCLI, TABCLI) values ('20101015', 'CURATIVO SIMPLES', 0, 5)")
        dbg_Sistema.Execute("insert into Pacientes (NUMPAC, DTCPAC, MEDICO, NOMPAC, NUMCON, RGCPAC, DVCPAC, CNSPAC, TCTD) values (1, #12/01/2026#, 1, 'MARIA DA SILVA', 2, '0012345678901', #12/31/2027#, '', True)")
    End Sub

    ''' <summary>
    ''' Starts the program with those tables. The main window stays open between tests: its
    ''' databases are then made and opened afresh.
    ''' </summary>
    Private Sub Abrir()
        AbrirPrograma()
        Tabelas()
    End Sub

    ''' <summary>
    ''' Opens the patient's record as frm_Pacientes' Prontuário button does and saves a history of
    ''' the insurer on Data with a consultation (150), an exam (80,50) and a clinical treatment (45,75)
    ''' (none with Tratamento False).
    ''' </summary>
    Private Function Prontuario(Data As Date, Optional Tratamento As Boolean = True) As frm_Prontuarios1
        vag_NUMPAC = 1 : vag_NOMPAC = "MARIA DA SILVA" : vag_MEDNUM = 1
        Forms.frmMDI_Sistema.mnu_ArqPro.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Dim P = Forms.frm_Prontuarios1
        P.cmd_Incluir.PerformClick()
        P.txt_DATHIS.Value = Data
        P.cbo_CONHIS.SelectedIndex = Enumerable.Range(0, P.cbo_CONHIS.Items.Count).First(Function(I) P.cbo_CONHIS.Items(I).ToString() = "UNIMED-OURO")
        P.cbo_TIPPRO0.SelectedIndex = 1     ' Consulta
        P.txt_VALPRO0.Text = "150"
        P.cbo_TIPPRO1.SelectedIndex = 2     ' Exame
        P.cbo_NUMPRO1.SelectedIndex = 1
        P.txt_VALPRO1.Text = "80,50"
        If Tratamento Then
            P.cbo_TIPPRO2.SelectedIndex = 3     ' Trat.Clínico
            P.cbo_NUMPRO2.SelectedIndex = 1
            P.txt_VALPRO2.Text = "45,75"
        End If
        P.txt_TEXHIS.Text = "Curativo e hemograma"
        P.cmd_Salvar.PerformClick()
        Return P
    End Function

    ''' <summary>
    ''' Clicks the record's TISS button and runs Passos on frm_TISS while it is shown (modal); the
    ''' form is closed afterwards if Passos left it open. A failure inside comes out here.
    ''' </summary>
    Private Sub Tiss(P As frm_Prontuarios1, Passos As Action(Of frm_TISS))
        Dim Falha As Exception = Nothing
        Dim Relogio As New Timer With {.Interval = 50}
        AddHandler Relogio.Tick, Sub()
                                     Dim T = System.Windows.Forms.Application.OpenForms.OfType(Of frm_TISS)().FirstOrDefault(Function(F) F.Visible)
                                     If T Is Nothing Then Return
                                     Relogio.Stop()
                                     Try
                                         Passos(T)
                                     Catch Ex As Exception
                                         Falha = Ex
                                     End Try
                                     If T.Visible Then T.Close()
                                 End Sub
        Relogio.Start()
        Assert.True(P.cmd_TISS.Enabled)
        P.cmd_TISS.PerformClick()
        Relogio.Dispose()
        If Falha IsNot Nothing Then Throw New Exception("frm_TISS: " & Falha.Message, Falha)
    End Sub

    <Fact>
    Public Sub Guias_ConsultaHonorariosEDespesasSalvasDoProntuario()
        Abrir()
        Dim P = Prontuario(#12/10/2026#)
        Dim Totais As String = ""
        Tiss(P, Sub(T)
                    ' Consultation guide
                    T.txt_TempoDoenca.Text = "3"
                    T.cbo_EscalaTempo.SelectedIndex = 2     ' Dias
                    ' Fees guide: the exam and the treatment come from the history.
                    T.txt_Senha.Text = "A1B2C3"
                    T.txt_SenhaData.Text = "12/10/2026"
                    T.txt_LocalNome.Text = "HOSPITAL CENTRAL"
                    T.txt_LocalCNPJ.Text = "12345678000190"
                    T.txt_LocalCNES.Text = "1234567"
                    T.cbo_TIPPAR0.SelectedIndex = 1          ' 1º Auxiliar, 30%
                    T.txt_NOMPAR0.Text = "JOSE AUXILIAR"
                    T.txt_CUFPAR0.Text = "RJ"
                    T.txt_CRMPAR0.Text = "52123"
                    T.cbo_TipoAcomodacao.SelectedIndex = 1
                    ' Expenses guide: two lines.
                    T.cbo_NATDES0.SelectedIndex = 3          ' Material
                    T.txt_DESDES0.Text = "GAZE"
                    T.txt_QTDDES0.Text = "2"
                    T.txt_VLUDES0.Text = "15,5"
                    T.cbo_NATDES1.SelectedIndex = 2          ' Medicamento
                    T.txt_DESDES1.Text = "DIPIRONA"
                    T.txt_QTDDES1.Text = "3"
                    T.txt_PERDES1.Text = "50"
                    T.txt_VLUDES1.Text = "10"
                    Totais = T.txt_VLTDES0.Text & "|" & T.txt_VLTDES1.Text & "|" & T.txt_ValTotal.Text & "|" & T.txt_ValParticipantes.Text & "|" & T.txt_VALPAR0.Text
                    ' The treatment taken out of the participants' base, then put back.
                    T.chk_Participantes2.Checked = False
                    Totais &= "|" & T.txt_ValParticipantes.Text & "|" & T.txt_VALPAR0.Text
                    ' A share of 12,5% of 126,25 when the treatment is put back.
                    T.txt_PERPAR0.Text = "12,5"
                    T.chk_Participantes2.Checked = True
                    Totais &= "|" & T.txt_VALPAR0.Text
                    T.txt_PERPAR0.Text = "30"
                    T.cmd_Salvar.PerformClick()
                End Sub)
        ' The fee totals keep their cents (80,50 + 45,75).
        Assert.Equal("31,00|15,00|126,25|126,25|37,88|80,50|24,15|15,78", Totais)
        Dim NumHis = CInt(Linhas("select NUMHIS from Historicos")(0))
        Assert.Equal({NumHis * 100 & "|1|2|A|3|D|150"},
                     Linhas("select NumeroGuia, Paciente, Convenio, TipoDoenca, TempoDoenca, EscalaTempo, Valor from GuiaConsultaTISS"))
        Assert.Equal({NumHis * 100 + 10 & "|A1B2C3|HOSPITAL CENTRAL|0|0|2|1|80,5|3|1|45,75|1|JOSE AUXILIAR|30"},
                     Linhas("select NumeroGuia, Senha, ContratanteLocalNome, TipoProcedimento1, ValorProcedimento1, TipoProcedimento2, CodigoProcedimento2, ValorProcedimento2, TipoProcedimento3, CodigoProcedimento3, ValorProcedimento3, TipoParticipacao1, NomeParticipacao1, PercentualParticipacao1 from GuiaHonorariosTISS"))
        Assert.Equal({NumHis * 100 + 20 & "|3|GAZE|2|100|15,5|2|DIPIRONA|3|50|10|0"},
                     Linhas("select NumeroGuia, TipoDespesa1, DescricaoDespesa1, Quantidade1, Percentual1, Valor1, TipoDespesa2, DescricaoDespesa2, Quantidade2, Percentual2, Valor2, TipoDespesa3 from GuiaDespesasTISS"))
        ' Modified: the saved guides come back; the first line takes 4 units, the second is dropped.
        Dim Lidos As String = ""
        Tiss(P, Sub(T)
                    Lidos = T.txt_TempoDoenca.Text & "|" & T.txt_Senha.Text & "|" & T.txt_NOMPAR0.Text & "|" & T.txt_DESDES0.Text & "|" & T.txt_DESDES1.Text & "|" & T.txt_VLTDES1.Text & "|" & T.cmd_Excluir.Enabled
                    T.txt_QTDDES0.Text = "4"
                    T.cbo_NATDES1.SelectedIndex = 0
                    Totais = T.txt_VLTDES0.Text & "|" & T.txt_VLTDES1.Text
                    T.cmd_Salvar.PerformClick()
                End Sub)
        Assert.Equal("3|A1B2C3|JOSE AUXILIAR|GAZE|DIPIRONA|15,00|True", Lidos)
        Assert.Equal("62,00|", Totais)
        Assert.Equal({"GAZE|4|15,5|0|"}, Linhas("select DescricaoDespesa1, Quantidade1, Valor1, TipoDespesa2, DescricaoDespesa2 from GuiaDespesasTISS"))
        ' Each guide is edited in place, none added again.
        Assert.Equal({NumHis * 100 & "|" & NumHis * 100 + 10}, Linhas("select c.NumeroGuia, h.NumeroGuia from GuiaConsultaTISS c, GuiaHonorariosTISS h"))
        ' Deleted: the three guides of the history go.
        Responder("Yes")
        Tiss(P, Sub(T) T.cmd_Excluir.PerformClick())
        Assert.Contains("ATENÇÃO: Confirma exclusão da(s) guia(s) TISS deste histórico ?", Mensagens)
        Assert.Empty({"GuiaConsultaTISS", "GuiaHonorariosTISS", "GuiaDespesasTISS"}.SelectMany(Function(G) Linhas("select NumeroGuia from " & G)))
        P.Close()
    End Sub

    ''' <summary>The fields frm_TISS checks before it saves the consultation and fees guides.</summary>
    Private Sub Preenche(T As frm_TISS)
        T.txt_TempoDoenca.Text = "3"
        T.txt_Senha.Text = "A1B2C3"
        T.txt_SenhaData.Text = "12/10/2026"
        T.txt_LocalNome.Text = "HOSPITAL CENTRAL"
        T.txt_LocalCNPJ.Text = "12345678000190"
        T.txt_LocalCNES.Text = "1234567"
        T.cbo_TipoAcomodacao.SelectedIndex = 1
    End Sub

    <Fact>
    Public Sub Lote_ExportadoEmXMLComAsGuiasEOHash()
        Abrir()
        Dim Pasta = Path.Combine(Ambiente.Pasta, "XML")
        For Each Velho In Directory.GetFiles(Pasta)
            File.Delete(Velho)
        Next
        ' The doctor's council, as the Médicos form leaves it.
        dbg_Registro.Execute("update Medicos set CRGMED = 5, CUFMED = '33', CRMMED = '52-1234' where NUMMED = 1")
        Assert.True(mdg_LerTabelaMedicos())
        ' Two histories, each with its guides and a participant in the fees.
        Dim P As frm_Prontuarios1 = Nothing
        For Each Dia In {#12/10/2026#, #12/11/2026#}
            P = Prontuario(Dia)
            Tiss(P, Sub(T)
                        Preenche(T)
                        T.cbo_EscalaTempo.SelectedIndex = 2     ' Dias
                        T.cbo_TIPPAR0.SelectedIndex = 1          ' 1º Auxiliar, 30%
                        T.txt_NOMPAR0.Text = "JOSE AUXILIAR"
                        T.cbo_CRGPAR0.SelectedIndex = 1          ' CRM
                        T.txt_CUFPAR0.Text = "33"
                        T.txt_CRMPAR0.Text = "52123"
                        T.txt_ObservacaoConsulta.Text = "RETORNO & JEJUM <12H>"
                        T.txt_ObservacaoHonorario.Text = "RETORNO & JEJUM <12H>"
                        T.cmd_Salvar.PerformClick()
                    End Sub)
        Next
        P.Close()
        ' Utilitários/Guia TISS (XML): this month's consultations and fees of the insurer.
        Forms.frmMDI_Sistema.mnu_UtiTIS.PerformClick()
        Dim X = Forms.frm_TISS_XML
        X.txt_DataInicio.Value = #12/01/2026#
        X.txt_DataFim.Value = #12/31/2026#
        X.chk_Consultas.Checked = True
        X.chk_Honorarios.Checked = True
        Responder()
        X.cmd_XML.PerformClick()
        ' Lot 1 holds the consultations, lot 2 the fees guides and their participants' guides.
        ' The fees lot's total keeps its cents: twice 126,25 + 37,88 (24,15 + 13,73).
        Assert.Equal({"1|2|0|1|2|300", "2|2|0|2|4|328,26"}, Linhas("select NumeroLote, Convenio, Contratado, TipoGuia, QtdGuias, ValorTotal from GuiaLotes order by NumeroLote"))
        Assert.Equal({"1|1", "2|2"}, {"GuiaConsultaTISS", "GuiaHonorariosTISS"}.Select(Function(G) String.Join("|", Linhas("select NumeroLote from " & G))))
        Dim Arquivos = Directory.GetFiles(Pasta).Select(Function(A) Path.GetFileName(A)).OrderBy(Function(A) A).ToArray()
        Assert.Equal({"000000000001_" & Format(Today, "dd-MM-yy") & "_UNIMED_Consultas_002_01-12-26_a_31-12-26.xml",
                      "000000000002_" & Format(Today, "dd-MM-yy") & "_UNIMED_Honorarios_004_01-12-26_a_31-12-26.xml"}, Arquivos)
        Dim Consultas = XDocument.Load(Path.Combine(Pasta, Arquivos(0)))
        Dim Honorarios = XDocument.Load(Path.Combine(Pasta, Arquivos(1)))
        Dim Ans As XNamespace = "http://www.ans.gov.br/padroes/tiss/schemas"
        Dim Valores = Function(D As XDocument, Nome As String) String.Join("|", D.Descendants(Ans + Nome).Select(Function(E) E.Value))
        Assert.Equal("100|200", Valores(Consultas, "numeroGuiaPrestador"))
        Assert.Equal("10/12/2026|11/12/2026", Valores(Consultas, "dataAtendimento"))
        Assert.Equal("MARIA DA SILVA|MARIA DA SILVA", Valores(Consultas, "nomeBeneficiario"))
        ' A typed observation with markup characters comes back as typed.
        Assert.Equal("RETORNO & JEJUM <12H>|RETORNO & JEJUM <12H>", Valores(Consultas, "observacao"))
        Assert.Equal({"RETORNO & JEJUM <12H>"}, Honorarios.Descendants(Ans + "observacao").Select(Function(E) E.Value).Distinct())
        Assert.Equal("3|D|101010012", Valores(Consultas, "valor").Split("|"c)(0) & "|" & Valores(Consultas, "unidadeTempo").Split("|"c)(0) & "|" & Valores(Consultas, "codigoProcedimento").Split("|"c)(0))
        Assert.Equal("CRO|521234|33", Valores(Consultas, "siglaConselho").Split("|"c)(0) & "|" & Valores(Consultas, "numeroConselho").Split("|"c)(0) & "|" & Valores(Consultas, "ufConselho").Split("|"c)(0))
        Assert.Equal("110|111|210|211", Valores(Honorarios, "numeroGuiaPrestador"))
        Assert.Equal("CRO|CRM|CRO|CRM", Valores(Honorarios, "siglaConselho"))
        Assert.Equal("33|33|33|33", Valores(Honorarios, "ufConselho"))
        Assert.Equal("A1B2C3|MEDICO RESPONSAVEL|JOSE AUXILIAR", Valores(Honorarios, "numeroGuiaPrincipal").Split("|"c)(0) & "|" & Valores(Honorarios, "nomeExecutante").Split("|"c)(0) & "|" & Valores(Honorarios, "nomeExecutante").Split("|"c)(1))
        Assert.Equal("40304361|20101015", Valores(Honorarios, "codigo").Substring(0, 17))
        ' The executant's procedures at full value, the participant's at his 30%.
        Assert.Equal("80.50|80.50|45.75|45.75|80.50|24.15|45.75|13.73", String.Join("|", Honorarios.Descendants(Ans + "procedimentoRealizado").Take(4).SelectMany(Function(E) {E.Element(Ans + "valor").Value, E.Element(Ans + "valorTotal").Value})))
        Assert.Equal("126.25|37.88|126.25|37.88", Valores(Honorarios, "totalGeralHonorario"))
        ' The epilogue's hash is the one read back from the file as the code reads it, and TISS's:
        ' the MD5 of the elements' text before it, without the tags.
        For Each Arquivo In Arquivos
            Dim Documento = XDocument.Load(Path.Combine(Pasta, Arquivo))
            Dim Hash = Documento.Descendants(Ans + "hash").Single()
            Assert.Equal(Hash.Value, X.Le_XML(Arquivo))
            Dim Texto = String.Concat(Documento.DescendantNodes().OfType(Of XText)().Where(Function(T) T.Parent IsNot Hash).Select(Function(T) T.Value))
            Assert.Equal(String.Concat(Security.Cryptography.MD5.Create().ComputeHash(Text.Encoding.UTF8.GetBytes(Texto)).Select(Function(B) B.ToString("x2"))), Hash.Value)
        Next
        ' Manutenção: lot 2 found and its file shown.
        X.SSTab.SelectedIndex = 1
        X.txt_Lote.Text = "2"
        X.cmd_LocalizaLote.PerformClick()
        Assert.Equal("Honorários Individuais|Consultório|4|328,26", X.txt_Tipo.Text & "|" & X.txt_Contratado.Text & "|" & X.txt_qtdGuias.Text & "|" & X.txt_Valor.Text)
        X.cmd_VerXML.PerformClick()
        Assert.True(Forms.frm_XML_Visualiza.Visible)
        Assert.EndsWith(Arquivos(1), vag_ArquivoLoteCompleto)
        Forms.frm_XML_Visualiza.Close()
        X.Close()
    End Sub

    <Fact>
    Public Sub Lote_DeHonorariosDoMedicoComOCPFDoContratado()
        Abrir()
        For Each Velho In Directory.GetFiles(Path.Combine(Ambiente.Pasta, "XML"))
            File.Delete(Velho)
        Next
        dbg_Registro.Execute("update Medicos set CPFMED = '123.456.789-09' where NUMMED = 1")
        Assert.True(mdg_LerTabelaMedicos())
        Dim P = Prontuario(#12/10/2026#)
        Tiss(P, Sub(T)
                    Preenche(T)
                    T.cbo_NomeContratadoHonorario.SelectedIndex = 1     ' Médico
                    T.cmd_Salvar.PerformClick()
                End Sub)
        P.Close()
        ' A fees guide with no place of execution of its own takes the chosen contractor's data.
        dbg_Sistema.Execute("update GuiaHonorariosTISS set ContratanteLocalCNPJ = '', ContratanteLocalNome = '', ContratanteLocalCNES = ''")
        ' Utilitários/Guia TISS (XML): this month's fees of the doctor as contractor.
        Dim Gerar = Sub()
                        Forms.frmMDI_Sistema.mnu_UtiTIS.PerformClick()
                        Dim X = Forms.frm_TISS_XML
                        X.cbo_Medicos.SelectedIndex = 1
                        X.txt_DataInicio.Value = #12/01/2026#
                        X.txt_DataFim.Value = #12/31/2026#
                        X.chk_Honorarios.Checked = True
                        Responder()
                        X.cmd_XML.PerformClick()
                        X.Close()
                    End Sub
        Gerar()
        Dim Ans As XNamespace = "http://www.ans.gov.br/padroes/tiss/schemas"
        Dim Honorarios = XDocument.Load(Directory.GetFiles(Path.Combine(Ambiente.Pasta, "XML")).Single())
        ' The doctor is identified by his CPF, as in the consultation guide and as executant.
        Assert.Equal("CPF 12345678909", String.Join("|", Honorarios.Descendants(Ans + "contratado").Select(Function(C) C.Element(Ans + "identificacao").Elements().Single()).Select(Function(E) E.Name.LocalName & " " & E.Value)))
        ' A hundred guides, the last with a participant on a procedure it doesn't have: that guide and
        ' its participant's row don't fit in the first file's 100 rows and go to a second lot.
        dbg_Sistema.Execute("update GuiaHonorariosTISS set NumeroLote = 0")
        For I = 1 To 99
            dbg_Sistema.Execute("insert into GuiaHonorariosTISS select * from GuiaHonorariosTISS limit 1")
        Next
        dbg_Sistema.Execute("update GuiaHonorariosTISS set DataAtendimento = #12/11/2026#, TipoParticipacao1 = 1, NomeParticipacao1 = 'JOSE AUXILIAR', Participacao1 = 1, Participacao2 = 0, Participacao3 = 0 where rowid = (select max(rowid) from GuiaHonorariosTISS)")
        Gerar()
        Assert.Equal({"1|1", "2|99", "3|2"}, Linhas("select NumeroLote, QtdGuias from GuiaLotes order by NumeroLote"))
    End Sub

    <Fact>
    Public Sub Guias_AnterioresAoConselhoDoParticipanteRecuperadas()
        Abrir()
        Dim P = Prontuario(#12/10/2026#)
        Tiss(P, Sub(T)
                    Preenche(T)
                    T.cbo_TIPPAR0.SelectedIndex = 1          ' 1º Auxiliar, 30%
                    T.txt_NOMPAR0.Text = "JOSE AUXILIAR"
                    T.txt_CUFPAR0.Text = "RJ"
                    T.txt_CRMPAR0.Text = "52123"
                    T.cmd_Salvar.PerformClick()
                End Sub)
        ' A guide saved before the council columns came (the database conversion leaves them Null).
        dbg_Sistema.Execute("update GuiaHonorariosTISS set ConselhoRegionalUF1 = Null, ConselhoRegionalNumero1 = Null")
        Responder()
        Dim Lido As String = ""
        Tiss(P, Sub(T) Lido = T.txt_NOMPAR0.Text & "|" & T.txt_CUFPAR0.Text & "|" & T.txt_CRMPAR0.Text)
        Assert.Empty(Mensagens)
        Assert.Equal("JOSE AUXILIAR||", Lido)
        P.Close()
    End Sub

    <Fact>
    Public Sub Guias_SolicitacoesGuardadasNasCondutasDoProntuario()
        Abrir()
        Dim P = Prontuario(#12/10/2026#)
        Tiss(P, Sub(T)
                    Preenche(T)
                    T.cbo_CaraterSolicitacao.SelectedIndex = 1  ' Urgência/Emergência
                    T.txt_IndicacaoClinicaSE.Text = "Suspeita de diabetes"
                    T.txt_Data.Value = #12/10/2026#
                    T.cbo_TipoAtendimento.SelectedIndex = 4      ' Exame
                    T.txt_ObservacaoSE.Text = "Jejum de 8 horas"
                    T.cbo_TIPPRO0.SelectedIndex = 1              ' Exame
                    T.cbo_NUMPRO0.SelectedIndex = 1
                    ' The admission date and the observation left empty are not kept.
                    T.txt_IndicacaoClinicaSI.Text = "Ferida infectada"
                    T.cbo_TipoInternacao.SelectedIndex = 1       ' Cirúrgica
                    T.txt_QtdDiarias.Text = "2"
                    T.cbo_TIPPRO5.SelectedIndex = 2              ' Clínico
                    T.cbo_NUMPRO5.SelectedIndex = 1
                    T.cmd_Salvar.PerformClick()
                End Sub)
        Assert.Equal({"Solicitação Exames e Procedimentos|Caráter da Solicitação: Urgência/Emergência" & vbCrLf & "Indicação Clínica: Suspeita de diabetes" & vbCrLf & "Data: 10/12/2026" & vbCrLf &
                      "Tipo de Atendimento: Exame" & vbCrLf & "Observação (opcional): Jejum de 8 horas" & vbCrLf & "Procedimentos Solicitados (Tipo / Descrição / Guia):" & vbCrLf & "Exame / HEMOGRAMA COMPLETO / 1",
                      "Solicitação de Internação|Caráter de Internação: Eletiva" & vbCrLf & "Indicação Clínica: Ferida infectada" & vbCrLf & "Tipo de Internação: Cirúrgica" & vbCrLf &
                      "Regime de Internação: Hospitalar" & vbCrLf & "Quantidade de diárias solicitadas: 2" & vbCrLf & "Procedimentos Solicitados (Tipo / Descrição):" & vbCrLf & "Clínico / CURATIVO SIMPLES"},
                     Linhas("select TIPCON, TEXCON from Condutas where NUMPAC = 1 and MEDICO = 1 order by NUMCON"))
        P.SSTab1.SelectedIndex = 2
        Assert.Equal("Condutas (2)|Solicitação de Internação", P.SSTab1.TabPages(2).Text & "|" & P.txt_TIPCON.Text)
        ' Saved again with no request row chosen: nothing more is kept.
        Tiss(P, Sub(T) T.cmd_Salvar.PerformClick())
        Assert.Equal(2, Linhas("select NUMCON from Condutas").Count)
        P.Close()
    End Sub

    <Fact>
    Public Sub Guias_ImpressasNasViasDeCadaGuia()
        Dim Impressora = Path.Combine(Path.GetTempPath(), "raltaza-tiss-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Impressora)
        Environment.SetEnvironmentVariable("RALTAZA_IMPRESSORA", Impressora)
        Abrir()
        Dim P = Prontuario(#12/10/2026#)
        Tiss(P, Sub(T)
                    Preenche(T)
                    T.cbo_TIPPAR0.SelectedIndex = 1          ' 1º Auxiliar, 30%
                    T.txt_NOMPAR0.Text = "JOSE AUXILIAR"
                    T.cbo_CRGPAR0.SelectedIndex = 1          ' CRM
                    T.txt_CUFPAR0.Text = "RJ"
                    T.txt_CRMPAR0.Text = "52123"
                    T.cbo_NATDES0.SelectedIndex = 3
                    T.txt_DESDES0.Text = "GAZE"
                    T.txt_QTDDES0.Text = "2"
                    T.txt_VLUDES0.Text = "15,5"
                    T.cbo_ViasConsulta.SelectedIndex = 1
                    T.cbo_ViasHonorario.SelectedIndex = 2
                    T.cmd_Imprimir.PerformClick()
                End Sub)
        ' The consultation guide once, the fees guide twice (the last job), the expenses (0) not.
        Dim Paginas = Directory.GetFiles(Impressora, "raltaza_*.png").Select(Function(A) Path.GetFileName(A)).OrderBy(Function(A) A)
        Assert.Equal({1, 2}, Paginas.GroupBy(Function(A) A.Substring(0, A.LastIndexOf("_p"))).Select(Function(G) G.Count()))
        Assert.Equal(2, printer.Textos.Length)
        For Each Pagina In Impressos()
            For Each Linha In {"Guia TISS - Honorários Individuais", "Paciente: MARIA DA SILVA", "Exame / HEMOGRAMA COMPLETO / U / C / 80,50",
                               "Total: R$ 126,25", "1º Auxiliar / JOSE AUXILIAR / CRM RJ 52123 / 30 / 37,88", "MEDICO RESPONSAVEL"}
                Assert.Contains(Linha, Pagina)
            Next
        Next
        Assert.Equal(1, Linhas("select NumeroGuia from GuiaDespesasTISS").Count)
        ' The next history has no treatment: its fees guide shows and prints only its exam, and the
        ' regime list holds its three choices once.
        P = Prontuario(#12/11/2026#, False)
        Dim Procedimentos As String = ""
        Tiss(P, Sub(T)
                    Preenche(T)
                    Procedimentos = String.Join("|", {T.cbo_TIPPROH1, T.cbo_NUMPROH1, T.cbo_TIPPROH2, T.cbo_NUMPROH2}.Select(Function(C) C.Items.Count & " " & C.Text)) & "|" & T.cbo_RegimeInternacao.Items.Count
                    T.cbo_ViasHonorario.SelectedIndex = 1
                    T.cmd_Imprimir.PerformClick()
                End Sub)
        Assert.Equal("1 Exame|1 HEMOGRAMA COMPLETO|0 |0 |3", Procedimentos)
        Dim Guia = Assert.Single(Impressos())
        Assert.Contains("Procedimentos (Tipo / Descrição / Via / Técnica / Valor R$): Exame / HEMOGRAMA COMPLETO / U / C / 80,50 Total: R$ 80,50", Guia)
        Assert.DoesNotContain("CURATIVO", Guia)
        P.Close()
        Environment.SetEnvironmentVariable("RALTAZA_IMPRESSORA", Nothing)
        Directory.Delete(Impressora, True)
    End Sub

    <Fact>
    Public Sub Guias_RecusadasComAMensagemDoPrograma()
        Abrir()
        Dim P = Prontuario(#12/10/2026#)
        ' An expense line with no unit value: the guides are not saved and the form stays open.
        Dim Aberto As Boolean
        Responder("OK")
        Tiss(P, Sub(T)
                    Preenche(T)
                    T.cbo_NATDES0.SelectedIndex = 3
                    T.txt_DESDES0.Text = "GAZE"
                    T.cmd_Salvar.PerformClick()
                    Aberto = T.Visible
                End Sub)
        Assert.Equal({"ATENÇÃO: Valor de unitário da despesa inválido !"}, Mensagens)
        Assert.True(Aberto)
        Assert.Empty(Linhas("select NumeroGuia from GuiaConsultaTISS"))
        P.Close()
        ' With no guide saved, no lot is made.
        Forms.frmMDI_Sistema.mnu_UtiTIS.PerformClick()
        Dim X = Forms.frm_TISS_XML
        X.chk_Consultas.Checked = True
        Responder("OK")
        X.cmd_XML.PerformClick()
        Assert.Equal({"ATENÇÃO: Não há guia TISS de Consultas do contratado, no período e convênio selecionado." & vbCr & vbCr & "Arquivo XML não criado"}, Mensagens)
        Assert.Empty(Linhas("select NumeroLote from GuiaLotes"))
        X.Close()
    End Sub

End Class
