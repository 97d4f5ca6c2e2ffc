' Upgrades the structure of two databases by running DDL statements one at a time through the
' Execute method of the database objects dbg_Registro and dbg_Sistema. mdg_AlteraBD23 changes both
' the registration database and the system database, while mdg_AlteraBD24 changes only the system
' database. Each function shows a wait cursor, closes a module-level table object, runs its
' statements, reopens the database it changed, and returns True. Both use the same error pattern:
' a fixed set of error numbers skips just the failing statement, and any other error goes to
' mdg_TrataErro, which chooses between retrying that statement and ending the function with False.
Imports System.Reflection
Imports Microsoft.Office.Interop

Partial Module FuncoesBancoDeDados


    ''' <summary>
    ''' Returns True once every statement has run or been skipped, and False when mdg_TrataErro
    ''' declines to retry an error; the caller can use that result to decide whether the upgrade
    ''' finished.
    ''' </summary>
    Function mdg_AlteraBD23() As Boolean
        ' The handler covers every Execute below, so each ALTER or CREATE either succeeds, is
        ' skipped, is retried, or ends the whole function.
        On Error GoTo mdg_AlteraBD23_Err

        '-- Mostrar que esta processando informacoes
        Cursor.Current = Cursors.WaitCursor

        '-- Fechar tabelas
        tbg_Licenca.Close()

        '-- Alterar estrutura de tabelas do Banco de Dados de Registro
        With dbg_Registro
            ' Missing.Value fills the optional options argument of Execute, so each statement runs
            ' with the default options. Each column goes in its own statement so that a skipped
            ' error affects only that one column.
            .Execute("ALTER TABLE Licenca ADD COLUMN ENDTIP INTEGER", Missing.Value)
            .Execute("ALTER TABLE Licenca ADD COLUMN ENDNUM CHAR(5)", Missing.Value)
            .Execute("ALTER TABLE Licenca ADD COLUMN ENDCOM CHAR(15)", Missing.Value)
            .Execute("ALTER TABLE Licenca ADD COLUMN ENDIBG CHAR(7)", Missing.Value)
        End With

        '-- Abrir BD Registro
        Call mdg_AbrirBDRegistro()

        '-- Atualizar telas
        Call mdg_LerTabelaLicenca()

        '-- Fechar tabelas
        tbg_Usuarios.Close()

        '-- Alterar estrutura de tabelas do Banco de Dados do sistema
        With dbg_Sistema
            ' The system database is changed only after the registration database has been
            ' reopened and the licence data has been read again, so a failure here leaves the
            ' registration side already updated.
            .Execute("ALTER TABLE Pacientes ADD COLUMN CNSPAC CHAR(15)", Missing.Value)

            ' Unlike the other column definitions, this one says NULL explicitly.
            .Execute("ALTER TABLE Convenios ADD COLUMN CPOCON CHAR(20) NULL", Missing.Value)

            ' NumeroLote, Convenio and DataAtendimento are also added to GuiaHonorariosTISS,
            ' GuiaDespesasTISS and GuiaLotes below, which gives the guide tables and the lot table
            ' the same columns.
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN NumeroLote LONG", Missing.Value)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN Convenio INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN DataAtendimento DATE", Missing.Value)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN TipoConsulta INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN Valor LONG", Missing.Value)
            .Execute("ALTER TABLE GuiaConsultaTISS ADD COLUMN Revisado LOGICAL FALSE", Missing.Value)

            ' The numbered columns come in repeated sets, three for procedure type and
            ' participation and six for the regional council triple, each with a matching suffix.
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN NumeroLote LONG", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Convenio INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN SenhaData DATE", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN DataAtendimento DATE", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Revisado LOGICAL FALSE", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN TipoAcomodacao INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN TipoProcedimento1 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN TipoProcedimento2 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN TipoProcedimento3 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Participacao1 LOGICAL TRUE", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Participacao2 LOGICAL TRUE", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN Participacao3 LOGICAL TRUE", Missing.Value)

            ' Each council entry takes three columns: a code, a two-character state and a number
            ' of up to 14 characters. The same pattern repeats for suffixes 1 to 6.
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegional1 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegionalUF1 CHAR(2)", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegionalNumero1 CHAR(14)", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegional2 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegionalUF2 CHAR(2)", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegionalNumero2 CHAR(14)", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegional3 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegionalUF3 CHAR(2)", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegionalNumero3 CHAR(14)", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegional4 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegionalUF4 CHAR(2)", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegionalNumero4 CHAR(14)", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegional5 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegionalUF5 CHAR(2)", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegionalNumero5 CHAR(14)", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegional6 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegionalUF6 CHAR(2)", Missing.Value)
            .Execute("ALTER TABLE GuiaHonorariosTISS ADD COLUMN ConselhoRegionalNumero6 CHAR(14)", Missing.Value)

            ' No ALTER in this function adds ContratanteLocalNome or NomeParticipacao1 to 6, so
            ' these index statements need those columns to be in GuiaHonorariosTISS already.
            .Execute("CREATE INDEX ContratanteLocalNome ON GuiaHonorariosTISS(ContratanteLocalNome)", Missing.Value)
            .Execute("CREATE INDEX NomeParticipacao1 ON GuiaHonorariosTISS(NomeParticipacao1)", Missing.Value)
            .Execute("CREATE INDEX NomeParticipacao2 ON GuiaHonorariosTISS(NomeParticipacao2)", Missing.Value)
            .Execute("CREATE INDEX NomeParticipacao3 ON GuiaHonorariosTISS(NomeParticipacao3)", Missing.Value)
            .Execute("CREATE INDEX NomeParticipacao4 ON GuiaHonorariosTISS(NomeParticipacao4)", Missing.Value)
            .Execute("CREATE INDEX NomeParticipacao5 ON GuiaHonorariosTISS(NomeParticipacao5)", Missing.Value)
            .Execute("CREATE INDEX NomeParticipacao6 ON GuiaHonorariosTISS(NomeParticipacao6)", Missing.Value)


            '-- Criar tabela 
            .Execute("CREATE TABLE GuiaDespesasTISS", Missing.Value)

            ' The table is created with no columns, and every column is then added with its own
            ' ALTER. If the CREATE raises one of the skipped error numbers, these ALTERs still run
            ' against whatever table exists.
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN NumeroHistorico LONG", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN NumeroGuia LONG", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN NumeroLote LONG", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN DataAtendimento DATE", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN NumeroGuiaPrincipal INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN ANS CHAR(6)", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Convenio INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Plano CHAR(16)", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Paciente LONG", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Contratado INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Medico INTEGER", Missing.Value)

            ' Each expense line takes seven columns with the same suffix (type, table code,
            ' expense code, 40-character description, quantity, percentage, currency value), and
            ' the pattern repeats for suffixes 1 to 6. That makes 42 item columns.
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN TipoDespesa1 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN CodigoTabela1 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN CodigoDespesa1 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN DescricaoDespesa1 CHAR(40)", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Quantidade1 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Percentual1 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Valor1 CURRENCY", Missing.Value)

            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN TipoDespesa2 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN CodigoTabela2 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN CodigoDespesa2 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN DescricaoDespesa2 CHAR(40)", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Quantidade2 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Percentual2 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Valor2 CURRENCY", Missing.Value)

            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN TipoDespesa3 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN CodigoTabela3 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN CodigoDespesa3 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN DescricaoDespesa3 CHAR(40)", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Quantidade3 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Percentual3 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Valor3 CURRENCY", Missing.Value)

            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN TipoDespesa4 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN CodigoTabela4 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN CodigoDespesa4 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN DescricaoDespesa4 CHAR(40)", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Quantidade4 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Percentual4 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Valor4 CURRENCY", Missing.Value)

            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN TipoDespesa5 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN CodigoTabela5 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN CodigoDespesa5 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN DescricaoDespesa5 CHAR(40)", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Quantidade5 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Percentual5 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Valor5 CURRENCY", Missing.Value)

            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN TipoDespesa6 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN CodigoTabela6 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN CodigoDespesa6 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN DescricaoDespesa6 CHAR(40)", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Quantidade6 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Percentual6 INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaDespesasTISS ADD COLUMN Valor6 CURRENCY", Missing.Value)

            ' These are plain indexes with no UNIQUE or PRIMARY clause, so several rows may share
            ' a NumeroHistorico or NumeroGuia.
            .Execute("CREATE INDEX NumeroHistorico ON GuiaDespesasTISS(NumeroHistorico)", Missing.Value)
            .Execute("CREATE INDEX NumeroGuia ON GuiaDespesasTISS(NumeroGuia)", Missing.Value)

            '-- Criar tabela 
            .Execute("CREATE TABLE GuiaLotes", Missing.Value)

            ' GuiaLotes is built the same way: an empty CREATE TABLE followed by one ALTER per
            ' column.
            .Execute("ALTER TABLE GuiaLotes ADD COLUMN NumeroLote LONG", Missing.Value)
            .Execute("ALTER TABLE GuiaLotes ADD COLUMN Data DATE", Missing.Value)
            .Execute("ALTER TABLE GuiaLotes ADD COLUMN PeriodoInicio DATE", Missing.Value)
            .Execute("ALTER TABLE GuiaLotes ADD COLUMN PeriodoFim DATE", Missing.Value)
            .Execute("ALTER TABLE GuiaLotes ADD COLUMN Convenio INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaLotes ADD COLUMN Contratado INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaLotes ADD COLUMN TipoGuia INTEGER", Missing.Value)
            .Execute("ALTER TABLE GuiaLotes ADD COLUMN QtdGuias LONG", Missing.Value)
            .Execute("ALTER TABLE GuiaLotes ADD COLUMN ValorTotal LONG", Missing.Value)
            .Execute("ALTER TABLE GuiaLotes ADD COLUMN Revisado LOGICAL FALSE", Missing.Value)
            .Execute("ALTER TABLE GuiaLotes ADD COLUMN Reprocessado LOGICAL FALSE", Missing.Value)
            ' WITH PRIMARY makes NumeroLote the primary key, so each lot number can appear only
            ' once in GuiaLotes.
            .Execute("CREATE INDEX NumeroLote ON GuiaLotes(NumeroLote) WITH PRIMARY", Missing.Value)

        End With

        '-- Abrir BD Sistema
        Call mdg_AbrirBDSistema()

        '-- Tudo certo
        mdg_AlteraBD23 = True

        '-- Mostrar que terminou de processar informacoes
        Cursor.Current = Cursors.Default

        ' Exit Function keeps the success path from running into the error handler below.
        Exit Function

' Control arrives here from any failing Execute or call between the On Error line and Exit
' Function.
mdg_AlteraBD23_Err:
        Select Case Err.Number
            Case 3380, 3755, 3010, 3375, 3283
                Resume Next
            Case Else
                ' Any other error is passed to mdg_TrataErro with the label "Tabela". When it
                ' returns True, Resume runs the same statement again. When it returns False,
                ' execution falls through to the False result below.
                If mdg_TrataErro(Err.Number, Err.Description, "Tabela") Then
                    Resume
                End If
        End Select

        ' On this path the remaining statements are not run, and neither mdg_AbrirBDRegistro nor
        ' mdg_AbrirBDSistema is called after the failure point. Only the cursor is restored.
        mdg_AlteraBD23 = False

        '-- Mostrar que terminou de processar informacoes
        Cursor.Current = Cursors.Default

    End Function

    ''' <summary>
    ''' This function follows the same sequence as mdg_AlteraBD23 but changes only the system
    ''' database: it closes tbg_Usuarios, adds two columns to Recibos, reopens the system database
    ''' and returns True. It returns False when mdg_TrataErro declines to retry an error.
    ''' </summary>
    Function mdg_AlteraBD24() As Boolean
        On Error GoTo mdg_AlteraBD24_Err

        '-- Mostrar que esta processando informacoes
        Cursor.Current = Cursors.WaitCursor

        '-- Fechar tabelas
        tbg_Usuarios.Close()

        ' The two columns are added one at a time so that a skipped error on TERCEI still lets
        ' CPFTER be added.
        With dbg_Sistema
            .Execute("ALTER TABLE Recibos ADD COLUMN TERCEI INTEGER", Missing.Value)
            .Execute("ALTER TABLE Recibos ADD COLUMN CPFTER CHAR(14)", Missing.Value)
        End With

        '-- Abrir BD Sistema
        Call mdg_AbrirBDSistema()

        '-- Tudo certo
        mdg_AlteraBD24 = True

        '-- Mostrar que terminou de processar informacoes
        Cursor.Current = Cursors.Default

        Exit Function

mdg_AlteraBD24_Err:
        Select Case Err.Number
            ' These are the same error numbers that mdg_AlteraBD23 skips, so both upgrades treat
            ' those errors alike and continue with the next statement.
            Case 3380, 3755, 3010, 3375, 3283
                Resume Next
            Case Else
                If mdg_TrataErro(Err.Number, Err.Description, "Tabela") Then
                    Resume
                End If
        End Select

        ' When this line is reached after an error that was not retried, the Recibos changes may
        ' be only partly applied and mdg_AbrirBDSistema has not been called.
        mdg_AlteraBD24 = False

        '-- Mostrar que terminou de processar informacoes
        Cursor.Current = Cursors.Default

    End Function


End Module
