' GUID-formatted string constants for coordinates and for pricing, shipment and distribution
' groupings, including distributed brands.
Namespace TYPES.TCDProperty.PL.REL
    Public Class GEOGRAPHIC
        ''' <summary>
        ''' Longitude and Latitude are separate keys, so a coordinate pair needs both; the
        ''' c-prefixed names below must be spelled with the prefix.
        ''' </summary>
        Public Const Longitude As String = "{BFA12D2F-F527-4E5C-A0AC-867016B8D058}"
        Public Const Latitude As String = "{90135286-38EC-431E-AE4D-7A887A3B4027}"
        Public Const cPricingRegion As String = "{53B496C0-C9BC-41D1-88CA-13ED118A58AB}"
        Public Const cShipmentRegion As String = "{B40382FB-C3D7-4C17-80F3-89D97AFB5F71}"
        Public Const cDistributionCode As String = "{59089984-65BB-41E3-A58F-DA44D83E3EAE}"
        Public Const cTargetDistributionCode As String = "{77FD42AD-0EEE-4C6D-AA4A-201C38BC8AC0}"
        Public Const cDistributedBrands As String = "{108430AA-D939-46CE-9372-F74DCDB0D4B4}"
    End Class

End Namespace
