' Builds a catalogue of user-facing error texts keyed by error-code strings, and declares the
' classes that hold those codes. The ErrorDescription constructor pairs a localized description
' and a help hint from My.Resources into a GLBErrorInfoType, then registers it through
' AddErrorInfo under a code taken from one of the code-holder classes. Each code-holder class is
' named after an operation and exposes braced GUID-style strings, so a failing operation and the
' catalogue only need to agree on that string. The Short constants at the end are separate state
' codes in the CD namespace and are not part of the catalogue.
Imports WellaVan.TYPES

Namespace CD.TCDARTErrorHandling
''' <summary>
''' Each new instance fills its entries during construction, so the catalogue is complete as soon as
''' New returns and needs no further set-up call.
''' </summary>
Public Class ErrorDescription
    Inherits WellaVan.TYPES.GLBErrorDescriptionType
    ''' <summary>
    ''' Created empty with every instance and keyed by code string; the constructor below never
    ''' writes to it directly, because every entry goes through AddErrorInfo instead.
    ''' </summary>
    Public ErrorDictionary As Dictionary(Of String, GLBErrorInfoType) = New Dictionary(Of String, GLBErrorInfoType)

    ''' <summary>
    ''' Entries are grouped by the operation that raises them, and the comment lines quote either
    ''' that operation or the GUID of the code. Adding an error means declaring a code in the
    ''' matching class below and adding one block here with the same three steps.
    ''' </summary>
    Public Sub New()

        '-----------------------------BARTInfoSL.GetARTArticByArticleNameFromLocal-------------------------------------
        Dim er As New GLBErrorInfoType
        er.ErrorDescription = My.Resources.Article_can_t_be_found
        er.Help = My.Resources.Select_other_article
        AddErrorInfo(BARTInfoSL.GetARTArticByArticleNameFromLocal.NoArticleFound, er)
        '-----------------------------BARTInfoSL.GetARTArticColByNameFromRepository-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.File_can_t_be_found
        er.Help = My.Resources.Check_datapath_to_repository
        AddErrorInfo(BARTInfoSL.GetARTArticCollByNameFromRepository.FileNotFound, er)
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.Repository_article_can_t_be_fo
        er.Help = My.Resources.Select_other_repository_articl
        AddErrorInfo(BARTInfoSL.GetARTArticCollByNameFromRepository.NoArticleFound, er)
        '-----------------------------BARTInfoSL.AddArtPARPR-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.Combination_Brand_Region_alrea
        er.Help = My.Resources.Update_current_combination_or_
        AddErrorInfo(BARTInfoSL.AddArtPARPR.CombinationAlreadyExists, er)
        '-----------------------------"{09B0634F-0154-4046-AC46-F680103371FB"-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.The_import_file_is_not_made_fr
        er.Help = My.Resources.Use_the_correct_template_file
        ' The key names resolve to the classes declared further down in this namespace:
        ' BARTImportSL here means CD.TCDARTErrorHandling.BARTImportSL, because the nearest
        ' enclosing namespace is searched first.
        AddErrorInfo(BARTImportSL.GetSalesPricesFromImport.NoCorrectFileTemplate, er)
        '-----------------------------"{028D153B-2F3A-487F-B17B-A0506CFC1287"-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.PartNumber_is_not_correct
        er.Help = My.Resources.Check_of_partnumber_has_correc
        ' Five import operations each keep their own code but reuse the same two part-number
        ' resources. Callers can therefore tell the failures apart by key while the user always
        ' sees identical wording.
        AddErrorInfo(BARTImportSL.GetSalesCollOfActiveVersions.PartNumberIsNotCorrect, er)
        '----------------------------"{46B8FB41-BCBE-4670-BC6E-6AF69A731BDF"-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.PartNumber_is_not_correct
        er.Help = My.Resources.Check_of_partnumber_has_correc
        AddErrorInfo(BARTImportSL.SetSalesPriceOfActiveVersions.PartNumberIsNotCorrect, er)
        '-----------------------------"{FFF8B793-08DB-445A-806B-0C29FE03A7E0"-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.PartNumber_is_not_correct
        er.Help = My.Resources.Check_of_partnumber_has_correc
        AddErrorInfo(BARTImportSL.GetTranslationsCollOfActiveVersions.PartNumberIsNotCorrect, er)
        '----------------------------"{D39BB3E8-9BBA-466A-AD16-29C82D022C7D"-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.PartNumber_is_not_correct
        er.Help = My.Resources.Check_of_partnumber_has_correc
        AddErrorInfo(BARTImportSL.SetTranslationOfActiveVersions.PartNumberIsNotCorrect, er)
        '-----------------------------"{21A48917-F7CF-42BA-BA25-45051648C8FF"-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.PartNumber_is_not_correct
        er.Help = My.Resources.Check_of_partnumber_has_correc
        AddErrorInfo(BARTImportSL.GetPurchaseInfoOfActiveVersion.PartNumberIsNotCorrect, er)

        '-----------------------------BARTInfoSL.CopyBOM-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.A_BOM_with_the_selected_start_
        er.Help = My.Resources.Select_a_different_date_for_th
        AddErrorInfo(BARTInfoSL.CopyBOM.BOMAlreadyExistsOnDate, er)
        '-----------------------------"{2242FE54-E560-4879-8523-9686AE19D1B3"-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.No_active_sales_pricelist
        er.Help = My.Resources.Create_new_or_activate_existin
        AddErrorInfo(BARTImportSL.MergeFileIntoExistingVersion.NoActiveSalesPrices, er)
        '-----------------------------"{89F3BDB5-23E4-44E5-985C-CE6CA73E6ACD"-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.No_active_purchase_pricelist
        er.Help = My.Resources.Create_new_or_activate_existin0
        AddErrorInfo(BARTImportSL.MergeFileIntoExistingVersion.NoActivePurchasePrices, er)
        '-----------------------------"{113CBD2B-E5F0-4619-A770-43E34B75B68D"-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.Group_name_already_exists_are_
        ' This entry has a description but no help hint. The same applies to the brand short-code,
        ' article-not-initialized and no-article-selected entries.
        er.Help = ""
        AddErrorInfo(PBLGroup.Group.GroupnameAlreadyExists, er)
        '-----------------------------"{1D1A9D06-8B72-4EF8-84FC-A4E04DC16E05"-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.Group_cannot_be_its_own_parent
        er.Help = My.Resources.Please_select_a_different_pare
        AddErrorInfo(PBLGroup.Group.GroupCannotBeItsOwnParent, er)
        '-----------------------------"{C4374B68-3B47-400C-9C8D-225CECB2E9CC"-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.Brand_short_code_already_creat
        er.Help = ""
        AddErrorInfo(PBLGroup.Brand.BrandShortCodeAlreadyExists, er)


        '-----------------------------BARTArticle-------------------------------------
        '-----------------------------PBLArticle.ValidateArticle-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.Object_not_intialized
        er.Help = ""
        ' Two distinct validation failures for one operation. Uninitialized and unnamed articles
        ' get separate codes and separate texts.
        AddErrorInfo(PBLArticle2.ValidateArticle.ArticleNotInitialized, er)
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.Object_name_is_empty
        er.Help = My.Resources.Please_enter_a_name_for_the_ob
        AddErrorInfo(PBLArticle2.ValidateArticle.ArticleNameMissing, er)
        '----------------------------PBLArticle.BOMnew-----------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.A_BOM_with_this_date_already_e
        er.Help = My.Resources.Please_select_a_date_that_dose
        ' BomNew and BomCopy declare different GUIDs for the same condition, so each maps to its
        ' own entry even though the texts match.
        AddErrorInfo(PBLArticle2.BomNew.BOMAlreadyExistsOnDate, er)
        '----------------------------PBLArticle.BomCopy-----------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.A_BOM_with_this_date_already_e
        er.Help = My.Resources.Please_select_a_date_that_dose
        AddErrorInfo(PBLArticle2.BomCopy.BOMAlreadyExistsOnDate, er)
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.A_BOM_with_this_date_already_e
        er.Help = My.Resources.Please_select_a_date_that_dose
        AddErrorInfo(PBLArticle2.BomCopy.BOMAlreadyExistsOnDate, er)

        '-----------------------------PBLAddArticlePrices.AddCommittedPurchasePirce-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.No_Article_Selected
        er.Help = ""
        ' The class name is used exactly as declared in PBLAddArticlePrices2.
        AddErrorInfo(PBLAddArticlePrices2.AddCommittedPurchasePirce.NoArticleSelected, er)
        '-----------------------------PBLAddArticlePrices.AddPurchasePrice-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.No_Article_Selected
        er.Help = ""
        AddErrorInfo(PBLAddArticlePrices2.AddPurchasePrice.NoArticleSelected, er)

        '-----------------------------BARTInfoSLA_00_ExchangeRates-------------------------------------

        '-----------------------------BARTINFOSLA_ExchangeRates.InsertCurrency-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.A_currency_already_exists_with
        er.Help = My.Resources.Make_sure_the_currencycode_is_
        ' InsertCurrency has two codes, for a clashing code and a clashing description. Each uses
        ' its own resource pair; the trailing 0 in a resource name marks a separate resource
        ' entry, not a variant of the same one.
        AddErrorInfo(BARTINFOSLA_ExchangeRates.InsertCurrency.CurrencyCodeAlreadyExists, er)
        '-----------------------------BARTINFOSLA_ExchangeRates.InsertCurrency-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.A_currency_already_exists_with0
        er.Help = My.Resources.Make_sure_the_description_is_u
        AddErrorInfo(BARTINFOSLA_ExchangeRates.InsertCurrency.DescriptionAlreadyExists, er)

        '-----------------------------BARTINFOSLA_ExchangeRates.InsertExchangeRate------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.Currency1_and_currency2_are_th
        er.Help = My.Resources.Make_sure_the_two_currencies_a
        ' Rejects a rate whose two currencies are the same; the next block covers a rate dated in
        ' the future.
        AddErrorInfo(BARTINFOSLA_ExchangeRates.InsertExchangeRate.TheSameCurrency, er)

        '-------------------------------BARTINFOSLA_ExchangeRates.InsertExchangeRate-----------------------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.The_exchange_rate_can_t_be_in_
        er.Help = My.Resources.Make_sure_the_date_is_not_in_t
        AddErrorInfo(BARTINFOSLA_ExchangeRates.InsertExchangeRate.ExchangeRateInTheFuture, er)

        '-----------------------------BARTInfoSLA_20_ArticleProperties-------------------------------------
        er = New GLBErrorInfoType
        er.ErrorDescription = My.Resources.No_property_file_found_for_req
        er.Help = My.Resources.Create_a_property_file_for_thi
        ' The key path follows the nesting: namespace, then operation class, then code property.
        AddErrorInfo(BARTInfoSLA_20_ArticleProperties.GetPropertyValueByPropertyIdAndPointerFromRepository.NoPropertyValueFileFound, er)

    End Sub
End Class

'-----------------------------BARTPriceSL.GetArticlePSalesPriceFromRepositoryByRegion-------------------------------------

Namespace BARTPriceSL
''' <summary>
''' Holds the failure codes of one price lookup as Shared ReadOnly properties. Their values are read
''' at run time from this class rather than copied into calling code.
''' </summary>
Public Class GetArticlePSalesPriceFromRepositoryByRegion
    ''' <summary>
    ''' Braced GUID-style string used only as an identity; callers compare it with the code they
    ''' receive.
    ''' </summary>
    Public Shared ReadOnly Property NoReposPathFound As String = "{A22B857B-CFF8-4959-BAEF-14FD32C8ED5C}"
    Public Shared ReadOnly Property NoIntArticleCode As String = "{8324CB47-6353-46A6-93BC-9BA5B16480E8}"
    Public Shared ReadOnly Property NoArticlePriceGroupFound As String = "{1F9CBE91-A8EC-416B-AA6B-CF58A2F05242}"
    Public Shared ReadOnly Property NoActiveSalesVersionFound As String = "{0D9B6994-ECB4-4644-88FA-4528F276EC36}"
    Public Shared ReadOnly Property PathToSalesPriceNotFound As String = "{7EB83C73-B34E-462B-AF64-0AD5BEFD3F3D}"
    Public Shared ReadOnly Property NoSalesPriceFound As String = "{3AC3897F-4722-4FCF-BA3B-2965C0A446FA}"


End Class

'-----------------------------BARTPriceSL.GetLowestPurchaseArticlePriceFromRepository-------------------------------------
Public Class GetLowestPurchaseArticlePriceFromRepository
    ''' <summary>
    ''' Mirrors the sales-price lookup above for purchase prices. The same failure names carry
    ''' different GUIDs here, so the two lookups never share a code.
    ''' </summary>
    Public Shared ReadOnly Property NoReposPathFound As String = "{E0E569AE-3283-4EDF-A7BE-93788BD59A2D}"
    Public Shared ReadOnly Property NoIntArticleCode As String = "{2844354D-0F8C-4852-973F-CE19F2494F74}"
    Public Shared ReadOnly Property NoActivePurchaseVersionFound As String = "{EECBC51E-DB0A-4C5E-91C6-584AA4CD7665}"
    Public Shared ReadOnly Property PathToPurchasePriceNotFound As String = "{135C3F28-CC75-4C22-B107-A30640316DAB}"
    Public Shared ReadOnly Property NoPurchasePriceFound As String = "{6C1C5A2E-2250-4C10-96A2-93ED83E33975}"
    Public Shared ReadOnly Property NoReposPathFound2 As Short = 5
End Class
End Namespace
Namespace BARTInfoSL
''' <summary>
''' Each class in this namespace is named after one operation and holds only that operation's
''' failure codes.
''' </summary>
Public Class GetARTArticByArticleNameFromLocal
    Public Shared ReadOnly Property NoArticleFound As String = "{A9030D3B-8D37-47BA-AA57-BC17CE80B639}"
End Class
Public Class GetARTArticCollByNameFromRepository
    Public Shared ReadOnly Property FileNotFound As String = "{AC89862E-93D8-4FDB-BE2D-CCDE80453BA6}"
    Public Shared ReadOnly Property NoArticleFound As String = "{1287F005-51A7-49F9-813A-9C16A027B06E}"
End Class
Public Class GetARTAltriCollObsByBrandShortCodeFromRepository
    Public Shared ReadOnly Property FileNotFound As String = "{4C22FA1A-6D39-4B61-ACC8-FCF1C10FE986}"
    Public Shared ReadOnly Property UnknownBrand As String = "{AFC6BF16-56A1-44F8-BDB4-A30C72BA806E}"
End Class
Public Class CopyBOM
    Public Shared ReadOnly Property BOMAlreadyExistsOnDate As String = "{08400AD4-0AA6-4427-AC30-CC0E410B71A1}"
End Class
Public Class AddArtPARPR
    Public Shared ReadOnly Property CombinationAlreadyExists As String = "{E45BE02C-B970-4FD2-A62F-7E1A0A3DB712}"
End Class
Public Class IdentifyAutomotiveParts
    Public Shared ReadOnly Property WrongLengthOfBarcode As String = "{86A6B642-D47F-4610-86E0-5BBC030F438E}"
End Class
End Namespace

'-----------------------------BARTImportSL.MergeFileIntoExistingVersion-------------------------------------
Namespace BARTImportSL
''' <summary>
''' Classes in this namespace use Const instead of Shared ReadOnly properties. A Const value is
''' copied into every caller at compile time, so changing one means recompiling its callers to keep
''' codes in step.
''' </summary>
Public Class MergeFileIntoExistingVersion
    Public Const NoActiveSalesPrices As String = "{2242FE54-E560-4879-8523-9686AE19D1B3}"
    Public Const NoActivePurchasePrices As String = "{89F3BDB5-23E4-44E5-985C-CE6CA73E6ACD}"
