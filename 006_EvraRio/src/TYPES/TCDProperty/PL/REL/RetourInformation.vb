' GUID-formatted string constants for a claim period, transport conditions and a return e-mail
' recipient.
Namespace TYPES.TCDProperty.PL.REL
    Public Class RetourInformation
        Public Const ClaimPeriod As String = "{8BE69BC4-5628-4C56-935E-71135F556121}"
        Public Const TransportConditions As String = "{1037807E-C22C-46EF-8EC3-30DFE8CCEC72}"
        Public Const RetourEmailTo As String = "{4E0BA206-A893-4153-B331-0FED30616D5D}"

    End Class
End Namespace
