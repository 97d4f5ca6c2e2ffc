' Runs the database schema upgrades (versions 2.4, 2.5 and 4.0), shows the logged-in user's
' pending messages and today's agenda items, copies the two database files to a backup folder, and
' replaces the license database from another folder. All work goes through the shared DAO objects
' dbg_Sistema and dbg_Registro and the global recordsets tbg_Licenca, tbg_Usuarios and
' tbg_Mensagens. The upgrade functions share one error pattern: a few listed error codes are
' skipped with Resume Next. Any other error goes to mdg_TrataErro, and when that returns True the
' failing statement is retried with Resume. Otherwise the function returns False. Paths are joined
' by adding "\" only when the folder does not already end with one.
Partial Module FuncoesBancoDeDados

#Region "Funções Alteração do Banco"

    ''' <summary>
    ''' Moves the boolean SNTERC of each Recibos row into the numeric TERCEI column (True becomes 1,
    ''' False becomes 0) and then drops SNTERC. The conversion runs only when the table has rows and
    ''' its sixth field (index 5) is still named SNTERC. An empty table, or one already converted,
    ''' is just closed and the column is left alone.
    ''' </summary>
    Public Function mdg_AlteraBD24_Tabelas() As Boolean
        'Versao 2.4
        On Error GoTo mdg_TrataErro
        Cursor.Current = Cursors.WaitCursor
        Dim vtb_Recibos As DAO.Recordset
        Dim vdb_Base As DAO.Database
        Dim vlh_Comando As String

        vlh_Comando = "select * from Recibos"
        vtb_Recibos = dbg_Sistema.OpenRecordset(vlh_Comando)
        If vtb_Recibos.RecordCount > 0 And vtb_Recibos.Fields(5).Name = "SNTERC" Then
            vtb_Recibos.MoveFirst()
            While Not vtb_Recibos.EOF
                vtb_Recibos.Edit()
                vtb_Recibos.Fields("TERCEI").Value = IIf(vtb_Recibos.Fields("SNTERC").Value, 1, 0)
                vtb_Recibos.Update()
                vtb_Recibos.MoveNext()
            End While
            vtb_Recibos.Close()
            vdb_Base = dbg_Sistema
            vdb_Base.Execute("ALTER TABLE Recibos DROP COLUMN SNTERC INTEGER")
            vdb_Base = Nothing
        Else
            vtb_Recibos.Close()
        End If
        mdg_AlteraBD24_Tabelas = True
        Cursor.Current = Cursors.Default
        Exit Function
mdg_TrataErro:
        ' Errors 3380 and 3755 are skipped, so execution continues with the statement after the
        ' failing one.
        If Err.Number = 3380 Or Err.Number = 3755 Then Resume Next
        If mdg_TrataErro(Err.Number, Err.Description, "Tabela") Then Resume
        mdg_AlteraBD24_Tabelas = False
        Cursor.Current = Cursors.Default
        Exit Function
    End Function

    ''' <summary>
    ''' Adds the patient e-mail and exam orientation columns and widens the QCH columns of Exames,
    ''' TratCirurgicos and TratClinicos to DOUBLE. Each ALTER runs on its own, so a statement
    ''' raising 3380 or 3755 is skipped and the remaining ones still run.
    ''' </summary>
    Public Function mdg_AlteraBD25() As Boolean
        'Versao 2.5
        On Error GoTo mdg_TrataErro
        Cursor.Current = Cursors.WaitCursor
        Dim vdb_Base As DAO.Database
        vdb_Base = dbg_Sistema
        vdb_Base.Execute("ALTER TABLE AgendaConsultas ADD COLUMN EMAPAC CHAR(40) NULL")
        vdb_Base.Execute("ALTER TABLE Exames ALTER COLUMN QCHEXA DOUBLE")
        vdb_Base.Execute("ALTER TABLE Exames ADD COLUMN ORIEXA MEMO")
        vdb_Base.Execute("ALTER TABLE TratCirurgicos ALTER COLUMN QCHCIR DOUBLE")
        vdb_Base.Execute("ALTER TABLE TratClinicos ALTER COLUMN QCHCLI DOUBLE")
        vdb_Base = Nothing
        mdg_AlteraBD25 = True
        Cursor.Current = Cursors.Default
        Exit Function
mdg_TrataErro:
        If Err.Number = 3380 Or Err.Number = 3755 Then Resume Next
        If mdg_TrataErro(Err.Number, Err.Description, "Tabela") Then Resume
        mdg_AlteraBD25 = False
        Cursor.Current = Cursors.Default
        Exit Function
    End Function

    ''' <summary>
    ''' Upgrades both databases to version 4.0. It renames image files, alters tables in
    ''' dbg_Registro and dbg_Sistema, reopens both databases, and fills the new columns with
    ''' starting values. At the end it writes VERATU into the license VERSAO field and sets
    ''' vag_CONVBD. The return value is set to True before the data updates, so only an error that
    ''' reaches the final handler branch turns it to False.
    ''' </summary>
    Public Function mdg_AlteraBD40() As Boolean
        'Versao 4.0
        On Error GoTo mdg_TrataErro
        Cursor.Current = Cursors.WaitCursor

        mdg_RenomeiaImagens(vag_PATHIM, "img", "ima")
        ' The global license recordset is closed before Licenca is altered below, and tbg_Usuarios
        ' is closed in the same way before Usuarios is altered.
        tbg_Licenca.Close()

        Dim vdb_Base As DAO.Database
        vdb_Base = dbg_Registro
        vdb_Base.Execute("ALTER TABLE Licenca ADD COLUMN DTLGPD DATE")
        vdb_Base = Nothing

        tbg_Usuarios.Close()

        vdb_Base = dbg_Sistema
        ' New flag columns are created as LOGICAL with FALSE. The CRIPTO and MODCON integer
        ' columns are added with no value, and MODCON is set to 0 row by row further down.
        vdb_Base.Execute("ALTER TABLE Pacientes ADD COLUMN TCTD LOGICAL FALSE")
        vdb_Base.Execute("ALTER TABLE Usuarios ADD COLUMN TCTD LOGICAL FALSE")
        vdb_Base.Execute("ALTER TABLE Pacientes ADD COLUMN CRIPTO INTEGER")
        vdb_Base.Execute("ALTER TABLE Historicos ADD COLUMN CRIPTO INTEGER")
        vdb_Base.Execute("ALTER TABLE Historicos ADD COLUMN MODCON INTEGER ")
        vdb_Base.Execute("ALTER TABLE Condutas ADD COLUMN CRIPTO INTEGER")
        vdb_Base.Execute("ALTER TABLE AgendaConsultas ADD COLUMN MODCON INTEGER ")
        vdb_Base.Execute("ALTER TABLE AgendaConsultas ADD COLUMN OBSCON CHAR(50) NULL")
        vdb_Base.Execute("ALTER TABLE AgendaRecados ALTER COLUMN TXTREC CHAR(180)")
        vdb_Base.Execute("ALTER TABLE Exames ALTER COLUMN AMBEXA CHAR(13)")
        vdb_Base.Execute("ALTER TABLE TratCirurgicos ALTER COLUMN AMBCIR CHAR(13)")
        vdb_Base.Execute("ALTER TABLE TratClinicos ALTER COLUMN AMBCLI CHAR(13)")
        vdb_Base = Nothing

        ' Both databases are reopened after all schema changes and before the updates below, which
        ' write to the newly added DTLGPD, TCTD and MODCON columns.
        mdg_AbrirBDRegistro()
        mdg_AbrirBDSistema()

        mdg_AlteraBD40 = True

        Dim vtb_Licenca As DAO.Recordset
        ' Only the first Licenca row is stamped with the current date and time in DTLGPD.
        vtb_Licenca = dbg_Registro.OpenRecordset("Licenca", , DAO.RecordsetOptionEnum.dbAppendOnly)
        vtb_Licenca.MoveFirst()
        vtb_Licenca.Edit()
        vtb_Licenca.Fields("DTLGPD").Value = Now()
        vtb_Licenca.Update()

        Dim vtb_Usuarios As DAO.Recordset
        vtb_Usuarios = dbg_Sistema.OpenRecordset("Usuarios")
        vtb_Usuarios.MoveFirst()
        ' Grants TCTD = True to the user named SUPERVISOR. Other rows with a non-null name keep
        ' the FALSE value given when the column was created.
        While Not vtb_Usuarios.EOF
            vtb_Usuarios.Edit()
            If IsDBNull(vtb_Usuarios.Fields("NOMUSU").Value) Then
                If vtb_Usuarios.Fields("NOMUSU").Value = "SUPERVISOR" Then
                    vtb_Usuarios.Fields("TCTD").Value = True
                Else
                    vtb_Usuarios.Fields("TCTD").Value = False
                End If
            Else
                If vtb_Usuarios.Fields("NOMUSU").Value = "SUPERVISOR" Then
                    vtb_Usuarios.Fields("TCTD").Value = True
                End If
            End If

            vtb_Usuarios.Update()
            vtb_Usuarios.MoveNext()
        End While
        vtb_Usuarios.Close()

        Dim vtb_AgendaConsultas As DAO.Recordset
        vtb_AgendaConsultas = dbg_Sistema.OpenRecordset("AgendaConsultas")
        vtb_AgendaConsultas.MoveFirst()
        While Not vtb_AgendaConsultas.EOF
            vtb_AgendaConsultas.Edit()
            ' Appointment type 5 is remapped to 8, and every appointment row gets MODCON = 0.
            If vtb_AgendaConsultas.Fields("TIPCON").Value = 5 Then vtb_AgendaConsultas.Fields("TIPCON").Value = 8
            vtb_AgendaConsultas.Fields("MODCON").Value = 0
            vtb_AgendaConsultas.Update()
            vtb_AgendaConsultas.MoveNext()
        End While
        vtb_AgendaConsultas.Close()

        Dim vtb_Historicos As DAO.Recordset
        vtb_Historicos = dbg_Sistema.OpenRecordset("Historicos")
        vtb_Historicos.MoveFirst()
        While Not vtb_Historicos.EOF
            vtb_Historicos.Edit()
            vtb_Historicos.Fields("MODCON").Value = 0
            vtb_Historicos.Update()
            vtb_Historicos.MoveNext()
        End While
        vtb_Historicos.Close()

        MsgBox("Conversão do Banco de Dados realizada com sucesso.", MsgBoxStyle.Exclamation, "ATENÇÃO")

        'Atualizar versao
        tbg_Licenca.MoveFirst()
        tbg_Licenca.Edit()
        tbg_Licenca.Fields("VERSAO").Value = VERATU
        tbg_Licenca.Update()

        vag_CONVBD = True

        Cursor.Current = Cursors.Default
        Exit Function
mdg_TrataErro:
        ' Error 3021 is also skipped here, besides 3380 and 3755.
        If Err.Number = 3380 Or Err.Number = 3755 Or Err.Number = 3021 Then Resume Next
        If mdg_TrataErro(Err.Number, Err.Description, "Tabela") Then Resume
        mdg_AlteraBD40 = False
        Cursor.Current = Cursors.Default
        Exit Function
    End Function

#End Region

#Region "Funções Mensagens e Lembretes"

    ''' <summary>
    ''' Shows each message addressed to the current user, oldest first by DATMSG then HORMSG, in a
    ''' system-modal OK/Cancel box with Cancel as the default button. Pressing OK deletes that
    ''' message. Cancel keeps it, so it appears again on the next check. vag_MSGATI is True while
    ''' the boxes are shown, and a call made in that time does nothing.
    ''' </summary>
    Public Sub mdg_VerificaMensagem()
        Dim vlh_Hora As String
        Dim vlh_Data As String
        Dim vlh_DeQuem As String
        Dim vlh_Mensagem As String
        Dim vlh_Comando As String
        Dim vlh_NumReg As Integer
        Dim vlh_Count As Integer

        vlh_NumReg = 0
        vlh_Count = 0
        If Not vag_MSGATI Then
            ' Single quotes in the user name are doubled so the name stays one SQL string literal.
            ' For example, D'Ávila becomes D''Ávila.
            vlh_Comando = "Select all * from Mensagens Where DESMSG = '" & Replace(vag_NOMUSU, "'", "''") & "' order by DATMSG, HORMSG"
            tbg_Mensagens = dbg_Sistema.OpenRecordset(vlh_Comando, DAO.RecordsetTypeEnum.dbOpenDynaset)
            vlh_NumReg = tbg_Mensagens.RecordCount
            If vlh_NumReg > 0 Then
                tbg_Mensagens.MoveFirst()
                While Not tbg_Mensagens.EOF
                    vlh_Count += 1
                    vag_MSGATI = True
                    vlh_DeQuem = Trim(tbg_Mensagens.Fields("REMMSG").Value)
                    vlh_Mensagem = Trim(tbg_Mensagens.Fields("TXTMSG").Value)
                    vlh_Data = Format(tbg_Mensagens.Fields("DATMSG").Value, "dd/MM/yy")
                    vlh_Hora = Format(tbg_Mensagens.Fields("HORMSG").Value, "HH:mm")
                    ' The title shows sender, date and time, for example "MENSAGEM DO(a) ANA
                    ' (05/03/24-14:30)".
                    If MsgBox(vlh_Mensagem, vbOKCancel Or vbInformation Or vbDefaultButton2 Or vbSystemModal, "MENSAGEM DO(a) " & vlh_DeQuem & " (" & vlh_Data & "-" & vlh_Hora & ")") = vbOK Then tbg_Mensagens.Delete()
                    If vlh_Count <= vlh_NumReg Then
                        tbg_Mensagens.MoveNext()
                    Else
                        Exit While
                    End If
                End While
                ' The guard flag is cleared only when at least one message was found, because it
                ' is set only inside the loop.
                vag_MSGATI = False
            End If
            tbg_Mensagens.Close()
        End If
    End Sub

    ''' <summary>
    ''' For the medical group (1) it counts today's unchecked (STATUS = 0) consultations,
    ''' commitments and notes for the user's doctor code. For the secretary group (2) it counts
    ''' today's unchecked AgendaSecretaria rows whose trimmed PARAGE equals the user name. Other
    ''' groups get no notice.
    ''' </summary>
    Public Sub mdg_VerificaAgendas()
        'Apresentar uma informação sobre o que tem na agenda
        Dim vtb_AgCon As DAO.Recordset
        Dim vtb_AgCom As DAO.Recordset
        Dim vtb_AgRec As DAO.Recordset
        Dim vtb_AgSec As DAO.Recordset
        Dim vlh_ComandoConsulta As String
        Dim vlh_ComandoCompromisso As String
        Dim vlh_ComandoRecado As String
        Dim vlh_ComandoSecretaria As String
        Dim vlh_StatusMedico As String
        Dim vlh_CampoCodigoMedico As String
        Dim vlh_CampoDataConsulta As String
        Dim vlh_CampoDataCompromisso As String
        Dim vlh_CampoDataRecado As String
        Dim vlh_CampoNomeSecretaria As String
        Dim vlh_CampoDataSecretaria As String

        vlh_StatusMedico = "STATUS = 0"   'Não foram "conferidos"
        Select Case vag_GRPUSU
            Case 1
                'Exibe para médico
                vlh_CampoCodigoMedico = "MEDICO = " & vag_MEDUSU
                ' Today.ToOADate has no time part, so Str gives a whole day number with a leading
                ' space for a positive value. The filter compares the field's Str text with it,
                ' which matches rows whose stored date equals today's whole-day value.
                vlh_CampoDataConsulta = "str(DATCON) = '" & Str(Today.ToOADate) & "'"
                vlh_CampoDataCompromisso = "str(DATCOM) = '" & Str(Today.ToOADate) & "'"
                vlh_CampoDataRecado = "str(DATREC) = '" & Str(Today.ToOADate) & "'"
                vlh_ComandoConsulta = "Select * from AgendaConsultas Where " & vlh_CampoCodigoMedico & " And " & vlh_CampoDataConsulta & " And " & vlh_StatusMedico
                vlh_ComandoCompromisso = "Select * from AgendaCompromissos where " & vlh_CampoCodigoMedico & " and " & vlh_CampoDataCompromisso & " And " & vlh_StatusMedico
                vlh_ComandoRecado = "Select * from AgendaRecados Where " & vlh_CampoCodigoMedico & " And " & vlh_CampoDataRecado & " And " & vlh_StatusMedico
                vtb_AgCon = dbg_Sistema.OpenRecordset(vlh_ComandoConsulta, , DAO.RecordsetOptionEnum.dbReadOnly)
                vtb_AgCom = dbg_Sistema.OpenRecordset(vlh_ComandoCompromisso, , DAO.RecordsetOptionEnum.dbReadOnly)
                vtb_AgRec = dbg_Sistema.OpenRecordset(vlh_ComandoRecado, , DAO.RecordsetOptionEnum.dbReadOnly)
                ' Combinations are tested first. When the else branch below is reached, at most
                ' one of the three counts is non-zero, so at most one single-agenda message is
                ' shown. For example, 2 consultations and no commitments or notes give "Há
                ' consultas…", the plural form, because the count is not 1.
                If vtb_AgCon.RecordCount <> 0 And vtb_AgCom.RecordCount <> 0 And vtb_AgRec.RecordCount <> 0 Then
                    MsgBox("Há consulta, compromisso e recado para você hoje, verifique suas agendas.")
                Else
                    If vtb_AgCon.RecordCount <> 0 And vtb_AgRec.RecordCount <> 0 Then
                        MsgBox("Há consulta e recado para você hoje, verifique suas agendas.")
                    Else
                        If vtb_AgCon.RecordCount <> 0 And vtb_AgCom.RecordCount <> 0 Then
                            MsgBox("Há consulta e compromisso para você hoje, verifique suas agendas.")
                        Else
                            If vtb_AgRec.RecordCount <> 0 And vtb_AgCom.RecordCount <> 0 Then
                                MsgBox("Há recado e compromisso para você hoje, verifique suas agendas.")
                            Else
                                If vtb_AgCon.RecordCount <> 0 Then
                                    If vtb_AgCon.RecordCount = 1 Then
                                        MsgBox("Há consulta para você hoje, verifique sua agenda de consultas.")
                                    Else
                                        MsgBox("Há consultas para você hoje, verifique sua agenda de consultas.")
                                    End If
                                End If
                                If vtb_AgCom.RecordCount <> 0 Then
                                    If vtb_AgCom.RecordCount = 1 Then
                                        MsgBox("Há compromisso para você hoje, verifique sua agenda de compromissos.")
                                    Else
                                        MsgBox("Há compromissos para você hoje, verifique sua agenda de compromissos.")
                                    End If
                                End If
                                If vtb_AgRec.RecordCount <> 0 Then
                                    If vtb_AgRec.RecordCount = 1 Then
                                        MsgBox("Há recado para você hoje, verifique sua agenda de recados.")
                                    Else
                                        MsgBox("Há recados para você hoje, verifique sua agenda de recados.")
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Case 2
                vlh_CampoNomeSecretaria = "Trim(PARAGE) = '" & Replace(Trim(vag_NOMUSU), "'", "''") & "'"
                vlh_CampoDataSecretaria = "str(DATAGE) = '" & Str(Today.ToOADate) & "'"
                vlh_ComandoSecretaria = "Select * from AgendaSecretaria where " & vlh_CampoNomeSecretaria & " and " & vlh_CampoDataSecretaria & " And " & vlh_StatusMedico
                vtb_AgSec = dbg_Sistema.OpenRecordset(vlh_ComandoSecretaria, , DAO.RecordsetOptionEnum.dbReadOnly)
                If vtb_AgSec.RecordCount <> 0 Then
                    If vtb_AgSec.RecordCount = 1 Then
                        MsgBox("Há recado/compromisso para você hoje, verifique sua agenda.")
                    Else
                        MsgBox("Há recados/compromissos para você hoje, verifique sua agenda.")
                    End If
                End If
        End Select
    End Sub
#End Region

#Region "Copiar Versão Desenvolvimento em Produção"

    ''' <summary>
    ''' Copies conreg.mdb and siscon.mdb from vag_PATHDB twice each, once as .bck into the
    ''' application folder and once as .bck into DirDestino. The progress bar on frm_CopiaBD
    ''' advances to 5, 10, 55 and 100 after each copy. On success, today's date is stored in
    ''' vag_COPDAT and the settings are saved. Any error, including one raised while saving the
    ''' settings, clears the status message, returns False and shows the error description and
    ''' number.
    ''' </summary>
    Public Function mdg_CopiarBD(ByRef DirDestino As String) As Boolean
        On Error GoTo mdg_TratarErro
        Cursor.Current = Cursors.WaitCursor
        Dim vlh_Barra As String
        Dim vlh_ArqDBOrigemConreg As Object
        Dim vlh_ArqDBOrigemSiscon As String
        Dim vlh_ArqDBDestinoConreg As String
        Dim vlh_ArqDBDestinoSiscon As String
        Dim vlh_ArqBckOrigemConreg As Object
        Dim vlh_ArqBckOrigemSiscon As Object

        Dim vlh_Mensagem As String

        vlh_Mensagem = "Copiando Banco de Dados"
        mdg_MostraMensagem(vlh_Mensagem)

        'Origem
        vlh_Barra = IIf(Right(vag_PATHDB, 1) = "\", "", "\")
        vlh_ArqDBOrigemConreg = vag_PATHDB & vlh_Barra & "conreg.mdb"
        vlh_ArqDBOrigemSiscon = vag_PATHDB & vlh_Barra & "siscon.mdb"

        vlh_Barra = IIf(Right(My.Application.Info.DirectoryPath, 1) = "\", "", "\")
        vlh_ArqBckOrigemConreg = My.Application.Info.DirectoryPath & vlh_Barra & "conreg.bck"
        vlh_ArqBckOrigemSiscon = My.Application.Info.DirectoryPath & vlh_Barra & "siscon.bck"

        'Destino
        vlh_Barra = IIf(Right(DirDestino, 1) = "\", "", "\")
        vlh_ArqDBDestinoConreg = DirDestino & vlh_Barra & "conreg.bck"
        vlh_ArqDBDestinoSiscon = DirDestino & vlh_Barra & "siscon.bck"

        FileCopy(vlh_ArqDBOrigemConreg, vlh_ArqBckOrigemConreg)
        frm_CopiaBD.pba__BarraProgressoBD.Value = 5

        FileCopy(vlh_ArqDBOrigemConreg, vlh_ArqDBDestinoConreg)
        frm_CopiaBD.pba__BarraProgressoBD.Value = 10

        FileCopy(vlh_ArqDBOrigemSiscon, vlh_ArqBckOrigemSiscon)
        frm_CopiaBD.pba__BarraProgressoBD.Value = 55

        FileCopy(vlh_ArqDBOrigemSiscon, vlh_ArqDBDestinoSiscon)
        frm_CopiaBD.pba__BarraProgressoBD.Value = 100

        mdg_CopiarBD = True

        vlh_Mensagem = ""
        mdg_MostraMensagem(vlh_Mensagem)

        Cursor.Current = Cursors.Default

        'Salvar data da cópia das configurações
        vag_COPDAT = Today()
        mdg_ConfiguracoesSalvar()

        Exit Function
mdg_TratarErro:
        mdg_CopiarBD = False

        vlh_Mensagem = ""
        mdg_MostraMensagem(vlh_Mensagem)

        Cursor.Current = Cursors.Default

        MsgBox("Cópia do BD não realizada com sucesso, repita a operação !" & Chr(13) & "Erro: " & Err.Description & " (" & Err.Number & ")", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Exit Function
    End Function
#End Region

#Region "Atualizar Licença"
    ''' <summary>
    ''' Replaces the license database conreg.mdb in vag_PATHDB with the one found in DirOrigem,
    ''' using mdg_RecuperaBDLicenca. If a destination file already exists, the user must confirm the
    ''' replacement (No is the default). Declining returns True without copying. A missing source
    ''' file shows a warning, and the function then returns its default False.
    ''' </summary>
    Public Function mdg_AtualizarLicenca(ByRef DirOrigem As String) As Boolean
        Dim vlh_Barra As String
        Dim vlh_ArqLicencaOrigem As Object
        Dim vlh_ArqLicencaDestino As String
        Dim vlh_DTAOri As String
        Dim vlh_DTADes As String
        Dim vlj_LicencaAtualizada As Boolean

        vlh_Barra = IIf(Right(DirOrigem, 1) = "\", "", "\")
        vlh_ArqLicencaOrigem = DirOrigem & vlh_Barra & "conreg.mdb"

        vlh_Barra = IIf(Right(vag_PATHDB, 1) = "\", "", "\")
        vlh_ArqLicencaDestino = vag_PATHDB & vlh_Barra & "conreg.mdb"

        ' FileDateTime raises an error for a missing file. With Resume Next that error leaves the
        ' string unassigned, which the checks below treat as equal to "". This is how a missing
        ' source or destination file is detected.
        On Error Resume Next
        'Verifica se o arquivo existe...
        vlh_DTAOri = FileDateTime(vlh_ArqLicencaOrigem)
        vlh_DTADes = FileDateTime(vlh_ArqLicencaDestino)
        On Error GoTo mdg_TratarErro

        vlj_LicencaAtualizada = False

        If vlh_DTAOri = "" Then
            MsgBox("Arquivo de Licença não encontrado neste local!", MsgBoxStyle.Exclamation, "ATENÇÃO")
        Else
            If vlh_DTADes <> "" Then
                If MsgBox("Arquivo de Licença já Existe." & vbCr _
                             & vbCr _
                             & "Deseja substitui o arquivo existente,          " & vbCr _
                             & vbCr _
                             & "modificado em " & vlh_DTADes & vbCr _
                             & vbCr _
                             & "por este? " & vbCr _
                             & vbCr _
                             & "modificado em " & vlh_DTAOri, MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "ATENÇÃO") = MsgBoxResult.Yes Then
                    vlj_LicencaAtualizada = mdg_RecuperaBDLicenca(vlh_ArqLicencaOrigem, vlh_ArqLicencaDestino)
                Else
                    mdg_AtualizarLicenca = True
                    Exit Function
                End If
            Else
                vlj_LicencaAtualizada = mdg_RecuperaBDLicenca(vlh_ArqLicencaOrigem, vlh_ArqLicencaDestino)
            End If

            If vlj_LicencaAtualizada Then
                mdg_AtualizarLicenca = True
                MsgBox("Atualização/Recuperação da Licença realizada com sucesso.")
            Else
                mdg_AtualizarLicenca = False
                MsgBox("Arquivo de Licença não atualizado/recuperado, repita a operação !", MsgBoxStyle.Exclamation, "ATENÇÃO")
            End If
        End If

        Exit Function
mdg_TratarErro:
        mdg_AtualizarLicenca = False
        Exit Function
    End Function
#End Region

End Module
