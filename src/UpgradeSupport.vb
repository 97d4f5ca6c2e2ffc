Imports DAO

Module UpgradeSupport
    ''' <summary>
    ''' One DBEngine instance, created on first use of this module and shared.
    ''' </summary>
    Friend DAODBEngine_definst As DBEngine = New DBEngine

    ''' <summary>
    ''' The VB runtime's ChDrive throws where paths have no drive letter (Mono on Linux): there is
    ''' no drive to change there, so it only runs where the separator is a backslash.
    ''' </summary>
    Friend Sub ChDrive(Drive As String)
        If IO.Path.DirectorySeparatorChar = "\"c Then FileSystem.ChDrive(Drive)
    End Sub
End Module
