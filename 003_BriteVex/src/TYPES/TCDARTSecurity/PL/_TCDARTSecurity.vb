Namespace TYPES.TCDARTSecurity.PL
    ''' <summary>
    ''' Ids and KeyUids for the article rights. Each enum value and each constant mirrors a RightId
    ''' and a KeyUid registered in TARTSecurityDescriptionType. They match by value, not by name.
    ''' </summary>
    Public Class MNMArticle2

        ''' <summary>
        ''' Definition of the right id used in the MNM, Access Rights maintenance components
        ''' The same ids are used in the TARTSecurityDescriptionType class
        ''' </summary>

#Region "Enums definition"
        ''' <summary>
        ''' Declared As Long, so these are 64-bit values; this block holds 1000 to 1003.
        ''' </summary>
        Public Enum RightId As Long
            HasCanOpenRight = 1000
            HasCanEditRight = 1001
            HasCanAddRight = 1002
            HasCanImportPropertiesRight = 1003
        End Enum
#End Region

#Region "Right Titles"
        Public Const CanOpen As String = "{939C6BF0-9EAE-4695-B3E7-8C22453A8305}"
        Public Const CanEdit As String = "{72C93BE7-6954-4ECA-84C7-F08FBCC3C946}"
        Public Const CanAdd As String = "{9D0F2288-FB6C-4FD1-8F66-DAB206662844}"
        Public Const CanImportProperties As String = "{DA3EF68F-3164-42D2-A928-9F7C47EDF9DB}"
#End Region

    End Class

    Public Class MNMBrands
        ''' <summary>
        ''' Definition of the right id used in the MNM, Access Rights maintenance components
        ''' The same ids are used in the TARTSecurityDescriptionType class
        ''' </summary>

#Region "Enums definition"
        ''' <summary>
        ''' Holds 2000 and 2001, kept apart from the groups range that starts at 2010.
        ''' </summary>
        Public Enum RightId As Long
            CanOpen = 2000           ' CAN YOU OPEN THE PROJECT (MAIN SCREEN)
            CanCreateVersions = 2001
        End Enum
#End Region

#Region "Right Titles"
        ''' <summary>
        ''' A constant can share the name CanOpen with an enum member because the enum members are
        ''' only reachable as RightId.CanOpen.
        ''' </summary>
        Public Const CanOpen As String = "{C3223F5C-2989-4031-A0DA-CB2333BA0653}"
        Public Const CanCreateVersions As String = "{8190779B-6A30-4118-8FCB-F762B950B744}"
#End Region
    End Class

    Public Class MNMGroups
        ''' <summary>
        ''' Definition of the right id used in the MNM, Access Rights maintenance components
        ''' The same ids are used in the TARTSecurityDescriptionType class
        ''' </summary>

#Region "Enums definition"
        ''' <summary>
        ''' Holds 2010 and 2011; TARTSecurityDescriptionType also uses 2010 as a literal, so that
        ''' number is referenced in two places.
        ''' </summary>
        Public Enum RightId As Long
            CanOpen = 2010            ' Can open the view
            CanEdit = 2011            ' Can edit the data displayed in the view
        End Enum
#End Region

#Region "Right Titles"
        Public Const CanOpen As String = "{46294374-4A8F-4461-B8DF-926A4E0BA662}"
        Public Const CanEdit As String = "{1354180C-3C65-4F2E-BF9D-2F67ECA53FFF}"
#End Region
    End Class


    Public Class MNMArticlePrices
        ''' <summary>
        ''' Definition of the right id used in the MNM, Access Rights maintenance components
        ''' The same ids are used in the TARTSecurityDescriptionType class
        ''' </summary>

#Region "Enums definition"
        ''' <summary>
        ''' The values are explicit, neither contiguous nor sorted, and 20018 is not assigned.
        ''' Moving a member keeps its number, because the value is written next to it.
        ''' </summary>
        Public Enum RightId As Long
            HasCanAddArticleRight = 20015
            HasCanImportPurchasePricesRight = 20016
            HasCanImportReplacementsRight = 20025
            HasCanImportSalesPricesRight = 20023
            HasCanImportStocksRight = 20017
            HasCanImportTranslationsRight = 20024
            HasCanViewNumberChangesRight = 20012
            HasCanViewPurchaseRight = 20011
            HasCanViewSalesRight = 20013
            HasCanViewTranslationsRight = 20014
            HasCanEditNumberChangesRight = 20020
            HasCanEditPurchaseRight = 20019
            HasCanEditSalesRight = 20021
            HasCanEditTranslationsRight = 20022
        End Enum
#End Region

#Region "Right Titles"
        ''' <summary>
        ''' These names end in Right and lack the Has prefix of the enum members, and they are
        ''' listed in a different order than the enum. Match a constant to its id through the KeyUid
        ''' used in TARTSecurityDescriptionType.
        ''' </summary>
        Public Const CanAddArticleRight As String = "{2A269EAF-4C4C-4D6F-BD7D-BB84B69DAAB3}"
        Public Const CanImportPurchasePricesRight As String = "{3601C653-D2A7-410A-B125-30DBEECE4ADC}"
        Public Const CanImportSalesPricesRight As String = "{249C7FB8-EFCC-489E-89CA-B3696CEB5344}"
        Public Const CanImportStocksRight As String = "{75D16673-2821-41C4-AE34-C741EDE97D05}"
        Public Const CanImportTranslationsRight As String = "{E2AD6341-A0D2-4776-91CA-C6E78285EC44}"
        Public Const CanViewNumberChangesRight As String = "{6F1CB8EF-E2CF-4F1C-8D9B-92FF916BBDCF}"
        Public Const CanViewPurchaseRight As String = "{EA1FAEB2-CA47-489F-AA03-C0A3F3272680}"
        Public Const CanViewSalesRight As String = "{E20F007C-1805-4988-B58C-78017FB3101D}"
        Public Const CanViewTranslationsRight As String = "{73F5AF04-F4B8-4C98-BFC9-98029638DE30}"
        Public Const CanEditNumberChangesRight As String = "{F5B2CD2F-888B-4C7C-86AA-71150CC0A9D5}"
        Public Const CanEditPurchaseRight As String = "{3DFF77BF-2B19-40DE-B8DA-4D85452E2399}"
        Public Const CanEditSalesRight As String = "{B40210FA-BAFF-4750-BC1E-A64834382F6D}"
        Public Const CanEditTranslationsRight As String = "{3695D9B1-5308-4F43-A280-80059EC181F5}"
        Public Const CanImportReplacementsRight As String = "{BE8DAD75-F1A9-4C8F-85D6-C98DF9859688}"
#End Region


    End Class
End Namespace