End Class
''' <summary>
''' The value matches the GUID quoted in the constructor's separator comment for the template-check
''' entry.
''' </summary>
Public Class GetSalesPricesFromImport
    Public Const NoCorrectFileTemplate As String = "{09B0634F-0154-4046-AC46-F680103371FB}"
End Class

Public Class GetPurchasePricesFromFile
    Public Const NoCorrectFileTemplate As String = ""
End Class

Public Class GetSalesCollOfActiveVersions
    Public Const PartNumberIsNotCorrect As String = "{028D153B-2F3A-487F-B17B-A0506CFC1287}"
End Class
'-----------------------------BARTImportSL.SetSalesPrice-------------------------------------
Public Class SetSalesPriceOfActiveVersions
    Public Const PartNumberIsNotCorrect As String = "{46B8FB41-BCBE-4670-BC6E-6AF69A731BDF}"
End Class
'-----------------------------BARTImportSL.GetTranslationsCollOfActiveVersions-------------------------------------
Public Class GetTranslationsCollOfActiveVersions
    Public Const PartNumberIsNotCorrect As String = "{FFF8B793-08DB-445A-806B-0C29FE03A7E0}"
End Class
'-----------------------------BARTImportSL.SetTranslationOfActiveVersions-------------------------------------
Public Class SetTranslationOfActiveVersions
    Public Const PartNumberIsNotCorrect As String = "{D39BB3E8-9BBA-466A-AD16-29C82D022C7D}"
