' Looks up single rows in DAO databases, either by a numeric key or by a name or title, and looks
' up postal-code rows by street or by code, always as read-only recordsets. Each lookup matches
' the table name in upper case to its key column, builds a SQL string from it and chooses the
' database: dbg_Registro for MEDICOS, dbg_Tabelas for CEP and TIPOLOGRADOURO, dbg_Sistema
' otherwise. Each function shows a wait cursor and restores the default cursor on both the normal
' and the error exit. Errors go to mdg_TrataErro, and a True result makes Resume retry the
' statement that failed.
Imports DAO
Imports RaltaZa.FuncoesTratarError

Partial Module FuncoesBancoDeDados

    '=================================================================================
    Public Function mdg_LocalizaBDNumero(ByVal Tabela As String, ByVal NUMREG As Object) As DAO.Recordset
        Dim rst As DAO.Recordset
        Cursor.Current = Cursors.WaitCursor
        On Error GoTo Trata_Erro
        Dim STR_WHERE As String
        Dim STR_CAMPO As String = ""
        ' The match ignores case, but Tabela goes into the SQL as the caller spelled it. A table
        ' not listed here leaves STR_CAMPO empty, so the WHERE clause has no column before the
        ' equals sign.
        Select Case UCase(Tabela)
            Case "PACIENTES"
                STR_CAMPO = "NUMPAC"
            Case "HISTORICOS"
                STR_CAMPO = "NUMHIS"
            Case "CONDUTAS"
                STR_CAMPO = "NUMCON"
            Case "IMAGENS", "IMAGENSDIVERSAS"
                STR_CAMPO = "NUMIMG"
            Case "AGENDACONSULTAS"
                STR_CAMPO = "NUMAGE"
            Case "AGENDACOMPROMISSOS"
                STR_CAMPO = "NUMAGE"
            Case "AGENDARECADOS"
                STR_CAMPO = "NUMAGE"
            Case "AGENDAESPERA"
                STR_CAMPO = "NUMESP"
            Case "AGENDASECRETARIA"
                STR_CAMPO = "NUMAGE"
            Case "AGENDATELEFONICA"
                STR_CAMPO = "NUMAGT"
            Case "INDICACOES"
                STR_CAMPO = "NUMIND"
            Case "CONVENIOS"
                STR_CAMPO = "NUMCON"
            Case "ESPECIALIDADES"
                STR_CAMPO = "NUMESP"
            Case "DIAGNOSTICOS"
                STR_CAMPO = "NUMDIA"
            Case "TRATCLINICOS"
                STR_CAMPO = "NUMCLI"
            Case "TRATCIRURGICOS"
                STR_CAMPO = "NUMCIR"
            Case "EXAMES"
                STR_CAMPO = "NUMEXA"
            Case "REMEDIOS"
                STR_CAMPO = "NUMREM"
            Case "ORIENTACOES"
                STR_CAMPO = "NUMORI"
            Case "DIETAS"
                STR_CAMPO = "NUMDIE"
            Case "LAUDOS"
                STR_CAMPO = "NUMLAU"
            Case "ANAMNESES"
                STR_CAMPO = "NUMANA"
            Case "ANOTACOES"
                STR_CAMPO = "NUMANO"
            Case "RECIBOS"
                STR_CAMPO = "NUMREC"
            Case "USUARIOS"
                STR_CAMPO = "NUMUSU"
            Case "MEDICOS"
                STR_CAMPO = "NUMMED"
            Case "CEP"
                STR_CAMPO = "CEP"
            Case "GUIAHONORARIOSTISS"
                STR_CAMPO = "NumeroHistorico"
            Case "GUIACONSULTATISS"
                STR_CAMPO = "NumeroHistorico"
            Case "GUIADESPESASTISS"
                STR_CAMPO = "NumeroHistorico"
            Case "TIPOLOGRADOURO"
                STR_CAMPO = "Codigo"
        End Select
        ' Val(Trim(NUMREG)) makes the key numeric and unquoted. For example, " 42 " gives 42,
        ' "12abc" gives 12 and text with no leading digits gives 0.
        STR_WHERE = "Select * from " & Tabela & " Where " & STR_CAMPO & " = " & Val(Trim(NUMREG))
        ' MEDICOS is read from dbg_Registro, and CEP and TIPOLOGRADOURO from dbg_Tabelas. Every
        ' other name, including unlisted ones, goes to dbg_Sistema.
        Select Case UCase(Tabela)
            Case "MEDICOS"
                rst = dbg_Registro.OpenRecordset(STR_WHERE, , DAO.RecordsetOptionEnum.dbReadOnly)
            Case "CEP", "TIPOLOGRADOURO"
                rst = dbg_Tabelas.OpenRecordset(STR_WHERE, , DAO.RecordsetOptionEnum.dbReadOnly)
            Case Else
                rst = dbg_Sistema.OpenRecordset(STR_WHERE, , DAO.RecordsetOptionEnum.dbReadOnly)
        End Select
        mdg_LocalizaBDNumero = rst
        Cursor.Current = Cursors.Default
        Exit Function
