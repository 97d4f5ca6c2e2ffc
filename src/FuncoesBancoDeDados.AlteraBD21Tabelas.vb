' Migrates the data of the system database opened through dbg_Sistema, walking several tables one
' after another with a single reusable DAO dynaset. It derives the ACECOP and ACEREC access flags
' from each user's group, converts TIPCON code 4 to 5 in AgendaConsultas, fills null TIPMOD values
' with 0, and zeroes fixed columns in five tables. Every step edits rows in place with Edit and
' Update. Any error jumps to Trata_Erro, which decides whether to continue, retry or give up with
' False.
Imports DAO

Partial Module FuncoesBancoDeDados

    Function mdg_AlteraBD21_Tabelas() As Boolean

        On Error GoTo Trata_Erro

        Dim strSql As String
        ' One recordset variable serves every table, so FechaRecordset is called before each
        ' reopen to release the previous dynaset.
        Dim rdoT As DAO.Recordset

        ' The wait cursor is put back to the default on both the success exit and the failure
        ' exit.
        Cursor.Current = Cursors.WaitCursor

        strSql = "select * from Usuarios"
        rdoT = dbg_Sistema.OpenRecordset(strSql, DAO.RecordsetTypeEnum.dbOpenDynaset)
        ' A dynaset's RecordCount may not be final until it is fully traversed, but a value above
        ' zero still shows the set is not empty. That makes it a valid guard before MoveFirst,
        ' which would raise an error on an empty set.
        If rdoT.RecordCount > 0 Then
            rdoT.MoveFirst()
            While rdoT.EOF = False
                rdoT.Edit()
                ' The group decides both flags. GRPUSU 1 or 2 gives ACECOP=1 and ACEREC=0, and 3
                ' gives 1 and 1. Any other value falls to Case Else and gives 0 and 0.
                Select Case rdoT.Fields("GRPUSU").Value
                    Case 1, 2
                        rdoT.Fields("ACECOP").Value = 1
                        rdoT.Fields("ACEREC").Value = 0
                    Case 3
                        rdoT.Fields("ACECOP").Value = 1
                        rdoT.Fields("ACEREC").Value = 1
                    Case Else
                        rdoT.Fields("ACECOP").Value = 0
                        rdoT.Fields("ACEREC").Value = 0
                End Select
                rdoT.Update()
                rdoT.MoveNext()
            End While
        End If

        '=============================================================================================================
        '08-04-2021 /SS:1971
        'Alterar TIPCON da tabela Agenda consulta para 5
        strSql = "select * from AgendaConsultas where TIPCON=5"
        FechaRecordset(rdoT)
        rdoT = dbg_Sistema.OpenRecordset(strSql, DAO.RecordsetTypeEnum.dbOpenDynaset)
        ' The 4-to-5 conversion runs only when no row already holds TIPCON=5. This stops a rerun
        ' from touching the table again, but it also skips the conversion entirely if even one row
        ' with 5 exists.
        If rdoT.RecordCount = 0 Then
            strSql = "select * from AgendaConsultas where TIPCON=4"
            FechaRecordset(rdoT)
            rdoT = dbg_Sistema.OpenRecordset(strSql, DAO.RecordsetTypeEnum.dbOpenDynaset)
            If rdoT.RecordCount > 0 Then
                rdoT.MoveFirst()
                While rdoT.EOF = False
                    rdoT.Edit()
                    rdoT.Fields("TIPCON").Value = 5
                    rdoT.Update()
                    rdoT.MoveNext()
                End While
            End If
        End If
        'Tabela Pacientes
        strSql = "select * from pacientes"
        FechaRecordset(rdoT)
        rdoT = dbg_Sistema.OpenRecordset(strSql, DAO.RecordsetTypeEnum.dbOpenDynaset)
        If rdoT.RecordCount > 0 Then
            rdoT.MoveFirst()
            While rdoT.EOF = False
                rdoT.Edit()
                ' Only null TIPMOD values are replaced, so rerunning leaves existing values
                ' intact. Edit and Update are still called for every row.
                If IsDBNull(rdoT.Fields("TIPMOD").Value) Then
                    rdoT.Fields("TIPMOD").Value = 0
                End If
                rdoT.Update()
                rdoT.MoveNext()
            End While
        End If
        'Tabela historicos
        strSql = "select * from historicos"
        FechaRecordset(rdoT)
        rdoT = dbg_Sistema.OpenRecordset(strSql, DAO.RecordsetTypeEnum.dbOpenDynaset)
        If rdoT.RecordCount > 0 Then
            rdoT.MoveFirst()
            While rdoT.EOF = False
                rdoT.Edit()
                If IsDBNull(rdoT.Fields("TIPMOD").Value) Then
                    rdoT.Fields("TIPMOD").Value = 0
                End If
                rdoT.Update()
                rdoT.MoveNext()
            End While
        End If
        'Tabela condutas
        strSql = "select * from condutas"
        FechaRecordset(rdoT)
        rdoT = dbg_Sistema.OpenRecordset(strSql, DAO.RecordsetTypeEnum.dbOpenDynaset)
        If rdoT.RecordCount > 0 Then
            rdoT.MoveFirst()
            While rdoT.EOF = False
                rdoT.Edit()
                If IsDBNull(rdoT.Fields("TIPMOD").Value) Then
                    rdoT.Fields("TIPMOD").Value = 0
                End If
                rdoT.Update()
                rdoT.MoveNext()
            End While
        End If
        'Tabela imagens
        strSql = "select * from imagens"
        FechaRecordset(rdoT)
        rdoT = dbg_Sistema.OpenRecordset(strSql, DAO.RecordsetTypeEnum.dbOpenDynaset)
        If rdoT.RecordCount > 0 Then
            rdoT.MoveFirst()
            While rdoT.EOF = False
                rdoT.Edit()
                If IsDBNull(rdoT.Fields("TIPMOD").Value) Then
                    rdoT.Fields("TIPMOD").Value = 0
                End If
                rdoT.Update()
                rdoT.MoveNext()
            End While
        End If

        'Convenios
        strSql = "select * from Convenios"
        ' Unlike the TIPMOD fills, these columns are overwritten with 0 on every row without a
        ' check. Rerunning therefore resets any value set since the last run, here and in Exames,
        ' TratClinicos and TratCirurgicos.
        FechaRecordset(rdoT)
        rdoT = dbg_Sistema.OpenRecordset(strSql, DAO.RecordsetTypeEnum.dbOpenDynaset)
        If rdoT.RecordCount > 0 Then
            rdoT.MoveFirst()
            While rdoT.EOF = False
                rdoT.Edit()
                rdoT.Fields("RETCON").Value = 0
                rdoT.Fields("TABCON").Value = 0
                rdoT.Update()
                rdoT.MoveNext()
            End While
        End If
        'Exames
        strSql = "select * from Exames"
        FechaRecordset(rdoT)
        rdoT = dbg_Sistema.OpenRecordset(strSql, DAO.RecordsetTypeEnum.dbOpenDynaset)
        If rdoT.RecordCount > 0 Then
            rdoT.MoveFirst()
            While rdoT.EOF = False
                rdoT.Edit()
                rdoT.Fields("TABEXA").Value = 0
                rdoT.Update()
                rdoT.MoveNext()
            End While
        End If
        'TratClinicos
        strSql = "select * from TratClinicos"
        FechaRecordset(rdoT)
        rdoT = dbg_Sistema.OpenRecordset(strSql, DAO.RecordsetTypeEnum.dbOpenDynaset)
        If rdoT.RecordCount > 0 Then
            rdoT.MoveFirst()
            While rdoT.EOF = False
                rdoT.Edit()
                rdoT.Fields("TABCLI").Value = 0
                rdoT.Update()
                rdoT.MoveNext()
            End While
        End If
        'TratCirurgicos
        strSql = "select * from TratCirurgicos"
        FechaRecordset(rdoT)
        rdoT = dbg_Sistema.OpenRecordset(strSql, DAO.RecordsetTypeEnum.dbOpenDynaset)
        If rdoT.RecordCount > 0 Then
            rdoT.MoveFirst()
            While rdoT.EOF = False
                rdoT.Edit()
                rdoT.Fields("TABCIR").Value = 0
                rdoT.Update()
                rdoT.MoveNext()
            End While
        End If
        'fim alteração SS:1971
        '============================================================================================================

        FechaRecordset(rdoT)
        ' The function reports success only when every table step has run to this point.
        mdg_AlteraBD21_Tabelas = True
        Cursor.Current = Cursors.Default
        Exit Function

Trata_Erro:

        ' Errors 3380 and 3755 are ignored. Resume Next continues at the statement after the one
        ' that failed, so a failed Edit or Update may leave that row unchanged.
        If Err.Number = 3380 Or Err.Number = 3755 Then Resume Next
        ' When mdg_TrataErro returns True, Resume re-executes the failing statement. If the error
        ' keeps recurring, this can repeat for as long as the handler keeps returning True.
        If mdg_TrataErro(Err.Number, Err.Description, "Tabela") Then Resume

        ' On the failure path, rows already updated before the error stay changed, since no
        ' rollback is done.
        FechaRecordset(rdoT)
        mdg_AlteraBD21_Tabelas = False
        Cursor.Current = Cursors.Default

    End Function

End Module
