' Builds, on each construction, an observable list of the two delivery time modes, pairing each
' code with a readable description.
Imports WellaVan.BASE
Imports LyMNM_TYPES.TYP
Imports BriteVex.TYPES


Namespace CD

Public Class TCDDeliveryTime

    Public Property TDeliveryTimeCollObs As TDeliveryTimeCollObsType

    Public Sub New()
        TDeliveryTimeCollObs = New TDeliveryTimeCollObsType
        Dim oTDeliveryTimeModeType As New TDeliveryTimeType
        oTDeliveryTimeModeType.Code = "WD"
        oTDeliveryTimeModeType.Description = "Work Days"
        TDeliveryTimeCollObs.Add(oTDeliveryTimeModeType)

        ' A new object for the second entry keeps the two list items distinct.
        oTDeliveryTimeModeType = New TDeliveryTimeType
        oTDeliveryTimeModeType.Code = "D"
        oTDeliveryTimeModeType.Description = "Days"
        TDeliveryTimeCollObs.Add(oTDeliveryTimeModeType)

    End Sub

End Class

End Namespace
