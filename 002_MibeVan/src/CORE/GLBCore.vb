' Declares an empty class that holds no members and no behavior.
Namespace CORE
    Public Class GLBCore

    End Class

End Namespace
