' Statistic kinds as Integer: cNumberOfOrders 1 and cRevenue 2.
#If _MYTYPE <> "Empty" Then

Namespace ENUMS
  Public Enum TRELStatsTypeEnum As Integer
    cNumberOfOrders = 1
    cRevenue = 2
  End Enum
End Namespace
#End If
