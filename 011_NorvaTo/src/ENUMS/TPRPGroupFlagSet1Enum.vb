' Names two Short-based values, 1 and 2, which occupy separate bits.
Namespace ENUMS
    Public Enum TPRPGroupFlagSet1Enum As Short
        IsOrderPropertyGroup = 1
        IsTemplate = 2
    End Enum
End Namespace
