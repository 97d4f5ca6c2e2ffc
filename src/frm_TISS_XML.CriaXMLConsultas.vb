' Builds TISS XML files for consultation guides. It selects rows from GuiaConsultaTISS in one of
' two ways: a new batch filters by date range, insurer and contracted party, while a reprocess
' filters only by an existing batch number. A header array and a footer array are filled once.
' Each guide fills one 82-slot row of XML_Guia. After every 100 guides, and again at the end, the
' batch is recorded with SalvaLote, a file name comes from XML_Nome, and Salva_XML writes the
' file. Any save failure jumps to a handler that calls ApagaLoteGuiaConsulta and ApagaLote for the
' current Lote.
Partial Friend Class frm_TISS_XML
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LoteReprocessar below 1 starts a new batch; any other value re-exports the guides already
    ''' stored under that number. Lote and the XML arrays are form-level state shared with the save
    ''' and naming helpers. The function returns True after files are written. It returns False when
    ''' no guide matches or when a save step fails.
    ''' </summary>
    Function CriaXML_Consultas(ByVal LoteReprocessar As Integer) As Boolean

        Dim XML_LinhaIni As Integer, Ind_IniFim As String, Ind_Where As String, SQL_Guias As String
        Dim Tot_Registros As Integer, XML_DataIni As Integer, XML_DataFim As Integer
        Dim c_TotValor As Decimal, z_Arquivo As String, Ind_Reprocessar As Boolean
        Dim Tot_Arquivos As Short, x As Integer, y As String, Req As DAO.Recordset

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' tbc_Convenios is located once from the insurer combo's item data, and its ANSCON,
        ' NUMCON, SIGCON and CPOCON fields are read throughout, including the final SalvaLote
        ' calls.
        tbc_Convenios = FuncoesBancoDeDados.mdg_LocalizaBDNumero("Convenios", FuncoesDiversas.GetItemDataCbox(cbo_Convenios, cbo_Convenios.SelectedIndex))
        If LoteReprocessar < 1 Then

            Ind_Reprocessar = False
            ' When UltimoLote returns -1, Lote keeps whatever value the form already holds;
            ' otherwise the new batch is numbered one past the returned value.
            x = UltimoLote()
            If x <> -1 Then
                Lote = x + 1
            End If
            ' This Access SQL expression turns each row's DATAATENDIMENTO into a yyyymmdd integer,
            ' so the range test is a plain numeric comparison; month 3, day 5 yields the suffix
            ' 0305 after the four-digit year.
            Ind_Where = "CLng(Year(DATAATENDIMENTO) & Format(Month(DATAATENDIMENTO), '00') & Format(Day(DATAATENDIMENTO), '00'))"
            ' The concatenated yyyymmdd string is converted implicitly to Integer; eight digits
            ' stay below the Integer maximum, and this form matches the SQL expression above.
            XML_DataIni = Year(txt_DataInicio.Value) & Format(Month(txt_DataInicio.Value), "00") & Format(txt_DataInicio.Value.Day, "00")
            XML_DataFim = Year(txt_DataFim.Value) & Format(Month(txt_DataFim.Value), "00") & Format(txt_DataFim.Value.Day, "00")
            Ind_IniFim = Ind_Where & " >= " & XML_DataIni & " and " & Ind_Where & " <= " & XML_DataFim
            ' Single quotes in ANSCON are doubled so the SQL literal stays intact, and "" & turns
            ' a Null field into an empty string. A guide matches by either the ANS registry or the
            ' insurer number.
            Ind_IniFim = Ind_IniFim & " and (ANS = '" & Replace("" & tbc_Convenios.Fields("ANSCON").Value, "'", "''") & "' OR CONVENIO = " & tbc_Convenios.Fields("NUMCON").Value & ")"
            Ind_IniFim = Ind_IniFim & " and CONTRATADO = " & FuncoesDiversas.GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex)
            ' Admits guides with no batch (Null or 0) and guides whose batch number is higher than
            ' the one being created.
            Ind_IniFim = Ind_IniFim & " and (Isnull(NUMEROLOTE) or NUMEROLOTE = 0 or NUMEROLOTE > " & Lote & ")"
            SQL_Guias = "select * from GuiaConsultaTISS where " & Ind_IniFim & " order by DATAATENDIMENTO asc"
            tbm_GuiaConsulta = dbg_Sistema.OpenRecordset(SQL_Guias)

        Else

            ' When reprocessing, selection uses only the batch number; the dates, insurer and
            ' contracted combos still feed the header, the guide bodies, SalvaLote and XML_Nome.
            Lote = LoteReprocessar
            Ind_Reprocessar = True
            Ind_IniFim = "NUMEROLOTE = " & Lote
            SQL_Guias = "select * from GuiaConsultaTISS where " & Ind_IniFim & " order by DATAATENDIMENTO asc"
            tbm_GuiaConsulta = dbg_Sistema.OpenRecordset(SQL_Guias)

        End If
        ' DAO counts only the rows visited so far, so MoveLast makes RecordCount the full count.
        If Not tbm_GuiaConsulta.EOF Then tbm_GuiaConsulta.MoveLast()
        ' Holds the complete row count because of the MoveLast above, and is reused at the split
        ' step to size later batches.
        Tot_Registros = tbm_GuiaConsulta.RecordCount
        ' XML_Guia is sized for one file at a time, so the first file is capped at 100 guides.
        Tot_Registros = IIf(Tot_Registros > 100, 100, Tot_Registros)
        If Tot_Registros > 0 Then

            ' Header slots 1 to 25 are filled once per call; only slots 7 and 23 are rewritten
            ' when a later batch starts. Slot 25 opens guiaFaturamento, and footer slot 1 closes
            ' it.
            XML_Guia_Cabecalho(1) = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "iso-8859-1" & Chr(34) & "?>"
            XML_Guia_Cabecalho(2) = "<!-- Gerado por RaltaZa - Rev. 4.0 -->"
            XML_Guia_Cabecalho(3) = "<ans:mensagemTISS xmlns:ans=" & Chr(34) & "http://www.ans.gov.br/padroes/tiss/schemas" & Chr(34) & ">"
            XML_Guia_Cabecalho(4) = "<ans:cabecalho>"
            XML_Guia_Cabecalho(5) = "  <ans:identificacaoTransacao>"
            XML_Guia_Cabecalho(6) = "    <ans:tipoTransacao>ENVIO_LOTE_GUIAS</ans:tipoTransacao>"
            ' The batch number is zero-padded to twelve digits, so Lote 57 becomes 000000000057;
            ' numeroLote in slot 23 uses the same format.
            XML_Guia_Cabecalho(7) = "    <ans:sequencialTransacao>" & Format(Lote, "000000000000") & "</ans:sequencialTransacao>"
            XML_Guia_Cabecalho(8) = "    <ans:dataRegistroTransacao>" & Format(Today, "dd/MM/yyyy") & "</ans:dataRegistroTransacao>"
            XML_Guia_Cabecalho(9) = "    <ans:horaRegistroTransacao>" & Format(Now, "HH:mm") & "</ans:horaRegistroTransacao>"
            XML_Guia_Cabecalho(10) = "  </ans:identificacaoTransacao>"
            XML_Guia_Cabecalho(11) = "  <ans:origem>"
            XML_Guia_Cabecalho(12) = "    <ans:codigoPrestadorNaOperadora>"
            ' Item data 0 in the physician combo means the licensee, identified by the CNPJ in
            ' vag_CGCLIC; any other value indexes vag_CPFMED for a CPF. The same test chooses the
            ' identity, name and CNES in each guide.
            If FuncoesDiversas.GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex) = 0 Then
                XML_Guia_Cabecalho(13) = "    <ans:CNPJ>" & FuncoesControle.mdg_SoNumero(vag_CGCLIC) & "</ans:CNPJ>"
            Else
                XML_Guia_Cabecalho(13) = "    <ans:CPF>" & FuncoesControle.mdg_SoNumero(vag_CPFMED(FuncoesDiversas.GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex))) & "</ans:CPF>"
            End If
            XML_Guia_Cabecalho(14) = "    </ans:codigoPrestadorNaOperadora>"
            XML_Guia_Cabecalho(15) = "  </ans:origem>"
            XML_Guia_Cabecalho(16) = "  <ans:destino>"
            ' A Null registry produces an empty registroANS element, so the header shape stays the
            ' same.
            If Not IsDBNull(tbc_Convenios.Fields("ANSCON").Value) Then
                XML_Guia_Cabecalho(17) = "    <ans:registroANS>" & Trim(tbc_Convenios.Fields("ANSCON").Value) & "</ans:registroANS>"
            Else
                XML_Guia_Cabecalho(17) = "    <ans:registroANS></ans:registroANS>"
            End If
            XML_Guia_Cabecalho(18) = "  </ans:destino>"
            XML_Guia_Cabecalho(19) = "  <ans:versaoPadrao>2.01.03</ans:versaoPadrao>"
            XML_Guia_Cabecalho(20) = "</ans:cabecalho>"
            XML_Guia_Cabecalho(21) = "<ans:prestadorParaOperadora>"
            XML_Guia_Cabecalho(22) = "  <ans:loteGuias>"
            XML_Guia_Cabecalho(23) = "    <ans:numeroLote>" & Format(Lote, "000000000000") & "</ans:numeroLote>"
            XML_Guia_Cabecalho(24) = "    <ans:guias>"
            XML_Guia_Cabecalho(25) = "      <ans:guiaFaturamento>"
            XML_Guia_Rodape(1) = "      </ans:guiaFaturamento>"
            XML_Guia_Rodape(2) = "    </ans:guias>"
            XML_Guia_Rodape(3) = "  </ans:loteGuias>"
            XML_Guia_Rodape(4) = "</ans:prestadorParaOperadora>"
            XML_Guia_Rodape(5) = "<ans:epilogo>"
            ' The epilogue hash is written empty.
            XML_Guia_Rodape(6) = "  <ans:hash></ans:hash>"
            XML_Guia_Rodape(7) = "</ans:epilogo>"
            XML_Guia_Rodape(8) = "</ans:mensagemTISS>"

            ' XML_LinhaIni is both the 1-based row of the current guide in XML_Guia and the number
            ' of guides in the open batch; c_TotValor is that batch's value sum.
            XML_LinhaIni = 0
            c_TotValor = 0
            Tot_Arquivos = 1
            ' The bounds give rows 0 to Tot_Registros and columns 0 to 82; row 0 and column 0 are
            ' unused. Each optional element absent from a guide leaves an empty string, so every
            ' row keeps the same 82 slots.
            ReDim XML_Guia(Tot_Registros, 82)
            ReDim Arquivos_XML(Tot_Arquivos)
            ' MoveFirst is required because the count step left the cursor on the last row.
            tbm_GuiaConsulta.MoveFirst()
            Do Until tbm_GuiaConsulta.EOF

                XML_LinhaIni += 1
                tbc_Historicos = FuncoesBancoDeDados.mdg_LocalizaBDNumero("Historicos", tbm_GuiaConsulta.Fields("NumeroHistorico").Value)
                ' tbc_Pacientes supplies the beneficiary name and CNS; the history record is
                ' located here but not read further in this function.
                tbc_Pacientes = FuncoesBancoDeDados.mdg_LocalizaBDNumero("Pacientes", tbm_GuiaConsulta.Fields("Paciente").Value)
                XML_Guia(XML_LinhaIni, 1) = "         <ans:guiaConsulta>"
                XML_Guia(XML_LinhaIni, 2) = "           <ans:identificacaoGuia>"
                If Not IsDBNull(tbm_GuiaConsulta.Fields("ANS").Value) Then
                    XML_Guia(XML_LinhaIni, 3) = "             <ans:registroANS>" & Trim(tbm_GuiaConsulta.Fields("ANS").Value) & "</ans:registroANS>"
                Else
                    XML_Guia(XML_LinhaIni, 3) = "             <ans:registroANS></ans:registroANS>"
                End If
                XML_Guia(XML_LinhaIni, 4) = "             <ans:dataEmissaoGuia>" & Format(tbm_GuiaConsulta.Fields("Data").Value, "dd/MM/yyyy") & "</ans:dataEmissaoGuia>"
                XML_Guia(XML_LinhaIni, 5) = "             <ans:numeroGuiaPrestador>" & tbm_GuiaConsulta.Fields("NumeroGuia").Value & "</ans:numeroGuiaPrestador>"
                ' The same NumeroGuia value fills both the provider and the operator guide number.
                XML_Guia(XML_LinhaIni, 6) = "             <ans:numeroGuiaOperadora>" & tbm_GuiaConsulta.Fields("NumeroGuia").Value & "</ans:numeroGuiaOperadora>"
                XML_Guia(XML_LinhaIni, 7) = "           </ans:identificacaoGuia>"
                XML_Guia(XML_LinhaIni, 8) = "           <ans:beneficiario>"
                XML_Guia(XML_LinhaIni, 9) = "             <ans:numeroCarteira>" & Trim(tbm_GuiaConsulta.Fields("NumeroCarteira").Value) & "</ans:numeroCarteira>"
                XML_Guia(XML_LinhaIni, 10) = "             <ans:nomeBeneficiario>" & TextoXML(Trim(tbc_Pacientes.Fields("NOMPAC").Value)) & "</ans:nomeBeneficiario>"
                If Not IsDBNull(tbm_GuiaConsulta.Fields("Plano").Value) Then
                    XML_Guia(XML_LinhaIni, 11) = "             <ans:nomePlano>" & TextoXML(Trim(tbm_GuiaConsulta.Fields("Plano").Value)) & "</ans:nomePlano>"
                Else
                    XML_Guia(XML_LinhaIni, 11) = "             <ans:nomePlano></ans:nomePlano>"
                End If
                ' When Validade is not a date, slot 12 stays empty and validadeCarteira is left
                ' out of the guide.
                If IsDate(tbm_GuiaConsulta.Fields("Validade").Value) Then
                    XML_Guia(XML_LinhaIni, 12) = "             <ans:validadeCarteira>" & Format(tbm_GuiaConsulta.Fields("Validade").Value, "dd/MM/yyyy") & "</ans:validadeCarteira>"
                Else
                    XML_Guia(XML_LinhaIni, 12) = ""
                End If
                If Trim(tbc_Pacientes.Fields("CNSPAC").Value) <> "" Then
                    XML_Guia(XML_LinhaIni, 13) = "             <ans:numeroCNS>" & Trim(tbc_Pacientes.Fields("CNSPAC").Value) & "</ans:numeroCNS>"
                Else
                    XML_Guia(XML_LinhaIni, 13) = ""
                End If
                ' Slot 14 is always empty in this function.
                XML_Guia(XML_LinhaIni, 14) = ""
                XML_Guia(XML_LinhaIni, 15) = "           </ans:beneficiario>"
                XML_Guia(XML_LinhaIni, 16) = "           <ans:dadosContratado>"
                XML_Guia(XML_LinhaIni, 17) = "             <ans:identificacao>"
                ' For the licensee, a non-blank CPOCON in the insurer record is sent as
                ' codigoPrestadorNaOperadora; a Null or blank CPOCON falls back to the licensee
                ' CNPJ. For a physician, the CPF is sent.
                If FuncoesDiversas.GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex) = 0 Then
                    If IsDBNull(tbc_Convenios.Fields("CPOCON").Value) Then
                        XML_Guia(XML_LinhaIni, 18) = "               <ans:CNPJ>" & FuncoesControle.mdg_SoNumero(vag_CGCLIC) & "</ans:CNPJ>"
                    Else
                        If Trim(tbc_Convenios.Fields("CPOCON").Value) = "" Then
                            XML_Guia(XML_LinhaIni, 18) = "               <ans:CNPJ>" & FuncoesControle.mdg_SoNumero(vag_CGCLIC) & "</ans:CNPJ>"
                        Else
                            XML_Guia(XML_LinhaIni, 18) = "               <ans:codigoPrestadorNaOperadora>" & Trim(tbc_Convenios.Fields("CPOCON").Value) & "</ans:codigoPrestadorNaOperadora>"
                        End If
                    End If
                Else
                    XML_Guia(XML_LinhaIni, 18) = "               <ans:CPF>" & FuncoesControle.mdg_SoNumero(vag_CPFMED(FuncoesDiversas.GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex))) & "</ans:CPF>"
                End If
                XML_Guia(XML_LinhaIni, 19) = "             </ans:identificacao>"
                If FuncoesDiversas.GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex) = 0 Then
                    XML_Guia(XML_LinhaIni, 20) = "             <ans:nomeContratado>" & TextoXML(Trim(vag_USULIC)) & "</ans:nomeContratado>"
                Else
                    XML_Guia(XML_LinhaIni, 20) = "             <ans:nomeContratado>" & TextoXML(Trim(vag_NOMMED(FuncoesDiversas.GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex)))) & "</ans:nomeContratado>"
                End If
                XML_Guia(XML_LinhaIni, 21) = "             <ans:enderecoContratado>"
                ' Val followed by Format pads the street-type code to three digits: "5" becomes
                ' 005, and non-numeric text gives 0 and so 000.
                XML_Guia(XML_LinhaIni, 22) = "               <ans:tipoLogradouro>" & Format(Val(vag_ENDTIP), "000") & "</ans:tipoLogradouro>"
                XML_Guia(XML_LinhaIni, 23) = "               <ans:logradouro>" & TextoXML(Trim(vag_ENDLIC)) & "</ans:logradouro>"
                XML_Guia(XML_LinhaIni, 24) = "               <ans:numero>" & Trim(vag_ENDNUM) & "</ans:numero>"
                If Trim(vag_ENDCOM) <> "" Then
                    XML_Guia(XML_LinhaIni, 25) = "               <ans:complemento>" & TextoXML(Trim(vag_ENDCOM)) & "</ans:complemento>"
                Else
                    XML_Guia(XML_LinhaIni, 25) = ""
                End If
                ' The municipality code is zero-padded to seven digits the same way, using Val.
                XML_Guia(XML_LinhaIni, 26) = "               <ans:codigoIBGEMunicipio>" & Format(Val(vag_ENDIBG), "0000000") & "</ans:codigoIBGEMunicipio>"
                XML_Guia(XML_LinhaIni, 27) = "               <ans:municipio>" & TextoXML(Trim(vag_CIDLIC)) & "</ans:municipio>"
                XML_Guia(XML_LinhaIni, 28) = "               <ans:codigoUF>" & Trim(vag_ESTLIC) & "</ans:codigoUF>"
                XML_Guia(XML_LinhaIni, 29) = "               <ans:cep>" & FuncoesControle.mdg_SoNumero(vag_CEPLIC) & "</ans:cep>"
                XML_Guia(XML_LinhaIni, 30) = "             </ans:enderecoContratado>"
                If FuncoesDiversas.GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex) = 0 Then
                    XML_Guia(XML_LinhaIni, 31) = "             <ans:numeroCNES>" & Trim(vag_CNELIC) & "</ans:numeroCNES>"
                Else
                    XML_Guia(XML_LinhaIni, 31) = "             <ans:numeroCNES>" & Trim(vag_CNEMED(FuncoesDiversas.GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex))) & "</ans:numeroCNES>"
                End If
                XML_Guia(XML_LinhaIni, 32) = "           </ans:dadosContratado>"
                XML_Guia(XML_LinhaIni, 33) = "           <ans:profissionalExecutante>"
                ' The executing professional comes from the guide's own Medico field, which
                ' indexes the vag_ arrays. This is independent of the contracted party chosen in
                ' the combo.
                XML_Guia(XML_LinhaIni, 34) = "             <ans:nomeProfissional>" & TextoXML(Trim(vag_NOMMED(tbm_GuiaConsulta.Fields("Medico").Value))) & "</ans:nomeProfissional>"
                XML_Guia(XML_LinhaIni, 35) = "             <ans:conselhoProfissional>"
                ' vag_CRGMED gives the index into vag_CONREG for the council abbreviation.
                XML_Guia(XML_LinhaIni, 36) = "               <ans:siglaConselho>" & Trim(vag_CONREG(vag_CRGMED(tbm_GuiaConsulta.Fields("Medico").Value))) & "</ans:siglaConselho>"
                XML_Guia(XML_LinhaIni, 37) = "               <ans:numeroConselho>" & FuncoesControle.mdg_SoNumero(vag_CRMMED(tbm_GuiaConsulta.Fields("Medico").Value)) & "</ans:numeroConselho>"
                XML_Guia(XML_LinhaIni, 38) = "               <ans:ufConselho>" & vag_CUFMED(tbm_GuiaConsulta.Fields("Medico").Value) & "</ans:ufConselho>"
                XML_Guia(XML_LinhaIni, 39) = "             </ans:conselhoProfissional>"
                ' Req is reused: first for the specialty here, then for each diagnosis lookup
                ' below.
                Req = FuncoesBancoDeDados.mdg_LocalizaBDNumero("Especialidades", vag_ESPMED(tbm_GuiaConsulta.Fields("Medico").Value))
                ' The CBO from the specialty record is padded to five digits after Val.
                XML_Guia(XML_LinhaIni, 40) = "             <ans:cbos>" & Format(Val(Req.Fields("CBOESP").Value), "00000") & "</ans:cbos>"
                XML_Guia(XML_LinhaIni, 41) = "           </ans:profissionalExecutante>"
                XML_Guia(XML_LinhaIni, 42) = "           <ans:hipoteseDiagnostica>"
                ' A positive CID1 is a Diagnosticos record number. Zero leaves slots 43 to 47
                ' empty, so no CID element is written for the main hypothesis.
                If tbm_GuiaConsulta.Fields("CID1").Value > 0 Then
                    Req = FuncoesBancoDeDados.mdg_LocalizaBDNumero("Diagnosticos", tbm_GuiaConsulta.Fields("CID1").Value)
                    XML_Guia(XML_LinhaIni, 43) = "               <ans:CID>"
                    XML_Guia(XML_LinhaIni, 44) = "                 <ans:nomeTabela>CID-10</ans:nomeTabela>"
                    XML_Guia(XML_LinhaIni, 45) = "                 <ans:codigoDiagnostico>" & FuncoesImpressao.mdg_CorrigeCodigoCIDAMB(Req.Fields("CIDDIA").Value) & "</ans:codigoDiagnostico>"
                    XML_Guia(XML_LinhaIni, 46) = "                 <ans:descricaoDiagnostico>" & TextoXML(Trim(Req.Fields("NOMDIA").Value)) & "</ans:descricaoDiagnostico>"
                    XML_Guia(XML_LinhaIni, 47) = "               </ans:CID>"
                Else
                    XML_Guia(XML_LinhaIni, 43) = ""
                    XML_Guia(XML_LinhaIni, 44) = ""
                    XML_Guia(XML_LinhaIni, 45) = ""
                    XML_Guia(XML_LinhaIni, 46) = ""
                    XML_Guia(XML_LinhaIni, 47) = ""
                End If
                XML_Guia(XML_LinhaIni, 48) = "               <ans:tipoDoenca>" & tbm_GuiaConsulta.Fields("TipoDoenca").Value & "</ans:tipoDoenca>"
                ' The time-of-evolution group (slots 49 to 52) is written only when TempoDoenca is
                ' positive, paired with its EscalaTempo unit.
                If tbm_GuiaConsulta.Fields("TempoDoenca").Value > 0 Then
                    XML_Guia(XML_LinhaIni, 49) = "               <ans:tempoReferidoEvolucaoDoenca>"
                    XML_Guia(XML_LinhaIni, 50) = "                 <ans:valor>" & tbm_GuiaConsulta.Fields("TempoDoenca").Value & "</ans:valor>"
                    XML_Guia(XML_LinhaIni, 51) = "                 <ans:unidadeTempo>" & tbm_GuiaConsulta.Fields("EscalaTempo").Value & "</ans:unidadeTempo>"
                    XML_Guia(XML_LinhaIni, 52) = "               </ans:tempoReferidoEvolucaoDoenca>"
                Else
                    XML_Guia(XML_LinhaIni, 49) = ""
                    XML_Guia(XML_LinhaIni, 50) = ""
                    XML_Guia(XML_LinhaIni, 51) = ""
                    XML_Guia(XML_LinhaIni, 52) = ""
                End If
                XML_Guia(XML_LinhaIni, 53) = "               <ans:indicadorAcidente>" & tbm_GuiaConsulta.Fields("IndicacaoAcidente").Value & "</ans:indicadorAcidente>"
                ' The secondary block is emitted only if at least one of CID2, CID3 or CID4 is
                ' positive. Each present code fills its own five slots (55 to 59, 60 to 64, 65 to
                ' 69), and absent ones stay empty inside the wrapper.
                If tbm_GuiaConsulta.Fields("CID2").Value > 0 Or tbm_GuiaConsulta.Fields("CID3").Value > 0 Or tbm_GuiaConsulta.Fields("CID4").Value > 0 Then
                    XML_Guia(XML_LinhaIni, 54) = "               <ans:diagnosticoSecundario>"
                    If tbm_GuiaConsulta.Fields("CID2").Value > 0 Then
                        Req = FuncoesBancoDeDados.mdg_LocalizaBDNumero("Diagnosticos", tbm_GuiaConsulta.Fields("CID2").Value)
                        XML_Guia(XML_LinhaIni, 55) = "               <ans:CID>"
                        XML_Guia(XML_LinhaIni, 56) = "                 <ans:nomeTabela>CID-10</ans:nomeTabela>"
                        XML_Guia(XML_LinhaIni, 57) = "                 <ans:codigoDiagnostico>" & FuncoesImpressao.mdg_CorrigeCodigoCIDAMB(Req.Fields("CIDDIA").Value) & "</ans:codigoDiagnostico>"
                        XML_Guia(XML_LinhaIni, 58) = "                 <ans:descricaoDiagnostico>" & TextoXML(Trim(Req.Fields("NOMDIA").Value)) & "</ans:descricaoDiagnostico>"
                        XML_Guia(XML_LinhaIni, 59) = "               </ans:CID>"
                    Else
                        XML_Guia(XML_LinhaIni, 55) = ""
                        XML_Guia(XML_LinhaIni, 56) = ""
                        XML_Guia(XML_LinhaIni, 57) = ""
                        XML_Guia(XML_LinhaIni, 58) = ""
                        XML_Guia(XML_LinhaIni, 59) = ""
                    End If
                    If tbm_GuiaConsulta.Fields("CID3").Value > 0 Then
                        Req = FuncoesBancoDeDados.mdg_LocalizaBDNumero("Diagnosticos", tbm_GuiaConsulta.Fields("CID3").Value)
                        XML_Guia(XML_LinhaIni, 60) = "               <ans:CID>"
                        XML_Guia(XML_LinhaIni, 61) = "                 <ans:nomeTabela>CID-10</ans:nomeTabela>"
                        XML_Guia(XML_LinhaIni, 62) = "                 <ans:codigoDiagnostico>" & FuncoesImpressao.mdg_CorrigeCodigoCIDAMB(Req.Fields("CIDDIA").Value) & "</ans:codigoDiagnostico>"
                        XML_Guia(XML_LinhaIni, 63) = "                 <ans:descricaoDiagnostico>" & TextoXML(Trim(Req.Fields("NOMDIA").Value)) & "</ans:descricaoDiagnostico>"
                        XML_Guia(XML_LinhaIni, 64) = "               </ans:CID>"
                    Else
                        XML_Guia(XML_LinhaIni, 60) = ""
                        XML_Guia(XML_LinhaIni, 61) = ""
                        XML_Guia(XML_LinhaIni, 62) = ""
                        XML_Guia(XML_LinhaIni, 63) = ""
                        XML_Guia(XML_LinhaIni, 64) = ""
                    End If
                    If tbm_GuiaConsulta.Fields("CID4").Value > 0 Then
                        Req = FuncoesBancoDeDados.mdg_LocalizaBDNumero("Diagnosticos", tbm_GuiaConsulta.Fields("CID4").Value)
                        XML_Guia(XML_LinhaIni, 65) = "               <ans:CID>"
                        XML_Guia(XML_LinhaIni, 66) = "                 <ans:nomeTabela>CID-10</ans:nomeTabela>"
                        XML_Guia(XML_LinhaIni, 67) = "                 <ans:codigoDiagnostico>" & FuncoesImpressao.mdg_CorrigeCodigoCIDAMB(Req.Fields("CIDDIA").Value) & "</ans:codigoDiagnostico>"
                        XML_Guia(XML_LinhaIni, 68) = "                 <ans:descricaoDiagnostico>" & TextoXML(Trim(Req.Fields("NOMDIA").Value)) & "</ans:descricaoDiagnostico>"
                        XML_Guia(XML_LinhaIni, 69) = "               </ans:CID>"
                    Else
                        XML_Guia(XML_LinhaIni, 65) = ""
                        XML_Guia(XML_LinhaIni, 66) = ""
                        XML_Guia(XML_LinhaIni, 67) = ""
                        XML_Guia(XML_LinhaIni, 68) = ""
                        XML_Guia(XML_LinhaIni, 69) = ""
                    End If
                    XML_Guia(XML_LinhaIni, 70) = "               </ans:diagnosticoSecundario>"
                Else
                    ' With no secondary code, the wrapper and all three groups, slots 54 to 70,
                    ' are blanked. x is free to reuse because UltimoLote's value is no longer
                    ' needed.
                    For x = 54 To 70
                        XML_Guia(XML_LinhaIni, x) = ""
                    Next
                End If
                XML_Guia(XML_LinhaIni, 71) = "           </ans:hipoteseDiagnostica>"
                XML_Guia(XML_LinhaIni, 72) = "           <ans:dadosAtendimento>"
                XML_Guia(XML_LinhaIni, 73) = "               <ans:dataAtendimento>" & Format(tbm_GuiaConsulta.Fields("DataAtendimento").Value, "dd/MM/yyyy") & "</ans:dataAtendimento>"
                XML_Guia(XML_LinhaIni, 74) = "               <ans:procedimento>"
                ' The table code is formatted to two digits.
                XML_Guia(XML_LinhaIni, 75) = "                 <ans:codigoTabela>" & Format(tbm_GuiaConsulta.Fields("CodigoTabela").Value, "00") & "</ans:codigoTabela>"
                XML_Guia(XML_LinhaIni, 76) = "                 <ans:codigoProcedimento>" & FuncoesControle.mdg_SoNumero(tbm_GuiaConsulta.Fields("CodigoProcedimento").Value) & "</ans:codigoProcedimento>"
                XML_Guia(XML_LinhaIni, 77) = "               </ans:procedimento>"
                XML_Guia(XML_LinhaIni, 78) = "               <ans:tipoConsulta>" & tbm_GuiaConsulta.Fields("TipoConsulta").Value & "</ans:tipoConsulta>"
                XML_Guia(XML_LinhaIni, 79) = "               <ans:tipoSaida>" & tbm_GuiaConsulta.Fields("TipoSaida").Value & "</ans:tipoSaida>"
                XML_Guia(XML_LinhaIni, 80) = "           </ans:dadosAtendimento>"
                ' An observation that is blank after Trim leaves slot 81 empty, so no observacao
                ' element is written.
                If Trim(tbm_GuiaConsulta.Fields("Observacao").Value) <> "" Then
                    XML_Guia(XML_LinhaIni, 81) = "           <ans:observacao>" & TextoXML(Trim(tbm_GuiaConsulta.Fields("Observacao").Value)) & "</ans:observacao>"
                Else
                    XML_Guia(XML_LinhaIni, 81) = ""
                End If
                XML_Guia(XML_LinhaIni, 82) = "         </ans:guiaConsulta>"
                ' The guide's Valor is added to the open batch total, which SalvaLote receives
                ' when that batch is closed.
                c_TotValor += tbm_GuiaConsulta.Fields("Valor").Value
                ' This call runs before MoveNext, while the recordset still sits on the guide just
                ' built; a False result sends control to the cleanup handler.
                If Not SalvaLoteGuiaConsulta(Lote) Then
                    GoTo CriaXML_Erro
                End If
                tbm_GuiaConsulta.MoveNext()
                ' A batch is closed inside the loop only when it holds 100 guides and more rows
                ' remain. For example, 230 guides give files of 100, 100 and 30, numbered Lote,
                ' Lote+1 and Lote+2.
                If XML_LinhaIni = 100 And tbm_GuiaConsulta.EOF = False Then

                    ' Records the closed batch with its guide count and value total before its
                    ' file is named and written.
                    If Not SalvaLote(Lote, Today, txt_DataInicio.Value, txt_DataFim.Value, tbc_Convenios.Fields("NUMCON").Value, FuncoesDiversas.GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex), 1, XML_LinhaIni, c_TotValor, Ind_Reprocessar) Then
                        GoTo CriaXML_Erro
                    End If
                    z_Arquivo = XML_Nome(Lote, Today, tbc_Convenios.Fields("SIGCON").Value, 1, XML_LinhaIni, txt_DataInicio, txt_DataFim)
                    ' Arquivos_XML keeps the file names from index 1 up, one per written batch,
                    ' for the final message.
                    Arquivos_XML(Tot_Arquivos) = z_Arquivo
                    If Not Salva_XML(z_Arquivo) Then
                        GoTo CriaXML_Erro
                    End If
                    ' The next batch size is the total minus the guides already written, capped at
                    ' 100. With 230 rows, this gives 130, capped to 100, after the first file and
                    ' 30 after the second.
                    Tot_Registros = tbm_GuiaConsulta.RecordCount - (100 * Tot_Arquivos)
                    Tot_Registros = IIf(Tot_Registros > 100, 100, Tot_Registros)
                    XML_LinhaIni = 0
                    c_TotValor = 0
                    ' The batch number advances, and header slots 7 and 23 are rewritten so the
                    ' next file carries the new number.
                    Lote = Lote + 1
                    Tot_Arquivos += 1
                    ReDim XML_Guia(Tot_Registros, 82)
                    ' Preserve keeps the names already stored while adding a slot for the next
                    ' file.
                    ReDim Preserve Arquivos_XML(Tot_Arquivos)
                    XML_Guia_Cabecalho(7) = "    <ans:sequencialTransacao>" & Format(Lote, "000000000000") & "</ans:sequencialTransacao>"
                    XML_Guia_Cabecalho(23) = "    <ans:numeroLote>" & Format(Lote, "000000000000") & "</ans:numeroLote>"
                End If

            Loop

        Else
            ' With no matching guides, the cursor is restored and False is returned; no batch
            ' records are written or deleted.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MsgBox("Não há guia TISS de Consultas do contratado, no período e convênio selecionado." & Chr(13) & Chr(13) & "Arquivo XML não criado", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Return False
        End If
        ' The loop never writes the last batch, because its split test requires rows to remain.
        ' With exactly 200 guides, the second file of 100 is written here.
        If XML_LinhaIni > 0 Then

            If Not SalvaLote(Lote, Today, txt_DataInicio.Value, txt_DataFim.Value, tbc_Convenios.Fields("NUMCON").Value, FuncoesDiversas.GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex), 1, XML_LinhaIni, c_TotValor, Ind_Reprocessar) Then
                GoTo CriaXML_Erro
            End If
            z_Arquivo = XML_Nome(Lote, Today, tbc_Convenios.Fields("SIGCON").Value, 1, XML_LinhaIni, txt_DataInicio, txt_DataFim)
            Arquivos_XML(Tot_Arquivos) = z_Arquivo
            If Not Salva_XML(z_Arquivo) Then
                GoTo CriaXML_Erro
            End If

        End If
        y = ""
        ' The stored file names are joined with carriage returns for the success message.
        For x = 1 To UBound(Arquivos_XML, 1)
            y = y & Arquivos_XML(x) & Chr(13)
        Next
        MsgBox("Arquivo(s) XML de Consultas criado(s) com sucesso, salvo(s) com o(s) nome(s):" & Chr(13) & Chr(13) & y, vbOKOnly, "ATENÇÃO")
        Return True

' Failure handler reached by GoTo from any save step. It resets the cursor, tells the user and
' deletes the guide links and batch record for the current Lote value only.
CriaXML_Erro:
        System.Windows.Forms.Cursor.Current = Cursors.Default
        MsgBox("Arquivo XML de Consultas não criado com sucesso, registros são eliminados", vbOKOnly, "ATENÇÃO")
        ApagaLoteGuiaConsulta(Lote)
        ApagaLote(Lote)
        CriaXML_Consultas = False

    End Function
End Class