End Class
'-----------------------------BARTImportSL.GetPurchaseInfoOfActiveVersion-------------------------------------
Public Class GetPurchaseInfoOfActiveVersion
    Public Const PartNumberIsNotCorrect As String = "{21A48917-F7CF-42BA-BA25-45051648C8FF}"
End Class

End Namespace

Namespace PBLGroup
''' <summary>
''' Codes for group and brand maintenance. Both Group codes are registered with their own texts in
''' the constructor.
''' </summary>
Public Class Group
    Public Const GroupnameAlreadyExists As String = "{113CBD2B-E5F0-4619-A770-43E34B75B68D}"
    Public Const GroupCannotBeItsOwnParent As String = "{1D1A9D06-8B72-4EF8-84FC-A4E04DC16E05}"
End Class
Public Class Brand
    Public Const BrandShortCodeAlreadyExists As String = "{C4374B68-3B47-400C-9C8D-225CECB2E9CC}"
End Class
End Namespace
Namespace PBLArticle2
''' <summary>
''' ValidateArticle exposes two codes so a caller can say whether the object or only its name was at
''' fault.
''' </summary>
Public Class ValidateArticle
    Public Const ArticleNotInitialized As String = "{139968C3-76DF-4F08-B113-8B5ED060D392}"
    Public Const ArticleNameMissing As String = "{E65DEF3D-96D6-480F-8C7D-B1890E7F4F7C}"
