' Pairs the numeric right id 30100 with the GUID key that TORDSecurityDescriptionType registers
' for category linking.
Namespace TYPES.TCDORDSecurity.PBL

    Public Class PBLLinkDomainCategoriesExt

#Region "enums"

        Public Enum RightId As Long

            HasOpenCategoryLinkingRight = 30100

        End Enum
#End Region

#Region "constants"
        Public Const CategoryLinkingRight = "{5D560303-DF91-485E-B02F-2757D53CF556}"

#End Region

    End Class

End Namespace
