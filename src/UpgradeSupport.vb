''' <summary>
''' Holds one DAO DBEngine instance shared across the whole program.
''' </summary>
Module UpgradeSupport
    Friend DAODBEngine_definst As DAO.DBEngine = New DAO.DBEngineClass
End Module
