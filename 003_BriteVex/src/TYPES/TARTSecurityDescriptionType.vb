' Builds the catalogue of access rights for the article, group, brand and article-price screens by
' registering one MNMSecurityInfoType record per right with the base class, all inside the
' constructor. Each record gets a title, a description, a numeric RightId and sometimes a RightCd
' code, and is stored under its own KeyUid. The KeyUid strings are the same GUID strings declared
' as constants beside the RightId enums in MNMArticle2, MNMBrands, MNMGroups and MNMArticlePrices,
' so a right can be found by its constant or by its enum value. Adding a right means adding a
' block here and matching enum and constant entries there.
Imports LyMNM_TYPES.TYPES
Imports BriteVex.TYPES.TCDARTSecurity.PL

Namespace TYPES

    ''' <summary>
    ''' Has no members of its own; everything it adds to MNMSecurityDescriptionType is the set of
    ''' records registered when an instance is created.
    ''' </summary>
    Public Class TARTSecurityDescriptionType
        Inherits MNMSecurityDescriptionType

#Region "Constructor"
        ''' <summary>
        ''' Registers 22 rights in a fixed order, so every instance carries the same catalogue as
        ''' soon as it is constructed.
        ''' </summary>
        Public Sub New()
            ' The base constructor has to run first in Visual Basic, so base-class state exists
            ' before the AddSecurityInfo calls below.
            MyBase.New()

            ' One variable is reused for all blocks. Each block assigns a fresh New instance
            ' first, so fields set for one right never carry into the next. For example, RightCd
            ' set to "ARTArticEdit" is not inherited by the "Add articles" record, which never
            ' sets RightCd.
            Dim oSecurityInfo As MNMSecurityInfoType


            ' Known security questions are Article
            ' ====================================================================================================================
            oSecurityInfo = New MNMSecurityInfoType()
            ' RightCd is set only on the four open/edit records for articles and groups
            ' ("ARTArticOpen", "ARTArticEdit", "ARTGroupOpen", "ARTGroupEdit"). Every other record
            ' keeps the type's default RightCd.
            oSecurityInfo.RightCd = "ARTArticOpen"
            oSecurityInfo.KeyDescription = "The currently logged on user can open articles management"
            oSecurityInfo.KeyTitle = "Open articles"
            ' Same string as MNMArticle2.CanOpen. Changing the GUID here without changing that
            ' constant breaks lookups by the constant.
            oSecurityInfo.KeyUid = "{939C6BF0-9EAE-4695-B3E7-8C22453A8305}"
            ' MNMArticle2.RightId.HasCanOpenRight is 1000. MNMArticle2 rights use 1000–1003 and
            ' MNMBrands/MNMGroups use 2000–2011, while MNMArticlePrices uses 20011–20025, so the
            ' ranges do not overlap.
            oSecurityInfo.RightId = MNMArticle2.RightId.HasCanOpenRight
            ' The key passed is read back from the record itself, so the dictionary key and the
            ' record's KeyUid cannot drift apart.
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)



            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.RightCd = "ARTArticEdit"
            oSecurityInfo.KeyDescription = "The currently logged on user can edit articles"
            oSecurityInfo.KeyTitle = "Edit articles"
            oSecurityInfo.KeyUid = "{72C93BE7-6954-4ECA-84C7-F08FBCC3C946}"
            oSecurityInfo.RightId = MNMArticle2.RightId.HasCanEditRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            ' A record with no RightCd. Its KeyUid matches MNMArticle2.CanAdd and its RightId is
            ' 1002.
            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can add articles"
            oSecurityInfo.KeyTitle = "Add articles"
            oSecurityInfo.KeyUid = "{9D0F2288-FB6C-4FD1-8F66-DAB206662844}"
            oSecurityInfo.RightId = MNMArticle2.RightId.HasCanAddRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            ' KeyUid matches MNMArticle2.CanImportProperties, with RightId 1003, the last member
            ' of MNMArticle2.RightId.
            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can import properties"
            oSecurityInfo.KeyTitle = "Import properties"
            oSecurityInfo.KeyUid = "{DA3EF68F-3164-42D2-A928-9F7C47EDF9DB}"
            oSecurityInfo.RightId = MNMArticle2.RightId.HasCanImportPropertiesRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.RightCd = "ARTGroupOpen"
            oSecurityInfo.KeyDescription = "The currently logged on user can open group management"
            oSecurityInfo.KeyTitle = "Open groups"
            oSecurityInfo.KeyUid = "{46294374-4A8F-4461-B8DF-926A4E0BA662}"
            ' The literal 2010 has the same value as MNMGroups.RightId.CanOpen, and the KeyUid
            ' matches MNMGroups.CanOpen. Because it is a literal, renumbering that enum member
            ' would not change this record.
            oSecurityInfo.RightId = 2010
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)


            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.RightCd = "ARTGroupEdit"
            oSecurityInfo.KeyDescription = "The currently logged on user can edit groups"
            oSecurityInfo.KeyTitle = "Edit groups"
            oSecurityInfo.KeyUid = "{1354180C-3C65-4F2E-BF9D-2F67ECA53FFF}"
            ' MNMGroups.RightId.CanEdit is 2011, the enum's "edit the data displayed in the view"
            ' right.
            oSecurityInfo.RightId = MNMGroups.RightId.CanEdit
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can open the program"
            oSecurityInfo.KeyTitle = "Open program"
            oSecurityInfo.KeyUid = "{C3223F5C-2989-4031-A0DA-CB2333BA0653}"
            ' MNMBrands.RightId.CanOpen is 2000, which the enum marks as opening the main screen.
            ' The KeyUid matches MNMBrands.CanOpen.
            oSecurityInfo.RightId = MNMBrands.RightId.CanOpen
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can create new purchase, sales and translations versions"
            oSecurityInfo.KeyTitle = "Create versions"
            oSecurityInfo.KeyUid = "{8190779B-6A30-4118-8FCB-F762B950B744}"
            ' MNMBrands.RightId.CanCreateVersions is 2001, and the KeyUid matches
            ' MNMBrands.CanCreateVersions.
            oSecurityInfo.RightId = MNMBrands.RightId.CanCreateVersions
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can add articles articles"
            oSecurityInfo.KeyTitle = "Add Articles"
            oSecurityInfo.KeyUid = "{2A269EAF-4C4C-4D6F-BD7D-BB84B69DAAB3}"
            ' A separate right from the "Add articles" record above: RightId 20015 instead of
            ' 1002, and KeyUid MNMArticlePrices.CanAddArticleRight instead of MNMArticle2.CanAdd.
            ' The two titles differ only in letter case, so checks must pick one by UID or id.
            oSecurityInfo.RightId = MNMArticlePrices.RightId.HasCanAddArticleRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)


            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can import purchase prices"
            oSecurityInfo.KeyTitle = "Import purchase prices"
            oSecurityInfo.KeyUid = "{3601C653-D2A7-410A-B125-30DBEECE4ADC}"
            ' From here on, registration order does not follow RightId order. The MNMArticlePrices
            ' ids run 20015, 20016, 20025, 20023, 20017, 20024, 20012, 20011, 20013, 20014, 20020,
            ' 20019, 20021, 20022, so neither order can stand in for the other.
            oSecurityInfo.RightId = MNMArticlePrices.RightId.HasCanImportPurchasePricesRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can import replacements"
            oSecurityInfo.KeyTitle = "Import replacements"
            oSecurityInfo.KeyUid = "{BE8DAD75-F1A9-4C8F-85D6-C98DF9859688}"
            ' HasCanImportReplacementsRight is 20025, the highest MNMArticlePrices id. Its
            ' constant, CanImportReplacementsRight, is declared last in that class even though the
            ' record is registered here.
            oSecurityInfo.RightId = MNMArticlePrices.RightId.HasCanImportReplacementsRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can import sales prices"
            oSecurityInfo.KeyTitle = "Import sales prices"
            oSecurityInfo.KeyUid = "{249C7FB8-EFCC-489E-89CA-B3696CEB5344}"
            oSecurityInfo.RightId = MNMArticlePrices.RightId.HasCanImportSalesPricesRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)


            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can import external stocks"
            oSecurityInfo.KeyTitle = "Import external stocks"
            oSecurityInfo.KeyUid = "{75D16673-2821-41C4-AE34-C741EDE97D05}"
            oSecurityInfo.RightId = MNMArticlePrices.RightId.HasCanImportStocksRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can import translations"
            oSecurityInfo.KeyTitle = "Import translations"
            oSecurityInfo.KeyUid = "{E2AD6341-A0D2-4776-91CA-C6E78285EC44}"
            oSecurityInfo.RightId = MNMArticlePrices.RightId.HasCanImportTranslationsRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can view the number changes"
            oSecurityInfo.KeyTitle = "View number changes"
            oSecurityInfo.KeyUid = "{6F1CB8EF-E2CF-4F1C-8D9B-92FF916BBDCF}"
            ' The view rights (20011–20014) pair with the edit rights further down (20019–20022):
            ' purchase 20011/20019, number changes 20012/20020, sales 20013/20021, translations
            ' 20014/20022.
            oSecurityInfo.RightId = MNMArticlePrices.RightId.HasCanViewNumberChangesRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can view the purchase prices"
            oSecurityInfo.KeyTitle = "View purchase prices"
            oSecurityInfo.KeyUid = "{EA1FAEB2-CA47-489F-AA03-C0A3F3272680}"
            oSecurityInfo.RightId = MNMArticlePrices.RightId.HasCanViewPurchaseRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can view the sales prices"
            oSecurityInfo.KeyTitle = "View sales prices"
            oSecurityInfo.KeyUid = "{E20F007C-1805-4988-B58C-78017FB3101D}"
            oSecurityInfo.RightId = MNMArticlePrices.RightId.HasCanViewSalesRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can view the translations of articles"
            oSecurityInfo.KeyTitle = "View translations"
            oSecurityInfo.KeyUid = "{73F5AF04-F4B8-4C98-BFC9-98029638DE30}"
            oSecurityInfo.RightId = MNMArticlePrices.RightId.HasCanViewTranslationsRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can edit number changes"
            oSecurityInfo.KeyTitle = "Edit number changes"
            oSecurityInfo.KeyUid = "{F5B2CD2F-888B-4C7C-86AA-71150CC0A9D5}"
            oSecurityInfo.RightId = MNMArticlePrices.RightId.HasCanEditNumberChangesRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can edit the puchase prices"
            oSecurityInfo.KeyTitle = "Edit purchase prices"
            oSecurityInfo.KeyUid = "{3DFF77BF-2B19-40DE-B8DA-4D85452E2399}"
            oSecurityInfo.RightId = MNMArticlePrices.RightId.HasCanEditPurchaseRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can edit sales prices"
            oSecurityInfo.KeyTitle = "Edit sales prices"
            oSecurityInfo.KeyUid = "{B40210FA-BAFF-4750-BC1E-A64834382F6D}"
            oSecurityInfo.RightId = MNMArticlePrices.RightId.HasCanEditSalesRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

            oSecurityInfo = New MNMSecurityInfoType()
            oSecurityInfo.KeyDescription = "The currently logged on user can edit the translations of articles"
            oSecurityInfo.KeyTitle = "Edit translations"
            oSecurityInfo.KeyUid = "{3695D9B1-5308-4F43-A280-80059EC181F5}"
            ' Last registration. HasCanEditTranslationsRight is 20022, and the KeyUid matches
            ' MNMArticlePrices.CanEditTranslationsRight.
            oSecurityInfo.RightId = MNMArticlePrices.RightId.HasCanEditTranslationsRight
            MyBase.AddSecurityInfo(oSecurityInfo.KeyUid, oSecurityInfo)

        End Sub
#End Region

    End Class

End Namespace
