' There is no As clause, so the underlying type is Integer; the default value is _Equal.
Namespace ENUMS
    Public Enum TORDRecordEnum
        _Equal = 0
        _First = 1
        _Last = 2
        _Next = 3
        _Previous = 4
    End Enum
End Namespace
