' Short discount kinds; Fixed takes the value after Percentage, which is 2.
Namespace ENUMS
    Public Enum TARTDiscountType As Short
        Percentage = 1
        Fixed
    End Enum
End Namespace
