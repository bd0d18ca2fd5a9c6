' Short-based article key choices; the values skip 1 and 6, so numbering is not contiguous after
' None.
Namespace ENUMS
    Public Enum TARTArticKeyEnum As Short
        None = 0
        Name = 2
        Description1 = 3
        Description2 = 4
        Description3 = 5
        GroupAndName = 7
        GroupAndDescription1 = 8
        GroupAndDescription2 = 9
        GroupAndDescription3 = 10
    End Enum
End Namespace
