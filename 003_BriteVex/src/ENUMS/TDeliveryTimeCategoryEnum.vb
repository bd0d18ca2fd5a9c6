' Three ranges 0 to 2 plus All as 3; not a flag set.
Namespace ENUMS
    Public Enum TDeliveryTimeCategoryEnum As Short
        Week = 0
        Month = 1
        Longer = 2
        All = 3
    End Enum
End Namespace
