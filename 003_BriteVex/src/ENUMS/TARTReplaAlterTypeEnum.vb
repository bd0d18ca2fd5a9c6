' Direction codes 1 to 3, with TWOWAY numerically between FORWARD and BACKWARD.
Namespace ENUMS
    Public Enum TARTReplaAlterTypeEnum As Short
        FORWARD = 1
        TWOWAY = 2
        BACKWARD = 3
    End Enum
End Namespace
