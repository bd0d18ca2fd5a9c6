Imports System.ComponentModel

Namespace ENUMS
    ''' <summary>
    ''' This enum has no As clause, so its type is Integer. An unset variable holds 0, which reads
    ''' as NotAllowed.
    ''' </summary>
    Public Enum TORDUnlimitedCopyEnum
        <Description("Not allowed to copy order multiple times")> NotAllowed = 0
        <Description("Allowed to copy order multiple times")> Allowed = 1
    End Enum
End Namespace
