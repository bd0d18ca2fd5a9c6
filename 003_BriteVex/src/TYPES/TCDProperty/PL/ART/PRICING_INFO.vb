' Gives one fixed GUID string the name InvoicePriceGroup.
Namespace TYPES.TCDProperty.PL.ART
    Public Class PRICING_INFO
        Public Const InvoicePriceGroup As String = "{50A3A469-96BE-47F8-B75A-B3A4057AE29D}"

    End Class
End Namespace
