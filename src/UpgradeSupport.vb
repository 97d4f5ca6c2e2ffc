Imports DAO

Module UpgradeSupport
    ''' <summary>
    ''' One DBEngine instance, created on first use of this module and shared.
    ''' </summary>
    Friend DAODBEngine_definst As DBEngine = New DBEngine
End Module
