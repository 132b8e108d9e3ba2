' Stand-in for Access and DAO automation (Microsoft.Office.Interop.Access and its Dao namespace):
' only the types the program's upgrade module declares; nothing uses them.

Namespace Microsoft.Office.Interop.Access

    Public Class Application
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

End Namespace

Namespace Microsoft.Office.Interop.Access.Dao

    Public Class DBEngine
    End Class

    Public Class DBEngineClass
        Inherits DBEngine
    End Class

End Namespace