End Class
Public Class BomNew
    Public Const BOMAlreadyExistsOnDate As String = "{BEE7F9B6-7B64-4470-BA6B-7AD3294E662F}"
End Class
Public Class BomCopy
    Public Const BOMAlreadyExistsOnDate As String = "{CA4350CC-A86A-4467-A9C9-E29DA8EAA227}"
End Class
End Namespace
Namespace PBLAddArticlePrices2
''' <summary>
''' NoArticleSelected appears here and in AddPurchasePrice with different GUIDs, keeping the two
''' price operations distinguishable.
''' </summary>
Public Class AddCommittedPurchasePirce
    Public Const NoArticleSelected As String = "{50875716-81A2-4713-BC91-23CB7A8FA219}"
End Class

Public Class AddPurchasePrice
    Public Const NoArticleSelected As String = "{FBC21CFB-756D-4744-B5ED-48DB38437FF8}"
End Class
End Namespace
Namespace BARTINFOSLA_ExchangeRates
''' <summary>
''' Codes for inserting a currency, one per uniqueness check.
''' </summary>
Public Class InsertCurrency
    Public Shared ReadOnly Property CurrencyCodeAlreadyExists As String = "{88FC600E-3984-4AA3-886D-A9CBAA6FA8B8}"
    Public Shared ReadOnly Property DescriptionAlreadyExists As String = "{595B0D95-CCE1-40A8-96F2-A1298AE8E3DB}"
End Class
''' <summary>
''' Codes for inserting an exchange rate, one per validation rule on the rate.
''' </summary>
Public Class InsertExchangeRate
    Public Shared ReadOnly Property TheSameCurrency As String = "{7C14D2F8-52A0-4CAB-B2B7-A3870F1DD1D7}"
    Public Shared ReadOnly Property ExchangeRateInTheFuture As String = "{C46BF369-A44C-4A17-ABD7-6AA37F84E773}"
