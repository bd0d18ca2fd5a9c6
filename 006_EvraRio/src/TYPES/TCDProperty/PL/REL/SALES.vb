Namespace TYPES.TCDProperty.PL.REL
    ''' <summary>
    ''' CreditLimit, Valuta and cIdentificationUID have namesakes in PURCHASE with different values,
    ''' so sales and purchase settings of one relation stay apart.
    ''' </summary>
    Public Class SALES
        ''' <summary>
        ''' Each value is a distinct GUID string, and none matches any PURCHASE value, so a sales
        ''' key never collides with a purchase key.
        ''' </summary>
        Public Const Representative As String = "{C8ED1D9B-49C7-4C57-A4E2-18831BA51262}"
        Public Const CreditLimit As String = "{2622BB50-4E3A-400B-8585-6ACB9DD7CB2A}"
        Public Const OrderWarning As String = "{DA368D63-77A5-4E37-80B1-72B42EB6E126}"
        Public Const Valuta As String = "{1055C2A1-FFF9-4453-80AD-B21224B59ED6}"
        Public Const PrePayment As String = "{C2ED0F43-F45F-4277-853E-E4E0B1078674}"

        ''' <summary>
        ''' ElectronicInvoiceEMail, ElectronicOrderEMail and InternalOrderEmail are three separate
        ''' keys, so each email setting has a key of its own.
        ''' </summary>
        Public Const ElectronicInvoice As String = "{F0B4ABAB-F7F7-4812-BE00-A8FAA1AE67D0}"
        Public Const ElectronicInvoiceEMail As String = "{6DFDFCCA-1493-4B99-9AC1-B2D306F58974}"
        Public Const ElectronicOrderEMail As String = "{701F1826-412B-4CC4-A9E5-3AD04BFF757C}"
        Public Const StandardDeliveryPeriod As String = "{929E9DE0-F245-49CF-8FC5-59DB3713D1EB}"
        Public Const InternalOrderEmail As String = "{C969ACA4-FDB6-4E41-8674-30289E984BFB}"
        Public Const KeepCancelExpirePeriod As String = "{C2CE726E-17B9-4496-8550-ED585B1FF07A}"

        ''' <summary>
        ''' This is a compile-time Const, so callers keep its string until they are rebuilt. A new
        ''' key here needs a fresh GUID that is not used in this class or in PURCHASE.
        ''' </summary>
        Public Const cIdentificationUID As String = "{BF892946-C521-446F-9B6D-588BD7287A0B}"
    End Class
End Namespace
