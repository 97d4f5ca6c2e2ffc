Imports System.Drawing
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' The printouts of the Impressões menu, their sending by e-mail and WhatsApp: each job from its
''' menu item, on records of a fresh install, with the header, footer and logo of
''' Configurar/Opções. The Printer stand-in leaves the pages as PNG files and keeps their text.
''' </summary>
<Collection("Programa")>
Public Class ImpressoesTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own folder under the temp path, named with a Guid in "N" form
    ''' (32 hex digits, no hyphens). Pages left by one test therefore never count in another. The
    ''' mail folder sits inside it, so the single recursive delete in Dispose removes both.
    ''' </summary>
    Private ReadOnly Impressora As String = Path.Combine(Path.GetTempPath(), "raltaza-impressoes-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Correio As String = Path.Combine(Impressora, "correio")
    ' A Monday, so the doctor's agenda of a fresh install has working hours.
    Private ReadOnly Dia As Date = #3/10/2025#

    ''' <summary>
    ''' xUnit calls Dispose after each test of an IDisposable test class. Setting the two variables
    ''' to Nothing removes them from the process, so a later test that never calls Abrir does not
    ''' inherit these paths.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("RALTAZA_IMPRESSORA", Nothing)
        Environment.SetEnvironmentVariable("RALTAZA_CORREIO", Nothing)
        ' Directory.Delete throws when the folder is missing, hence the check before the recursive
        ' delete.
        If Directory.Exists(Impressora) Then Directory.Delete(Impressora, True)
    End Sub

    ''' <summary>
    ''' Campos is a flat list of name/value pairs: even positions are field names, odd positions
    ''' their values. For example, ("NUMPAC", 1, "NOMPAC", "X") sets two fields of one new row. An
    ''' odd count makes Campos(I + 1) run past the end and throw.
    ''' </summary>
    Private Sub Incluir(Tabela As String, ParamArray Campos As Object())
        ' One recordset on the whole table. AddNew, then the field loop, then Update writes
        ' exactly one row. Fields not named in Campos are not touched by this helper.
        Dim Registro = dbg_Sistema.OpenRecordset(Tabela)
        Registro.AddNew()
        For I = 0 To Campos.Length - 1 Step 2
            Registro.Fields(Campos(I)).Value = Campos(I + 1)
        Next
        Registro.Update()
    End Sub

    ''' <summary>
    ''' Starts the program with the patient MARIA DA SILVA (blank fields empty, as the patient form
    ''' saves them), the options of Configurar/Opções (header with the doctor's name, a free footer
    ''' line, a logo) and of Médicos (the doctor prints header and footer in his own name).
    ''' </summary>
    Private Sub Abrir()
        ' The folder must exist before the logo is saved into it below, and before any print
        ' writes its raltaza_*.png pages there.
        Directory.CreateDirectory(Impressora)
        ' Both variables are set before AbrirPrograma, so the program already sees these paths
        ' when it starts.
        Environment.SetEnvironmentVariable("RALTAZA_IMPRESSORA", Impressora)
        Environment.SetEnvironmentVariable("RALTAZA_CORREIO", Correio)
        AbrirPrograma()
        ' NUMPAC 1 is the number that later rows of Historicos, Condutas, Imagens and the agendas
        ' point to. The phone "(85) 98888-7777" is the one the WhatsApp test expects as
        ' "5585988887777".
        Incluir("Pacientes", "NUMPAC", 1, "NOMPAC", "MARIA DA SILVA", "SEXPAC", 2, "DTCPAC", Today, "ENDPAC", "RUA DAS FLORES 10",
                "BAIPAC", "CENTRO", "CIDPAC", "FORTALEZA", "ESTPAC", "CE", "CEPPAC", "60000-000", "TE1PAC", "(85) 98888-7777",
                "TE2PAC", "", "FAXPAC", "", "EMAPAC", "maria@exemplo.com.br", "PROPAC", "", "PAIPAC", "", "CPFPAC", "",
                "RGGPAC", "", "NACPAC", "BRASILEIRA", "RGCPAC", "", "OBSPAC", "")
        ' These globals are set after AbrirPrograma. RelatorioImpresso then expects "MEDICO
        ' RESPONSAVEL" and "Rodape livre da Clinica" on each report page.
        vag_CTPMED(1) = 2
        vag_ICABEC = True
        vag_IRODAP = True
        vag_IRODLI(1) = 7
        vag_IRODTX(1) = "Rodape livre da Clinica"
        vag_ILOGOT = True
        ' vag_ILGLOC and vag_ILGNOM together give the path where the bitmap below is written.
        vag_ILGLOC = Impressora
        vag_ILGNOM = "LOGO.PNG"
        ' A solid 120 by 40 image is enough for the logo file to exist and load; its pixels are
        ' never checked.
        Using Logo As New Bitmap(120, 40)
            Graphics.FromImage(Logo).Clear(Color.Navy)
            Logo.Save(Path.Combine(Impressora, vag_ILGNOM), Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>
    ''' The text of each page printed (white space taken as one space), once the PNG pages are
    ''' checked to be there.
    ''' </summary>
    Private Function Paginas() As String()
        ' Compares the number of texts the printer kept with the number of raltaza_*.png files in
        ' the folder. For example, two texts but one PNG fails here, before any content is
        ' checked.
        Assert.Equal(printer.Textos.Length, Directory.GetFiles(Impressora, "raltaza_*.png").Length)
        Return Impressos()
    End Function

    ''' <summary>The text typed into a print form, printed with the report header and footer.</summary>
    Private Sub RelatorioImpresso(Titulo As String, ParamArray Textos As String())
        ' Assert.Single fails unless exactly one page was printed. Each string is then checked as
        ' a substring of that page: first the title, the header name and the footer line, then the
        ' caller's texts.
        Dim Pagina = Assert.Single(Paginas())
        For Each Texto In {Titulo, "MEDICO RESPONSAVEL", "Rodape livre da Clinica"}.Concat(Textos)
            Assert.Contains(Texto, Pagina)
        Next
    End Sub

    <Fact>
    Public Sub Receita_ImprimeAsViasPedidasESalvaNasCondutas()
        Abrir()
        Forms.frmMDI_Sistema.mnu_ImpRta.PerformClick()
        With Forms.frm_ImpReceita
            .txt_NOMPAC.Text = "MARIA DA SILVA"
            .chk_endpac.Checked = True
            .txt_TEXTOO.Text = "Amoxicilina 500 mg" & vbCrLf & "Tomar 1 comprimido de 8 em 8 horas."
            ' Index 1 gives two copies. The two pages checked below show this, as do the four
            ' pages of the page-break test.
            .Cbo_Vias.SelectedIndex = 1
            ' The report tests answer "No" at this point. This one answers "Yes" and then expects
            ' a Receita row in Condutas.
            Responder("Yes")
            .cmd_Imprimir.PerformClick()
        End With
        Dim Texto = Paginas()
        Assert.Equal(2, Texto.Length)
        For Each Pagina In Texto
            ' The address line joins ENDPAC and BAIPAC with " - ". Both pages must hold every
            ' line, so each copy carries the whole prescription.
            For Each Linha In {"RECEITA", "À Sra.: MARIA DA SILVA", "RUA DAS FLORES 10 - CENTRO", "Amoxicilina 500 mg",
                               "Tomar 1 comprimido de 8 em 8 horas.", "MEDICO RESPONSAVEL", "Rodape livre da Clinica"}
                Assert.Contains(Linha, Pagina)
            Next
        Next
        ' Exactly one row is expected, even though two copies were printed.
        Assert.Equal(1, dbg_Sistema.OpenRecordset("select * from Condutas where TIPCON = 'Receita'").RecordCount)
    End Sub

    <Fact>
    Public Sub Receita_SemPacienteAvisaENaoImprime()
        Abrir()
        Forms.frmMDI_Sistema.mnu_ImpRta.PerformClick()
        Forms.frm_ImpReceita.txt_TEXTOO.Text = "Dipirona 500 mg"
        Responder("OK")
        Forms.frm_ImpReceita.cmd_Imprimir.PerformClick()
        ' Equality with a one-item array means the warning was the only message box shown.
        Assert.Equal({"ATENÇÃO: Digite nome do Paciente !"}, Mensagens)
        ' No PNG page means nothing was printed. The form staying visible (checked next) means the
        ' user can still type the name.
        Assert.Empty(Directory.GetFiles(Impressora, "raltaza_*.png"))
        Assert.True(Forms.frm_ImpReceita.Visible)
        Forms.frm_ImpReceita.operacao = ""
        Forms.frm_ImpReceita.Close()
    End Sub

    <Fact>
    Public Sub SolicitacaoExames_Imprime()
        Abrir()
        Forms.frmMDI_Sistema.mnu_ImpExa.PerformClick()
        With Forms.frm_ImpSolExame
            .txt_NOMPAC.Text = "MARIA DA SILVA"
            .txt_TEXTOO.Text = "Hemograma completo" & vbCrLf & "Glicemia de jejum"
            Responder("No")
            .cmd_Imprimir.PerformClick()
        End With
        RelatorioImpresso("SOLICITAÇÃO DE EXAMES", "MARIA DA SILVA", "Hemograma completo", "Glicemia de jejum")
    End Sub

    <Fact>
    Public Sub Dieta_Imprime()
        Abrir()
        Forms.frmMDI_Sistema.mnu_ImpDie.PerformClick()
        With Forms.frm_ImpDieta
            .txt_NOMPAC.Text = "MARIA DA SILVA"
            .txt_TEXTOO.Text = "Evitar frituras e doces."
            Responder("No")
            .cmd_Imprimir.PerformClick()
        End With
        RelatorioImpresso("DIETA", "MARIA DA SILVA", "Evitar frituras e doces.")
    End Sub

    <Fact>
    Public Sub Orientacao_Imprime()
        Abrir()
        Forms.frmMDI_Sistema.mnu_ImpOri.PerformClick()
        With Forms.frm_ImpOrientacao
            .txt_NOMPAC.Text = "MARIA DA SILVA"
            .txt_TEXTOO.Text = "Repouso por tres dias."
            Responder("No")
            .cmd_Imprimir.PerformClick()
        End With
        RelatorioImpresso("ORIENTAÇÃO", "MARIA DA SILVA", "Repouso por tres dias.")
    End Sub

    <Fact>
    Public Sub Laudo_Imprime()
        Abrir()
        Forms.frmMDI_Sistema.mnu_ImpLau.PerformClick()
        With Forms.frm_ImpLaudo
            .txt_NOMMED.Text = "DR. JOSE CARDOSO"
            .txt_NOMPAC.Text = "MARIA DA SILVA"
            .txt_TITLAU.Text = "RELATORIO MEDICO"
            .txt_TEXTOO.Text = "Paciente em bom estado geral."
            Responder("No")
            .cmd_Imprimir.PerformClick()
        End With
        ' The title typed in txt_TITLAU is the one searched. The form adds the "A/C : " and "Ref.:
        ' Sra. " prefixes to the typed names.
        RelatorioImpresso("RELATORIO MEDICO", "A/C : DR. JOSE CARDOSO", "Ref.: Sra. MARIA DA SILVA", "Paciente em bom estado geral.")
    End Sub

    <Fact>
    Public Sub AtestadoComparecimento_Imprime()
        Abrir()
        Forms.frmMDI_Sistema.mnu_ImpAteCom.PerformClick()
        With Forms.frm_AtComparecimento
            .txt_NOMPAC.Text = "MARIA DA SILVA"
            .txt_NOMACO.Text = "JOAO DA SILVA"
            .opt_PeriodoManha.Checked = True
            ' No answer is queued before this click, unlike the receipt and report tests.
            .cmd_Imprimir.PerformClick()
        End With
        RelatorioImpresso("CERTIFICADO DE COMPARECIMENTO", "Certifico que a Sra. MARIA DA SILVA foi por mim consultada",
                          "período da manhã", "JOAO DA SILVA esteve acompanhando")
    End Sub

    <Fact>
    Public Sub AtestadoDispensa_ImprimeComCid()
        Abrir()
        ' The "*" in CIDDIA is the table's mark. The assertion below expects "CID I10" without it.
        Incluir("Diagnosticos", "CIDDIA", "I10*", "NOMDIA", "Hipertensao essencial", "ESPECI", 0)
        Forms.frmMDI_Sistema.mnu_ImpAteDis.PerformClick()
        With Forms.frm_AtDispensa
            .txt_NOMPAC.Text = "MARIA DA SILVA"
            ' The expected "CID I10" below shows that index 1 is the row just added.
            .cbo_NUMDIA.SelectedIndex = 1
            .opt_DispensaTrabalho.Checked = True
            .cmd_Imprimir.PerformClick()
        End With
        ' The CID without the * that marks it in the table.
        RelatorioImpresso("ATESTADO MÉDICO", "Atesto para os devidos fins que a Sra. MARIA DA SILVA", "cuidados profissionais por CID I10 e", "ao trabalho")
    End Sub

    <Fact>
    Public Sub AtestadoDispensa_ImprimeAoFecharEFecha()
        Abrir()
        Forms.frmMDI_Sistema.mnu_ImpAteDis.PerformClick()
        Forms.frm_AtDispensa.txt_NOMPAC.Text = "MARIA DA SILVA"
        ' Set to True before Close, so the assertion at the end shows whether FormClosing cleared
        ' it.
        vag_JanelasFechadas = True
        Responder("Yes")
        Forms.frm_AtDispensa.Close()
        ' DoEvents runs the pending window messages, so the close and its print finish before the
        ' pages are read.
        System.Windows.Forms.Application.DoEvents()
        RelatorioImpresso("ATESTADO MÉDICO", "Atesto para os devidos fins que a Sra. MARIA DA SILVA")
        Assert.DoesNotContain(System.Windows.Forms.Application.OpenForms.Cast(Of Form), Function(F) TypeOf F Is frm_AtDispensa)
        ' FormClosing clears it only when the print is taken for a failure and the close refused.
        Assert.True(vag_JanelasFechadas)
    End Sub

    <Fact>
    Public Sub Prontuario_ImprimeFichaHistoricoCondutasEImagens()
        Abrir()
        Incluir("Historicos", "NUMPAC", 1, "DATHIS", Dia, "MEDICO", 1, "TXTHIS", "Dor de cabeca ha dois dias.")
        Incluir("Condutas", "NUMPAC", 1, "DATCON", Dia, "MEDICO", 1, "TIPCON", "Receita", "TEXCON", "Dipirona 500 mg")
        Incluir("Imagens", "NUMPAC", 1, "TEXIMG", "Raio X do torax")
        ' Backslashes become slashes, so the path also works where "/" is the separator. The 200
        ' by 100 blank JPEG saved under the .ima name is what the Imagens section prints.
        Dim Imagem = Replace(vag_PATHIM & "\I000001.ima", "\", "/")
        ' Bitmap.Save throws when the folder is missing, so it is created first.
        Directory.CreateDirectory(Path.GetDirectoryName(Imagem))
        Using Foto As New Bitmap(200, 100)
            Foto.Save(Imagem, Imaging.ImageFormat.Jpeg)
        End Using
        Forms.frmMDI_Sistema.mnu_ImpPro.PerformClick()
        With Forms.frm_ImpProntuario
            .txt_NOMPAC.Text = "MARIA DA SILVA"
            .chk_Historico.Checked = True
            .chk_Condutas.Checked = True
            .chk_Imagens.Checked = True
            .cmd_Imprimir.PerformClick()
        End With
        ' All three sections must land on one page. NUMPAC 1 prints with six digits ("000001"),
        ' and the page number with two ("Pag. 01").
        Dim Pagina = Assert.Single(Paginas())
        For Each Texto In {"MARIA DA SILVA (Número: 000001)", "Endereço: RUA DAS FLORES 10", "Histórico", "Dor de cabeca ha dois dias.",
                           "Condutas", "Dipirona 500 mg", "Imagens", "Comentários: Raio X do torax", "Pag. 01"}
            Assert.Contains(Texto, Pagina)
        Next
    End Sub

    ''' <summary>
    ''' A record whose printing stops on an error (an image file that is not an image) leaves none of
    ''' its pages in the next printout.
    ''' </summary>
    <Fact>
    Public Sub Prontuario_InterrompidoNaoEntraNaImpressaoSeguinte()
        Abrir()
        Incluir("Imagens", "NUMPAC", 1, "TEXIMG", "Raio X do torax")
        Dim Imagem = Replace(vag_PATHIM & "\I000001.ima", "\", "/")
        Directory.CreateDirectory(Path.GetDirectoryName(Imagem))
        ' Plain text under an image name, so loading the image fails partway through the printout.
        File.WriteAllText(Imagem, "danificada")
        Forms.frmMDI_Sistema.mnu_ImpPro.PerformClick()
        With Forms.frm_ImpProntuario
            .txt_NOMPAC.Text = "MARIA DA SILVA"
            .chk_Imagens.Checked = True
            Responder()
            .cmd_Imprimir.PerformClick()
            ' The warning shows that the first print stopped on the bad image.
            Assert.Contains("ATENÇÃO: Prontuário não impresso corretamente !", Mensagens)
            .chk_Imagens.Checked = False
            .chk_Historico.Checked = True
            .cmd_Imprimir.PerformClick()
        End With
        ' Paginas also asserts that the PNG count matches the kept texts. A single page without
        ' "Imagens" therefore means the failed run left neither text nor image behind.
        Assert.DoesNotContain("Imagens", Assert.Single(Paginas()))
    End Sub

    ''' <summary>
    ''' A text typed with Enter holds LF breaks under Mono: each line prints on its own line, so
    ''' seventy lines go on to a second page.
    ''' </summary>
    <Fact>
    Public Sub Prontuario_TextoDigitadoComEnterUmaLinhaPorLinha()
        Abrir()
        ' Seventy lines joined with vbLf alone, not vbCrLf, as Enter leaves them under Mono.
        Incluir("Historicos", "NUMPAC", 1, "DATHIS", Dia, "MEDICO", 1, "TXTHIS", String.Join(vbLf, Enumerable.Range(1, 70).Select(Function(N) "Alergias: nenhuma " & N)))
        Forms.frmMDI_Sistema.mnu_ImpPro.PerformClick()
        With Forms.frm_ImpProntuario
            .txt_NOMPAC.Text = "MARIA DA SILVA"
            .chk_Historico.Checked = True
            .cmd_Imprimir.PerformClick()
        End With
        Dim Texto = Paginas()
        Assert.Equal(2, Texto.Length)
        Assert.Contains("Histórico: Alergias: nenhuma 1 Alergias: nenhuma 2 ", Texto(0))
        Assert.Contains("continua...", Texto(0))
        ' Spaces on both sides of "70" show that the last line is alone on its own line, on the
        ' second page.
        Assert.Contains(" Alergias: nenhuma 70 ", Texto(1))
    End Sub

    ''' <summary>
    ''' Recibos prefills the patient open in Arquivos/Pacientes; another name typed over it is the
    ''' patient printed and saved.
    ''' </summary>
    <Fact>
    Public Sub Recibo_PacienteDigitadoSobreOAtual()
        Abrir()
        Forms.frmMDI_Sistema.mnu_ArqPac.PerformClick()
        With Forms.frm_Pacientes
            ' Adds a second patient. The final assertion shows it received NUMPAC 2.
            .cmd_Incluir.PerformClick()
            .txt_NOMPAC.Text = "JOSE SOUZA"
            .cmd_Salvar.PerformClick()
            ' Moving back to the first record leaves MARIA DA SILVA as the patient open when
            ' Recibos starts.
            .cmd_Primeiro.PerformClick()
            Assert.Equal("MARIA DA SILVA", .txt_NOMPAC.Text)
        End With
        Forms.frmMDI_Sistema.mnu_ImpRboImp.PerformClick()
        With Forms.frm_Recibos
            .cmd_Incluir.PerformClick()
            ' A new receipt is prefilled with the open patient; the next line types another name
            ' over it.
            Assert.Equal("MARIA DA SILVA", .txt_NOMPAC.Text)
            .txt_NOMPAC.Text = "JOSE SOUZA"
            .cbo_TIPPRO0.SelectedIndex = 1
            .txt_VALPRO0.Text = "150"
            .Cbo_Vias.SelectedIndex = 1
            .cmd_Salvar.PerformClick()
        End With
        Assert.Contains("Recebemos do Sr(a). JOSE SOUZA", Assert.Single(Paginas()))
        ' Linhas joins the columns with "|". One row, "2|JOSE SOUZA", means the saved receipt
        ' points to the typed patient's number, not to patient 1.
        Assert.Equal({"2|JOSE SOUZA"}, Linhas("select Recibos.NUMPAC, NOMPAC from Recibos join Pacientes on Pacientes.NUMPAC = Recibos.NUMPAC"))
    End Sub

    <Fact>
    Public Sub Agendas_ImprimeAsCincoAgendasDoDiaComHorariosVagos()
        Abrir()
        ' HORCON 600 is the booked time. The check below that " 10:00 " is absent treats it as
        ' 10:00 (600 / 60 = 10 hours).
        Incluir("AgendaConsultas", "MEDICO", 1, "DATCON", Dia, "HORCON", 600, "TIPCON", 1, "NUMPAC", 1, "NOMPAC", "MARIA DA SILVA",
                "TELPAC", "(85) 98888-7777", "CONNUM", 0, "STATUS", 0)
        Incluir("AgendaEspera", "MEDICO", 1, "DATESP", Dia, "TIPCON", 1, "NUMPAC", 2, "NOMPAC", "JOSE SOUZA", "TELPAC", "",
                "CONNUM", 0, "OBSESP", "Prefere a tarde")
        Incluir("AgendaCompromissos", "MEDICO", 1, "DATCOM", Dia, "HORCOM", 720, "TIPCOM", 1, "NUMPAC", 1, "DETCOM", "Reuniao no hospital")
        Incluir("AgendaRecados", "MEDICO", 1, "DATORI", Dia, "DATREC", Dia, "HORREC", 540, "DEEREC", "JOAO", "TXTREC", "Ligar para o laboratorio")
        Incluir("AgendaSecretaria", "DATAGE", Dia, "DATORI", Dia, "HORAGE", 600, "DEEAGE", "ANA", "PARAGE", "BEATRIZ", "TXTAGE", "Comprar envelopes")
        Forms.frmMDI_Sistema.mnu_ImpAge.PerformClick()
        With Forms.frm_ImpAgenda
            .cal_DataAgenda.SetDate(Dia)
            .chk_AgConsultas.Checked = True
            .chk_HorarioVago.Checked = True
            .chk_AgEsperas.Checked = True
            .chk_AgCompromissos.Checked = True
            .chk_AgRecados.Checked = True
            .chk_AgSecretaria.Checked = True
            .cmd_Imprimir.PerformClick()
        End With
        ' Pages are joined with no separator, so the checks below cover the whole printout
        ' whichever page a line falls on.
        Dim Texto = String.Join("", Paginas())
        For Each Linha In {"MARIA DA SILVA (1)", "(85) 98888-7777", "JOSE SOUZA (2)", "Prefere a tarde", "Reuniao no hospital",
                           "Ligar para o laboratorio", "Comprar envelopes", " 08:00 ", " 18:00 "}
            ' " 08:00 " and " 18:00 " are free times of the Monday agenda, printed because
            ' chk_HorarioVago is checked.
            Assert.Contains(Linha, Texto)
        Next
        ' The booked time is not printed as free; a date prints without its time, before the type.
        Assert.DoesNotContain(" 10:00 ", Texto)
        Assert.Contains(CStr(Dia) & "1a.VezJOSE SOUZA (2)", Texto)
    End Sub

    ''' <summary>The summary leaves out phone, plan and status.</summary>
    <Fact>
    Public Sub Agendas_ResumidaComEspacamentoDuplo()
        Abrir()
        Incluir("AgendaConsultas", "MEDICO", 1, "DATCON", Dia, "HORCON", 600, "TIPCON", 1, "NUMPAC", 1, "NOMPAC", "MARIA DA SILVA",
                "TELPAC", "(85) 98888-7777", "CONNUM", 0, "STATUS", 0)
        Forms.frmMDI_Sistema.mnu_ImpAge.PerformClick()
        With Forms.frm_ImpAgenda
            .cal_DataAgenda.SetDate(Dia)
            .chk_AgConsultas.Checked = True
            .chk_Resumida.Checked = True
            .chk_EspacamentoDuplo.Checked = True
            .cmd_Imprimir.PerformClick()
        End With
        ' One booking in the summary form with double spacing still fits on one page.
        Dim Pagina = Assert.Single(Paginas())
        Assert.Contains("MARIA DA SILVA (1)", Pagina)
        Assert.DoesNotContain("(85) 98888-7777", Pagina)
        Assert.DoesNotContain("PARTICULAR", Pagina)
    End Sub

    <Fact>
    Public Sub Listagens_ImprimeAsSeisTabelas()
        Abrir()
        ' One row for each of the five tables besides Especialidades, each with ESPECI 0.
        Incluir("Diagnosticos", "CIDDIA", "J06.9*", "NOMDIA", "Infeccao das vias aereas", "ESPECI", 0)
        Incluir("TratClinicos", "AMBCLI", "10101012", "NOMCLI", "Consulta em consultorio", "ESPECI", 0)
        Incluir("TratCirurgicos", "AMBCIR", "30101018", "NOMCIR", "Sutura simples", "ESPECI", 0)
        Incluir("Exames", "AMBEXA", "40304361", "NOMEXA", "Hemograma completo", "ESPECI", 0)
        Incluir("Remedios", "NOCREM", "Dipirona", "NOQREM", "Dipirona sodica", "APRREM", "Comprimido", "USOREM", "Oral", "POSREM", "1 a cada 6 horas", "ESPECI", 0)
        Forms.frmMDI_Sistema.mnu_ImpLis.PerformClick()
        With Forms.frm_ImpListagens
            For Each Tabela In {.chk_ListagensEspecialidades, .chk_ListagensDiagnosticos, .chk_ListagensTratClinicos,
                                .chk_ListagensTratCirurgicos, .chk_ListagensExames, .chk_ListagensRemedios}
                Tabela.Checked = True
            Next
            Responder()
            .cmd_Imprimir.PerformClick()
        End With
        ' One document a table, the last the remedies.
        Assert.Empty(Mensagens)
        ' Six PNG documents, one for each table checked.
        Assert.Equal(6, Directory.GetFiles(Impressora, "raltaza_*.png").Length)
        ' Impressos returns one page, the last document's, while six PNGs sit in the folder. That
        ' is why Paginas, which compares the two counts, is not used here.
        Dim Pagina = Assert.Single(Impressos())
        For Each Texto In {"Dipirona", "Dipirona sodica", "Comprimido", "Pag. 01"}
            Assert.Contains(Texto, Pagina)
        Next
    End Sub

    ''' <summary>
    ''' The movement of one clinical treatment, printed and previewed, lists only the visits with it
    ''' (the histories keep the treatment's number).
    ''' </summary>
    <Fact>
    Public Sub Movimento_DeUmTratamentoClinicoListaSoAsConsultasComEle()
        Abrir()
        Incluir("Pacientes", "NUMPAC", 2, "NOMPAC", "JOSE SOUZA", "RGCPAC", "")
        Incluir("TratClinicos", "AMBCLI", "10101012", "NOMCLI", "CURATIVO")
        Incluir("TratClinicos", "AMBCLI", "30101018", "NOMCLI", "SUTURA")
        ' Consulta(0) is the patient and Consulta(1) the treatment number: patient 1 gets
        ' treatment 1, patient 2 gets treatment 2. TI1PRO 3 matches index 3 of cbo_TIPPRO.
        For Each Consulta In {({1, 1}), ({2, 2})}
            Incluir("Historicos", "NUMPAC", Consulta(0), "DATHIS", Dia, "MEDICO", 1, "NUMCON", 0, "TI1PRO", 3, "NU1PRO", Consulta(1), "VL1PRO", 100, "NUMREC", 0)
        Next
        Forms.frmMDI_Sistema.mnu_ImpMov.PerformClick()
        With Forms.frm_ImpListagemMovimento
            .txt_DataInicio.Value = Dia
            .txt_DataFim.Value = Dia
            .cbo_TIPPRO.SelectedIndex = 3       ' Trat.Clínico
            .cbo_NUMPRO.SelectedIndex = 1       ' CURATIVO
            .cmd_Imprimir.PerformClick()
            ' The same filter is both printed and previewed, so each output is checked on its own
            ' below.
            .cmd_Visualizar.PerformClick()
        End With
        Dim Texto = String.Join(" ", Paginas())
        Assert.Contains("MARIA DA SILVA", Texto)
        Assert.DoesNotContain("JOSE SOUZA", Texto)
        With Forms.frm_VisListagemMovimentos
            ' Column 3 of the preview grid holds the patient's name. A single row means patient
            ' 2's visit was filtered out.
            Assert.Equal({"MARIA DA SILVA"}, Enumerable.Range(0, .grd_Mostra.RowCount).Select(Function(L) CStr(.grd_Mostra.Item(3, L).Value)))
            .Close()
        End With
        Forms.frm_ImpListagemMovimento.Close()
    End Sub

    ''' <summary>A patient whose plan is no longer in Convênios is printed with the plan "Inexistente".</summary>
    <Fact>
    Public Sub FichaPaciente_ConvenioQueNaoExisteMaisImprimeInexistente()
        Abrir()
        ' Points patient 1 at plan 5, which the test expects to be absent from Convênios.
        dbg_Sistema.Execute("update Pacientes set NUMCON = 5 where NUMPAC = 1")
        Responder()
        ' The listing is called directly, without its form, and must return True.
        Assert.True(mdg_ListaPacientes("select * from Pacientes where NUMPAC = 1", "Consultório"))
        Dim Pagina = Assert.Single(Paginas())
        Assert.Contains("MARIA DA SILVA", Pagina)
        Assert.Contains("Inexistente", Pagina)
    End Sub

    ''' <summary>
    ''' The privacy term of a patient of the office (no doctor) that runs onto a second page prints
    ''' the office's footer on each page.
    ''' </summary>
    <Fact>
    Public Sub TermoLGPD_DoConsultorioComRodapeEmCadaPagina()
        Abrir()
        ' The global is cleared before and after the call, so no value carries over to or from
        ' other tests.
        vag_TJLGPD = Nothing
        ' Eighty clauses joined with vbCrLf, enough to run onto a second page.
        Dim Texto = String.Join(vbCrLf, Enumerable.Range(1, 80).Select(Function(N) "Clausula " & N & " do termo."))
        Assert.True(mdg_ImprimirTermoLGPD("TERMO DE CONSENTIMENTO", Texto, Dia, 0, "MARIA DA SILVA", "________________", 1))
        Dim Folhas = Paginas()
        Assert.Equal(2, Folhas.Length)
        Assert.All(Folhas, Sub(Pagina) Assert.Contains("Rodape livre da Clinica", Pagina))
        vag_TJLGPD = Nothing
    End Sub

    <Fact>
    Public Sub Etiquetas_ImprimeOEnderecoDosPacientes()
        Abrir()
        Forms.frmMDI_Sistema.mnu_ImpEti.PerformClick()
        With Forms.frm_ImpEtiquetas
            .chk_ListagensPacientes.Checked = True
            .cmd_Imprimir.PerformClick()
        End With
        Dim Pagina = Assert.Single(Paginas())
        ' The last label line joins CEP, city and state with " - ".
        For Each Texto In {"MARIA DA SILVA", "RUA DAS FLORES 10", "CENTRO", "60000-000 - FORTALEZA - CE"}
            Assert.Contains(Texto, Pagina)
        Next
    End Sub

    <Fact>
    Public Sub VerificacaoOrtografica_SemDicionarioAvisaEMantemOTexto()
        Abrir()
        Forms.frmMDI_Sistema.mnu_ImpDie.PerformClick()
        ' The misspelled word checks that the text is left exactly as typed when no dictionary is
        ' found.
        Forms.frm_ImpDieta.txt_TEXTOO.Text = "Evitar fritruas."
        Responder("OK")
        Forms.frm_ImpDieta.cmd_VerificarOrtografia.PerformClick()
        Assert.Contains(Mensagens, Function(M) M.Contains("nenhum dicionário ortográfico"))
        Assert.Equal("Evitar fritruas.", Forms.frm_ImpDieta.txt_TEXTOO.Text)
        Forms.frm_ImpDieta.operacao = ""
        Forms.frm_ImpDieta.Close()
    End Sub

    <Fact>
    Public Sub Email_DietaVaiAoPacientePeloOutlook()
        Abrir()
        Forms.frmMDI_Sistema.mnu_ImpDie.PerformClick()
        With Forms.frm_ImpDieta
            .txt_NOMPAC.Text = "MARIA DA SILVA"
            .txt_TEXTOO.Text = "Evitar frituras e doces."
            ' Three answers are queued for the message boxes the e-mail send raises.
            Responder("OK", "OK", "Yes")
            .cmd_EnvioEmail.PerformClick()
        End With
        ' The one .eml file lands in the Correio folder named by RALTAZA_CORREIO.
        Dim Eml = File.ReadAllText(Assert.Single(Directory.GetFiles(Correio, "*.eml")))
        Assert.Contains("To: maria@exemplo.com.br", Eml)
        Assert.Contains("Subject: DIETA", Eml)
        ' Splitting on blank lines gives the headers, then the MIME part headers; index 2 is the
        ' part body. Base64 has no "-", so cutting at the first "-" stops before the boundary
        ' line. The rest is decoded as UTF-8.
        Dim Corpo = Encoding.UTF8.GetString(Convert.FromBase64String(Eml.Split({vbCrLf & vbCrLf}, StringSplitOptions.None)(2).Split("-"c)(0)))
        Assert.Contains("MARIA DA SILVA", Corpo)
        Assert.Contains("Evitar frituras e doces.", Corpo)
        Assert.Contains(Mensagens, Function(M) M.Contains("Envio do e-mail realizado com sucesso"))
        Assert.Equal(1, dbg_Sistema.OpenRecordset("select * from Condutas where TIPCON = 'Dieta'").RecordCount)
    End Sub

    <Fact>
    Public Sub WhatsApp_ReceitaVaiAoCelularDoPacientePeloChatApi()
        Abrir()
        ' Port 0 makes the system choose a free port. It is read and the listener stopped, so the
        ' test server can bind that same port.
        Dim Livre As New TcpListener(IPAddress.Loopback, 0)
        Livre.Start()
        Dim Porta = CType(Livre.LocalEndpoint, IPEndPoint).Port
        Livre.Stop()
        ' Using stops the server after the asserts.
        Using Servidor As New ChatApi.Servidor(Porta)
            vag_yourTipMessage = 4
            vag_yourUrlChatAPI = Servidor.Endereco
            vag_yourTokenChatAPI = "token-de-teste"
            Forms.frmMDI_Sistema.mnu_ImpRta.PerformClick()
            With Forms.frm_ImpReceita
                .txt_NOMPAC.Text = "MARIA DA SILVA"
                .txt_TEXTOO.Text = "Dipirona 500 mg"
                Responder("No")
                .cmd_EnvioWhatsAppSMS.PerformClick()
            End With
            ' Polls up to 20 seconds, 50 ms at a time. DoEvents keeps the form's messages running
            ' while the send is in flight.
            Dim Limite = Now.AddSeconds(20)
            Do While Servidor.Requisicoes.Count = 0 AndAlso Now < Limite
                System.Windows.Forms.Application.DoEvents()
                Threading.Thread.Sleep(50)
            Loop
            Dim Pedido = Assert.Single(Servidor.Requisicoes)
            Assert.Equal("sendMessage", Pedido.Metodo)
            Assert.Equal("token-de-teste", Pedido.Token)
            Dim Mensagem = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Dictionary(Of String, String))(Pedido.Corpo)
            ' Expected phone: "55" followed by the digits of "(85) 98888-7777", which gives
            ' 5585988887777.
            Assert.Equal("5585988887777", Mensagem("phone"))
            Assert.Contains("À Sra.: MARIA DA SILVA", Mensagem("body"))
            Assert.Contains("Dipirona 500 mg", Mensagem("body"))
        End Using
    End Sub

    ''' <summary>The Chat-API gateway is down (nothing listens at its address): the user is told.</summary>
    <Fact>
    Public Sub WhatsApp_GatewayForaDoArAvisaQueNaoEnviou()
        Abrir()
        ' The port is freed and nothing binds it again, so the send finds no listener at that
        ' address.
        Dim Livre As New TcpListener(IPAddress.Loopback, 0)
        Livre.Start()
        Dim Porta = CType(Livre.LocalEndpoint, IPEndPoint).Port
        Livre.Stop()
        vag_yourTipMessage = 4
        vag_yourUrlChatAPI = "http://127.0.0.1:" & Porta & "/"
        vag_yourTokenChatAPI = "token-de-teste"
        Forms.frmMDI_Sistema.mnu_ImpRta.PerformClick()
        With Forms.frm_ImpReceita
            .txt_NOMPAC.Text = "MARIA DA SILVA"
            .txt_TEXTOO.Text = "Dipirona 500 mg"
            Responder("OK", "No")
            .cmd_EnvioWhatsAppSMS.PerformClick()
        End With
        Assert.Contains(Mensagens, Function(M) M.StartsWith("ATENÇÃO: Mensagem não enviada"))
    End Sub

    ''' <summary>
    ''' A text longer than a page goes on with "continua..." and "...continuação" on a new page
    ''' that repeats header, title and footer, and each copy asked for starts on its own page.
    ''' </summary>
    <Fact>
    Public Sub Relatorio_TextoQueNaoCabeQuebraPaginaEmCadaVia()
        Abrir()
        Forms.frmMDI_Sistema.mnu_ImpOri.PerformClick()
        With Forms.frm_ImpOrientacao
            .txt_NOMPAC.Text = "MARIA DA SILVA"
            ' Eighty lines joined with vbCrLf, with two copies requested below.
            .txt_TEXTOO.Text = String.Join(vbCrLf, Enumerable.Range(1, 80).Select(Function(N) "Item " & N & " da orientacao."))
            .Cbo_Vias.SelectedIndex = 1
            Responder("No")
            .cmd_Imprimir.PerformClick()
        End With
        Dim Texto = Paginas()
        ' Two copies of two pages each give four pages. Via 0 and 2 are the first page of each
        ' copy.
        Assert.Equal(4, Texto.Length)
        For Via = 0 To 2 Step 2
            Assert.Contains("Item 1 da orientacao.", Texto(Via))
            Assert.Contains("continua...", Texto(Via))
            Assert.Contains("...continuação", Texto(Via + 1))
            Assert.Contains("Item 80 da orientacao.", Texto(Via + 1))
        Next
        For Each Pagina In Texto
            For Each Linha In {"ORIENTAÇÃO", "MEDICO RESPONSAVEL", "Rodape livre da Clinica"}
                Assert.Contains(Linha, Pagina)
            Next
        Next
    End Sub

End Class
