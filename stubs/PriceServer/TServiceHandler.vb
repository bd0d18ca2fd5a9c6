' Stand-in: the service calls of the central price/order server (see TStandInServer.vb). It keeps
' companies, stock and sent orders in memory, serves price-list zips and installers from its data
' folder in parts, and refuses every licence request, as a licence server's stand-in must.
Imports System.IO
Imports BTRF03ServiceSL.TYPES
Imports LyScdN_PELRILIO
Imports MelbeMex_18D6E5FF_659F_4F86_94AC_4D36D3615FF2.STRUCT
Imports NorriNix.STRUCT.TYPES
Imports WellaVan.STRUCT

Namespace Global.PriceServer

    ''' <summary>
    ''' What the server knows: companies, stock per article, rights, sales category, currency,
    ''' brands and news (read from data.xml).
    ''' </summary>
    Public Class TServerData
        Public Property Companies As New List(Of TRELCOMPAStruct)
        Public Property Stock As New List(Of TStockEntry)
        Public Property Rights As New List(Of Int16)
        Public Property CategoryId As Int64
        Public Property Currency As String = String.Empty
        Public Property Brands As New List(Of LyREL00T.TARTTRANSStruct)
        Public Property News As String = String.Empty
    End Class

    Public Class TStockEntry
        Public Property ArticleName As String
        Public Property Stock As TWMSStockInformationStruct_V2
    End Class

    Public Class TServiceHandler

        Private ReadOnly mPrefix As String
        Private ReadOnly mDataFolder As String
        Private ReadOnly mPartSize As Int32
        Private ReadOnly mOrders As New List(Of Tuple(Of String, Date, TORD_ExternalOrdersStruct_V4))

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

        Public Function GetRELCompaByRelUid(ByVal pRELUid As String, ByVal pRELPointer As String) As TRELCOMPAStruct
            Dim lTRELCOMPAStruct As TRELCOMPAStruct = Data.Companies.FirstOrDefault(Function(lItem) lItem.FldRELUid = pRELUid)
            If lTRELCOMPAStruct Is Nothing Then Return New TRELCOMPAStruct With {.TGLBReturn = Answer(1, "Unknown RELUid " & pRELUid)}
            lTRELCOMPAStruct.TGLBReturn = Answer(0, String.Empty)
            Return lTRELCOMPAStruct
        End Function

        Public Function REL00_GetWiuseRightsByRELUID_V0(ByVal pRELUid As String, ByVal pRELPointer As String) As List(Of Int16)
            Return Data.Rights
        End Function

        Public Function GetWiuseCategoryIdByRELPointer(ByVal pRELUid As String, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64) As Int64
            Return Data.CategoryId
        End Function

        Public Function INV00_GetCustomerCurrencyByRELUid_V0(ByVal pRELUid As String) As String
            Return Data.Currency
        End Function

        Public Function GetWiuseBrandCollByRELPointer(ByVal pRELUid As String, ByVal pRELPointer As String) As LyREL00T.TARTTRANSStructColl
            Return New LyREL00T.TARTTRANSStructColl With {.TGLBReturn = Answer(0, String.Empty), .TARTTRANSStructColl_ = Data.Brands}
        End Function

        Public Function GetChildrenByRelPointer(ByVal pRELUid As String, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64) As TRELRelationInfoStructColl
            Return New TRELRelationInfoStructColl With {.TGLBReturn = Answer(0, String.Empty), .TRELRelationInfoStructColl_ = New List(Of TRELRelationInfoStruct)}
        End Function

        Public Function WIU00_GetNews(ByVal pRELUid As String, ByVal pLanguage As String) As String
            Return Data.News
        End Function

        Public Function WIU00_SetCurrentWiuseVersionForRELCompa(ByVal pRELUid As String, ByVal pVersion As String) As TGLBReturnStruct
            Return Answer(0, String.Empty)
        End Function

        Public Function WMS01_GetStockInformationByArticleName_V3(ByVal pRELUid As String, ByVal pArticleName As String) As TWMSStockInformationStruct_V2
            Dim lTStockEntry As TStockEntry = Data.Stock.FirstOrDefault(Function(lItem) lItem.ArticleName = pArticleName)
            If lTStockEntry Is Nothing Then Return New TWMSStockInformationStruct_V2 With {.TGLBReturn = Answer(1, "Unknown article " & pArticleName)}
            lTStockEntry.Stock.TGLBReturn = Answer(0, String.Empty)
            Return lTStockEntry.Stock
        End Function

        Public Function RequestLicense(ByVal pRELUid As String, ByVal pMajorVersion As String, ByVal pCountryCode As String, ByVal pVATNumber As String, ByVal pDeviceName As String, ByVal pWindowsUsername As String, ByVal pRequestCode As String) As TORD_LicenseRequestStruct
            Return New TORD_LicenseRequestStruct With {.TGLBReturn = Answer(1, "Licence requests are refused by this stand-in server"), .MailAddress = String.Empty}
        End Function

        Public Function ORD00_SendOrder_V4(ByVal pKey As String, ByVal pTORD_ExternalOrdersStruct_V4 As TORD_ExternalOrdersStruct_V4) As TORD_ExternalOrdersStruct_V4
            pTORD_ExternalOrdersStruct_V4.TOrderId = mOrders.Count + 1
            pTORD_ExternalOrdersStruct_V4.TGLBReturn = Answer(0, String.Empty)
            mOrders.Add(Tuple.Create(RELUidOf(pKey), Date.Now, pTORD_ExternalOrdersStruct_V4))
            Return pTORD_ExternalOrdersStruct_V4
        End Function

        Private Function OrderColl(ByVal pKey As String, ByVal pSelect As Func(Of Tuple(Of String, Date, TORD_ExternalOrdersStruct_V4), Boolean)) As TORDORDERCollStruct
            Dim lTORDORDERCollStruct As New TORDORDERCollStruct With {.TGLBReturn = Answer(0, String.Empty), .TORDORDERStructColl = New List(Of TORDORDERStruct)}
            For Each lOrder In mOrders.Where(Function(lItem) lItem.Item1 = RELUidOf(pKey) AndAlso pSelect(lItem))
                lTORDORDERCollStruct.TORDORDERStructColl.Add(New TORDORDERStruct With {.FldOrderId = lOrder.Item3.TOrderId, .FldTag = lOrder.Item3.TExternalOrderHeaderStruct.Tag, .FldCreatedDt = lOrder.Item2.ToOADate})
            Next
            Return lTORDORDERCollStruct
        End Function

        Public Function ORD00_GetOrdersByCustomerAndDateTimeRange_V2(ByVal pKey As String, ByVal pStartDate As Double, ByVal pEndDate As Double) As TORDORDERCollStruct
            Return OrderColl(pKey, Function(lItem) lItem.Item2.ToOADate >= pStartDate AndAlso lItem.Item2.ToOADate <= pEndDate)
        End Function

        Public Function ORD00_GetOrdersByCustomerAndArticleName(ByVal pKey As String, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64, ByVal pArticleName As String) As TORDORDERCollStruct
            Return OrderColl(pKey, Function(lItem) lItem.Item3.TExternalOrderDetailsStructColl.Any(Function(lLine) lLine.ArticleNumber = pArticleName))
        End Function

        Public Function ORD00_GetCompleteOrderAndDetailInformation(ByVal pKey As String, ByVal pSalesCategoryId As Int64, ByVal pOrderId As Int64) As TORDORDERInfoStructExt
            Dim lOrder = mOrders.FirstOrDefault(Function(lItem) lItem.Item1 = RELUidOf(pKey) AndAlso lItem.Item3.TOrderId = pOrderId)
            If lOrder Is Nothing Then Return New TORDORDERInfoStructExt With {.TGLBReturn = Answer(1, "Unknown order " & pOrderId)}
            Dim lTORDORDERInfoStructExt As New TORDORDERInfoStructExt With {.TGLBReturn = Answer(0, String.Empty), .TORDORDEDCollStruct = New List(Of TORDORDEDStructExt)}
            For Each lLine As TExternalOrderDetailsStruct_V4 In lOrder.Item3.TExternalOrderDetailsStructColl
                lTORDORDERInfoStructExt.TORDORDEDCollStruct.Add(New TORDORDEDStructExt With {.TORDORDEDStruct = New TORDORDEDStruct With {
                    .FldOrderId = pOrderId, .FldOrderLine = lLine.Position, .FldArticleName = lLine.ArticleNumber,
                    .FldQuantityOrdered = lLine.Quantity, .FldGrossPrice = lLine.EndCustomerGrossPrice, .FldCalcPrice = lLine.CustomerPurchasePrice}})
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
            For Each lBrand In PriceListFiles().Where(Function(lFile) pBrands Is Nothing OrElse pBrands.Count = 0 OrElse pBrands.Contains(lFile.Item1)).GroupBy(Function(lFile) lFile.Item1)
                Dim lLatest = lBrand.OrderByDescending(Function(lFile) lFile.Item2).First
                lResult.Add(New TINVPriceListStruct With {.flxBrand = lLatest.Item1, .flxVersion = lLatest.Item2, .flxPassword = String.Empty, .flxTGLBReturn = Answer(0, String.Empty)})
            Next
            Return lResult
        End Function

        Public Function INV00_GetPriceListZipPart_V0(ByVal pRELUid As String, ByVal pBrand As String, ByVal pVersion As String, ByVal pPartIdx As Int64) As TINVPriceListStruct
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
