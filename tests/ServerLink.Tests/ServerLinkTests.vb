Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports BTRF03ServiceSL.TYPES
Imports LyScdN_PELRILIO
Imports MelbeMex_18D6E5FF_659F_4F86_94AC_4D36D3615FF2.STRUCT
Imports NorriNix.TYPES
Imports PriceServer
Imports Thrift
Imports Thrift.Protocol
Imports Thrift.Transport
Imports TRF03_PriceComputerWrap
Imports Xunit

''' <summary>
''' The stand-in server on a free port of this machine, parts of 1000 bytes.
''' </summary>
Public Class TServerFixture
    Implements IDisposable

    Public ReadOnly Uri As String
    ''' <summary>
    ''' A new Guid names this folder under the temp path, so each fixture has its own files. Dispose
    ''' removes it with everything the tests wrote.
    ''' </summary>
    Public ReadOnly DataFolder As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString)
    ''' <summary>
    ''' The tests put their companies, prices, categories and stock into Server.Handler.Data before
    ''' calling through a client.
    ''' </summary>
    Public ReadOnly Server As TStandInServer

    Public Sub New()
        ' Port 0 lets the system choose a free port. Its number is read from LocalEndpoint and the
        ' listener is stopped so the server can bind that port.
        Dim lTcpListener As New TcpListener(IPAddress.Loopback, 0)
        lTcpListener.Start()
        Uri = "http://127.0.0.1:" & CType(lTcpListener.LocalEndpoint, IPEndPoint).Port & "/"
        lTcpListener.Stop()
        ' The PriceLists folder has to exist before Start; the price list test writes its zip
        ' files into it.
        Directory.CreateDirectory(Path.Combine(DataFolder, "PriceLists"))
        ' With parts of 1000 bytes, a 2500-byte file travels as parts of 1000, 1000 and 500.
        Server = New TStandInServer(Uri, DataFolder, 1000)
        Server.Start()
    End Sub

    ''' <summary>
    ''' Each call opens its own HTTP transport to Uri behind a binary protocol; tests dispose the
    ''' client with Using once their calls are done.
    ''' </summary>
    Public Function NewClient() As BTRF03ServiceSL.Client
        Dim lTHttpClient As New THttpClient(New Uri(Uri))
        lTHttpClient.Open()
        Return New BTRF03ServiceSL.Client(New TBinaryProtocol(lTHttpClient))
    End Function

    ''' <summary>
    ''' The server is disposed before its data folder is deleted recursively.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Dispose()
        Directory.Delete(DataFolder, True)
    End Sub

End Class

''' <summary>
''' xUnit builds one TServerFixture for all tests of this class and hands it to the constructor. The
''' server's data therefore grows from test to test, and each test uses its own RELUid (REL1, REL-C,
''' REL-O, REL-S, REL-E, REL-P, REL-D, REL-B) and article names.
''' </summary>
Public Class ServerLinkTests
    Implements IClassFixture(Of TServerFixture)

    Private ReadOnly mFixture As TServerFixture

    Public Sub New(ByVal pFixture As TServerFixture)
        mFixture = pFixture
    End Sub

    <Fact>
    Public Sub VersionStructWithItsFileChunkComesBackThroughTBinaryProtocol()
        ' The transport starts empty; after the write, Written holds the bytes that the second
        ' transport feeds to Read.
        Dim lOut As New TMemoryTransport({})
        Dim lTFileCopyStruct As New TFileCopyStruct(2, 3, 2500, 500, New WellaVan.STRUCT.TGLBReturnStruct With {.ReturnCode = 4, .Message = "m"}) With {.PartData = {1, 2, 255}}
        ' The nested TFileCopyStruct carries its own return struct and bytes up to 255, while
        ' DownloadFileName is never set.
        Dim lSent As New TWiuseVersionStruct(lTFileCopyStruct, New WellaVan.STRUCT.TGLBReturnStruct) With {.VersionNr = "6.1.2.3"}
        lSent.Write(New TBinaryProtocol(lOut))

        Dim lBack As New TWiuseVersionStruct
        lBack.Read(New TBinaryProtocol(New TMemoryTransport(lOut.Written)))

        Assert.Equal("6.1.2.3", lBack.VersionNr)
        ' An unset string field stays Nothing after the round trip; it does not turn into an empty
        ' string.
        Assert.Null(lBack.DownloadFileName)
        Assert.Equal(New Byte() {1, 2, 255}, lBack.TFileCopyStruct.PartData)
        Assert.Equal(2500L, lBack.TFileCopyStruct.TotalSize)
        Assert.Equal("m", lBack.TFileCopyStruct.TGLBReturn.Message)
    End Sub

    <Fact>
    Public Sub FileChunkWithoutItsReturnIsRejected()
        Dim lOut As New TMemoryTransport({})
        Dim lTProtocol As New TBinaryProtocol(lOut)
        ' Only fields 2 to 5 are written, each as I64 with value 1, followed by a field stop. No
        ' return struct is written, and Read is expected to fail with INVALID_DATA.
        For lId As Int16 = 2 To 5
            lTProtocol.WriteFieldBegin(New TField("", TType.I64, lId))
            lTProtocol.WriteI64(1)
        Next
        lTProtocol.WriteFieldStop()

        Dim lException = Assert.Throws(Of TProtocolException)(Sub() Call New TFileCopyStruct().Read(New TBinaryProtocol(New TMemoryTransport(lOut.Written))))
        Assert.Equal(TProtocolException.INVALID_DATA, lException.Type)
    End Sub

    <Fact>
    Public Sub PriceListZipIsListedThenDownloadedInPartsAndWrittenWhole()
        ' 2500 bytes from a Random seeded with 7 give the same content on every run and need three
        ' parts of 1000.
        Dim lZip(2499) As Byte
        Call New Random(7).NextBytes(lZip)
        File.WriteAllBytes(Path.Combine(mFixture.DataFolder, "PriceLists", "BOSCH_20261201.zip"), lZip)
        ' A one-byte zip of another version lies beside the registered one. The asserts require
        ' that only version "20261201" is listed and that the download matches the 2500-byte file.
        File.WriteAllBytes(Path.Combine(mFixture.DataFolder, "PriceLists", "BOSCH_9.zip"), {1})
        mFixture.Server.Handler.Data.PriceLists.Add(New TPriceListEntry With {.Brand = "BOSCH", .Version = "20261201", .Password = "k3y"})
        mFixture.Server.Handler.Data.Companies.Add(New TCompanyData With {.Company = New TRELCOMPAStruct With {.FldRELUid = "REL1"}})
        Dim lEndpoints As NorriNix.STRUCT.TYPES.TINVPricelistEndpointCollStruct
        Using lClient = mFixture.NewClient()
            lEndpoints = lClient.INV00_GetPricelistEnpointCollByRELUid_V0("REL1")
        End Using
        ' The endpoint address and brand list of the first returned entry are copied into the type
        ' that PriceListsSLA takes.
        Dim lEndpoint As New TINVPricelistEndpointType With {.flxEndpoint = lEndpoints.flxTINVPricelistEndpointStructColl(0).flxEndpoint,
            .flxBrandCollObs = New ObjectModel.ObservableCollection(Of String)(lEndpoints.flxTINVPricelistEndpointStructColl(0).flxBrandCollObs)}
        Dim lServerLists As New TINVPricelistCollObsType
        Dim lZipPath As String = Path.Combine(mFixture.DataFolder, "BOSCH.zip")

        ' A return of 0 means success, and lServerLists must then hold exactly one entry with the
        ' registered version and password.
        Assert.Equal(0S, New PriceListsSLA().GetLatestPricelistVersion_V1(lEndpoint, "REL1", lServerLists))
        Assert.Equal("20261201", lServerLists.Single.flxVersion)
        Assert.Equal("k3y", lServerLists.Single.flxPassWord)
        ' The file is fetched in parts and written to lZipPath, and the whole file must equal the
        ' bytes written above.
        Assert.Equal(0S, New PriceListsSLA().GetPriceListZip2(lServerLists(0).flxEndpoint, "REL1", lServerLists(0), lZipPath))
        Assert.Equal(lZip, File.ReadAllBytes(lZipPath))
    End Sub

    <Fact>
    Public Sub CompanyIsFetchedByRELUidIntoTheClientsCompany()
        ' The date travels as an OLE Automation double, and FillTypeThrift turns it back into the
        ' Date asserted at the end.
        mFixture.Server.Handler.Data.Companies.Add(New TCompanyData With {.Company = New TRELCOMPAStruct With {.FldId = 12, .FldRELUid = "REL-C", .FldName = "Garage Nord", .FldVatLastValidate = New Date(2026, 3, 1).ToOADate}})
        Dim lTRELCompa As New DaltaDex.EXT.TRELCompaExt

        Using lClient = mFixture.NewClient()
            Dim lTRELCOMPAStruct As TRELCOMPAStruct = lClient.GetRELCompaByRelUid("REL-C", "REL-C")
            Assert.Equal(0S, lTRELCOMPAStruct.TGLBReturn.ReturnCode)
            lTRELCompa.FillTypeThrift(lTRELCOMPAStruct)
        End Using

        Assert.Equal("Garage Nord", lTRELCompa.fldName)
        Assert.Equal(12L, lTRELCompa.fldId)
        Assert.Equal(New Date(2026, 3, 1), lTRELCompa.fldVatLastValidate)
    End Sub

    <Fact>
    Public Sub SentOrderIsReadBackInTheOrderOverview()
        ' Category 4 gives a 10 % discount that must show up on the ordered detail line, together
        ' with the company's currency.
        mFixture.Server.Handler.Data.Companies.Add(New TCompanyData With {.Company = New TRELCOMPAStruct With {.FldRELUid = "REL-O"}, .CategoryId = 4, .Currency = "EUR"})
        mFixture.Server.Handler.Data.Categories.Add(New TCategoryEntry With {.CategoryId = 4, .Discount = 10D})
        Dim lOrder As New TORD_ExternalOrdersStruct_V4 With {
            .TExternalOrderHeaderStruct = New TExternalOrderHeaderStruct_V4 With {.Tag = "CART-9", .OrderDate = Date.Now},
            .TExternalOrderDetailsStructColl = {New TExternalOrderDetailsStruct_V4 With {.Position = 1, .ArticleNumber = "0 986 494 104", .Quantity = 2.5D}}}

        Using lClient = mFixture.NewClient()
            ' The sender is "REL-O|0|0". A company that is not registered, "REL-NONE|0|0", gets
            ' return code 1 instead of 0.
            Dim lSent As TORD_ExternalOrdersStruct_V4 = lClient.ORD00_SendOrder_V4("REL-O|0|0", lOrder)
            Assert.Equal(0S, lSent.TGLBReturn.ReturnCode)
            Assert.Equal(1S, lClient.ORD00_SendOrder_V4("REL-NONE|0|0", lOrder).TGLBReturn.ReturnCode)
            ' The range runs from the start of today to the start of tomorrow as OLE Automation
            ' dates, which takes in the order dated Date.Now.
            Dim lOrders As TORDORDERCollStruct = lClient.ORD00_GetOrdersByCustomerAndDateTimeRange_V2("REL-O|0", Date.Today.ToOADate, Date.Today.AddDays(1).ToOADate)
            ' Single requires exactly one order for REL-O, so no other test may send orders under
            ' that RELUid.
            Dim lListed As TORDORDERStruct = lOrders.TORDORDERStructColl.Single
            Assert.Equal("CART-9", lListed.FldTag)
            Assert.Equal(4L, lListed.FldCategoryId)
            Assert.Equal("EUR", lListed.FldCurrencyCd)
            ' The detail line carries the article number as article name, the quantity 2.5 and the
            ' discount 10 of category 4.
            Dim lInfo As TORDORDERInfoStructExt = lClient.ORD00_GetCompleteOrderAndDetailInformation("REL-O|0", 0, lListed.FldOrderId)
            Assert.Equal("0 986 494 104", lInfo.TORDORDEDCollStruct.Single.TORDORDEDStruct.FldArticleName)
            Assert.Equal(2.5, lInfo.TORDORDEDCollStruct.Single.TORDORDEDStruct.FldQuantityOrdered)
            Assert.Equal(10.0, lInfo.TORDORDEDCollStruct.Single.TORDORDEDStruct.FldDiscount)
        End Using
    End Sub

    <Fact>
    Public Sub StockIsAskedForAnArticle()
        Dim lTCompanyData As New TCompanyData With {.Company = New TRELCOMPAStruct With {.FldRELUid = "REL-S"}}
        lTCompanyData.Stock.Add(New TStockEntry With {.ArticleName = "ART-S", .Stock = New TWMSStockInformationStruct_V2 With {.LocalStock = 3, .CentralStock = 40, .EstimatedDeliveryTime = "24h"}})
        mFixture.Server.Handler.Data.Companies.Add(lTCompanyData)

        Using lClient = mFixture.NewClient()
            ' The stock entry is found by RELUid and article name, and its central stock and
            ' estimated delivery time come back.
            Dim lStock As TWMSStockInformationStruct_V2 = lClient.WMS01_GetStockInformationByArticleName_V3("REL-S", "ART-S")
            Assert.Equal(0S, lStock.TGLBReturn.ReturnCode)
            Assert.Equal(40.0, lStock.CentralStock)
            Assert.Equal("24h", lStock.EstimatedDeliveryTime)
        End Using
    End Sub

    <Fact>
    Public Sub SupplierStockRequestIsAnsweredUnderItsUid()
        Dim lTCompanyData As New TCompanyData With {.Company = New TRELCOMPAStruct With {.FldRELUid = "REL-E"}}
        ' The stock struct is left at its defaults; only SupplierStock is set, and it is what the
        ' request must report.
        lTCompanyData.Stock.Add(New TStockEntry With {.ArticleName = "BO-7", .Stock = New TWMSStockInformationStruct_V2, .SupplierStock = 12})
        mFixture.Server.Handler.Data.Companies.Add(lTCompanyData)

        Using lClient = mFixture.NewClient()
            ' Only BO-7 has a stock entry. The returned Message carries the request Uid, which
            ' Guid.Parse requires to be a Guid string and which ToString passes back in hyphenated
            ' form.
            Dim lRequest As WellaVan.STRUCT.TGLBReturnStruct = lClient.EIF00_RequestStockByArticleName_V0("REL-E", New List(Of String) From {"BO-7", "BO-8"})
            Dim lResult As TEIFStockResultStruct = lClient.EIF00_GetStockResultByRequestUid_V0("REL-E", Guid.Parse(lRequest.Message).ToString, True)
            Assert.Equal(0S, lResult.TGLBReturnStruct.ReturnCode)
            ' Results come back in the order asked: BO-7 with quantity 12 and BO-8, which has no
            ' entry, in the error state.
            Assert.Equal(12.0, lResult.TEIFStockIdentifierStructColl(0).TEIFStockInfoStructColl.Single.QuantityInStock)
            Assert.Equal(TEnumIFStockCallState.TenuIFStockCallStateError, lResult.TEIFStockIdentifierStructColl(1).TEIFStockCallState)
        End Using
    End Sub

    <Fact>
    Public Sub ArticlesArePricedWithTheCompanysCategoryDiscountAndAlternatives()
        ' Category 3 carries a 25 % discount. BO-1 costs 80 gross and names BO-2, at 60 gross, as
        ' its alternative.
        With mFixture.Server.Handler.Data
            .Companies.Add(New TCompanyData With {.Company = New TRELCOMPAStruct With {.FldRELUid = "REL-P"}, .CategoryId = 3})
            .Categories.Add(New TCategoryEntry With {.CategoryId = 3, .Discount = 25D})
            .Prices.Add(New TPriceEntry With {.ArticleName = "BO-1", .GrossPrice = 80D, .Alternatives = New List(Of String) From {"BO-2"}})
            .Prices.Add(New TPriceEntry With {.ArticleName = "BO-2", .GrossPrice = 60D})
        End With
        Dim lAsked As New NorriNix.STRUCT.TYPES.TINVArticlePriceInfoCollStruct(True)
        lAsked.flxTINVArticlePriceInfoStructColl.Add(New NorriNix.STRUCT.TYPES.TINVArticlePriceInfoStruct(True) With {.flxArticleName = "BO-1"})
        ' BO-9 has no price entry.
        lAsked.flxTINVArticlePriceInfoStructColl.Add(New NorriNix.STRUCT.TYPES.TINVArticlePriceInfoStruct(True) With {.flxArticleName = "BO-9"})

        Using lClient = mFixture.NewClient()
            Dim lPrices = lClient.INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2("REL-P", 0, 3, "EUR", True, False, String.Empty, String.Empty, lAsked).flxTINVArticlePriceInfoStructColl
            Assert.Equal("BO-1", lPrices(0).flxTARTARTICStruct_V1.fldName)
            Assert.Equal(80D, lPrices(0).flxGrossPrice)
            Assert.Equal(25D, lPrices(0).flxDiscount)
            ' The gross 80 less 25 % gives 60. The same discount applies to the alternative, so 60
            ' less 25 % gives 45.
            Assert.Equal(60D, lPrices(0).flxCalculatedPrice)
            Assert.Equal(45D, lPrices(0).flxTINVArticlePriceInfoAlternativesStructColl.Single.flxCalculatedPrice)
            ' The unknown article keeps its place in the answer, with an empty article name.
            Assert.Equal(String.Empty, lPrices(1).flxTARTARTICStruct_V1.fldName)
        End Using
    End Sub

    <Fact>
    Public Sub DocumentsOfThePeriodAreListedAndOneIsFetched()
        Dim lTCompanyData As New TCompanyData With {.Company = New TRELCOMPAStruct With {.FldId = 21, .FldRELUid = "REL-D"}}
        ' Of the two documents, only the first falls in the period asked below.
        lTCompanyData.Documents.Add(New TRELDOCARStruct With {.FldDocGUID = "G-MARCH", .FldFileType = "pdf", .FldDateTimeDocument = New Date(2026, 3, 10).ToOADate})
        lTCompanyData.Documents.Add(New TRELDOCARStruct With {.FldDocGUID = "G-MAY", .FldFileType = "pdf", .FldDateTimeDocument = New Date(2026, 5, 10).ToOADate})
        mFixture.Server.Handler.Data.Companies.Add(lTCompanyData)
        Directory.CreateDirectory(Path.Combine(mFixture.DataFolder, "Documents"))
        ' The stored file is named from the GUID and file type of that document, inside the
        ' Documents folder.
        File.WriteAllBytes(Path.Combine(mFixture.DataFolder, "Documents", "G-MARCH.pdf"), {37, 80, 68, 70})
        Dim lTRELDOCAR As New DaltaDex.EXT.TRELDOCARExt

        Using lClient = mFixture.NewClient()
            ' The period runs from the first to the last day of the month as OLE Automation dates,
            ' and Single requires that only one document matches.
            Dim lDocuments As TRELDOCARCollStruct = lClient.GetDocsByPointerAndPeriod("REL-D|0", "RELCOMPA", "CompaId", 21, New Date(2026, 3, 1).ToOADate, New Date(2026, 3, 31).ToOADate)
            lTRELDOCAR.FillType(lDocuments.TRELDOCARStructColl.Single)
            ' The document is fetched by the GUID that FillType read from the listed struct, and
            ' its bytes must equal the stored file.
            Assert.Equal(New Byte() {37, 80, 68, 70}, lClient.GetDocumentByDocGUID("REL-D|0", lTRELDOCAR.fldDocGUID).Document)
        End Using

        Assert.Equal(New Date(2026, 3, 10), lTRELDOCAR.fldDateTimeDocument)
    End Sub

    <Fact>
    Public Sub BrandsOfTheCompanyFillTheProgramsBrandRecords()
        Dim lTCompanyData As New TCompanyData With {.Company = New TRELCOMPAStruct With {.FldRELUid = "REL-B"}}
        lTCompanyData.Brands.Add(New LyREL00T.TARTTRANSStruct With {.FldType = "BRAND", .FldStateCd = 1, .FldCode = "BOSCH", .FldShortCode = "BO", .FldIntCompCode = "B01", .FldIsAlter = "N", .FldDummy10 = "d"})
        mFixture.Server.Handler.Data.Companies.Add(lTCompanyData)
        Dim lTARTTransExt As New BriteVex.EXT.TARTTransExt

        Using lClient = mFixture.NewClient()
            Dim lBrands As LyREL00T.TARTTRANSStructColl = lClient.GetWiuseBrandCollByRELPointer("REL-B", "REL-B")
            Assert.Equal(0S, lBrands.TGLBReturn.ReturnCode)
            ' FillTypeThrift copies the single brand record into the program's brand type.
            lTARTTransExt.FillTypeThrift(lBrands.TARTTRANSStructColl_.Single)
        End Using

        Assert.Equal("BOSCH", lTARTTransExt.fldCode)
        Assert.Equal(1S, lTARTTransExt.fldStateCd)
        Assert.Equal("B01", lTARTTransExt.fldIntCompCode)
        ' The struct's FldDummy10 is expected in fldDummy8 of the filled type.
        Assert.Equal("d", lTARTTransExt.fldDummy8)
    End Sub

    <Fact>
    Public Sub AnswerWithoutReturnCodeForAnUnknownCompanyRaisesTheServersException()
        Using lClient = mFixture.NewClient()
            ' No company is registered as REL-NONE, and this call is expected to throw
            ' TApplicationException instead of returning a result.
            Assert.Throws(Of TApplicationException)(Sub() lClient.INV00_GetCustomerCurrencyByRELUid_V0("REL-NONE"))
        End Using
    End Sub

End Class
