' Builds one or more TISS XML batch files of fee guides (honorários) for the selected insurer and
' provider, taken from GuiaHonorariosTISS. A new run picks guides by service date range, insurer
' and provider and numbers them from the next lot, while a reprocess run reloads the guides
' already stamped with a given lot. Each guide becomes one row of up to 114 text slots in
' XML_Guia, followed by one extra row per qualifying participant, and the rows share the
' module-level header and footer arrays. When the next guide and its participants would no longer
' fit in the 100 rows, the batch is recorded with SalvaLote, written with Salva_XML, and a new lot
' begins. Any failure jumps to Sai_Erro, which deletes the current lot's records.
Partial Friend Class frm_TISS_XML
    Inherits System.Windows.Forms.Form

    ' Programação de Criação do arquivo XML - Honorários --------------------------------------------------------------------
    Function CriaXML_Honorarios(LoteReprocessar As Integer) As Boolean
        Dim Sql As String
        Dim Filtro As String
        Dim Ordem As String
        Dim P1 As Integer
        Dim P2 As Integer
        ' ContaRegistro is the XML_Guia row being filled in the current file, counting main and
        ' participant rows alike, and it is also the row count passed to SalvaLote and XML_Nome.
        Dim ContaRegistro As Integer
        Dim Lote_Ultimo As Integer
        Dim I, x, Total_Registros As Integer
        ' Quantos_Arquivos numbers the files of this run and is the index into Arquivos_XML, which
        ' starts at 1, so slot 0 stays unused.
        Dim Quantos_Arquivos As Short
        ' ContaTotalGeralHonorarios is the total of a single row and is reset for every guide and
        ' participant; ContaQuantosDetalhes adds those totals across all rows of the current file
        ' for SalvaLote.
        Dim ContaQuantosDetalhes, ContaTotalGeralHonorarios As Decimal
        Dim CorrigeNumeroCPFMedico As String
        Dim Nome_Arquivo As String
        Dim Coringa As Object
        ' Coringa, Participante and z are Object loop counters; concatenated with a field prefix
        ' they give names such as TipoParticipacao3, and they also serve as numeric indexes.
        Dim Participante As Object
        Dim z As Object
        Dim CodigoAMB, Nome_Tabela, CodigoTabela As String
        Dim Tabela_Procedimento As DAO.Recordset
        ' N is the number of participant rows expected for the next guide, used to reserve room
        ' before the row limit is reached.
        Dim N As Short

        ' reprocessar is passed to SalvaLote so the lot record knows whether this is a rerun of an
        ' existing lot.
        Dim reprocessar As Boolean

        CodigoAMB = ""
        Nome_Tabela = ""
        CodigoTabela = ""
        Cursor.Current = Cursors.WaitCursor
        ' The insurer record chosen in cbo_Convenios stays open for the whole run and supplies
        ' ANSCON, NUMCON, SIGCON and CPOCON to the filter, the header and each guide.
        tbc_Convenios = mdg_LocalizaBDNumero("Convenios", GetItemDataCbox(cbo_Convenios, cbo_Convenios.SelectedIndex))

        ' A value below 1 means a new lot; any positive value reprocesses exactly that lot.
        If LoteReprocessar < 1 Then
            reprocessar = False
            ' When UltimoLote returns -1, Lote is not changed here and keeps the value it already
            ' held.
            Lote_Ultimo = UltimoLote()
            If Lote_Ultimo <> -1 Then
                Lote = Lote_Ultimo + 1
            End If

            ' Access SQL expression that turns DATAATENDIMENTO into an eight-digit year-month-day
            ' number; month and day are zero-padded to two digits, so numeric order matches date
            ' order.
            Filtro = "CLng(Year(DATAATENDIMENTO) & Format(Month(DATAATENDIMENTO), '00') & Format(Day(DATAATENDIMENTO), '00'))"

            ' The two dates are encoded the same way as Filtro, so the range test compares like
            ' with like and includes both end days.
            P1 = CInt(CStr(Year(txt_DataInicio.Value)) & Format(Month(txt_DataInicio.Value), "00") & Format(txt_DataInicio.Value.Day, "00"))
            P2 = CInt(CStr(Year(txt_DataFim.Value)) & Format(Month(txt_DataFim.Value), "00") & Format(txt_DataFim.Value.Day, "00"))
            Sql = Filtro & " >= " & P1 & " and " & Filtro & " <= " & P2
            ' Single quotes in ANSCON are doubled so they cannot end the SQL literal; a guide
            ' qualifies by matching either the ANS code or the insurer number.
            Sql = Sql & " and (ANS = '" & Replace(tbc_Convenios.Fields("ANSCON").Value & "", "'", "''") & "' OR CONVENIO = " & tbc_Convenios.Fields("NUMCON").Value & ")"
            Sql = Sql & " and CONTRATADO = " & GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex)
            ' Guides qualify when they have no lot, lot 0, or a lot number above the new Lote.
            Sql = Sql & " and (Isnull(NUMEROLOTE) or NUMEROLOTE = 0 or NUMEROLOTE > " & Lote & ")"
            Ordem = "select * " & "from GuiaHonorariosTISS where " & Sql & " order by DATAATENDIMENTO asc"

            ' Guides are read in service date order, so files split later hold consecutive dates.
            tbm_GuiaHonorarios = dbg_Sistema.OpenRecordset(Ordem)
        Else
            ' In reprocess mode the lot number is fixed and the date, insurer and provider filters
            ' are not applied.
            Lote = LoteReprocessar
            reprocessar = True
            Sql = "NUMEROLOTE = " & Lote
            Ordem = "select * from GuiaHonorariosTISS where " & Sql & " order by DATAATENDIMENTO asc"
            tbm_GuiaHonorarios = dbg_Sistema.OpenRecordset(Ordem)

        End If
        ' RecordCount is only compared with zero here, which tells an empty result apart from a
        ' non-empty one.
        Total_Registros = tbm_GuiaHonorarios.RecordCount

        If Total_Registros > 0 Then
            ' The header lines are built once per run; only slots 7 and 23, which carry the lot
            ' number, are rewritten when a new file begins.
            XML_Guia_Cabecalho(1) = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "iso-8859-1" & Chr(34) & "?>"
            XML_Guia_Cabecalho(2) = "<!-- Gerado por RaltaZa - Rev. 2.3 -->"
            XML_Guia_Cabecalho(3) = "<ans:mensagemTISS xmlns:ans=" & Chr(34) & "http://www.ans.gov.br/padroes/tiss/schemas" & Chr(34) & ">"
            XML_Guia_Cabecalho(4) = "<ans:cabecalho>"
            XML_Guia_Cabecalho(5) = "  <ans:identificacaoTransacao>"
            XML_Guia_Cabecalho(6) = "    <ans:tipoTransacao>ENVIO_LOTE_GUIAS</ans:tipoTransacao>"
            ' The lot is padded to twelve digits, so lot 57 becomes 000000000057; the same value
            ' is written to numeroLote in slot 23.
            XML_Guia_Cabecalho(7) = "    <ans:sequencialTransacao>" & Format(Lote, "000000000000") & "</ans:sequencialTransacao>"
            XML_Guia_Cabecalho(8) = "    <ans:dataRegistroTransacao>" & Format(Today, "dd/MM/yyyy") & "</ans:dataRegistroTransacao>"
            XML_Guia_Cabecalho(9) = "    <ans:horaRegistroTransacao>" & Format(Now, "hh:mm") & "</ans:horaRegistroTransacao>"
            XML_Guia_Cabecalho(10) = "  </ans:identificacaoTransacao>"
            XML_Guia_Cabecalho(11) = "  <ans:origem>"
            XML_Guia_Cabecalho(12) = "    <ans:codigoPrestadorNaOperadora>"
            ' An item data of 0 in cbo_Medicos selects the licence CNPJ (vag_CGCLIC); any other
            ' value is the index into vag_CPFMED and the other vag_ doctor arrays. This test is
            ' repeated for every provider field below.
            If GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex) = 0 Then
                XML_Guia_Cabecalho(13) = "    <ans:CNPJ>" & mdg_SoNumero(vag_CGCLIC) & "</ans:CNPJ>"
            Else
                XML_Guia_Cabecalho(13) = "    <ans:CPF>" & mdg_SoNumero(vag_CPFMED(GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex))) & "</ans:CPF>"
            End If
            XML_Guia_Cabecalho(14) = "    </ans:codigoPrestadorNaOperadora>"
            XML_Guia_Cabecalho(15) = "  </ans:origem>"
            XML_Guia_Cabecalho(16) = "  <ans:destino>"
            ' A null ANSCON still produces the element, left empty.
            If IsDBNull(tbc_Convenios.Fields("ANSCON").Value) = False Then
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

            ' The footer closes the elements opened by header slots 3, 21, 22, 24 and 25 and
            ' carries an empty hash element.
            XML_Guia_Rodape(1) = "      </ans:guiaFaturamento>"
            XML_Guia_Rodape(2) = "    </ans:guias>"
            XML_Guia_Rodape(3) = "  </ans:loteGuias>"
            XML_Guia_Rodape(4) = "</ans:prestadorParaOperadora>"
            XML_Guia_Rodape(5) = "<ans:epilogo>"
            XML_Guia_Rodape(6) = "  <ans:hash></ans:hash>"
            XML_Guia_Rodape(7) = "</ans:epilogo>"
            XML_Guia_Rodape(8) = "</ans:mensagemTISS>"

            ContaRegistro = 0
            ContaQuantosDetalhes = 0
            ContaTotalGeralHonorarios = 0

            ' ReDim makes rows and slots 0 to 100 and 0 to 114; the counters start at 1, so row 0
            ' and slot 0 are never written.
            Quantos_Arquivos = 1

            ReDim XML_Guia(100, 114)  ' Arquivos XML - Honorários
            ReDim Arquivos_XML(Quantos_Arquivos)

            ' Each pass handles one guide and its participants. After MoveNext it decides whether
            ' the current file must be closed before the next guide.
            tbm_GuiaHonorarios.MoveFirst()
            Do While tbm_GuiaHonorarios.EOF = False
                ContaRegistro = ContaRegistro + 1

                ' Patient data for the beneficiary name and CNS comes from tbc_Pacientes, looked
                ' up by the guide's Paciente number.
                tbc_Historicos = mdg_LocalizaBDNumero("Historicos", tbm_GuiaHonorarios.Fields("NumeroHistorico").Value)
                tbc_Pacientes = mdg_LocalizaBDNumero("Pacientes", tbm_GuiaHonorarios.Fields("Paciente").Value)

                ' Slot map of a row: 1 to 62 hold identification, beneficiary, contractor and
                ' executor data; 63 to 110 hold three 16-slot procedure blocks; 111 to 114 hold
                ' the total, observation and closing tag.
                XML_Guia(ContaRegistro, 1) = "         <ans:guiaHonorarioIndividual>"
                XML_Guia(ContaRegistro, 2) = "           <ans:identificacaoGuiaHonorarioIndividual>"

                If IsDBNull(tbm_GuiaHonorarios.Fields("ANS").Value) = False Then
                    XML_Guia(ContaRegistro, 3) = "             <ans:registroANS>" & Trim(tbm_GuiaHonorarios.Fields("ANS").Value) & "</ans:registroANS>"
                Else
                    XML_Guia(ContaRegistro, 3) = "             <ans:registroANS></ans:registroANS>"
                End If
                ' The same NumeroGuia fills both the provider and operator guide numbers of the
                ' main row.
                XML_Guia(ContaRegistro, 4) = "             <ans:dataEmissaoGuia>" & Format(tbm_GuiaHonorarios.Fields("Data").Value, "dd/MM/yyyy") & "</ans:dataEmissaoGuia>"
                XML_Guia(ContaRegistro, 5) = "             <ans:numeroGuiaPrestador>" & tbm_GuiaHonorarios.Fields("NumeroGuia").Value & "</ans:numeroGuiaPrestador>"
                XML_Guia(ContaRegistro, 6) = "             <ans:numeroGuiaOperadora>" & tbm_GuiaHonorarios.Fields("NumeroGuia").Value & "</ans:numeroGuiaOperadora>"

                XML_Guia(ContaRegistro, 7) = "           </ans:identificacaoGuiaHonorarioIndividual>"

                ' Optional elements are stored as empty strings instead of being left unassigned,
                ' so every slot of a used row holds a string.
                If Trim(tbm_GuiaHonorarios.Fields("Senha").Value) <> "" Then
                    XML_Guia(ContaRegistro, 8) = "           <ans:numeroGuiaPrincipal>" & Trim(tbm_GuiaHonorarios.Fields("Senha").Value) & "</ans:numeroGuiaPrincipal>"
                Else
                    XML_Guia(ContaRegistro, 8) = ""
                End If
                XML_Guia(ContaRegistro, 9) = "           <ans:dadosBeneficiario>"
                XML_Guia(ContaRegistro, 10) = "             <ans:numeroCarteira>" & Trim(tbm_GuiaHonorarios.Fields("NumeroCarteira").Value) & "</ans:numeroCarteira>"
                XML_Guia(ContaRegistro, 11) = "             <ans:nomeBeneficiario>" & TextoXML(Trim(tbc_Pacientes.Fields("NOMPAC").Value)) & "</ans:nomeBeneficiario>"

                ' The card validity date is written only when a plan name exists and Validade
                ' parses as a date; without a plan, both slots are empty.
                If IsDBNull(tbm_GuiaHonorarios.Fields("Plano").Value) = False Then
                    XML_Guia(ContaRegistro, 12) = "             <ans:nomePlano>" & TextoXML(Trim(tbm_GuiaHonorarios.Fields("Plano").Value)) & "</ans:nomePlano>"
                    If IsDate(tbm_GuiaHonorarios.Fields("Validade").Value) Then
                        XML_Guia(ContaRegistro, 13) = "             <ans:validadeCarteira>" & Format(tbm_GuiaHonorarios.Fields("Validade").Value, "dd/MM/yyyy") & "</ans:validadeCarteira>"
                    Else
                        XML_Guia(ContaRegistro, 13) = ""
                    End If
                Else
                    XML_Guia(ContaRegistro, 12) = ""
                    XML_Guia(ContaRegistro, 13) = ""
                End If

                If Trim(tbc_Pacientes.Fields("CNSPAC").Value) <> "" Then
                    XML_Guia(ContaRegistro, 14) = "             <ans:numeroCNS>" & Trim(tbc_Pacientes.Fields("CNSPAC").Value) & "</ans:numeroCNS>"
                Else
                    XML_Guia(ContaRegistro, 14) = ""
                End If

                XML_Guia(ContaRegistro, 15) = ""
                XML_Guia(ContaRegistro, 16) = "           </ans:dadosBeneficiario>"

                XML_Guia(ContaRegistro, 17) = "           <ans:contratado>"

                ' If any of the guide's own local contractor fields is filled, those fields
                ' describe the contractor and the selected provider is not used; otherwise the
                ' contractor is the selected provider.
                If Trim(tbm_GuiaHonorarios.Fields("ContratanteLocalCNPJ").Value) <> "" Or
                   Trim(tbm_GuiaHonorarios.Fields("ContratanteLocalNome").Value) <> "" Or
                   Trim(tbm_GuiaHonorarios.Fields("ContratanteLocalCNES").Value) <> "" Then

                    If Trim(tbm_GuiaHonorarios.Fields("ContratanteLocalCNPJ").Value) <> "" Then
                        XML_Guia(ContaRegistro, 18) = "             <ans:identificacao>"
                        XML_Guia(ContaRegistro, 19) = "               <ans:CNPJ>" & mdg_SoNumero(tbm_GuiaHonorarios.Fields("ContratanteLocalCNPJ").Value) & "</ans:CNPJ>"
                        XML_Guia(ContaRegistro, 20) = "             </ans:identificacao>"
                    Else
                        XML_Guia(ContaRegistro, 18) = ""
                        XML_Guia(ContaRegistro, 19) = ""
                        XML_Guia(ContaRegistro, 20) = ""
                    End If

                    If Trim(tbm_GuiaHonorarios.Fields("ContratanteLocalNome").Value) <> "" Then
                        XML_Guia(ContaRegistro, 21) = "             <ans:nomeContratado>" & TextoXML(Trim(tbm_GuiaHonorarios.Fields("ContratanteLocalNome").Value)) & "</ans:nomeContratado>"
                    Else
                        XML_Guia(ContaRegistro, 21) = ""
                    End If
                    ' Slots 22 to 31 are always blank in this layout but are still assigned in
                    ' both branches.
                    For I = 22 To 31
                        XML_Guia(ContaRegistro, I) = ""
                    Next

                    If Trim(tbm_GuiaHonorarios.Fields("ContratanteLocalCNES").Value) <> "" Then
                        XML_Guia(ContaRegistro, 32) = "             <ans:numeroCNES>" & Trim(tbm_GuiaHonorarios.Fields("ContratanteLocalCNES").Value) & "</ans:numeroCNES>"
                    Else
                        XML_Guia(ContaRegistro, 32) = ""
                    End If
                Else
                    ' Fallback when the guide has no local contractor data: the licence CNPJ, name
                    ' and CNES are used for item data 0, and the selected doctor's CPF, name and
                    ' CNES otherwise.
                    If GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex) = 0 Then
                        XML_Guia(ContaRegistro, 18) = "             <ans:identificacao>"
                        XML_Guia(ContaRegistro, 19) = "               <ans:CNPJ>" & mdg_SoNumero(vag_CGCLIC) & "</ans:CNPJ>"
                        XML_Guia(ContaRegistro, 20) = "             </ans:identificacao>"
                    Else
                        XML_Guia(ContaRegistro, 18) = "             <ans:identificacao>"
                        XML_Guia(ContaRegistro, 19) = "               <ans:CPF>" & mdg_SoNumero(vag_CPFMED(GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex))) & "</ans:CPF>"
                        XML_Guia(ContaRegistro, 20) = "             </ans:identificacao>"
                    End If

                    If GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex) = 0 Then
                        XML_Guia(ContaRegistro, 21) = "             <ans:nomeContratado>" & TextoXML(Trim(vag_USULIC)) & "</ans:nomeContratado>"
                    Else
                        XML_Guia(ContaRegistro, 21) = "             <ans:nomeContratado>" & TextoXML(Trim(vag_NOMMED(GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex)))) & "</ans:nomeContratado>"
                    End If

                    For I = 22 To 31
                        XML_Guia(ContaRegistro, I) = ""
                    Next

                    If GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex) = 0 Then
                        XML_Guia(ContaRegistro, 32) = "             <ans:numeroCNES>" & Trim(vag_CNELIC) & "</ans:numeroCNES>"
                    Else
                        XML_Guia(ContaRegistro, 32) = "             <ans:numeroCNES>" & Trim(vag_CNEMED(GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex))) & "</ans:numeroCNES>"
                    End If

                End If

                XML_Guia(ContaRegistro, 33) = "           </ans:contratado>"
                XML_Guia(ContaRegistro, 34) = "           <ans:contratadoExecutante>"
                XML_Guia(ContaRegistro, 35) = "             <ans:identificacao>"

                ' For the licence, the executor is identified by the insurer's CPOCON code when it
                ' is non-null and not blank, and by the licence CNPJ otherwise; a doctor is always
                ' identified by CPF.
                If GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex) = 0 Then
                    If IsDBNull(tbc_Convenios.Fields("CPOCON").Value) Then
                        XML_Guia(ContaRegistro, 36) = "               <ans:CNPJ>" & mdg_SoNumero(vag_CGCLIC) & "</ans:CNPJ>"
                    Else
                        If Trim(tbc_Convenios.Fields("CPOCON").Value) = "" Then
                            XML_Guia(ContaRegistro, 36) = "               <ans:CNPJ>" & mdg_SoNumero(vag_CGCLIC) & "</ans:CNPJ>"
                        Else
                            XML_Guia(ContaRegistro, 36) = "               <ans:codigoPrestadorNaOperadora>" & Trim(tbc_Convenios.Fields("CPOCON").Value) & "</ans:codigoPrestadorNaOperadora>"
                        End If
                    End If
                Else
                    XML_Guia(ContaRegistro, 36) = "               <ans:CPF>" & mdg_SoNumero(vag_CPFMED(GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex))) & "</ans:CPF>"
                End If
                XML_Guia(ContaRegistro, 37) = "             </ans:identificacao>"
                If GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex) = 0 Then
                    XML_Guia(ContaRegistro, 38) = "             <ans:nomeContratado>" & TextoXML(Trim(vag_USULIC)) & "</ans:nomeContratado>"
                Else
                    XML_Guia(ContaRegistro, 38) = "             <ans:nomeContratado>" & TextoXML(Trim(vag_NOMMED(GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex)))) & "</ans:nomeContratado>"
                End If

                XML_Guia(ContaRegistro, 39) = "             <ans:enderecoContratado>"
                ' Val then Format pads the address type to three digits, so a value of "5" is
                ' written as 005; Val reads only the leading numeric part.
                XML_Guia(ContaRegistro, 40) = "               <ans:tipoLogradouro>" & Format(Val(vag_ENDTIP), "000") & "</ans:tipoLogradouro>"
                XML_Guia(ContaRegistro, 41) = "               <ans:logradouro>" & TextoXML(Trim(vag_ENDLIC)) & "</ans:logradouro>"
                XML_Guia(ContaRegistro, 42) = "               <ans:numero>" & Trim(vag_ENDNUM) & "</ans:numero>"

                If Trim(vag_ENDCOM) <> "" Then
                    XML_Guia(ContaRegistro, 43) = "               <ans:complemento>" & TextoXML(Trim(vag_ENDCOM)) & "</ans:complemento>"
                Else
                    XML_Guia(ContaRegistro, 43) = ""
                End If

                ' The IBGE municipality code is padded to seven digits in the same way.
                XML_Guia(ContaRegistro, 44) = "               <ans:codigoIBGEMunicipio>" & Format(Val(vag_ENDIBG), "0000000") & "</ans:codigoIBGEMunicipio>"
                XML_Guia(ContaRegistro, 45) = "               <ans:municipio>" & TextoXML(Trim(vag_CIDLIC)) & "</ans:municipio>"
                XML_Guia(ContaRegistro, 46) = "               <ans:codigoUF>" & Trim(vag_ESTLIC) & "</ans:codigoUF>"
                XML_Guia(ContaRegistro, 47) = "               <ans:cep>" & mdg_SoNumero(vag_CEPLIC) & "</ans:cep>"
                XML_Guia(ContaRegistro, 48) = "             </ans:enderecoContratado>"

                If GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex) = 0 Then
                    XML_Guia(ContaRegistro, 49) = "             <ans:numeroCNES>" & Trim(vag_CNELIC) & "</ans:numeroCNES>"
                Else
                    XML_Guia(ContaRegistro, 49) = "             <ans:numeroCNES>" & Trim(vag_CNEMED(GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex))) & "</ans:numeroCNES>"
                End If

                XML_Guia(ContaRegistro, 50) = "             <ans:identificacaoProfissional>"
                ' The executing professional comes from the guide's Medico field, which indexes
                ' the vag_ doctor arrays; the council acronym is found through vag_CRGMED and then
                ' vag_CONREG.
                XML_Guia(ContaRegistro, 51) = "               <ans:nomeExecutante>" & TextoXML(Trim(vag_NOMMED(tbm_GuiaHonorarios.Fields("Medico").Value))) & "</ans:nomeExecutante>"
                XML_Guia(ContaRegistro, 52) = "               <ans:conselhoProfissional>"
                XML_Guia(ContaRegistro, 53) = "                 <ans:siglaConselho>" & Trim(vag_CONREG(vag_CRGMED(tbm_GuiaHonorarios.Fields("Medico").Value))) & "</ans:siglaConselho>"
                XML_Guia(ContaRegistro, 54) = "                 <ans:numeroConselho>" & mdg_SoNumero(vag_CRMMED(tbm_GuiaHonorarios.Fields("Medico").Value)) & "</ans:numeroConselho>"
                XML_Guia(ContaRegistro, 55) = "                 <ans:ufConselho>" & vag_CUFMED(tbm_GuiaHonorarios.Fields("Medico").Value) & "</ans:ufConselho>"
                XML_Guia(ContaRegistro, 56) = "               </ans:conselhoProfissional>"

                ' Tabela_Procedimento is first used for the doctor's specialty record to get the
                ' CBO code, padded to five digits, and is then reused for procedure lookups.
                Tabela_Procedimento = mdg_LocalizaBDNumero("Especialidades", vag_ESPMED(tbm_GuiaHonorarios.Fields("Medico").Value))
                XML_Guia(ContaRegistro, 57) = "               <ans:codigoCBOS>" & Format(Val(Tabela_Procedimento.Fields("CBOESP").Value), "00000") & "</ans:codigoCBOS>"
                XML_Guia(ContaRegistro, 58) = "             </ans:identificacaoProfissional>"
                ' The main row always has position 00; participant rows replace slot 59 with their
                ' own participation type.
                XML_Guia(ContaRegistro, 59) = "             <ans:posicaoProfissional>00</ans:posicaoProfissional>"

                ' The "#0" format writes the accommodation type without padding, so 3 is written
                ' as "3".
                XML_Guia(ContaRegistro, 60) = "             <ans:tipoAcomodacao>" & Format(tbm_GuiaHonorarios.Fields("TipoAcomodacao").Value, "#0") & "</ans:tipoAcomodacao>"

                XML_Guia(ContaRegistro, 61) = "           </ans:contratadoExecutante>"
                XML_Guia(ContaRegistro, 62) = "           <ans:procedimentosExamesRealizados>"
                ' The main row's total is rebuilt from zero for every guide.
                ContaTotalGeralHonorarios = 0

                For I = 1 To 3 ' Dados dos procedimentos realizados
                    ' Only types 2, 3 and 4 (exams, clinical and surgical treatments) have a
                    ' lookup table; a type of 1 or less leaves the whole block empty.
                    If tbm_GuiaHonorarios.Fields("TipoProcedimento" & CStr(I)).Value > 1 Then
                        XML_Guia(ContaRegistro, 63 + (16 * (I - 1))) = "             <ans:procedimentoRealizado>"
                        XML_Guia(ContaRegistro, 64 + (16 * (I - 1))) = "               <ans:data>" & Format(tbm_GuiaHonorarios.Fields("DataAtendimento").Value, "dd/MM/yyyy") & "</ans:data>"
                        XML_Guia(ContaRegistro, 65 + (16 * (I - 1))) = ""
                        XML_Guia(ContaRegistro, 66 + (16 * (I - 1))) = ""
                        XML_Guia(ContaRegistro, 67 + (16 * (I - 1))) = "               <ans:procedimento>"

                        ' Each case reads the AMB code, name and table type from its own table,
                        ' and a null table type becomes "00".
                        Select Case tbm_GuiaHonorarios.Fields("TipoProcedimento" & CStr(I)).Value
                            Case 2  ' Exames
                                Tabela_Procedimento = mdg_LocalizaBDNumero("Exames", tbm_GuiaHonorarios.Fields("CodigoProcedimento" & CStr(I)).Value)
                                If Tabela_Procedimento.RecordCount > 0 Then
                                    CodigoAMB = Tabela_Procedimento.Fields("AMBEXA").Value
                                    Nome_Tabela = Tabela_Procedimento.Fields("NOMEXA").Value
                                    CodigoTabela = IIf(IsDBNull(Tabela_Procedimento.Fields("TABEXA").Value), "00", Tabela_Procedimento.Fields("TABEXA").Value)
                                End If

                            Case 3 ' Tratamentos Clínicos
                                Tabela_Procedimento = mdg_LocalizaBDNumero("TratClinicos", tbm_GuiaHonorarios.Fields("CodigoProcedimento" & CStr(I)).Value)
                                If Tabela_Procedimento.RecordCount > 0 Then
                                    CodigoAMB = Tabela_Procedimento.Fields("AMBCLI").Value
                                    Nome_Tabela = Tabela_Procedimento.Fields("NOMCLI").Value
                                    CodigoTabela = IIf(IsDBNull(Tabela_Procedimento.Fields("TABCLI").Value), "00", Tabela_Procedimento.Fields("TABCLI").Value)
                                End If

                            Case 4  ' Tratamentos Cirúrgicos
                                Tabela_Procedimento = mdg_LocalizaBDNumero("TratCirurgicos", tbm_GuiaHonorarios.Fields("CodigoProcedimento" & CStr(I)).Value)
                                If Tabela_Procedimento.RecordCount > 0 Then
                                    CodigoAMB = Tabela_Procedimento.Fields("AMBCIR").Value
                                    Nome_Tabela = Tabela_Procedimento.Fields("NOMCIR").Value
                                    CodigoTabela = IIf(IsDBNull(Tabela_Procedimento.Fields("TABCIR").Value), "00", Tabela_Procedimento.Fields("TABCIR").Value)
                                End If

                        End Select
                        ' The code, table type and description slots are filled only when the
                        ' lookup returned a record.
                        If Tabela_Procedimento.RecordCount > 0 Then
                            ' The "##00000000" format gives at least eight digits, so 40301 is
                            ' written as 00040301.
                            XML_Guia(ContaRegistro, 68 + (16 * (I - 1))) = "                 <ans:codigo>" & Format(Val(mdg_SoNumero(mdg_CorrigeCodigoCIDAMB(CodigoAMB))), "##00000000") & "</ans:codigo>"
                            ' The table type is written with two digits, so "6" becomes 06 and the
                            ' "00" default stays 00.
                            XML_Guia(ContaRegistro, 69 + (16 * (I - 1))) = "                 <ans:tipoTabela>" & Format(Val(CodigoTabela), "00") & "</ans:tipoTabela>"
                            XML_Guia(ContaRegistro, 70 + (16 * (I - 1))) = "                 <ans:descricao>" & TextoXML(Trim(Nome_Tabela)) & "</ans:descricao>"

                        End If
                        XML_Guia(ContaRegistro, 71 + (16 * (I - 1))) = "               </ans:procedimento>"
                        XML_Guia(ContaRegistro, 72 + (16 * (I - 1))) = "               <ans:quantidadeRealizada>1</ans:quantidadeRealizada>"
                        XML_Guia(ContaRegistro, 73 + (16 * (I - 1))) = "               <ans:viaAcesso>" & tbm_GuiaHonorarios.Fields("ViaAcesso" & CStr(I)).Value & "</ans:viaAcesso>"
                        XML_Guia(ContaRegistro, 74 + (16 * (I - 1))) = "               <ans:tecnicaUtilizada>" & tbm_GuiaHonorarios.Fields("TecnicaUtilizada" & CStr(I)).Value & "</ans:tecnicaUtilizada>"
                        XML_Guia(ContaRegistro, 75 + (16 * (I - 1))) = "               <ans:reducaoAcrescimo>100.00</ans:reducaoAcrescimo>"
                        ' The main row always writes quantity 1 and reduction 100.00, so the unit
                        ' value and the total are the same full procedure value.
                        XML_Guia(ContaRegistro, 76 + (16 * (I - 1))) = "               <ans:valor>" & TrocaVirgulaPonto(tbm_GuiaHonorarios.Fields("ValorProcedimento" & CStr(I)).Value) & "</ans:valor>"
                        XML_Guia(ContaRegistro, 77 + (16 * (I - 1))) = "               <ans:valorTotal>" & TrocaVirgulaPonto(tbm_GuiaHonorarios.Fields("ValorProcedimento" & CStr(I)).Value) & "</ans:valorTotal>"
                        XML_Guia(ContaRegistro, 78 + (16 * (I - 1))) = "             </ans:procedimentoRealizado>"
                        ' The main row's total adds the full value of each written procedure.
                        ContaTotalGeralHonorarios = ContaTotalGeralHonorarios + tbm_GuiaHonorarios.Fields("ValorProcedimento" & CStr(I)).Value
                    Else
                        ' A skipped procedure blanks all 16 slots of its block.
                        For Coringa = 63 To 78
                            XML_Guia(ContaRegistro, Coringa + (16 * (I - 1))) = ""
                        Next
                    End If
                Next

                ' Slot 111 holds the sum built in the loop above, for example 150 + 80 written as
                ' 230.
                XML_Guia(ContaRegistro, 111) = "             <ans:totalGeralHonorario>" & TrocaVirgulaPonto(ContaTotalGeralHonorarios) & "</ans:totalGeralHonorario>"
                XML_Guia(ContaRegistro, 112) = "           </ans:procedimentosExamesRealizados>"
                If Trim(tbm_GuiaHonorarios.Fields("Observacao").Value) <> "" Then
                    XML_Guia(ContaRegistro, 113) = "           <ans:observacao>" & TextoXML(Trim(tbm_GuiaHonorarios.Fields("Observacao").Value)) & "</ans:observacao>"
                Else
                    XML_Guia(ContaRegistro, 113) = ""
                End If
                XML_Guia(ContaRegistro, 114) = "         </ans:guiaHonorarioIndividual>"

                ' The row total joins the file total that SalvaLote receives.
                ContaQuantosDetalhes += ContaTotalGeralHonorarios

                ' SalvaLoteGuiaHonorarios runs while the recordset is still on this guide, before
                ' MoveNext; a failure abandons the whole run.
                If SalvaLoteGuiaHonorarios(Lote) = False Then
                    CriaXML_Honorarios = False
                    GoTo Sai_Erro
                End If

                ' Up to six participants per guide may each add one row right after the main row.
                For Participante = 1 To 6 ' Participantes (Um ou +)
                    If IsDBNull(tbm_GuiaHonorarios.Fields("TipoParticipacao" & Participante).Value) = False Then
                        ' A participant gets a row when its type is non-null and non-zero and at
                        ' least one of Participacao1 to Participacao3 is set.
                        If tbm_GuiaHonorarios.Fields("TipoParticipacao" & Participante).Value <> 0 And (tbm_GuiaHonorarios.Fields("Participacao1").Value = True Or tbm_GuiaHonorarios.Fields("Participacao2").Value = True Or tbm_GuiaHonorarios.Fields("Participacao3").Value = True) Then
                            ContaRegistro = ContaRegistro + 1
                            Total_Registros = Total_Registros + 1


                            ' Slots 1 to 4 are copied from the row just above, which is the main
                            ' row for the first participant and the previous participant row after
                            ' that.
                            For x = 1 To 4
                                XML_Guia(ContaRegistro, x) = XML_Guia(ContaRegistro - 1, x)

                            Next

                            ' Because "+" binds tighter than "&", the participant number is added
                            ' to the guide number, so guide 1500 with participant 2 gives 1502.
                            XML_Guia(ContaRegistro, 5) = "             <ans:numeroGuiaPrestador>" & tbm_GuiaHonorarios.Fields("NumeroGuia").Value + Participante & "</ans:numeroGuiaPrestador>"
                            XML_Guia(ContaRegistro, 6) = "             <ans:numeroGuiaOperadora>" & tbm_GuiaHonorarios.Fields("NumeroGuia").Value + Participante & "</ans:numeroGuiaOperadora>"

                            ' Slots 7 to 50 repeat the beneficiary, contractor, executor, address
                            ' and CNES data of the row above.
                            For x = 7 To 50
                                XML_Guia(ContaRegistro, x) = XML_Guia(ContaRegistro - 1, x)
                            Next

                            ' The executor name, council data and position come from the
                            ' participant's own fields; the CBO slot 57 is left empty.
                            XML_Guia(ContaRegistro, 51) = "               <ans:nomeExecutante>" & TextoXML(Trim(tbm_GuiaHonorarios.Fields("NomeParticipacao" & Participante).Value)) & "</ans:nomeExecutante>"
                            XML_Guia(ContaRegistro, 52) = XML_Guia(ContaRegistro - 1, 52)


                            ' ConselhoRegional is used as an index into vag_CONREG only when it is
                            ' numeric; otherwise the acronym slot is empty.
                            If IsNumeric(tbm_GuiaHonorarios.Fields("ConselhoRegional" & Participante).Value) Then
                                XML_Guia(ContaRegistro, 53) = "                 <ans:siglaConselho>" & Trim(vag_CONREG(tbm_GuiaHonorarios.Fields("ConselhoRegional" & Participante).Value)) & "</ans:siglaConselho>"
                            Else
                                XML_Guia(ContaRegistro, 53) = ""
                            End If

                            If IsDBNull(tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & Participante).Value) = False Then
                                XML_Guia(ContaRegistro, 54) = "                 <ans:numeroConselho>" & mdg_SoNumero(tbm_GuiaHonorarios.Fields("ConselhoRegionalNumero" & Participante).Value) & "</ans:numeroConselho>"
                            Else
                                XML_Guia(ContaRegistro, 54) = ""
                            End If

                            If IsDBNull(tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & Participante).Value) = False Then
                                XML_Guia(ContaRegistro, 55) = "                 <ans:ufConselho>" & tbm_GuiaHonorarios.Fields("ConselhoRegionalUF" & Participante).Value & "</ans:ufConselho>"
                            Else
                                XML_Guia(ContaRegistro, 55) = ""
                            End If

                            XML_Guia(ContaRegistro, 56) = XML_Guia(ContaRegistro - 1, 56)
                            XML_Guia(ContaRegistro, 57) = ""
                            XML_Guia(ContaRegistro, 58) = XML_Guia(ContaRegistro - 1, 58)

                            ' The participation type becomes a two-digit position, so type 1 is
                            ' written as 01.
                            XML_Guia(ContaRegistro, 59) = "             <ans:posicaoProfissional>" & Format(tbm_GuiaHonorarios.Fields("TipoParticipacao" & Participante).Value, "00") & "</ans:posicaoProfissional>"
                            XML_Guia(ContaRegistro, 60) = XML_Guia(ContaRegistro - 1, 60)
                            XML_Guia(ContaRegistro, 61) = XML_Guia(ContaRegistro - 1, 61)
                            XML_Guia(ContaRegistro, 62) = XML_Guia(ContaRegistro - 1, 62)

                            ContaTotalGeralHonorarios = 0

                            For x = 1 To 3 ' Dados dos procedimentos realizados
                                ' A participant row carries procedure x only if that procedure has
                                ' a lookup type and its Participacao flag is set; the other blocks
                                ' are blanked.
                                If tbm_GuiaHonorarios.Fields("TipoProcedimento" & CStr(x)).Value > 1 And tbm_GuiaHonorarios.Fields("Participacao" & CStr(x)).Value = True Then


                                    ' Slots 63 to 74 of the block, which run from the opening tag
                                    ' to the technique, are copied from the row above.
                                    For z = 63 To 74
                                        XML_Guia(ContaRegistro, z + (16 * (x - 1))) = XML_Guia(ContaRegistro - 1, z + (16 * (x - 1)))
                                    Next


                                    ' The reduction or increase slot holds the participant's
                                    ' percentage instead of the main row's 100.00.
                                    XML_Guia(ContaRegistro, 75 + (16 * (x - 1))) = "               <ans:reducaoAcrescimo>" & TrocaVirgulaPonto(tbm_GuiaHonorarios.Fields("PercentualParticipacao" & Participante).Value) & "</ans:reducaoAcrescimo>"
                                    XML_Guia(ContaRegistro, 76 + (16 * (x - 1))) = "               <ans:valor>" & TrocaVirgulaPonto(tbm_GuiaHonorarios.Fields("ValorProcedimento" & CStr(x)).Value) & "</ans:valor>"
                                    ' The participant's total is the value times the percentage
                                    ' over 100, so 200 at 30 gives 60. The unit value stays at
                                    ' full price. The guide's total adds it in cents, as written.
                                    XML_Guia(ContaRegistro, 77 + (16 * (x - 1))) = "               <ans:valorTotal>" & TrocaVirgulaPonto(tbm_GuiaHonorarios.Fields("ValorProcedimento" & CStr(x)).Value * tbm_GuiaHonorarios.Fields("PercentualParticipacao" & Participante).Value / 100) & "</ans:valorTotal>"
                                    ' The closing procedure tag is copied, so the block keeps its
                                    ' 16-slot shape.
                                    XML_Guia(ContaRegistro, 78 + (16 * (x - 1))) = XML_Guia(ContaRegistro - 1, 78 + (16 * (x - 1)))
                                    ' The amount added to the total is rounded to two decimals
                                    ' away from zero, while slot 77 is written unrounded; 333.33
                                    ' at 15 writes 49.9995 but adds 50.00.
                                    ContaTotalGeralHonorarios = ContaTotalGeralHonorarios + Math.Round(tbm_GuiaHonorarios.Fields("ValorProcedimento" & CStr(x)).Value * tbm_GuiaHonorarios.Fields("PercentualParticipacao" & Participante).Value / 100, 2, MidpointRounding.AwayFromZero)
                                Else
                                    For Coringa = 63 To 78
                                        XML_Guia(ContaRegistro, Coringa + (16 * (x - 1))) = ""
                                    Next
                                End If
                            Next

                            ' The participant row closes with its own total and repeats the
                            ' guide's observation.
                            XML_Guia(ContaRegistro, 111) = "             <ans:totalGeralHonorario>" & TrocaVirgulaPonto(ContaTotalGeralHonorarios) & "</ans:totalGeralHonorario>"
                            XML_Guia(ContaRegistro, 112) = "           </ans:procedimentosExamesRealizados>"
                            If Trim(tbm_GuiaHonorarios.Fields("Observacao").Value) <> "" Then
                                XML_Guia(ContaRegistro, 113) = "           <ans:observacao>" & TextoXML(Trim(tbm_GuiaHonorarios.Fields("Observacao").Value)) & "</ans:observacao>"
                            Else
                                XML_Guia(ContaRegistro, 113) = ""
                            End If
                            XML_Guia(ContaRegistro, 114) = "         </ans:guiaHonorarioIndividual>"

                            ContaQuantosDetalhes += ContaTotalGeralHonorarios

                        End If
                    End If
                Next

                ' The cursor moves to the next guide before the participant count and the size
                ' check, which both look at that next guide.
                tbm_GuiaHonorarios.MoveNext()
                ' N is worked out for the next guide before the size check. It counts that guide's
                ' participants whose TipoParticipacao is above 0, and only when at least one of
                ' Participacao1 to Participacao3 is set, as the participant rows above are added.
                ' Exit For makes sure the participants are counted only once.
                N = 0
                ' At the last record N stays 0 and no split is needed, because the final batch is
                ' saved after the loop.
                If tbm_GuiaHonorarios.EOF = False Then
                    For I = 1 To 3
                        If tbm_GuiaHonorarios.Fields("Participacao" & CStr(I)).Value = True Then
                            For Coringa = 1 To 6  'Conta N de Participantes
                                If IsDBNull(tbm_GuiaHonorarios.Fields("TipoParticipacao" & Coringa).Value) = False Then
                                    If tbm_GuiaHonorarios.Fields("TipoParticipacao" & Coringa).Value > 0 Then
                                        N = N + 1
                                    End If
                                End If

                            Next
                            Exit For
                        End If
                    Next
                End If

                ' The file is closed when the next guide and its N participant rows might not fit
                ' in rows up to 100. With N = 3, reaching row 97 closes the file, while at row 96
                ' the next four rows would use 97 to 100 and still fit.
                If ContaRegistro >= (100 - N) And tbm_GuiaHonorarios.EOF = False Then
                    ' SalvaLote receives the lot number, the date range, the insurer, the
                    ' provider, the type 2, the row count, the summed totals and the reprocess
                    ' flag.
                    If SalvaLote(Lote, Today, txt_DataInicio.Value, txt_DataFim.Value, tbc_Convenios.Fields("NUMCON").Value, GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex), 2, ContaRegistro, ContaQuantosDetalhes, reprocessar) = False Then
                        CriaXML_Honorarios = False
                        GoTo Sai_Erro
                    End If

                    ' The file name is built from the lot, today's date, the insurer's SIGCON,
                    ' type 2, the row count and the date pickers, and it is kept in Arquivos_XML
                    ' for the final message.
                    Nome_Arquivo = XML_Nome(Lote, Today, tbc_Convenios.Fields("SIGCON").Value, 2, ContaRegistro, txt_DataInicio, txt_DataFim)
                    Arquivos_XML(Quantos_Arquivos) = Nome_Arquivo
                    If Salva_XML(Nome_Arquivo) = False Then
                        CriaXML_Honorarios = False
                        GoTo Sai_Erro
                    End If

                    ' Counters are reset and the lot number is advanced, so the next file gets lot
                    ' Lote + 1.
                    ContaRegistro = 0
                    ContaQuantosDetalhes = 0
                    Lote = Lote + 1
                    Quantos_Arquivos = Quantos_Arquivos + 1

                    ' A fresh XML_Guia array is allocated, so no row from the closed file carries
                    ' into the next one.
                    ReDim XML_Guia(100, 114)  ' Arquivos XML - Honorários
                    ' Preserve keeps the names of files already written while adding a slot for
                    ' the next one.
                    ReDim Preserve Arquivos_XML(Quantos_Arquivos)

                    ' Only the lot-bearing header slots change; the rest of the header is reused
                    ' as built.
                    XML_Guia_Cabecalho(7) = "    <ans:sequencialTransacao>" & Format(Lote, "000000000000") & "</ans:sequencialTransacao>"

                    XML_Guia_Cabecalho(23) = "    <ans:numeroLote>" & Format(Lote, "000000000000") & "</ans:numeroLote>"

                End If

            Loop
        Else
            Cursor.Current = Cursors.Default
            MsgBox("Não há guia TISS de Honorários do contrato, no período e convênio selecionado." & vbCr & vbCr & "Arquivo XML não criado.", MsgBoxStyle.Exclamation, "ATENÇÃO")
            Exit Function
        End If

        ' Whatever rows remain after the loop form the last file, with the same save, naming and
        ' writing sequence as a split.
        If ContaRegistro > 0 Then ' Salvar Lote
            If SalvaLote(Lote, Today, txt_DataInicio.Value, txt_DataFim.Value, tbc_Convenios.Fields("NUMCON").Value, GetItemDataCbox(cbo_Medicos, cbo_Medicos.SelectedIndex), 2, ContaRegistro, ContaQuantosDetalhes, reprocessar) = False Then
                CriaXML_Honorarios = False
                GoTo Sai_Erro
            End If

            Nome_Arquivo = XML_Nome(Lote, Today, tbc_Convenios.Fields("SIGCON").Value, 2, ContaRegistro, txt_DataInicio, txt_DataFim)
            Arquivos_XML(Quantos_Arquivos) = Nome_Arquivo
            If Salva_XML(Nome_Arquivo) = False Then
                CriaXML_Honorarios = False
                GoTo Sai_Erro
            End If
        End If
        ' CorrigeNumeroCPFMedico is reused here to hold the list of saved file names, one per
        ' line, separated by carriage returns.
        CorrigeNumeroCPFMedico = ""

        ' Arquivos_XML is read from index 1 up to its upper bound, which matches Quantos_Arquivos.
        For I = 1 To UBound(Arquivos_XML)
            CorrigeNumeroCPFMedico = CorrigeNumeroCPFMedico & Arquivos_XML(I) & Chr(13)
        Next

        MsgBox("Arquivo(s) XML de Honorários criado(s) com sucesso, salvo(s) com o(s) nome(s):" & vbCr & vbCr & CorrigeNumeroCPFMedico, MsgBoxStyle.OkOnly, "ATENÇÃO")
        ' The function returns True only after every file has been saved and the names have been
        ' shown.
        CriaXML_Honorarios = True

        Exit Function

' Every failure path lands here with Lote still holding the lot being built.
Sai_Erro:
        Cursor.Current = Cursors.Default
        MsgBox("Arquivo XML de Honorários não criado com sucesso, registros são eliminados", MsgBoxStyle.OkOnly, "ATENÇÃO")
        ' Only the lot number current at the failure is passed to both deletions.
        ApagaLoteGuiaHonorarios(Lote)
        ApagaLote(Lote)
        CriaXML_Honorarios = False

    End Function


End Class
