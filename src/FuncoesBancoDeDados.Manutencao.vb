' Restores, compacts, converts and copies the two Access database files, conreg.mdb and
' siscon.mdb, that live in the folder held in vag_PATHDB. Recovery reads .bck copies from a chosen
' folder and overwrites the live files through two private copy helpers. mdg_CriarBDTemporario
' writes exactly such .bck copies into the application's TEMP folder, so that folder can later be
' passed to recovery. Compaction and conversion both write into TEMP\conreg0.mdb and
' TEMP\siscon0.mdb first, then delete each original and rename the new file into its place. Every
' routine shows its progress through mdg_MostraMensagem and the wait cursor, clearing both on
' success and on failure.
Partial Module FuncoesBancoDeDados

    ''' <summary>
    ''' Returns True only when both files end up recovered or the user deliberately keeps an
    ''' existing one. Each file is handled on its own, so one can be restored while the other is
    ''' reported as missing or failed.
    ''' </summary>
    Public Function mdg_RecuperarBD(ByRef DirOrigem As String) As Boolean

        Dim vleDirArqOrigemLicenca As String
        Dim vleDirArqOrigemSistema As String

        Dim vleDirArqOriginalLicenca As String
        Dim vleDirArqOriginalSistema As String

        Dim vlePath As String
        ' File timestamps are kept as strings, and "" means the file was not found, because the
        ' probing below leaves the initial "" in place when FileDateTime raises.
        Dim vleDataArqOrigemLicenca As String
        Dim vleDataArqOrigemSistema As String
        Dim vleDataArqDestinoLicenca As String
        Dim vleDataArqDestinoSistema As String

        Dim vleRecupLicencaOK As Boolean
        Dim vleRecupSistemaOK As Boolean

        ' Adds a backslash only when the folder lacks one: "D:\Backup" becomes
        ' "D:\Backup\conreg.bck", and "D:\Backup\" gives the same path.
        vlePath = IIf(Right(DirOrigem, 1) = "\", "", "\")

        vleDirArqOrigemLicenca = DirOrigem & vlePath & "conreg.bck"
        vleDirArqOrigemSistema = DirOrigem & vlePath & "siscon.bck"

        vlePath = IIf(Right(vag_PATHDB, 1) = "\", "", "\")

        vleDirArqOriginalLicenca = vag_PATHDB & vlePath & "conreg.mdb"
        vleDirArqOriginalSistema = vag_PATHDB & vlePath & "siscon.mdb"

        vleDataArqOrigemLicenca = ""
        vleDataArqOrigemSistema = ""
        vleDataArqDestinoLicenca = ""
        vleDataArqDestinoSistema = ""

        ' Resume Next lets each FileDateTime fail on a missing file without aborting, so all four
        ' existence checks run whatever is absent.
        On Error Resume Next
        vleDataArqOrigemLicenca = FileDateTime(vleDirArqOrigemLicenca)
        vleDataArqOrigemSistema = FileDateTime(vleDirArqOrigemSistema)
        vleDataArqDestinoLicenca = FileDateTime(vleDirArqOriginalLicenca)
        vleDataArqDestinoSistema = FileDateTime(vleDirArqOriginalSistema)
        On Error GoTo L0

        ' When neither backup exists, both flags stay at their default False, so the "no file
        ' recovered" message below also appears and the result is False.
        If vleDataArqOrigemLicenca = "" And vleDataArqOrigemSistema = "" Then

            MsgBox("Não há arquivo para recuperar neste local!", vbExclamation + vbOKOnly, "ATENÇÃO")

        Else

            vleRecupLicencaOK = False
            If vleDataArqOrigemLicenca = "" Then

                MsgBox("Arquivo de Licença não encontrado neste local!", vbExclamation + vbOKOnly, "ATENÇÃO")

            Else

                ' An existing live file triggers a Yes/No prompt showing both modification times,
                ' with No as the default button; a missing one is restored without asking.
                If Not vleDataArqDestinoLicenca = "" Then

                    If MsgBox("Arquivo de Licença já existe." & Chr(13) & Chr(13) & _
                    "Deseja substitui o arquivo existente, " & Space(10) & Chr(13) & Chr(13) & _
                    "modificado em " & vleDataArqDestinoLicenca & Chr(13) & Chr(13) & _
                    "por este? " & Chr(13) & Chr(13) & _
                    "modificado em " & vleDataArqOrigemLicenca, vbQuestion + vbCritical + vbYesNo + vbDefaultButton2, "ATENÇÃO") = vbYes Then

                        vleRecupLicencaOK = mdg_RecuperaBDLicenca(vleDirArqOrigemLicenca, _
                            vleDirArqOriginalLicenca)

                    Else
                        ' Declining to overwrite counts as success, so keeping the current file
                        ' does not make the overall result False.
                        vleRecupLicencaOK = True
                    End If

                Else

                    vleRecupLicencaOK = mdg_RecuperaBDLicenca(vleDirArqOrigemLicenca, _
                        vleDirArqOriginalLicenca)

                End If

            End If

            ' Same decision sequence as for the license file, applied to siscon independently of
            ' the outcome above.
            vleRecupSistemaOK = False
            If vleDataArqOrigemSistema = "" Then

                MsgBox("Arquivo do Sistema não encontrado neste local!", vbExclamation + vbOKOnly, "ATENÇÃO")

            Else

                If Not vleDataArqDestinoSistema = "" Then

                    If MsgBox("Arquivo do Sistema já existe." & Chr(13) & Chr(13) & _
                    "Deseja substitui o arquivo existente, " & Space(10) & Chr(13) & Chr(13) & _
                    "modificado em " & vleDataArqDestinoSistema & Chr(13) & Chr(13) & _
                    "por este? " & Chr(13) & Chr(13) & _
                    "modificado em " & vleDataArqOrigemSistema, vbQuestion + vbCritical + vbYesNo + vbDefaultButton2, "ATENÇÃO") = vbYes Then

                        vleRecupSistemaOK = mdg_RecuperaBDSistema(vleDirArqOrigemSistema, _
                            vleDirArqOriginalSistema)

                    Else
                        vleRecupSistemaOK = True
                    End If

                Else

                    vleRecupSistemaOK = mdg_RecuperaBDSistema(vleDirArqOrigemSistema, _
                        vleDirArqOriginalSistema)

                End If

            End If

        End If

        ' One combined message is shown when both failed; otherwise each failed file gets its own
        ' message.
        If vleRecupLicencaOK = False And vleRecupSistemaOK = False Then

            MsgBox("Nenhum arquivo recuperado, repita a operação !", vbExclamation + vbOKOnly, "ATENÇÃO")

        Else

            If vleRecupLicencaOK = False Then
                MsgBox("Arquivo de Licença não recuperado, repita a operação !", vbExclamation + vbOKOnly, "ATENÇÃO")
            End If

            If vleRecupSistemaOK = False Then
                MsgBox("Arquivo do Sistema não recuperado, repita a operação !", vbExclamation + vbOKOnly, "ATENÇÃO")
            End If

        End If

        If vleRecupLicencaOK And vleRecupSistemaOK Then

            mdg_RecuperarBD = True
            MsgBox("Recuperação BD realizada com sucesso.")

        Else
            mdg_RecuperarBD = False
        End If

        Exit Function


' Reached only for errors raised after the probing, outside the helpers, which trap their own
' errors; it returns False with no message.
L0:
        mdg_RecuperarBD = False

    End Function

    ''' <summary>
    ''' Copies one backup over the live license file and returns True, or False after showing the
    ''' error text and number. The status text and cursor are reset on both paths.
    ''' </summary>
    Private Function mdg_RecuperaBDLicenca(ByRef ArqOrigem As String, ByRef ArqDestino As String) As Boolean

        On Error GoTo L0

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim vleDescricao As String

        vleDescricao = "Recuperando Banco de Dados de Licença"
        mdg_MostraMensagem(vleDescricao)

        ' FileCopy overwrites the destination, so the caller must have confirmed replacement
        ' first.
        FileCopy(ArqOrigem, ArqDestino)

        mdg_RecuperaBDLicenca = True

        vleDescricao = ""
        mdg_MostraMensagem(vleDescricao)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Exit Function

L0:
        mdg_RecuperaBDLicenca = False

        vleDescricao = ""
        mdg_MostraMensagem(vleDescricao)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        MsgBox("Recuperação do BD Licença não realizada com sucesso !" & Chr(13) & "Erro: " & Err.Description & " (" & Err.Number & ")", vbExclamation + vbOKOnly, "ATENÇÃO")

    End Function

    ''' <summary>
    ''' Same steps as the license helper, with the system file's status and error texts.
    ''' </summary>
    Private Function mdg_RecuperaBDSistema(ByRef ArqOrigem As String, ByRef ArqDestino As String) As Boolean

        On Error GoTo L0

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim vleDescricao As String

        vleDescricao = "Recuperando Banco de Dados do Sistema"
        mdg_MostraMensagem(vleDescricao)

        FileCopy(ArqOrigem, ArqDestino)

        mdg_RecuperaBDSistema = True

        vleDescricao = ""
        mdg_MostraMensagem(vleDescricao)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Exit Function

