' Stand-in for Microsoft Access's automation interface (Microsoft.Office.Interop.Access), used
' only by mdg_ConverteBD, which nothing calls. No Access host exists here, so the conversion
' throws NotSupportedException. The namespace Microsoft.Office.Interop.Access.Dao is declared
' because two files import it; DAO itself is stood in by DAO.vb.

Namespace Microsoft.Office.Interop.Access

    Public Enum AcFileFormat
        acFileFormatAccess2000 = 9
    End Enum

    Public Class Application

        Public Sub ConvertAccessProject(ByVal SourceFilename As String, ByVal DestinationFilename As String, ByVal DestinationFileFormat As AcFileFormat)
            Throw New NotSupportedException("Microsoft Access não está disponível para converter " & SourceFilename)
        End Sub

    End Class

End Namespace

Namespace Microsoft.Office.Interop.Access.Dao
End Namespace
