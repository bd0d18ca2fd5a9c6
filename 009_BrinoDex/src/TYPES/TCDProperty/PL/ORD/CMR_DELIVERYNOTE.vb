' Named GUID string constants for delivery-note properties such as pickup and delivery dates,
' trailer plate, driver, delivery-note remark and transporter.
Namespace TYPES.TCDProperty.PL.ORD
    Public Class CMR_DELIVERYNOTE

        Public Const PickupDate = "{36726DAB-1D31-4696-9200-850656A1F2B9}"
        Public Const DeliveryDate = "{432E11BE-0FAE-4362-8F8A-BB2C666900CF}"
        Public Const LicencePlateTrailer = "{F23FD9E5-0691-4BBE-8605-649745F4ACC9}"
        Public Const Driver = "{587E48F8-0C9C-417D-8CD8-B5E4D3DA63F3}"
        Public Const RemDeliveryNote = "{2104A285-AF32-4E8B-9B0F-D6B627CC52C0}"
        Public Const Transporter = "{93D2CC37-6AF7-4476-8BFD-51B4BE496AFA}"

    End Class
End Namespace
