' Short-based group key enum with a single member, Description, valued 2.
Imports System.ComponentModel

Namespace ENUMS
    Public Enum TARTGroupKeyEnum As Short
        Description = 2
    End Enum
End Namespace
