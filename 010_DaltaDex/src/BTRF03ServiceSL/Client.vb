Imports LyREL00T
Imports LyScdN_PELRILIO
Imports Thrift
Imports Thrift.Protocol
Imports BTRF03ServiceSL.TYPES
Imports MelbeMex_18D6E5FF_659F_4F86_94AC_4D36D3615FF2.STRUCT
Imports NorriNix.STRUCT.TYPES

Namespace Global.BTRF03ServiceSL

    ''' <summary>
    ''' Synchronous Thrift client of the central service (the generated client is not in the code
    ''' base; written from its callers). Each call is one message: "name_args" out, "name_result"
    ''' with field 0 back, or a TApplicationException the server raised.
    ''' </summary>
    Public Class Client
        Implements IDisposable

        ''' <summary>
        ''' Every call shares this one protocol. The client never opens its transport, so the caller
        ''' must open it before the first call; Dispose closes it.
        ''' </summary>
        Private ReadOnly mTProtocol As TProtocol
        ''' <summary>
        ''' mSeqId starts at 0, so the first call sends 1, the second sends 2, and so on. Unless
        ''' integer overflow checks are turned off, incrementing past Int32.MaxValue throws an
        ''' OverflowException.
        ''' </summary>
        Private mSeqId As Int32

        ''' <summary>
        ''' The constructor only stores the protocol and sends nothing.
        ''' </summary>
        Public Sub New(ByVal pTProtocol As TProtocol)
            mTProtocol = pTProtocol
        End Sub

        ''' <summary>
        ''' CallService writes one request and then blocks reading its reply on the same protocol.
        ''' Calls must therefore run one at a time: two threads sharing a client could interleave
        ''' their writes and read each other's replies.
        ''' </summary>
        Private Function CallService(Of T)(ByVal pName As String, ByVal ParamArray pArgs() As Object) As T
            Dim lResult As Object

            mSeqId += 1
            mTProtocol.WriteMessageBegin(New TMessage(pName, TMessageType.Call, mSeqId))
            ' The arguments are written in the order the wrapper passes them, so reordering a
            ' wrapper's arguments changes what the server receives.
            TStructCodec.WriteArgs(mTProtocol, pName, pArgs)
            mTProtocol.WriteMessageEnd()
            ' The flush sends the buffered request. Without it a buffering transport may hold the
            ' request, and ReadMessageBegin would wait for a reply that never comes.
            mTProtocol.Transport.Flush()

            Dim lTMessage As TMessage = mTProtocol.ReadMessageBegin()
            If lTMessage.Type = TMessageType.Exception Then
                ' The exception body and the message end are read before throwing, so the next
                ' call starts at a message boundary instead of reading leftover bytes.
                Dim lTApplicationException As TApplicationException = TApplicationException.Read(mTProtocol)
                mTProtocol.ReadMessageEnd()
                Throw lTApplicationException
            End If
            lResult = TStructCodec.ReadResult(mTProtocol, GetType(T))
            mTProtocol.ReadMessageEnd()
            ' A Nothing result becomes a MISSING_RESULT exception. This means no wrapper ever
            ' returns Nothing, and a String result is never Nothing.
            If lResult Is Nothing Then
                Throw New TApplicationException(TApplicationException.MISSING_RESULT, pName & " failed: unknown result")
            End If
            ' CType unboxes value results. For example, an Int64 result of 0 comes back boxed
            ' rather than as Nothing, so 0 is returned as a valid answer. A result of another type
            ' throws an InvalidCastException.
            Return CType(lResult, T)
        End Function

        ''' <summary>
        ''' Each wrapper sends its own name as the message name, and the server matches on that
        ''' string. Renaming a method must leave the string unchanged.
        ''' </summary>
        Public Function GetRELCompaByRelUid(ByVal pRELUid As String, ByVal pRELPointer As String) As TRELCOMPAStruct
            Return CallService(Of TRELCOMPAStruct)("GetRELCompaByRelUid", pRELUid, pRELPointer)
        End Function

        Public Function GetChildrenByRelPointer(ByVal pRELUid As String, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64) As TRELRelationInfoStructColl
            Return CallService(Of TRELRelationInfoStructColl)("GetChildrenByRelPointer", pRELUid, pPointerTable, pPointerCd, pPointerId)
        End Function

        ''' <summary>
        ''' The rights come back as a list of Int16 values, in the order the server sends them.
        ''' </summary>
        Public Function REL00_GetWiuseRightsByRELUID_V0(ByVal pRELUid As String, ByVal pRELPointer As String) As List(Of Int16)
            Return CallService(Of List(Of Int16))("REL00_GetWiuseRightsByRELUID_V0", pRELUid, pRELPointer)
        End Function

        Public Function GetWiuseCategoryIdByRELPointer(ByVal pRELUid As String, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64) As Int64
            Return CallService(Of Int64)("GetWiuseCategoryIdByRELPointer", pRELUid, pPointerTable, pPointerCd, pPointerId)
        End Function

        Public Function GetWiuseBrandCollByRELPointer(ByVal pRELUid As String, ByVal pRELPointer As String) As TARTTRANSStructColl
            Return CallService(Of TARTTRANSStructColl)("GetWiuseBrandCollByRELPointer", pRELUid, pRELPointer)
        End Function

        Public Function GetARTTransCollByType(ByVal pRELUid As String, ByVal pType As String) As TARTTRANSStructColl
            Return CallService(Of TARTTRANSStructColl)("GetARTTransCollByType", pRELUid, pType)
        End Function

        ''' <summary>
        ''' pStartDate and pEndDate are passed on as Double values unchanged. This client does no
        ''' date conversion.
        ''' </summary>
        Public Function GetDocsByPointerAndPeriod(ByVal pRELUid As String, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64, ByVal pStartDate As Double, ByVal pEndDate As Double) As TRELDOCARCollStruct
            Return CallService(Of TRELDOCARCollStruct)("GetDocsByPointerAndPeriod", pRELUid, pPointerTable, pPointerCd, pPointerId, pStartDate, pEndDate)
        End Function

        Public Function GetDocumentByDocGUID(ByVal pRELUid As String, ByVal pDocGUID As String) As TRELDOCARStructExt
            Return CallService(Of TRELDOCARStructExt)("GetDocumentByDocGUID", pRELUid, pDocGUID)
        End Function

        Public Function GetImageFromUri(ByVal pRELUid As String, ByVal pUri As String) As BriteVex.STRUCT.TYPES.TImageStruct
            Return CallService(Of BriteVex.STRUCT.TYPES.TImageStruct)("GetImageFromUri", pRELUid, pUri)
        End Function

        Public Function ART02_RegistrateSearchByVIN(ByVal pRELUid As String, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64, ByVal pVIN As String, ByVal pTARTSearchPlatform As Int32) As WellaVan.STRUCT.TGLBReturnStruct
            Return CallService(Of WellaVan.STRUCT.TGLBReturnStruct)("ART02_RegistrateSearchByVIN", pRELUid, pPointerTable, pPointerCd, pPointerId, pVIN, pTARTSearchPlatform)
        End Function

        ''' <summary>
        ''' Nine arguments are sent positionally. Both Boolean flags and the two text values keep
        ''' their places, so swapping pText1 and pText2 at a call site swaps what the server
        ''' receives.
        ''' </summary>
        Public Function INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2(ByVal pRELUid As String, ByVal pArticleCategoryId As Int64, ByVal pSalesCategoryId As Int64, ByVal pCurrencyCd As String, ByVal pIncludeAlternatives As Boolean, ByVal pIsRenleTorOrder As Boolean, ByVal pText1 As String, ByVal pText2 As String, ByVal pTINVArticlePriceInfoCollStruct As TINVArticlePriceInfoCollStruct) As TINVArticlePriceInfoCollStruct
            Return CallService(Of TINVArticlePriceInfoCollStruct)("INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2", pRELUid, pArticleCategoryId, pSalesCategoryId, pCurrencyCd, pIncludeAlternatives, pIsRenleTorOrder, pText1, pText2, pTINVArticlePriceInfoCollStruct)
        End Function

        Public Function INV00_GetPricelistEnpointCollByRELUid_V0(ByVal pRELUid As String) As TINVPricelistEndpointCollStruct
            Return CallService(Of TINVPricelistEndpointCollStruct)("INV00_GetPricelistEnpointCollByRELUid_V0", pRELUid)
        End Function

        Public Function INV00_GetCustomerCurrencyByRELUid_V0(ByVal pRELUid As String) As String
            Return CallService(Of String)("INV00_GetCustomerCurrencyByRELUid_V0", pRELUid)
        End Function

        ''' <summary>
        ''' The latest price list of each brand an endpoint serves (PriceListsSLA).
        ''' </summary>
        Public Function INV00_GetLatestPricelistVersion_V1(ByVal pRELUid As String, ByVal pBrands As List(Of String)) As List(Of TINVPriceListStruct)
            Return CallService(Of List(Of TINVPriceListStruct))("INV00_GetLatestPricelistVersion_V1", pRELUid, pBrands)
        End Function

        ''' <summary>
        ''' One part of a price-list zip (PriceListsSLA).
        ''' </summary>
        Public Function INV00_GetPriceListZipPart_V0(ByVal pRELUid As String, ByVal pBrand As String, ByVal pVersion As String, ByVal pPartIdx As Int64) As TINVPriceListStruct
            ' Each call fetches one part, selected by pPartIdx, so fetching a whole zip takes one
            ' call per part.
            Return CallService(Of TINVPriceListStruct)("INV00_GetPriceListZipPart_V0", pRELUid, pBrand, pVersion, pPartIdx)
        End Function

        Public Function WMS01_GetStockInformationByArticleName_V3(ByVal pRELUid As String, ByVal pArticleName As String) As TWMSStockInformationStruct_V2
            Return CallService(Of TWMSStockInformationStruct_V2)("WMS01_GetStockInformationByArticleName_V3", pRELUid, pArticleName)
        End Function

        Public Function EIF00_RequestStockByArticleName_V0(ByVal pRELUid As String, ByVal pArticleNames As List(Of String)) As WellaVan.STRUCT.TGLBReturnStruct
            Return CallService(Of WellaVan.STRUCT.TGLBReturnStruct)("EIF00_RequestStockByArticleName_V0", pRELUid, pArticleNames)
        End Function

        Public Function EIF00_GetStockResultByRequestUid_V0(ByVal pRELUid As String, ByVal pStockRequestUid As String, ByVal pIncludeStockInfo As Boolean) As TEIFStockResultStruct
            Return CallService(Of TEIFStockResultStruct)("EIF00_GetStockResultByRequestUid_V0", pRELUid, pStockRequestUid, pIncludeStockInfo)
        End Function

        ''' <summary>
        ''' The order struct is sent and a struct of the same type comes back, separate from the one
        ''' passed in.
        ''' </summary>
        Public Function ORD00_SendOrder_V4(ByVal pRELUid As String, ByVal pTORD_ExternalOrdersStruct_V4 As TORD_ExternalOrdersStruct_V4) As TORD_ExternalOrdersStruct_V4
            Return CallService(Of TORD_ExternalOrdersStruct_V4)("ORD00_SendOrder_V4", pRELUid, pTORD_ExternalOrdersStruct_V4)
        End Function

        Public Function ORD00_GetOrdersByCustomerAndDateTimeRange_V2(ByVal pRELUid As String, ByVal pStartDate As Double, ByVal pEndDate As Double) As TORDORDERCollStruct
            Return CallService(Of TORDORDERCollStruct)("ORD00_GetOrdersByCustomerAndDateTimeRange_V2", pRELUid, pStartDate, pEndDate)
        End Function

        Public Function ORD00_GetOrdersByTPRPPRPVAStruct(ByVal pRELUid As String, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64, ByVal pTPRPPRPVAStruct As NorvaTo.STRUCT.TPRPPRPVAStruct) As TORDORDERCollStruct
            Return CallService(Of TORDORDERCollStruct)("ORD00_GetOrdersByTPRPPRPVAStruct", pRELUid, pPointerTable, pPointerCd, pPointerId, pTPRPPRPVAStruct)
        End Function

        Public Function ORD00_GetOrdersByCustomerAndArticleName(ByVal pRELUid As String, ByVal pPointerTable As String, ByVal pPointerCd As String, ByVal pPointerId As Int64, ByVal pArticleName As String) As TORDORDERCollStruct
            Return CallService(Of TORDORDERCollStruct)("ORD00_GetOrdersByCustomerAndArticleName", pRELUid, pPointerTable, pPointerCd, pPointerId, pArticleName)
        End Function

        Public Function ORD00_GetCompleteOrderAndDetailInformation(ByVal pRELUid As String, ByVal pSalesCategoryId As Int64, ByVal pOrderId As Int64) As TORDORDERInfoStructExt
            Return CallService(Of TORDORDERInfoStructExt)("ORD00_GetCompleteOrderAndDetailInformation", pRELUid, pSalesCategoryId, pOrderId)
        End Function

        Public Function ORD00_GetOrderLineStatusForCustomer(ByVal pRELUid As String, ByVal pSalesCategoryId As Int64, ByVal pOrderId As Int64, ByVal pOrderLineId As Int64) As TORDORDEDCustomerStatusStruct
            Return CallService(Of TORDORDEDCustomerStatusStruct)("ORD00_GetOrderLineStatusForCustomer", pRELUid, pSalesCategoryId, pOrderId, pOrderLineId)
        End Function

        ''' <summary>
        ''' The device name and Windows user name are sent exactly as the caller gives them.
        ''' </summary>
        Public Function RequestLicense(ByVal pRELUid As String, ByVal pMajorVersion As String, ByVal pCountryCode As String, ByVal pVATNumber As String, ByVal pDeviceName As String, ByVal pWindowsUsername As String, ByVal pRequestCode As String) As TORD_LicenseRequestStruct
            Return CallService(Of TORD_LicenseRequestStruct)("RequestLicense", pRELUid, pMajorVersion, pCountryCode, pVATNumber, pDeviceName, pWindowsUsername, pRequestCode)
        End Function

        Public Function WIU00_SetCurrentWiuseVersionForRELCompa(ByVal pRELUid As String, ByVal pVersion As String) As WellaVan.STRUCT.TGLBReturnStruct
            Return CallService(Of WellaVan.STRUCT.TGLBReturnStruct)("WIU00_SetCurrentWiuseVersionForRELCompa", pRELUid, pVersion)
        End Function

        ''' <summary>
        ''' The newest program version, its installer name and first part (PriceListsSLA).
        ''' </summary>
        Public Function WIU00_GetWiuseVersion_V0(ByVal pRELUid As String, ByVal pHaveVersion As String) As TWiuseVersionStruct
            Return CallService(Of TWiuseVersionStruct)("WIU00_GetWiuseVersion_V0", pRELUid, pHaveVersion)
        End Function

        ''' <summary>
        ''' One part of the installer (PriceListsSLA).
        ''' </summary>
        Public Function WIU00_GetWiuseVersionPart_V0(ByVal pRELUid As String, ByVal pFileName As String, ByVal pPartIdx As Int64) As TFileCopyStruct
            ' Each call returns one installer part for pFileName at pPartIdx, so a full installer
            ' takes one call per part.
            Return CallService(Of TFileCopyStruct)("WIU00_GetWiuseVersionPart_V0", pRELUid, pFileName, pPartIdx)
        End Function

        Public Function WIU00_GetNews(ByVal pRELUid As String, ByVal pLanguage As String) As String
            Return CallService(Of String)("WIU00_GetNews", pRELUid, pLanguage)
        End Function

        Public Function WIU00_GetFtpPathForOrderImages(ByVal pRELUid As String) As String
            Return CallService(Of String)("WIU00_GetFtpPathForOrderImages", pRELUid)
        End Function

        Public Function WIU00_GetBatteriesWebPageSource_V1(ByVal pRELUid As String, ByVal pLanguage As String) As String
            Return CallService(Of String)("WIU00_GetBatteriesWebPageSource_V1", pRELUid, pLanguage)
        End Function

        ''' <summary>
        ''' Dispose closes the transport, so any later call on this client writes to a closed
        ''' transport.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            mTProtocol.Transport.Close()
        End Sub

    End Class

End Namespace
