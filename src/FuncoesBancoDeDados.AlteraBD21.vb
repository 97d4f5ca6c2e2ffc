' Upgrades the schemas of the two databases reached through dbg_Registro and dbg_Sistema by
' running a fixed list of DDL statements. The steps run in a set order. For Licenca, Medicos and
' Usuarios, the open recordset is closed before that table is altered. After each database's DDL,
' that database is reopened so the routines called next see the new columns. Errors in the skip
' list are passed over, so the upgrade can run again over a database that is partly or fully
' upgraded. Any other error goes to a shared handler, which either retries the failing statement
' or ends the upgrade with a False result.
Partial Module FuncoesBancoDeDados

    ''' <summary>
    ''' Returns True once every statement has run or been skipped, and False when an error outside
    ''' the skip list is not retried by mdg_TrataErro. The wait cursor set here is put back to the
    ''' default on both the success exit and the failure exit. No transaction wraps the statements,
    ''' so those that ran before a failure stay applied.
    ''' </summary>
    Public Function mdg_AlteraBD21() As Boolean
        '---------------------------------------------
        'Atualiza BD para versão 2021.4.0.6 ou maior
        '---------------------------------------------

        On Error GoTo mdg_AlteraBD21_Error
        '-----------------------------------

        Cursor.Current = Cursors.WaitCursor

        '---------------------------------------
        'Fecha tabelas para alterar o seu Lauout
        tbg_Licenca.Close()
        ' Licenca is altered only after its recordset is closed, since a schema change on a table
        ' the program still holds open can be refused.
        With dbg_Registro
            ' Changes the type of the existing REGLIC column to CHAR(11) in place rather than
            ' adding a new column.
            .Execute("ALTER TABLE Licenca ALTER COLUMN REGLIC CHAR(11)",)
            .Execute("ALTER TABLE Licenca ADD COLUMN CNELIC CHAR(7)",)
        End With

        ' Medicos gets the same close-before-alter step. Of the six new columns below, only the
        ' text fields CUFMED and CNEMED are declared NULL-able; the numeric and LOGICAL ones carry
        ' no NULL clause.
        tbg_Medicos.Close()
        With dbg_Registro
            .Execute("ALTER TABLE Medicos ADD COLUMN CRGMED INTEGER",)
            .Execute("ALTER TABLE Medicos ADD COLUMN CUFMED CHAR(2) NULL",)
            .Execute("ALTER TABLE Medicos ADD COLUMN CANMED LOGICAL",)
            .Execute("ALTER TABLE Medicos ADD COLUMN CNEMED CHAR(7) NULL",)
            .Execute("ALTER TABLE Medicos ADD COLUMN PPAMED SINGLE",)
            .Execute("ALTER TABLE Medicos ADD COLUMN PCOMED SINGLE",)
        End With

        ' Reopening comes after the ALTERs and before the update and read calls, so those calls
        ' work on freshly opened tables that include the columns just added.
        Call mdg_AbrirBDRegistro()
        Call mdg_AtualizaTabelaLicenca()     'Tabela Registro
        Call mdg_AtualizaTabelaMedicos()     'Tabela Registro
        Call mdg_LerTabelaLicenca()          'Tabela Registro
        Call mdg_LerTabelaMedicos()          'Tabela Registro

        '------------------------------------
        'Fecha tabelas para alterar o seu Layout
        tbg_Usuarios.Close()

        '*** BD SISTEMA ***
        With dbg_Sistema

            .Execute("ALTER TABLE Convenios ADD COLUMN ANSCON CHAR(6) NULL",)
            .Execute("ALTER TABLE Convenios ADD COLUMN RETCON INTEGER",)
            .Execute("ALTER TABLE Convenios ADD COLUMN PLACON CHAR(16) NULL",)
            .Execute("ALTER TABLE Convenios ADD COLUMN TABCON INTEGER",)
            ' Dropping the SIGCON constraint and then creating an index named SIGCON on the SIGCON
            ' column swaps it for a plain index, one without UNIQUE. The drop runs first so that
            ' the name is free. On a rerun, both statements land in the skip list.
            .Execute("ALTER TABLE Convenios DROP CONSTRAINT SIGCON",)
            .Execute("CREATE INDEX SIGCON ON Convenios(SIGCON)",)

            .Execute("ALTER TABLE Exames ADD COLUMN TABEXA INTEGER",)
            .Execute("ALTER TABLE TratClinicos ADD COLUMN TABCLI INTEGER",)
            .Execute("ALTER TABLE TratCirurgicos ADD COLUMN TABCIR INTEGER",)

            ' Usuarios is the table whose recordset was closed just before this With block.
            .Execute("ALTER TABLE Usuarios ADD COLUMN DTSSEN DATE",)
            .Execute("ALTER TABLE Usuarios ADD COLUMN ACECOP INTEGER",)
            .Execute("ALTER TABLE Usuarios ADD COLUMN ACEREC INTEGER",)

            'Data e  Hora de Início do Atendimento do Pctoe
            .Execute("ALTER TABLE AgendaConsultas ADD COLUMN HPSAGC DATE",)
            'Data e Hora de Chamada do Pcte
            .Execute("ALTER TABLE AgendaConsultas ADD COLUMN HOKAGC DATE",)
            'Paciente de Risco

            .Execute("ALTER TABLE Pacientes ADD COLUMN OBTPAC LOGICAL FALSE",)
            'Paciente com Acesso Bloqueado
            .Execute("ALTER TABLE Pacientes ADD COLUMN CANPAC LOGICAL FALSE",)
            'Paciente - Dados de Criação e Modificação do Registro
            .Execute("ALTER TABLE Pacientes ADD COLUMN USUCRI CHAR(14) NULL",)
            ' USUCRI, DATCRI, TIPMOD, USUMOD and DATMOD form one five-column block. The same
            ' block, with the same names and types, is repeated for Historicos, Condutas and
            ' Imagens below.
            .Execute("ALTER TABLE Pacientes ADD COLUMN DATCRI DATE",)
            .Execute("ALTER TABLE Pacientes ADD COLUMN TIPMOD INTEGER",)
            .Execute("ALTER TABLE Pacientes ADD COLUMN USUMOD CHAR(14) NULL",)
            .Execute("ALTER TABLE Pacientes ADD COLUMN DATMOD DATE",)

            '--------------------------------------------------------------
            'Registro de Atendimento - Dados de Criação e Modificação
            .Execute("ALTER TABLE Historicos ADD COLUMN USUCRI CHAR(14) NULL",)
            .Execute("ALTER TABLE Historicos ADD COLUMN DATCRI DATE",)
            .Execute("ALTER TABLE Historicos ADD COLUMN TIPMOD INTEGER",)
            .Execute("ALTER TABLE Historicos ADD COLUMN USUMOD CHAR(14) NULL",)
            .Execute("ALTER TABLE Historicos ADD COLUMN DATMOD DATE",)
            '--------------------------------------------------------------
            'Conduta (Prescrições) - Dados de Criação e Modificação
            .Execute("ALTER TABLE Condutas ADD COLUMN USUCRI CHAR(14) NULL",)
            .Execute("ALTER TABLE Condutas ADD COLUMN DATCRI DATE",)
            .Execute("ALTER TABLE Condutas ADD COLUMN TIPMOD INTEGER",)
            .Execute("ALTER TABLE Condutas ADD COLUMN USUMOD CHAR(14) NULL",)
            .Execute("ALTER TABLE Condutas ADD COLUMN DATMOD DATE",)

            '--------------------------------------------------------------
            'Imagens - Dados de Criação e Modificação
            .Execute("ALTER TABLE Imagens ADD COLUMN USUCRI CHAR(14) NULL",)
            .Execute("ALTER TABLE Imagens ADD COLUMN DATCRI DATE",)
            .Execute("ALTER TABLE Imagens ADD COLUMN TIPMOD INTEGER",)
            .Execute("ALTER TABLE Imagens ADD COLUMN USUMOD CHAR(14) NULL",)
            .Execute("ALTER TABLE Imagens ADD COLUMN DATMOD DATE",)

            '----------------------------------------------------------
            'Tabela de Especialidades Médicos - Guias TISS (Reduzido)
            .Execute("ALTER TABLE Especialidades ADD COLUMN CBOESP CHAR(5) NULL",)


            '---------------------------------------------
            'TABELA DE GUIAS DE TISS - GUIA DE CONSULTA (Tipos 1 e 2)
            '---------------------------------------------------------
            .Execute("CREATE TABLE GuiaConsultaTISS",)

            'Número de Referência Guias (Histórico e Guia)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN NumeroHistorico LONG",)
            ' Each guide table is created and then built one ALTER per column. On a rerun, the
            ' CREATE and every column already present are skipped one by one, while any column
            ' still missing is added.
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN NumeroGuia LONG",)

            'Dados da Operadora + Identificação do Beneficiário
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN Data DATE",)
            ' ANS CHAR(6) and Plano CHAR(16) have the same widths as the ANSCON and PLACON columns
            ' added to Convenios above.
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN ANS CHAR(6)",)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN Plano CHAR(16)",)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN NumeroCarteira CHAR(20)",)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN Validade DATE",)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN Paciente LONG",)

            'Dados do Profissional de Saúde
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN Contratado INTEGER",)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN Medico INTEGER",)

            'DADOS DA CONSULTA
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN TipoDoenca CHAR(1) NULL",)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN TempoDoenca INTEGER",)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN EscalaTempo CHAR(1) NULL",)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN IndicacaoAcidente INTEGER",)

            'CID
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN CID1 LONG",)
            ' Up to four CID entries are kept as separate LONG columns, CID1 to CID4, on the guide
            ' row itself.
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN CID2 LONG",)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN CID3 LONG",)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN CID4 LONG",)

            'PROCEDIMENTO REALIZADO
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN CodigoTabela INTEGER",)
            ' The procedure code here is CHAR(14), while GuiaHonorariosTISS stores its procedure
            ' codes as INTEGER. Code that moves a code between the two tables must convert it.
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN CodigoProcedimento CHAR(14)",)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN TipoSaida INTEGER",)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN Observacao CHAR(120)",)

            'Cria Indices
            .Execute("CREATE INDEX NumeroHistorico ON GuiaConsultaTISS(NumeroHistorico)",)
            ' NumeroHistorico and NumeroGuia get plain non-unique indexes, so several guides can
            ' share one history number. The same index names are reused on GuiaHonorariosTISS,
            ' since index names belong to their table.
            .Execute("CREATE INDEX NumeroGuia ON GuiaConsultaTISS(NumeroGuia)",)

            '-----------------------------------------------------------------------------------
            'TABELA DE GUIAS DE HONORÁRIOS INDIVIDUAIS - HONORARIOS MÉDICOS INDIVIDUAIS (TISS 7)
            '-----------------------------------------------------------------------------------
            .Execute("CREATE TABLE GuiaHonorariosTISS",)

            'Número de Referência Guias (Histórico e Guia)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN NumeroHistorico LONG",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN NumeroGuia LONG",)

            'Dados da Operadora + Identificação do Beneficiário
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Data DATE",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ANS CHAR(6)",)
            ' Senha exists only in this fees guide; the consultation guide has no such column.
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Senha CHAR(20)",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Plano CHAR(16)",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN NumeroCarteira CHAR(20)",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Validade DATE",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Paciente LONG",)

            'Dados do Profissional de Saúde
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ContratanteLocalCNPJ CHAR(14) NULL",)
            ' The contracting place is stored as CNPJ, name and CNES text directly on the guide,
            ' while the contracted party and the doctor are kept as INTEGER values.
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ContratanteLocalNome CHAR(50) NULL",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ContratanteLocalCNES CHAR(7) NULL",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Contratado INTEGER",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Medico INTEGER",)

            'Procedimento 1
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN CodigoTabela1 INTEGER",)
            ' Procedures take three fixed slots, suffixed 1 to 3, each with the same six columns.
            ' A guide therefore holds at most three procedures, and a fourth would need new
            ' columns added here.
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN CodigoProcedimento1 INTEGER",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ViaAcesso1 CHAR(1)",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN TecnicaUtilizada1 CHAR(1)",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Quantidade1 INTEGER",)
            ' CURRENCY keeps the amount as a fixed-point value, unlike the SINGLE used for the
            ' participant percentages below.
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ValorProcedimento1 CURRENCY",)

            'Procedimento 2
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN CodigoTabela2 INTEGER",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN CodigoProcedimento2 INTEGER",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ViaAcesso2 CHAR(1)",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN TecnicaUtilizada2 CHAR(1)",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Quantidade2 INTEGER",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ValorProcedimento2 CURRENCY",)

            'Procedimento 3
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN CodigoTabela3 INTEGER",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN CodigoProcedimento3 INTEGER",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ViaAcesso3 CHAR(1)",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN TecnicaUtilizada3 CHAR(1)",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Quantidade3 INTEGER",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ValorProcedimento3 CURRENCY",)

            'Participante 1
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN TipoParticipacao1 INTEGER",)
            ' Six participant slots, suffixed 1 to 6, each hold a type, a CHAR(40) name and a
            ' SINGLE percentage.
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN NomeParticipacao1 CHAR(40)",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN PercentualParticipacao1 SINGLE",)

            'Participante 2
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN TipoParticipacao2 INTEGER",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN NomeParticipacao2 CHAR(40)",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN PercentualParticipacao2 SINGLE",)

            'Participante 3
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN TipoParticipacao3 INTEGER",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN NomeParticipacao3 CHAR(40)",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN PercentualParticipacao3 SINGLE",)

            'Participante 4
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN TipoParticipacao4 INTEGER",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN NomeParticipacao4 CHAR(40)",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN PercentualParticipacao4 SINGLE",)

            'Participante 5
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN TipoParticipacao5 INTEGER",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN NomeParticipacao5 CHAR(40)",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN PercentualParticipacao5 SINGLE",)

            'Participante 6
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN TipoParticipacao6 INTEGER",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN NomeParticipacao6 CHAR(40)",)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN PercentualParticipacao6 SINGLE",)

            'Observações da Guia
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Observacao CHAR(120) NULL",)

            'Cria Indices
            .Execute("CREATE INDEX NumeroHistorico ON GuiaHonorariosTISS(NumeroHistorico)",)
            ' This is the same non-unique index pair created on GuiaConsultaTISS.
            .Execute("CREATE INDEX NumeroGuia ON GuiaHonorariosTISS(NumeroGuia)",)

        End With

        ' The system database is reopened only after all of its DDL has run, so tables opened from
        ' it, Usuarios included, carry the new columns.
        Call mdg_AbrirBDSistema()

        ' This line is reached only when every statement succeeded, was skipped by the handler or
        ' was retried into success.
        mdg_AlteraBD21 = True
        Cursor.Current = Cursors.Default
        Exit Function

        'Tratamento de Erros
        '-------------------
mdg_AlteraBD21_Error:

        ' Resume Next continues with the statement after the one that failed. Each object that
        ' already exists is passed over and the rest of the upgrade still runs. Any code not in
        ' this list falls through to mdg_TrataErro.
        If Err.Number = 3380 Or Err.Number = 3755 Or Err.Number = 3010 Or Err.Number = 3375 Then  '3380(add) / 3755(drop) / ja existe
            Resume Next
        End If

        ' When mdg_TrataErro returns True, Resume runs the same failing statement again. The
        ' upgrade repeats it until it succeeds, raises a code from the skip list, or the handler
        ' returns False.
        If mdg_TrataErro(Err.Number, Err.Description, "Tabela") Then
            Resume
        End If

        ' On this path, changes made before the failing statement stay in place and
        ' mdg_AbrirBDSistema is not called.
        mdg_AlteraBD21 = False
        Cursor.Current = Cursors.Default
    End Function

End Module
