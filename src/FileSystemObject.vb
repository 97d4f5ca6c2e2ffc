Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' The program's own Scripting.FileSystemObject, for Le_XML's
''' CreateObject("Scripting.FileSystemObject").OpenTextFile(name, 1). There is no COM here: the
''' Visual Basic runtime on Mono makes, for CreateObject, the class of the program whose ProgId
''' attribute or full name fits. Only reading a text file is used.
''' </summary>
<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    ' IOMode 1 is ForReading, the only mode the program opens with.
    Public Function OpenTextFile(ByVal FileName As String, Optional ByVal IOMode As Integer = 1) As TextStream
        If IOMode <> 1 Then Throw New NotSupportedException("OpenTextFile: só leitura (IOMode 1)")
        Return New TextStream(FileName)
    End Function

End Class

''' <summary>
''' The text stream OpenTextFile returns. Like the FileSystemObject's default format it reads the
''' ANSI code page (1252 on a Brazilian Windows), which keeps the ISO-8859-1 TISS files' letters.
''' </summary>
Public Class TextStream

    Private vLeitor As StreamReader

    Friend Sub New(ByVal FileName As String)
        vLeitor = New StreamReader(FileName, Encoding.GetEncoding(1252))
    End Sub

    Public ReadOnly Property AtEndOfStream As Boolean
        Get
            Return vLeitor.Peek() < 0
        End Get
    End Property

    Public Function ReadLine() As String
        Return vLeitor.ReadLine()
    End Function

    Public Sub Close()
        vLeitor.Close()
    End Sub

End Class