End Class
End Namespace
Namespace BARTInfoSLA_20_ArticleProperties
''' <summary>
''' Single failure code for reading a property value from the repository.
''' </summary>
Public Class GetPropertyValueByPropertyIdAndPointerFromRepository
    '-----------------------------GetPropertyValueByPropertyIdAndPointerFromRepository-------------------------------------
    Public Shared ReadOnly Property NoPropertyValueFileFound As String = "{811A4C1E-058B-43F2-8D4B-4A5441DC98AA}"
End Class
End Namespace
End Namespace

Namespace CD
''' <summary>
''' Numeric version states compared as Short. The values are not contiguous: 0, 1, 3 and 5 have
''' names, while 2 and 4 have none here, so a state cannot be derived by counting up.
''' </summary>
Public Class TCDREPVNState
    Public Const cBrandVersionFailed As Short = 0
    Public Const cBrandVersionCompleet As Short = 1
    Public Const cBrandVersionPublishReady As Short = 3
    Public Const cBrandVersionLocked As Short = 5
End Class
''' <summary>
''' Three state sets share the values 1, 5 and 6. A comparison therefore only means something
''' against the set that belongs to the record being tested.
''' </summary>
Public Class TCDLyAPFCOVState
    Public Const cOpen As Short = 1
    Public Const cClosed As Short = 5
    Public Const cClosedManualy As Short = 6
End Class
''' <summary>
''' Same numbers as TCDLyAPFCOVState, declared separately, so each set can be changed without
''' touching the others.
''' </summary>
Public Class TCDLyAPFODTState
    Public Const cOpen As Short = 1
    Public Const cClosed As Short = 5
    Public Const cClosedManualy As Short = 6
End Class
''' <summary>
''' Third copy of the open, closed and manually closed numbering; 2 to 4 have no name in any of the
''' three sets.
''' </summary>
Public Class TCDLyAPFOOVState
    Public Const cOpen As Short = 1
    Public Const cClosed As Short = 5
    Public Const cClosedManualy As Short = 6
End Class
End Namespace