L0:
        mdg_RecuperaBDSistema = False

        vleDescricao = ""
        mdg_MostraMensagem(vleDescricao)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        MsgBox("Recuperação do BD Sistema não realizada com sucesso !" & Chr(13) & "Erro: " & Err.Description & " (" & Err.Number & ")", vbExclamation + vbOKOnly, "ATENÇÃO")

    End Function

    ''' <summary>
    ''' Compacts each database into TEMP and swaps the result in for the original, after the user
    ''' confirms the estimated disk space.
    ''' </summary>
    Public Sub mdg_CompactarBancoDeDados()

        Dim vleDirOrigemLicenca
        Dim vleDirDestinoLicenca
        Dim vleDirOrigemSistema
        Dim vleDirDestinoSistema
        Dim vlePath As String

        Dim vleDescricao As String

        vlePath = IIf(Right(vag_PATHDB, 1) = "\", "", "\")

        vleDirOrigemLicenca = vag_PATHDB & vlePath & "conreg.mdb"
        vleDirOrigemSistema = vag_PATHDB & vlePath & "siscon.mdb"

        vlePath = IIf(Right(My.Application.Info.DirectoryPath, 1) = "\", "", "\")

        vleDirDestinoLicenca = My.Application.Info.DirectoryPath & vlePath & "TEMP\conreg0.mdb"
        vleDirDestinoSistema = My.Application.Info.DirectoryPath & vlePath & "TEMP\siscon0.mdb"

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' The space estimate is the two file sizes summed and divided by 1000, with thousands
        ' grouping: 3,000,000 plus 1,500,000 bytes shows about 4,500 Kbytes. FileLen runs before
        ' any handler is active here, so a missing database raises to the caller.
        If MsgBox("Esta operação poderá ser demorada, dependendo do tamanho do seu Banco de Dados. Aconselhamos que antes de se efetuar esta operação, seja realizado uma cópia do Banco de Dados, através da opção Utilitários/Copia BD, como medida de segurança, em especial para micros que não estão protegidos contra interrupção de energia, ou seja, não estão equipados com NoBreak." & Chr(13) & Chr(13) & "Para efetuar esta operação o sistema necessitará de um espaço de aproximadamente " & Format(((FileLen(vleDirOrigemLicenca) + FileLen(vleDirOrigemSistema)) / 1000), "###,##0") & " Kbytes livre no seu disco rígido (Hard Disk)." & Chr(13) & Chr(13) & "Deseja prosseguir na compactação e reparação do Banco de Dados ?", vbQuestion + vbYesNo) = MsgBoxResult.Yes Then

            On Error GoTo L0

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            vleDescricao = "Compactando / Reparando Banco de Dados"
            mdg_MostraMensagem(vleDescricao)

            ' DAO's CompactDatabase fails if its destination already exists, so leftovers from an
            ' earlier run are deleted first.
            If Dir(vleDirDestinoLicenca) <> "" Then Kill(vleDirDestinoLicenca)

            If Dir(vleDirDestinoSistema) <> "" Then Kill(vleDirDestinoSistema)

            ' The trailing argument is the connect string carrying the database password, which is
            ' needed to open the source.
            DAODBEngine_definst.CompactDatabase(vleDirOrigemLicenca, vleDirDestinoLicenca, , , ";pwd=<DATABASE_PASSWORD>")
            DAODBEngine_definst.CompactDatabase(vleDirOrigemSistema, vleDirDestinoSistema, , , ";pwd=<DATABASE_PASSWORD>")

            ' The original is deleted and replaced only when the compacted file was actually
            ' produced.
            If Dir(vleDirDestinoLicenca) <> "" Then
                Kill(vleDirOrigemLicenca)
                Rename(vleDirDestinoLicenca, vleDirOrigemLicenca)
            End If

            If Dir(vleDirDestinoSistema) <> "" Then
                Kill(vleDirOrigemSistema)
                Rename(vleDirDestinoSistema, vleDirOrigemSistema)
            End If

            vleDescricao = ""
            mdg_MostraMensagem(vleDescricao)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            MsgBox("Compactação / Reparação realizada com sucesso.")

        End If

        Exit Sub

' Any error after confirmation lands here, so a failure between Kill and Rename can leave the
' original deleted while the compacted copy stays in TEMP.
L0:
        vleDescricao = ""
        mdg_MostraMensagem(vleDescricao)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        MsgBox("Compactação / Reparação do BD não realizada com sucesso, repita a operação !" & Chr(13) & "Erro: " & Err.Description & " (" & Err.Number & ")", vbExclamation + vbOKOnly, "ATENÇÃO")

    End Sub

    ''' <summary>
    ''' Converts both databases to Access 2000 format through Access automation, using the same
    ''' temporary files and swap as compaction.
    ''' </summary>
    Public Sub mdg_ConverteBD()

        Dim vleDirOrigemLicenca
        Dim vleDirDestinoLicenca
        Dim vleDirOrigemSistema
        Dim vleDirDestinoSistema
        Dim vlePath As String

        Dim vleAccess
        Dim vleDescricao As String

        ' The Access instance is late-bound through an untyped variable and is created before the
        ' prompt, even when the user declines.
        vleAccess = New Microsoft.Office.Interop.Access.Application

        vlePath = IIf(Right(vag_PATHDB, 1) = "\", "", "\")

        vleDirOrigemLicenca = vag_PATHDB & vlePath & "conreg.mdb"
        vleDirOrigemSistema = vag_PATHDB & vlePath & "siscon.mdb"

        vlePath = IIf(Right(My.Application.Info.DirectoryPath, 1) = "\", "", "\")

        vleDirDestinoLicenca = My.Application.Info.DirectoryPath & vlePath & "temp\conreg0.mdb"
        vleDirDestinoSistema = My.Application.Info.DirectoryPath & vlePath & "temp\siscon0.mdb"

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        If MsgBox("Esta operação poderá ser demorada, dependendo do tamanho do seu Banco de Dados. Aconselhamos que antes de se efetuar esta operação, seja realizado uma cópia do Banco de Dados, através da opção Utilitários/Copia BD, como medida de segurança, em especial para micros que não estão protegidos contra interrupção de energia, ou seja, não estão equipados com NoBreak." & Chr(13) & Chr(13) & "Para efetuar esta operação o sistema necessitará de um espaço de aproximadamente " & Format(((FileLen(vleDirOrigemLicenca) + FileLen(vleDirOrigemSistema)) / 1000), "###,##0") & " Kbytes livre no seu disco rígido (Hard Disk)." & Chr(13) & Chr(13) & "Deseja prosseguir com a conversão do Banco de Dados ?", vbQuestion + vbYesNo) = MsgBoxResult.Yes Then

            On Error GoTo L0

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            vleDescricao = "Convertendo o Banco de Dados"
            mdg_MostraMensagem(vleDescricao)

            ' Old temporary files are removed so the conversion writes into empty targets.
            If Dir(vleDirDestinoLicenca) <> "" Then Kill(vleDirDestinoLicenca)

            If Dir(vleDirDestinoSistema) <> "" Then Kill(vleDirDestinoSistema)

            vleAccess.ConvertAccessProject(vleDirOrigemLicenca, _
                vleDirDestinoLicenca, Microsoft.Office.Interop.Access.AcFileFormat.acFileFormatAccess2000)

            vleAccess.ConvertAccessProject(vleDirOrigemSistema, _
                vleDirDestinoSistema, Microsoft.Office.Interop.Access.AcFileFormat.acFileFormatAccess2000)

            ' Like compaction, the swap happens only for a file whose converted copy exists.
            If Dir(vleDirDestinoLicenca) <> "" Then
                Kill(vleDirOrigemLicenca)
                Rename(vleDirDestinoLicenca, vleDirOrigemLicenca)
            End If

            If Dir(vleDirDestinoSistema) <> "" Then
                Kill(vleDirOrigemSistema)
                Rename(vleDirDestinoSistema, vleDirOrigemSistema)
            End If

            vleDescricao = ""
            mdg_MostraMensagem(vleDescricao)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            MsgBox("Conversão BD realizada com sucesso.")

        End If

        Exit Sub

L0:
        vleDescricao = ""
        mdg_MostraMensagem(vleDescricao)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        MsgBox("Conversão do BD não realizada com sucesso, repita a operação !" & Chr(13) & "Erro: " & Err.Description & " (" & Err.Number & ")", vbExclamation + vbOKOnly, "ATENÇÃO")

    End Sub

    ''' <summary>
    ''' Copies each live database into TEMP twice, once under its own name and once as .bck, and
    ''' advances the progress bar on frm_CriaBDTemporario after each copy.
    ''' </summary>
    Public Function mdg_CriarBDTemporario() As Boolean

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim vleDescricao As String
        Dim vlePath As String
        Dim vlePathTemp As String

        vleDescricao = " Criando Banco de Dados Temporário"
        mdg_MostraMensagem(vleDescricao)

        ' MkDir raises when TEMP already exists, so errors are ignored for this step only and an
        ' existing folder is reused.
        On Error Resume Next

        vlePath = IIf(Right(My.Application.Info.DirectoryPath, 1) = "\", "", "\")

        vlePathTemp = My.Application.Info.DirectoryPath & vlePath & "TEMP"

        MkDir(vlePathTemp)

        On Error GoTo L0

        vlePath = IIf(Right(vag_PATHDB, 1) = "\", "", "\")

        FileCopy(vag_PATHDB & vlePath & "conreg.mdb", vlePathTemp & "\conreg.mdb")
        ' Progress steps are 5, 10, 55 and 100, giving the siscon copies most of the bar.
        frm_CriaBDTemporario.pba__BarraProgressoBD.Value = 5

        ' The .bck names match what mdg_RecuperarBD looks for, so this TEMP folder can be its
        ' source folder.
        FileCopy(vag_PATHDB & vlePath & "conreg.mdb", vlePathTemp & "\conreg.bck")
        frm_CriaBDTemporario.pba__BarraProgressoBD.Value = 10

        FileCopy(vag_PATHDB & vlePath & "siscon.mdb", vlePathTemp & "\siscon.mdb")
        frm_CriaBDTemporario.pba__BarraProgressoBD.Value = 55

        FileCopy(vag_PATHDB & vlePath & "siscon.mdb", vlePathTemp & "\siscon.bck")
        frm_CriaBDTemporario.pba__BarraProgressoBD.Value = 100

        mdg_CriarBDTemporario = True

        vleDescricao = ""
        mdg_MostraMensagem(vleDescricao)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Exit Function

L0:
        ' When mdg_TrataErro returns True, Resume retries the statement that failed; otherwise the
        ' function reports the error and returns False.
        If mdg_TrataErro(Err.Number, Err.Description, "BD") Then
            Resume
        End If

        mdg_CriarBDTemporario = False

        vleDescricao = ""
        mdg_MostraMensagem(vleDescricao)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        MsgBox("Criação do Banco de Dados temporário não realizada" & Chr(13) & _
            "com sucesso, repita a operação !" & Chr(13) & _
            "Erro: " & Err.Description & " (" & Err.Number & ")", vbExclamation + _
                vbOKOnly, "ATENÇÃO")

    End Function

End Module
