' Week 0 and Month 1 match the first two values of TDeliveryTimeCategoryEnum.
Namespace ENUMS
    Public Enum TPeriodTypeEnum As Short
        Week = 0
        Month = 1
    End Enum
End Namespace
