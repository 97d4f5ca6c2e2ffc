' Copies photo and image files between the application's folders and a backup folder, and makes
' renamed copies of images. mdg_CopiaFotosImagens copies the files listed in two ListBoxes from
' vag_PATHFO and vag_PATHIM into FOTOS and IMAGENS subfolders of a destination, and moves the
' progress bars on frm_CopiaBD and frm_CriaBDTemporario. mdg_RecuperaFotosImagens copies the same
' kind of lists back from such a folder. mdg_RenomeiaImagens copies each file with one extension
' to a name with another. Each function shows a status message and a wait cursor, sends errors
' through FuncoesTratarError.mdg_TrataErro, and returns True or False.
Partial Module FuncoesBancoDeDados

    Public Function mdg_CopiaFotosImagens(DirDestino As String, ByRef Fotos As ListBox, ByRef Imagens As ListBox) As Boolean

        Dim vl_DirFotos As String, vl_DirImagens As String, vl_ContadorItens As Integer
        Dim vl_TotalItens As Integer
        Dim vl_SepPath As String, vl_Copiou As Boolean

        ' The wait cursor and the message are set before any work, and both the success path and
        ' the failure path reset them.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        FuncoesDiversas.mdg_MostraMensagem(" Copiando Fotos e Imagens")

        ' Resume Next covers only the directory creation. If FOTOS or IMAGENS already exists, the
        ' MkDir error is ignored. The normal handler is switched on again right after.
        On Error Resume Next

        ' A backslash is added only when the destination lacks one. For example, "D:\Bak" and
        ' "D:\Bak\" both give "D:\Bak\FOTOS".
        vl_SepPath = IIf(Microsoft.VisualBasic.Right(DirDestino, 1) = "\", "", "\")
        vl_DirFotos = DirDestino & vl_SepPath & "FOTOS"
        vl_DirImagens = DirDestino & vl_SepPath & "IMAGENS"
        MkDir(vl_DirFotos)
        MkDir(vl_DirImagens)

        On Error GoTo TrataErro

        If Fotos.items.count > 0 Then
            vl_TotalItens = Fotos.items.count
            ' The loop counts from 1 while ListBox items are zero-based, so each index uses
            ' vl_ContadorItens - 1.
            For vl_ContadorItens = 1 To Fotos.items.count
                ' A file is skipped only when it already exists in the destination with the same
                ' timestamp as the source. A missing file, or one with a different timestamp, is
                ' copied again.
                If (Dir$(vl_DirFotos & "\" & Fotos.items(vl_ContadorItens - 1), vbNormal) <> "") Then
                    If FileDateTime(vag_PATHFO & "\" & Fotos.items(vl_ContadorItens - 1)) = _
                    FileDateTime(vl_DirFotos & "\" & Fotos.items(vl_ContadorItens - 1)) Then
                        vl_Copiou = True
                    Else
                        vl_Copiou = False
                    End If
                Else
                    vl_Copiou = False
                End If

                If Not vl_Copiou Then
                    FileCopy(vag_PATHFO & "\" & Fotos.items(vl_ContadorItens - 1), vl_DirFotos & "\" & Fotos.items(vl_ContadorItens - 1))
                End If

                ' Progress is a percentage of items done. With 3 items the values are 33.3, 66.7
                ' and 100, and the conversion to the bar's integer Value rounds them to 33, 67 and
                ' 100.
                frm_CopiaBD.pba__BarraProgressoFotos.Value = (vl_ContadorItens / vl_TotalItens) * 100
                frm_CriaBDTemporario.pba__BarraProgressoFotos.Value = (vl_ContadorItens / vl_TotalItens) * 100

            Next
        End If

        ' Images follow the same rule as photos, reading from vag_PATHIM. vl_Copiou is set again
        ' for every item, so no result carries over from the photo loop.
        If Imagens.items.count > 0 Then
            vl_TotalItens = Imagens.items.count
            For vl_ContadorItens = 1 To Imagens.items.count
                If (Dir$(vl_DirImagens & "\" & Imagens.items(vl_ContadorItens - 1), vbNormal) <> "") Then
                    If FileDateTime(vag_PATHIM & "\" & Imagens.items(vl_ContadorItens - 1)) = _
                    FileDateTime(vl_DirImagens & "\" & Imagens.items(vl_ContadorItens - 1)) Then
                        vl_Copiou = True
                    Else
                        vl_Copiou = False
                    End If
                Else
                    vl_Copiou = False
                End If

                If Not vl_Copiou Then
                    FileCopy(vag_PATHIM & "\" & Imagens.items(vl_ContadorItens - 1), vl_DirImagens & "\" & Imagens.items(vl_ContadorItens - 1))
                End If

                frm_CopiaBD.pba__BarraProgressoImagens.Value = (vl_ContadorItens / vl_TotalItens) * 100
                frm_CriaBDTemporario.pba__BarraProgressoImagens.Value = (vl_ContadorItens / vl_TotalItens) * 100
            Next
        End If

        ' True is reached only after every listed file was copied, skipped, or retried through the
        ' handler.
        mdg_CopiaFotosImagens = True

        'Limpando a Mensagem
        FuncoesDiversas.mdg_MostraMensagem("")

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Exit Function

TrataErro:

        ' When mdg_TrataErro returns True, Resume runs the failing statement again. When it
        ' returns False, the function takes the failure path.
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Fotos/Imagens") Then
            Resume
        Else
            GoTo FalhouCopiaDeFotosImagens
        End If

FalhouCopiaDeFotosImagens:

        mdg_CopiaFotosImagens = False

        'Limpando a Mensagem
        FuncoesDiversas.mdg_MostraMensagem("")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' Err still holds the number and description here, because GoTo inside the handler does
        ' not clear it.
        MsgBox("Cópia dos arquivos de fotos e/ou imagens não realizada" & vbCr & _
               "com sucesso, repita a operação !" & vbCr & vbCr & _
               "Erro: " & Err.Description & " (" & Err.Number & ")", _
               MsgBoxStyle.Exclamation, "ATENÇÃO")

        Exit Function
    End Function

    ''' <summary>
    ''' Gives each file in ImagensPath that ends in TerminoAtual a copy whose ending is
    ''' TerminoDesejado. The original file stays in place.
    ''' </summary>
    Public Function mdg_RenomeiaImagens(ImagensPath As String, TerminoAtual As String, TerminoDesejado As String) As Boolean

        Dim vl_ContadorItens As Integer, vl_TotalItens As Integer
        Dim vl_ImagensAtual As String, vl_ImagensDesejado As String
        Dim vl_ArquivosOriginal As System.IO.DirectoryInfo
        Dim vl_ArquivosOriginalCOPY() As System.IO.FileInfo
        Dim vl_ListagemImagens As System.Windows.Forms.ListBox

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        FuncoesDiversas.mdg_MostraMensagem(" Renomeando Imagens ")

        On Error GoTo TrataErro

        'Lista as Imagens para Renomear
        vl_ArquivosOriginal = New System.IO.DirectoryInfo(ImagensPath)
        ' GetFiles matches "*." plus TerminoAtual and looks only at the top level of ImagensPath.
        vl_ArquivosOriginalCOPY = vl_ArquivosOriginal.GetFiles("*." & TerminoAtual)
        ' The ListBox is created only as a name list and is never shown. Clear runs on an already
        ' empty list.
        vl_ListagemImagens = New System.Windows.Forms.ListBox
        vl_ListagemImagens.Items.Clear()

        For vl_ContadorItens = 0 To (vl_ArquivosOriginalCOPY.Length - 1)
            vl_ListagemImagens.Items.Add(CType(vl_ArquivosOriginalCOPY(vl_ContadorItens).Name, String))
        Next

        If vl_ListagemImagens.Items.Count > 0 Then
            vl_TotalItens = vl_ListagemImagens.Items.Count
            For vl_ContadorItens = 1 To vl_ListagemImagens.Items.Count
                vl_ImagensAtual = vl_ListagemImagens.Items(vl_ContadorItens - 1)
                ' The last three characters of the name are cut off and the new ending is added.
                ' For example, "casa.jpg" with TerminoDesejado "png" becomes "casa.png". The cut
                ' is always three characters, whatever the length of TerminoAtual.
                vl_ImagensDesejado = Mid(CStr(vl_ListagemImagens.Items(vl_ContadorItens - 1)), 1, Len(vl_ListagemImagens.Items(vl_ContadorItens - 1)) - 3) & TerminoDesejado
                ' FileCopy makes the new file, which is why the function leaves the original file
                ' where it was.
                FileCopy(ImagensPath & "\" & vl_ImagensAtual, ImagensPath & "\" & Mid(CStr(vl_ListagemImagens.Items(vl_ContadorItens - 1)), 1, Len(vl_ListagemImagens.Items(vl_ContadorItens - 1)) - 3) & TerminoDesejado)

                ' The status message shows the percentage through CInt, so 1 of 3 shows 33% and 2
                ' of 3 shows 67%.
                FuncoesDiversas.mdg_MostraMensagem(" Renomeando Imagens " & CInt(vl_ContadorItens / vl_TotalItens * 100) & "%")
            Next
        End If

        mdg_RenomeiaImagens = True

        'Limpando a Mensagem
        FuncoesDiversas.mdg_MostraMensagem("")

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Exit Function

TrataErro:

        ' Here too, a True answer retries the failing statement, and a False answer ends in
        ' FalhouRename.
        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Renomear Imagens") Then
            Resume
        Else
            GoTo FalhouRename
        End If

FalhouRename:

        mdg_RenomeiaImagens = False

        'Limpando a Mensagem
        FuncoesDiversas.mdg_MostraMensagem("")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        MsgBox("Renomeio das Imagens não realizada" & vbCr & _
               "com sucesso, repita a operação !" & vbCr & vbCr & _
               "Erro: " & Err.Description & " (" & Err.Number & ")", MsgBoxStyle.Exclamation, "ATENÇÃO")

        Exit Function
    End Function

    ''' <summary>
    ''' Copies the listed files in the opposite direction: from DirOrigem's FOTOS and IMAGENS
    ''' subfolders into vag_PATHFO and vag_PATHIM.
    ''' </summary>
    Public Function mdg_RecuperaFotosImagens(DirOrigem As String, ByRef Fotos As ListBox, ByRef Imagens As ListBox) As Boolean

        Dim vl_DirFotos As String, vl_DirImagens As String
        Dim vl_ContadorItens As Short
        Dim vl_SepPath As String

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        FuncoesDiversas.mdg_MostraMensagem(" Copiando Fotos e Imagens")

        vl_SepPath = IIf(Microsoft.VisualBasic.Right(DirOrigem, 1) = "\", "", "\")
        vl_DirFotos = DirOrigem & vl_SepPath & "FOTOS"
        vl_DirImagens = DirOrigem & vl_SepPath & "IMAGENS"
        ' This call runs before On Error GoTo is set, so an error inside it is not handled by
        ' TrataErro here.
        Call FuncoesInicializacao.mdg_CriarSubDiretoriosFotosImagens()

        On Error GoTo TrataErro

        If Fotos.items.count > 0 Then
            For vl_ContadorItens = 1 To Fotos.items.count
                ' No timestamp check is made here. Every listed file is copied over the file of
                ' the same name in the target folder.
                FileCopy(vl_DirFotos & "\" & Fotos.items(vl_ContadorItens - 1), vag_PATHFO & "\" & Fotos.items(vl_ContadorItens - 1))
            Next
        End If


        If Imagens.items.count > 0 Then
            For vl_ContadorItens = 1 To Imagens.items.count
                FileCopy(vl_DirImagens & "\" & Imagens.items(vl_ContadorItens - 1), vag_PATHIM & "\" & Imagens.items(vl_ContadorItens - 1))
            Next
        End If

        mdg_RecuperaFotosImagens = True

        'Limpando a Mensagem
        FuncoesDiversas.mdg_MostraMensagem("")

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' A single message is shown when both lists have items, a separate message when only one
        ' list has items, and no message when both lists are empty.
        If Fotos.items.count > 0 And Imagens.items.count > 0 Then
            MsgBox("Recuperação dos arquivos de fotos e imagens realizada com sucesso.")
        Else
            If Fotos.items.count > 0 Then MsgBox("Recuperação dos arquivos de fotos realizada com sucesso.")
            If Imagens.items.count > 0 Then MsgBox("Recuperação dos arquivos de imagens realizada com sucesso.")
        End If

        Exit Function

TrataErro:

        If FuncoesTratarError.mdg_TrataErro(Err.Number, Err.Description, "Fotos/Imagens") Then
            Resume
        Else
            ' This label is local to this function, even though it has the same name as the label
            ' in mdg_CopiaFotosImagens.
            GoTo FalhouCopiaDeFotosImagens
        End If

FalhouCopiaDeFotosImagens:

        mdg_RecuperaFotosImagens = False

        'Limpando a Mensagem
        FuncoesDiversas.mdg_MostraMensagem("")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        MsgBox("Recuperação dos arquivos de fotos e/ou imagens não realizada" & vbCr & _
               "com sucesso, repita a operação !" & vbCr & vbCr & _
               "Erro: " & Err.Description & " (" & Err.Number & ")", _
               MsgBoxStyle.Exclamation, "ATENÇÃO")

        Exit Function
    End Function
End Module
