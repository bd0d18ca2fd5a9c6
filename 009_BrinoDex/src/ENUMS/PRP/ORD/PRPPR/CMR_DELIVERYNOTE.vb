' Keys 52000 to 52005 under the group PRPGR.CMR_DELIVERYNOTE, whose value 52000 is also
' PickupDate's. The enum's own label is a DescriptionAttribute, while its members carry
' ma_Description.
Imports System.ComponentModel

Namespace ENUMS.PRP.ORD.PRPPR
    <Description("CMR - DELIVERY NOTE")> Public Enum CMR_DELIVERYNOTE As Long
        <ma_Description("PickupDate")> PickupDate = 52000
        <ma_Description("DeliveryDate")> DeliveryDate = 52001
        <ma_Description("LicencePlateTrailer")> LicencePlateTrailer = 52002
        <ma_Description("Driver")> Driver = 52003
        <ma_Description("RemDeliveryNote")> RemDeliveryNote = 52004
        <ma_Description("Transpoter")> Transporter = 52005
    End Enum
End Namespace
