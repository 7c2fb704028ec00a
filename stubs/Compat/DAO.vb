' Stand-in for DAO (Microsoft Data Access Objects): the program only creates a DBEngine and never uses it.
Namespace DAO

    Public Interface DBEngine
    End Interface

    Public Class DBEngineClass
        Implements DBEngine
    End Class

End Namespace
