''' <summary>
''' Directory tree that stands where the VB6 DirListBox was. The forms add TreeViewControl to
''' their controls, give it their ImageList1, open it at a folder with Open and read the chosen
''' folder with GetAbsoluteDirectory. Node 0 is the opened folder; the subfolders of a node are
''' read only when it is first expanded.
''' </summary>
Namespace DirListBox

    ''' <summary>
    ''' Positions in the forms' ImageList1 of the pictures the tree shows.
    ''' </summary>
    Public Structure IndicesImagem
        Public Drive As Integer
        Public Pasta As Integer
        Public PastaAberta As Integer
    End Structure

    Public Module modDirListBox
        ' Passed to every new clsDirListBox: drive, closed folder, open folder.
        Public imIndex As New IndicesImagem With {.Drive = 0, .Pasta = 1, .PastaAberta = 2}
    End Module

    Public Class clsDirListBox
        Inherits TreeView

        ' Text of the child that marks a node whose subfolders have not been read yet.
        Private Const NaoLido As String = "..."

        Private Imagens As IndicesImagem

        Public Sub New(ByVal Indices As IndicesImagem)
            MyBase.New()
            Imagens = Indices
        End Sub

        ''' <summary>
        ''' The control itself is the TreeView the forms place and size.
        ''' </summary>
        Public ReadOnly Property TreeViewControl() As TreeView
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' Clears the tree and shows Diretorio as node 0, captioned Titulo or, when Titulo is
        ''' empty, by its full path. A missing folder or a drive that is not ready gives a node
        ''' with no subfolders, so the callers' Nodes(0) is always there.
        ''' </summary>
        Public Sub Open(ByVal Titulo As String, ByVal Diretorio As String)
            Dim Raiz As TreeNode
            Diretorio = Normaliza(Diretorio)
            ' Clear leaves SelectedNode on the removed node under Mono.
            SelectedNode = Nothing
            Nodes.Clear()
            Raiz = NovoNo(IIf(Titulo = "", Diretorio, Titulo), Diretorio)
            If IO.Path.GetPathRoot(Diretorio) = Diretorio Then
                Raiz.ImageIndex = Imagens.Drive
                Raiz.SelectedImageIndex = Imagens.Drive
            End If
            Nodes.Add(Raiz)
        End Sub

        ''' <summary>
        ''' Folder of the selected node, or of node 0 when none is selected. Only a root keeps its
        ''' trailing separator: "C:\" and "C:\Dados".
        ''' </summary>
        Public Function GetAbsoluteDirectory() As String
            If SelectedNode IsNot Nothing Then Return SelectedNode.Tag
            If Nodes.Count > 0 Then Return Nodes(0).Tag
            Return ""
        End Function

        Protected Overrides Sub OnBeforeExpand(ByVal e As TreeViewCancelEventArgs)
            Dim SubDir As String
            If e.Node.Nodes.Count = 1 AndAlso e.Node.Nodes(0).Tag Is Nothing Then
                e.Node.Nodes.Clear()
                For Each SubDir In SubDiretorios(e.Node.Tag)
                    e.Node.Nodes.Add(NovoNo(IO.Path.GetFileName(SubDir), SubDir))
                Next
            End If
            MyBase.OnBeforeExpand(e)
        End Sub

        ' A node for a folder, with the placeholder child when it has subfolders to read later.
        Private Function NovoNo(ByVal Texto As String, ByVal Diretorio As String) As TreeNode
            Dim No As New TreeNode(Texto, Imagens.Pasta, Imagens.PastaAberta)
            No.Tag = Diretorio
            If SubDiretorios(Diretorio).Length > 0 Then No.Nodes.Add(NaoLido)
            Return No
        End Function

        ' Sorted subfolders, or none when the folder can't be read.
        Private Function SubDiretorios(ByVal Diretorio As String) As String()
            Dim Lista As String()
            Try
                Lista = IO.Directory.GetDirectories(Diretorio)
            Catch
                Return New String() {}
            End Try
            Array.Sort(Lista, StringComparer.OrdinalIgnoreCase)
            Return Lista
        End Function

        ' The forms build Windows paths ("C:\Dados\"); where the separator is "/" a backslash is
        ' taken for it. The trailing separator is dropped unless the path is a root.
        Private Function Normaliza(ByVal Diretorio As String) As String
            If IO.Path.DirectorySeparatorChar <> "\"c Then Diretorio = Diretorio.Replace("\"c, IO.Path.DirectorySeparatorChar)
            If Diretorio = "" Then Diretorio = IO.Directory.GetCurrentDirectory()
            Diretorio = IO.Path.GetFullPath(Diretorio)
            If Diretorio.Length > 1 AndAlso IO.Path.GetPathRoot(Diretorio) <> Diretorio Then
                Diretorio = Diretorio.TrimEnd(IO.Path.DirectorySeparatorChar)
            End If
            Return Diretorio
        End Function

    End Class

End Namespace
