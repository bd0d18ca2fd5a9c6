' Stand-in: the service calls of the central price/order server (see TStandInServer.vb). It keeps
' companies, prices, sent orders and stock requests in memory, serves price-list zips, installers,
' documents, images and battery pages from its data folder, and refuses every licence request, as
' a licence server's stand-in must.
Imports System.IO
Imports BTRF03ServiceSL.TYPES
Imports LyScdN_PELRILIO
Imports MelbeMex_18D6E5FF_659F_4F86_94AC_4D36D3615FF2.STRUCT
Imports NorriNix.STRUCT.TYPES
Imports WellaVan.STRUCT

Namespace Global.PriceServer

    ''' <summary>
    ''' What the server knows (read from data.xml): the companies, the discount of each sales
    ''' category, the price table and the passwords of the price lists.
    ''' </summary>
    Public Class TServerData
        Public Property Companies As New List(Of TCompanyData)
        Public Property Categories As New List(Of TCategoryEntry)
        Public Property Prices As New List(Of TPriceEntry)
        Public Property PriceLists As New List(Of TPriceListEntry)
    End Class

    ''' <summary>
    ''' One company and what is known of it; its documents' bytes are the files
    ''' Documents\DOCGUID.FILETYPE of the data folder.
    ''' </summary>
    Public Class TCompanyData
        Public Property Company As TRELCOMPAStruct
        Public Property Rights As New List(Of Int16)
        Public Property CategoryId As Int64
        Public Property Currency As String = String.Empty
        Public Property News As String = String.Empty
        Public Property FtpPathForOrderImages As String = String.Empty
        Public Property Brands As New List(Of LyREL00T.TARTTRANSStruct)
        Public Property ARTTrans As New List(Of LyREL00T.TARTTRANSStruct)
        Public Property Children As New List(Of TRELRelationInfoStruct)
        Public Property Documents As New List(Of TRELDOCARStruct)
        Public Property Stock As New List(Of TStockEntry)
    End Class

    Public Class TStockEntry
        Public Property ArticleName As String
        Public Property Stock As TWMSStockInformationStruct_V2
        Public Property SupplierStock As Double
    End Class

    ''' <summary>
    ''' Discount in percent off the gross price for the companies of a sales category.
    ''' </summary>
    Public Class TCategoryEntry
        Public Property CategoryId As Int64
        Public Property Discount As Decimal
    End Class

    Public Class TPriceEntry
        Public Property ArticleName As String
        Public Property Description1 As String = String.Empty
        Public Property Description2 As String = String.Empty
        Public Property Description3 As String = String.Empty
        Public Property GrossPrice As Decimal
        Public Property ScrapValue As Decimal
        Public Property MinimumOrderQuantity As Decimal = 1D
        Public Property Multiply As Boolean
        Public Property Alternatives As New List(Of String)
    End Class

    Public Class TPriceListEntry
        Public Property Brand As String
        Public Property Version As String
        Public Property Password As String = String.Empty
    End Class

    Public Class TServiceHandler

        Private ReadOnly mPrefix As String
        Private ReadOnly mDataFolder As String
        Private ReadOnly mPartSize As Int32
        Private ReadOnly mOrders As New List(Of Tuple(Of String, Date, TORD_ExternalOrdersStruct_V4))
        Private ReadOnly mStockRequests As New Dictionary(Of String, Tuple(Of String, List(Of String)))
        Private ReadOnly mVINSearches As New List(Of Tuple(Of String, String, Int32))

        Public Property Data As New TServerData

        Public Sub New(ByVal pPrefix As String, ByVal pDataFolder As String, ByVal pPartSize As Int32)
            mPrefix = pPrefix
            mDataFolder = pDataFolder
            mPartSize = pPartSize
        End Sub

        Private Shared Function Answer(ByVal pReturnCode As Int16, ByVal pMessage As String) As TGLBReturnStruct
            Return New TGLBReturnStruct With {.ReturnCode = pReturnCode, .Message = pMessage}
        End Function

        ''' <summary>
        ''' The calls carry "RELUid|flag|..." where the client adds flags.
        ''' </summary>
        Private Shared Function RELUidOf(ByVal pKey As String) As String
            Return pKey.Split("|"c)(0)
        End Function

        ''' <summary>
        ''' The company a call is for, Nothing for an unknown RELUid.
        ''' </summary>
        Private Function CompanyOf(ByVal pKey As String) As TCompanyData
            Return Data.Companies.FirstOrDefault(Function(lItem) lItem.Company.FldRELUid = RELUidOf(pKey))
        End Function

        ''' <summary>
        ''' The company of a call whose answer has no return code: an unknown one is the call's
        ''' exception.
        ''' </summary>
        Private Function KnownCompanyOf(ByVal pKey As String) As TCompanyData
            Dim lTCompanyData As TCompanyData = CompanyOf(pKey)
            If lTCompanyData Is Nothing Then Throw New ArgumentException("Unknown RELUid " & RELUidOf(pKey))
            Return lTCompanyData
        End Function

        ''' <summary>
        ''' The server holds only the company's own relations: the company's pointer is the only
        ''' one with children or documents.
        ''' </summary>
        Private Shared Function IsCompanyPointer(ByVal pTCompanyData As TCompanyData, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64) As Boolean
            Return pPointerTable = "RELCOMPA" AndAlso pPointerCd = "CompaId" AndAlso pPointerId = pTCompanyData.Company.FldId
        End Function

        ''' <summary>
        ''' The discount of the company's sales category.
        ''' </summary>
        Private Function DiscountOf(ByVal pTCompanyData As TCompanyData) As Decimal
            Return Data.Categories.Where(Function(lItem) lItem.CategoryId = pTCompanyData.CategoryId).Select(Function(lItem) lItem.Discount).FirstOrDefault
        End Function

        Public Function GetRELCompaByRelUid(ByVal pRELUid As String, ByVal pRELPointer As String) As TRELCOMPAStruct
            Dim lTCompanyData As TCompanyData = CompanyOf(pRELUid)
            If lTCompanyData Is Nothing Then Return New TRELCOMPAStruct With {.TGLBReturn = Answer(1, "Unknown RELUid " & pRELUid)}
            lTCompanyData.Company.TGLBReturn = Answer(0, String.Empty)
            Return lTCompanyData.Company
        End Function

        Public Function REL00_GetWiuseRightsByRELUID_V0(ByVal pRELUid As String, ByVal pRELPointer As String) As List(Of Int16)
            Return KnownCompanyOf(pRELUid).Rights
        End Function

        Public Function GetWiuseCategoryIdByRELPointer(ByVal pRELUid As String, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64) As Int64
            Return KnownCompanyOf(pRELUid).CategoryId
        End Function

        Public Function INV00_GetCustomerCurrencyByRELUid_V0(ByVal pRELUid As String) As String
            Return KnownCompanyOf(pRELUid).Currency
        End Function

        Private Function TransColl(ByVal pRELUid As String, ByVal pSelect As Func(Of TCompanyData, List(Of LyREL00T.TARTTRANSStruct))) As LyREL00T.TARTTRANSStructColl
            Dim lTCompanyData As TCompanyData = CompanyOf(pRELUid)
            If lTCompanyData Is Nothing Then Return New LyREL00T.TARTTRANSStructColl With {.TGLBReturn = Answer(1, "Unknown RELUid " & pRELUid), .TARTTRANSStructColl_ = New List(Of LyREL00T.TARTTRANSStruct)}
            Return New LyREL00T.TARTTRANSStructColl With {.TGLBReturn = Answer(0, String.Empty), .TARTTRANSStructColl_ = pSelect(lTCompanyData)}
        End Function

        Public Function GetWiuseBrandCollByRELPointer(ByVal pRELUid As String, ByVal pRELPointer As String) As LyREL00T.TARTTRANSStructColl
            Return TransColl(pRELUid, Function(lItem) lItem.Brands)
        End Function

        Public Function GetARTTransCollByType(ByVal pRELUid As String, ByVal pType As String) As LyREL00T.TARTTRANSStructColl
            Return TransColl(pRELUid, Function(lItem) lItem.ARTTrans.Where(Function(lTrans) lTrans.FldType = pType).ToList)
        End Function

        Public Function GetChildrenByRelPointer(ByVal pRELUid As String, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64) As TRELRelationInfoStructColl
            Dim lTCompanyData As TCompanyData = CompanyOf(pRELUid)
            If lTCompanyData Is Nothing Then Return New TRELRelationInfoStructColl With {.TGLBReturn = Answer(1, "Unknown RELUid " & pRELUid), .TRELRelationInfoStructColl_ = New List(Of TRELRelationInfoStruct)}
            Dim lChildren As List(Of TRELRelationInfoStruct) = If(IsCompanyPointer(lTCompanyData, pPointerTable, pPointerCd, pPointerId), lTCompanyData.Children, New List(Of TRELRelationInfoStruct))
            Return New TRELRelationInfoStructColl With {.TGLBReturn = Answer(0, String.Empty), .TRELRelationInfoStructColl_ = lChildren}
        End Function

        Public Function GetDocsByPointerAndPeriod(ByVal pRELUid As String, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64, ByVal pStartDate As Double, ByVal pEndDate As Double) As TRELDOCARCollStruct
            Dim lTCompanyData As TCompanyData = CompanyOf(pRELUid)
            If lTCompanyData Is Nothing Then Return New TRELDOCARCollStruct With {.TGLBReturn = Answer(1, "Unknown RELUid " & RELUidOf(pRELUid)), .TRELDOCARStructColl = New List(Of TRELDOCARStruct)}
            Dim lDocuments As IEnumerable(Of TRELDOCARStruct) = lTCompanyData.Documents.Where(Function(lItem) lItem.FldDateTimeDocument >= pStartDate AndAlso lItem.FldDateTimeDocument <= pEndDate)
            If Not IsCompanyPointer(lTCompanyData, pPointerTable, pPointerCd, pPointerId) Then lDocuments = Enumerable.Empty(Of TRELDOCARStruct)
            Return New TRELDOCARCollStruct With {.TGLBReturn = Answer(0, String.Empty), .TRELDOCARStructColl = lDocuments.ToList}
        End Function

        Public Function GetDocumentByDocGUID(ByVal pRELUid As String, ByVal pDocGUID As String) As TRELDOCARStructExt
            Dim lTRELDOCARStruct As TRELDOCARStruct = CompanyOf(pRELUid)?.Documents.FirstOrDefault(Function(lItem) lItem.FldDocGUID = pDocGUID)
            Dim lFile As String = If(lTRELDOCARStruct Is Nothing, String.Empty, Path.Combine(mDataFolder, "Documents", lTRELDOCARStruct.FldDocGUID & "." & lTRELDOCARStruct.FldFileType))
            If Not File.Exists(lFile) Then Return New TRELDOCARStructExt With {.TRELDOCARStruct = New TRELDOCARStruct With {.TGLBReturn = Answer(1, "Unknown document " & pDocGUID)}}
            lTRELDOCARStruct.TGLBReturn = Answer(0, String.Empty)
            Return New TRELDOCARStructExt With {.TRELDOCARStruct = lTRELDOCARStruct, .Document = File.ReadAllBytes(lFile)}
        End Function

        ''' <summary>
        ''' An image is the file Images\NAME of the data folder, NAME the last part of its address.
        ''' </summary>
        Public Function GetImageFromUri(ByVal pRELUid As String, ByVal pUri As String) As BriteVex.STRUCT.TYPES.TImageStruct
            Dim lFile As String = Path.Combine(mDataFolder, "Images", Path.GetFileName(New Uri(pUri).LocalPath))
            If CompanyOf(pRELUid) Is Nothing OrElse Not File.Exists(lFile) Then Return New BriteVex.STRUCT.TYPES.TImageStruct With {.TGLBReturnStruct = Answer(1, "No image " & pUri), .RequestUri = pUri}
            Return New BriteVex.STRUCT.TYPES.TImageStruct With {.TGLBReturnStruct = Answer(0, String.Empty), .RequestUri = pUri, .Image = File.ReadAllBytes(lFile)}
        End Function

        Public Function ART02_RegistrateSearchByVIN(ByVal pRELUid As String, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64, ByVal pVIN As String, ByVal pTARTSearchPlatform As Int32) As TGLBReturnStruct
            If CompanyOf(pRELUid) Is Nothing Then Return Answer(1, "Unknown RELUid " & pRELUid)
            mVINSearches.Add(Tuple.Create(RELUidOf(pRELUid), pVIN, pTARTSearchPlatform))
            Return Answer(0, String.Empty)
        End Function

        ''' <summary>
        ''' The price of one article for a discount: gross from the price table, net the gross less
        ''' the discount. An unknown article has no name, as the callers read it.
        ''' </summary>
        Private Function Price(Of T As Structure)(ByVal pArticleName As String, ByVal pDiscount As Decimal) As T
            ' Both price structures have these members: they are set by name on the boxed value.
            Dim lPrice As Object = New T
            Dim lTPriceEntry As TPriceEntry = Data.Prices.FirstOrDefault(Function(lItem) lItem.ArticleName = pArticleName)
            lPrice.flxArticleName = pArticleName
            If lTPriceEntry Is Nothing Then
                lPrice.flxTGLBReturn = Answer(1, "Unknown article " & pArticleName)
                lPrice.flxTARTARTICStruct_V1 = New BriteVex.STRUCT.TARTARTICStruct_V1 With {.fldName = String.Empty, .fldDescription1 = String.Empty, .fldDescription2 = String.Empty, .fldDescription3 = String.Empty}
                Return CType(lPrice, T)
            End If
            lPrice.flxTGLBReturn = Answer(0, String.Empty)
            lPrice.flxTARTARTICStruct_V1 = New BriteVex.STRUCT.TARTARTICStruct_V1 With {.fldName = lTPriceEntry.ArticleName, .fldDescription1 = lTPriceEntry.Description1, .fldDescription2 = lTPriceEntry.Description2, .fldDescription3 = lTPriceEntry.Description3}
            lPrice.flxGrossPrice = lTPriceEntry.GrossPrice
            lPrice.flxDiscount = pDiscount
            lPrice.flxCalculatedPrice = Math.Round(lTPriceEntry.GrossPrice * (100D - pDiscount) / 100D, 2)
            lPrice.flxScrapValue = lTPriceEntry.ScrapValue
            lPrice.flxMinimumOrderQuantity = lTPriceEntry.MinimumOrderQuantity
            lPrice.flxMultiply = lTPriceEntry.Multiply
            lPrice.flxIsCalculated = True
            Return CType(lPrice, T)
        End Function

        ''' <summary>
        ''' Prices the articles asked for the company's sales category, each with the alternatives
        ''' asked and, when asked for, the alternatives the price table gives it.
        ''' </summary>
        Public Function INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2(ByVal pRELUid As String, ByVal pArticleCategoryId As Int64, ByVal pSalesCategoryId As Int64, ByVal pCurrencyCd As String, ByVal pIncludeAlternatives As Boolean, ByVal pIsRenleTorOrder As Boolean, ByVal pText1 As String, ByVal pText2 As String, ByVal pTINVArticlePriceInfoCollStruct As TINVArticlePriceInfoCollStruct) As TINVArticlePriceInfoCollStruct
            Dim lTCompanyData As TCompanyData = CompanyOf(pRELUid)
            Dim lResult As New TINVArticlePriceInfoCollStruct(True)
            If lTCompanyData Is Nothing Then
                lResult.flxTGLBReturn = Answer(1, "Unknown RELUid " & pRELUid)
                Return lResult
            End If
            Dim lDiscount As Decimal = DiscountOf(lTCompanyData)
            For Each lAsked As TINVArticlePriceInfoStruct In If(pTINVArticlePriceInfoCollStruct.flxTINVArticlePriceInfoStructColl, New List(Of TINVArticlePriceInfoStruct))
                Dim lAlternatives As New List(Of String)
                If lAsked.flxTINVArticlePriceInfoAlternativesStructColl IsNot Nothing Then lAlternatives.AddRange(lAsked.flxTINVArticlePriceInfoAlternativesStructColl.Select(Function(lItem) lItem.flxArticleName))
                If pIncludeAlternatives Then lAlternatives.AddRange(Data.Prices.Where(Function(lItem) lItem.ArticleName = lAsked.flxArticleName).SelectMany(Function(lItem) lItem.Alternatives))
                Dim lTINVArticlePriceInfoStruct As TINVArticlePriceInfoStruct = Price(Of TINVArticlePriceInfoStruct)(lAsked.flxArticleName, lDiscount)
                lTINVArticlePriceInfoStruct.flxTINVArticlePriceInfoAlternativesStructColl = lAlternatives.Distinct.Select(Function(lName) Price(Of TINVArticlePriceInfoCollItemStruct)(lName, lDiscount)).ToList
                lResult.flxTINVArticlePriceInfoStructColl.Add(lTINVArticlePriceInfoStruct)
            Next
            Return lResult
        End Function

        Public Function WIU00_GetNews(ByVal pRELUid As String, ByVal pLanguage As String) As String
            Return KnownCompanyOf(pRELUid).News
        End Function

        Public Function WIU00_GetFtpPathForOrderImages(ByVal pRELUid As String) As String
            Return KnownCompanyOf(pRELUid).FtpPathForOrderImages
        End Function

        ''' <summary>
        ''' The battery page of a language is the file Batteries\LANGUAGE.html of the data folder.
        ''' </summary>
        Public Function WIU00_GetBatteriesWebPageSource_V1(ByVal pRELUid As String, ByVal pLanguage As String) As String
            ' An unknown company gets the call's exception.
            KnownCompanyOf(pRELUid)
            Return File.ReadAllText(Path.Combine(mDataFolder, "Batteries", Path.GetFileName(pLanguage) & ".html"))
        End Function

        Public Function WIU00_SetCurrentWiuseVersionForRELCompa(ByVal pRELUid As String, ByVal pVersion As String) As TGLBReturnStruct
            If CompanyOf(pRELUid) Is Nothing Then Return Answer(1, "Unknown RELUid " & pRELUid)
            Return Answer(0, String.Empty)
        End Function

        Public Function WMS01_GetStockInformationByArticleName_V3(ByVal pRELUid As String, ByVal pArticleName As String) As TWMSStockInformationStruct_V2
            Dim lTStockEntry As TStockEntry = CompanyOf(pRELUid)?.Stock.FirstOrDefault(Function(lItem) lItem.ArticleName = pArticleName)
            If lTStockEntry Is Nothing Then Return New TWMSStockInformationStruct_V2 With {.TGLBReturn = Answer(1, "Unknown RELUid or article " & pArticleName)}
            lTStockEntry.Stock.TGLBReturn = Answer(0, String.Empty)
            Return lTStockEntry.Stock
        End Function

        ''' <summary>
        ''' A request for the suppliers' stock is kept under a new uid, the answer's message.
        ''' </summary>
        Public Function EIF00_RequestStockByArticleName_V0(ByVal pRELUid As String, ByVal pArticleNames As List(Of String)) As TGLBReturnStruct
            If CompanyOf(pRELUid) Is Nothing Then Return Answer(1, "Unknown RELUid " & pRELUid)
            Dim lUid As String = Guid.NewGuid.ToString
            mStockRequests.Add(lUid, Tuple.Create(RELUidOf(pRELUid), If(pArticleNames, New List(Of String))))
            Return Answer(0, lUid)
        End Function

        ''' <summary>
        ''' The suppliers' stock of each article of a request: an article the company has no stock
        ''' entry for ends in error.
        ''' </summary>
        Public Function EIF00_GetStockResultByRequestUid_V0(ByVal pRELUid As String, ByVal pStockRequestUid As String, ByVal pIncludeStockInfo As Boolean) As TEIFStockResultStruct
            Dim lResult As New TEIFStockResultStruct With {.TGLBReturnStruct = Answer(0, String.Empty), .TEIFStockIdentifierStructColl = New List(Of TEIFStockIdentifierStruct)}
            Dim lRequest As Tuple(Of String, List(Of String)) = Nothing
            If Not mStockRequests.TryGetValue(If(pStockRequestUid, String.Empty), lRequest) OrElse lRequest.Item1 <> RELUidOf(pRELUid) Then
                lResult.TGLBReturnStruct = Answer(1, "Unknown stock request " & pStockRequestUid)
                Return lResult
            End If
            For Each lArticleName As String In lRequest.Item2
                Dim lTStockEntry As TStockEntry = CompanyOf(pRELUid).Stock.FirstOrDefault(Function(lItem) lItem.ArticleName = lArticleName)
                Dim lTEIFStockIdentifierStruct As New TEIFStockIdentifierStruct With {.Identifier = lArticleName, .TEIFStockCallState = TEnumIFStockCallState.TenuIFStockCallStateError, .TEIFStockInfoStructColl = New List(Of TEIFStockInfoStruct)}
                If lTStockEntry IsNot Nothing Then
                    lTEIFStockIdentifierStruct.TEIFStockCallState = TEnumIFStockCallState.TenuIFStockCallStateOK
                    If pIncludeStockInfo Then lTEIFStockIdentifierStruct.TEIFStockInfoStructColl.Add(New TEIFStockInfoStruct With {.QuantityInStock = lTStockEntry.SupplierStock})
                End If
                lResult.TEIFStockIdentifierStructColl.Add(lTEIFStockIdentifierStruct)
            Next
            Return lResult
        End Function

        Public Function RequestLicense(ByVal pRELUid As String, ByVal pMajorVersion As String, ByVal pCountryCode As String, ByVal pVATNumber As String, ByVal pDeviceName As String, ByVal pWindowsUsername As String, ByVal pRequestCode As String) As TORD_LicenseRequestStruct
            Return New TORD_LicenseRequestStruct With {.TGLBReturn = Answer(1, "Licence requests are refused by this stand-in server"), .MailAddress = String.Empty}
        End Function

        Public Function ORD00_SendOrder_V4(ByVal pKey As String, ByVal pTORD_ExternalOrdersStruct_V4 As TORD_ExternalOrdersStruct_V4) As TORD_ExternalOrdersStruct_V4
            If CompanyOf(pKey) Is Nothing Then
                pTORD_ExternalOrdersStruct_V4.TGLBReturn = Answer(1, "Unknown RELUid " & RELUidOf(pKey))
                Return pTORD_ExternalOrdersStruct_V4
            End If
            pTORD_ExternalOrdersStruct_V4.TOrderId = mOrders.Count + 1
            pTORD_ExternalOrdersStruct_V4.TGLBReturn = Answer(0, String.Empty)
            mOrders.Add(Tuple.Create(RELUidOf(pKey), Date.Now, pTORD_ExternalOrdersStruct_V4))
            Return pTORD_ExternalOrdersStruct_V4
        End Function

        Private Function OrderColl(ByVal pKey As String, ByVal pSelect As Func(Of Tuple(Of String, Date, TORD_ExternalOrdersStruct_V4), Boolean)) As TORDORDERCollStruct
            Dim lTCompanyData As TCompanyData = CompanyOf(pKey)
            If lTCompanyData Is Nothing Then Return New TORDORDERCollStruct With {.TGLBReturn = Answer(1, "Unknown RELUid " & RELUidOf(pKey)), .TORDORDERStructColl = New List(Of TORDORDERStruct)}
            Dim lTORDORDERCollStruct As New TORDORDERCollStruct With {.TGLBReturn = Answer(0, String.Empty), .TORDORDERStructColl = New List(Of TORDORDERStruct)}
            For Each lOrder In mOrders.Where(Function(lItem) lItem.Item1 = RELUidOf(pKey) AndAlso pSelect(lItem))
                lTORDORDERCollStruct.TORDORDERStructColl.Add(New TORDORDERStruct With {.FldOrderId = lOrder.Item3.TOrderId, .FldTag = lOrder.Item3.TExternalOrderHeaderStruct.Tag, .FldCreatedDt = lOrder.Item2.ToOADate,
                    .FldCategoryId = lTCompanyData.CategoryId, .FldCurrencyCd = lTCompanyData.Currency})
            Next
            Return lTORDORDERCollStruct
        End Function

        Public Function ORD00_GetOrdersByCustomerAndDateTimeRange_V2(ByVal pKey As String, ByVal pStartDate As Double, ByVal pEndDate As Double) As TORDORDERCollStruct
            Return OrderColl(pKey, Function(lItem) lItem.Item2.ToOADate >= pStartDate AndAlso lItem.Item2.ToOADate <= pEndDate)
        End Function

        Private Shared Function IsSameValue(ByVal pA As NorvaTo.STRUCT.TPRPPRPVAStruct, ByVal pB As NorvaTo.STRUCT.TPRPPRPVAStruct) As Boolean
            Return pA.fldPRPPR_ID = pB.fldPRPPR_ID AndAlso If(pA.fldValue, New Byte() {}).SequenceEqual(If(pB.fldValue, New Byte() {})) AndAlso
                If(pA.fldLongValue, New Byte() {}).SequenceEqual(If(pB.fldLongValue, New Byte() {}))
        End Function

        ''' <summary>
        ''' The orders that carry the property value asked (same property, same value bytes).
        ''' </summary>
        Public Function ORD00_GetOrdersByTPRPPRPVAStruct(ByVal pKey As String, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64, ByVal pTPRPPRPVAStruct As NorvaTo.STRUCT.TPRPPRPVAStruct) As TORDORDERCollStruct
            Return OrderColl(pKey, Function(lItem) If(lItem.Item3.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl, New NorvaTo.STRUCT.TPRPPRPVAStruct() {}).Any(Function(lValue) IsSameValue(lValue, pTPRPPRPVAStruct)))
        End Function

        Public Function ORD00_GetOrdersByCustomerAndArticleName(ByVal pKey As String, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64, ByVal pArticleName As String) As TORDORDERCollStruct
            Return OrderColl(pKey, Function(lItem) lItem.Item3.TExternalOrderDetailsStructColl.Any(Function(lLine) lLine.ArticleNumber = pArticleName))
        End Function

        Public Function ORD00_GetCompleteOrderAndDetailInformation(ByVal pKey As String, ByVal pSalesCategoryId As Int64, ByVal pOrderId As Int64) As TORDORDERInfoStructExt
            Dim lOrder = mOrders.FirstOrDefault(Function(lItem) lItem.Item1 = RELUidOf(pKey) AndAlso lItem.Item3.TOrderId = pOrderId)
            If lOrder Is Nothing Then Return New TORDORDERInfoStructExt With {.TGLBReturn = Answer(1, "Unknown order " & pOrderId)}
            Dim lTORDORDERInfoStructExt As New TORDORDERInfoStructExt With {.TGLBReturn = Answer(0, String.Empty), .TORDORDEDCollStruct = New List(Of TORDORDEDStructExt)}
            Dim lDiscount As Double = CDbl(DiscountOf(CompanyOf(pKey)))
            For Each lLine As TExternalOrderDetailsStruct_V4 In lOrder.Item3.TExternalOrderDetailsStructColl
                lTORDORDERInfoStructExt.TORDORDEDCollStruct.Add(New TORDORDEDStructExt With {.TORDORDEDStruct = New TORDORDEDStruct With {
                    .FldOrderId = pOrderId, .FldOrderLine = lLine.Position, .FldArticleName = lLine.ArticleNumber,
                    .FldQuantityOrdered = lLine.Quantity, .FldGrossPrice = lLine.EndCustomerGrossPrice, .FldCalcPrice = lLine.CustomerPurchasePrice, .FldDiscount = lDiscount}})
            Next
            Return lTORDORDERInfoStructExt
        End Function

        Public Function ORD00_GetOrderLineStatusForCustomer(ByVal pRELUid As String, ByVal pSalesCategoryId As Int64, ByVal pOrderId As Int64, ByVal pOrderLineId As Int64) As TORDORDEDCustomerStatusStruct
            Dim lLine As TORDORDEDStructExt = ORD00_GetCompleteOrderAndDetailInformation(pRELUid, pSalesCategoryId, pOrderId).TORDORDEDCollStruct?.FirstOrDefault(Function(lItem) lItem.TORDORDEDStruct.FldOrderLine = pOrderLineId)
            If lLine Is Nothing Then Return New TORDORDEDCustomerStatusStruct With {.TGLBReturn = Answer(1, "Unknown order line " & pOrderLineId)}
            ' Nothing is shipped by a stand-in: the whole quantity stays in handling.
            Return New TORDORDEDCustomerStatusStruct With {.TGLBReturn = Answer(0, String.Empty), .TORDORDEDStruct = lLine.TORDORDEDStruct, .QuantityInHandling = lLine.TORDORDEDStruct.FldQuantityOrdered}
        End Function

        Public Function INV00_GetPricelistEnpointCollByRELUid_V0(ByVal pRELUid As String) As TINVPricelistEndpointCollStruct
            If CompanyOf(pRELUid) Is Nothing Then Return New TINVPricelistEndpointCollStruct With {.flxTGLBReturn = Answer(1, "Unknown RELUid " & pRELUid), .flxTINVPricelistEndpointStructColl = {}}
            Dim lTINVPricelistEndpointStruct As New TINVPricelistEndpointStruct With {.flxEndpointId = 1, .flxEndpoint = mPrefix, .flxTGLBReturn = Answer(0, String.Empty)}
            lTINVPricelistEndpointStruct.flxBrandCollObs = PriceListFiles().Select(Function(lFile) lFile.Item1).Distinct.ToArray
            Return New TINVPricelistEndpointCollStruct With {.flxTGLBReturn = Answer(0, String.Empty), .flxTINVPricelistEndpointStructColl = {lTINVPricelistEndpointStruct}}
        End Function

        ''' <summary>
        ''' Price lists are files PriceLists\BRAND_VERSION.zip: (brand, version, path).
        ''' </summary>
        Private Function PriceListFiles() As List(Of Tuple(Of String, String, String))
            Dim lFiles As New List(Of Tuple(Of String, String, String))
            Dim lFolder As String = Path.Combine(mDataFolder, "PriceLists")
            If Directory.Exists(lFolder) Then
                For Each lPath As String In Directory.GetFiles(lFolder, "*_*.zip")
                    Dim lName() As String = Path.GetFileNameWithoutExtension(lPath).Split("_"c)
                    lFiles.Add(Tuple.Create(lName(0), lName(1), lPath))
                Next
            End If
            Return lFiles
        End Function

        Public Function INV00_GetLatestPricelistVersion_V1(ByVal pRELUid As String, ByVal pBrands As List(Of String)) As List(Of TINVPriceListStruct)
            Dim lResult As New List(Of TINVPriceListStruct)
            ' An unknown company gets the call's exception.
            KnownCompanyOf(pRELUid)
            For Each lBrand In PriceListFiles().Where(Function(lFile) pBrands Is Nothing OrElse pBrands.Count = 0 OrElse pBrands.Contains(lFile.Item1)).GroupBy(Function(lFile) lFile.Item1)
                Dim lLatest = lBrand.OrderByDescending(Function(lFile) Val(lFile.Item2)).ThenByDescending(Function(lFile) lFile.Item2).First
                Dim lPassword As String = Data.PriceLists.Where(Function(lItem) lItem.Brand = lLatest.Item1 AndAlso lItem.Version = lLatest.Item2).Select(Function(lItem) lItem.Password).FirstOrDefault
                lResult.Add(New TINVPriceListStruct With {.flxBrand = lLatest.Item1, .flxVersion = lLatest.Item2, .flxPassword = If(lPassword, String.Empty), .flxTGLBReturn = Answer(0, String.Empty)})
            Next
            Return lResult
        End Function

        Public Function INV00_GetPriceListZipPart_V0(ByVal pRELUid As String, ByVal pBrand As String, ByVal pVersion As String, ByVal pPartIdx As Int64) As TINVPriceListStruct
            If CompanyOf(pRELUid) Is Nothing Then Return New TINVPriceListStruct With {.flxTGLBReturn = Answer(1, "Unknown RELUid " & pRELUid)}
            Dim lFile = PriceListFiles().FirstOrDefault(Function(lItem) lItem.Item1 = pBrand AndAlso lItem.Item2 = pVersion)
            If lFile Is Nothing Then Return New TINVPriceListStruct With {.flxTGLBReturn = Answer(1, "Unknown price list " & pBrand & " " & pVersion)}
            Dim lTFileCopyStruct As TFileCopyStruct = FilePart(lFile.Item3, pPartIdx)
            Return New TINVPriceListStruct With {.flxBrand = pBrand, .flxVersion = pVersion, .flxTFileCopyStruct = lTFileCopyStruct, .flxTGLBReturn = lTFileCopyStruct.TGLBReturn}
        End Function

        ''' <summary>
        ''' The newest installer: Versions\VERSION\FILE.
        ''' </summary>
        Public Function WIU00_GetWiuseVersion_V0(ByVal pRELUid As String, ByVal pHaveVersion As String) As TWiuseVersionStruct
            Dim lFolder As String = Path.Combine(mDataFolder, "Versions")
            Dim lNewest As String = If(Directory.Exists(lFolder), Directory.GetDirectories(lFolder).OrderByDescending(Function(lItem) Version.Parse(Path.GetFileName(lItem))).FirstOrDefault, Nothing)
            If lNewest Is Nothing Then Return New TWiuseVersionStruct(New TFileCopyStruct With {.TGLBReturn = Answer(1, "No version")}, Answer(1, "No version"))
            Dim lFile As String = Directory.GetFiles(lNewest).First
            Dim lTFileCopyStruct As TFileCopyStruct = FilePart(lFile, 0)
            Return New TWiuseVersionStruct(lTFileCopyStruct, lTFileCopyStruct.TGLBReturn) With {.VersionNr = Path.GetFileName(lNewest), .DownloadFileName = Path.GetFileName(lFile)}
        End Function

        Public Function WIU00_GetWiuseVersionPart_V0(ByVal pRELUid As String, ByVal pFileName As String, ByVal pPartIdx As Int64) As TFileCopyStruct
            Dim lFolder As String = Path.Combine(mDataFolder, "Versions")
            Dim lFile As String = If(Directory.Exists(lFolder), Directory.GetFiles(lFolder, Path.GetFileName(pFileName), SearchOption.AllDirectories).FirstOrDefault, Nothing)
            If lFile Is Nothing Then Return New TFileCopyStruct With {.TGLBReturn = Answer(1, "Unknown file " & pFileName)}
            Return FilePart(lFile, pPartIdx)
        End Function

        ''' <summary>
        ''' Part pPartIdx of a file cut into parts of the set size.
        ''' </summary>
        Private Function FilePart(ByVal pPath As String, ByVal pPartIdx As Int64) As TFileCopyStruct
            Dim lBytes() As Byte = File.ReadAllBytes(pPath)
            Dim lTotalParts As Int64 = Math.Max(1, (lBytes.LongLength + mPartSize - 1) \ mPartSize)
            If pPartIdx < 0 OrElse pPartIdx >= lTotalParts Then Return New TFileCopyStruct With {.TGLBReturn = Answer(1, "No part " & pPartIdx)}
            Dim lPart() As Byte = lBytes.Skip(CInt(pPartIdx * mPartSize)).Take(mPartSize).ToArray
            Return New TFileCopyStruct(pPartIdx, lTotalParts, lBytes.LongLength, lPart.LongLength, Answer(0, String.Empty)) With {.FilePath = Path.GetFileName(pPath), .PartData = lPart}
        End Function

    End Class

End Namespace
