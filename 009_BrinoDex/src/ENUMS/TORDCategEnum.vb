' Names three order-category codes as Int64 values numbered consecutively from 300101.
Namespace ENUMS
Public Enum TORDCategEnum As Int64
    CAT_ORD00_WMS = 300101
    CAT_ORD00_RENTOUT = 300102
    CAT_ORD00_REPAIR = 300103
End Enum
End Namespace