Trata_Erro:
        ' When mdg_TrataErro returns True, Resume re-executes the statement that raised the error.
        ' Otherwise the function ends without assigning a result, so the caller receives Nothing.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        Cursor.Current = Cursors.Default
        Exit Function
    End Function
    '=================================================================================
    Public Function mdg_LocalizaBDNome(ByRef Tabela As String, ByRef NOMREG As String) As DAO.Recordset
        Dim rst As DAO.Recordset
        Cursor.Current = Cursors.WaitCursor
        On Error GoTo Trata_Erro
        Dim STR_WHERE As String
        Dim STR_CAMPO As String = ""
        Select Case UCase(Tabela)
            Case "PACIENTES"
                STR_CAMPO = "NOMPAC"
            Case "AGENDASECRETARIA"
                STR_CAMPO = "NOMAGE"
            Case "AGENDATELEFONICA"
                STR_CAMPO = "NOMAGT"
            Case "INDICACOES"
                STR_CAMPO = "NOMIND"
            Case "CONVENIOS"
                STR_CAMPO = "SIGCON"
            Case "ESPECIALIDADES"
                STR_CAMPO = "NOMESP"
            Case "DIAGNOSTICOS"
                STR_CAMPO = "NOMDIA"
            Case "TRATCLINICOS"
                STR_CAMPO = "NOMCLI"
            Case "TRATCIRURGICOS"
                STR_CAMPO = "NOMCIR"
            Case "EXAMES"
                STR_CAMPO = "NOMEXA"
            Case "REMEDIOS"
                STR_CAMPO = "NOMREM"
            Case "ORIENTACOES"
                STR_CAMPO = "TITORI"
            Case "DIETAS"
                STR_CAMPO = "TITDIE"
            Case "LAUDOS"
                STR_CAMPO = "TITLAU"
            Case "ANAMNESES"
                STR_CAMPO = "TITANA"
            Case "ANOTACOES"
                STR_CAMPO = "TITANO"
            Case "USUARIOS"
                STR_CAMPO = "NOMUSU"
            Case "MEDICOS"
                STR_CAMPO = "NOMMED"
        End Select
        ' Doubling single quotes keeps names with apostrophes inside the string literal, so
        ' D'Avila becomes 'D''Avila'. The comparison is an exact equality, so partial names do not
        ' match.
        STR_WHERE = "Select * from " & Tabela & " Where " & STR_CAMPO & " = '" & Replace(Trim(NOMREG), "'", "''") & "'"
        ' Only MEDICOS uses dbg_Registro here. Unlike the numeric lookup, there is no branch for
        ' dbg_Tabelas, so every other table name is queried on dbg_Sistema.
        If UCase(Tabela) = "MEDICOS" Then
            rst = dbg_Registro.OpenRecordset(STR_WHERE, , DAO.RecordsetOptionEnum.dbReadOnly)
        Else
            rst = dbg_Sistema.OpenRecordset(STR_WHERE, , DAO.RecordsetOptionEnum.dbReadOnly)
        End If
        mdg_LocalizaBDNome = rst
        Cursor.Current = Cursors.Default
        Exit Function
Trata_Erro:
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume
        Cursor.Current = Cursors.Default
        Exit Function
    End Function
    '=================================================================================
    Public Function mdg_Localiza_CEP_Endereco(ByRef Tipo As Short, ByRef Logradouro_CEP As String) As DAO.Recordset
        Dim rst As DAO.Recordset
        Cursor.Current = Cursors.WaitCursor
        On Error GoTo Trata_Erro
        Dim STR_WHERE As String
        Dim STR_CAMPO As String
        ' A Tipo of 1 searches by street text with quotes escaped. Any other value treats the
        ' argument as a numeric CEP through Val, so "01310-100" stops at the hyphen and gives
        ' 1310.
        If Tipo = 1 Then
            STR_CAMPO = "Logradouro = '" & Replace(Trim(Logradouro_CEP), "'", "''") & "'"
        Else
            STR_CAMPO = "Cep = " & Val(Trim(Logradouro_CEP))
        End If
        STR_WHERE = "Select all  * from CEP Where " & STR_CAMPO
        rst = dbg_Tabelas.OpenRecordset(STR_WHERE, , DAO.RecordsetOptionEnum.dbReadOnly)
        ' A DAO RecordCount counts only the rows visited so far, so MoveLast is needed for the
        ' count to cover the whole result. The recordset is then returned positioned on its last
        ' row, and callers that read fields straight away get that row.
        If rst.RecordCount > 0 Then
            rst.MoveLast()
        End If
        mdg_Localiza_CEP_Endereco = rst
        Cursor.Current = Cursors.Default
        Exit Function

Trata_Erro:
        ' The literal "CEP" is passed as the error context because this function has no table
        ' parameter.
        If mdg_TrataErro(Err.Number, Err.Description, "CEP") Then Resume
        Cursor.Current = Cursors.Default
        Exit Function
    End Function

End Module
