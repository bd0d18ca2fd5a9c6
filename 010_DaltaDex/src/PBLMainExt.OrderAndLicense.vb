Option Compare Text

#Region "Imports"

Imports System.ComponentModel

Imports LyAUT01T
Imports LyAUT_TYPES
Imports LyAUT_TYPES.EXT
Imports LyAUT_TYPES.TYPES

Imports LyCOR01W

Imports LyDPL00T
Imports LyDPL00W
Imports LyDPL00W.VARS

Imports LyDOC01T
Imports LyDOC02T
Imports LyDOC_TYPES
Imports LyDOC_TYPES.EXT
Imports LyDOC_TYPES.TYPES

Imports DaltaDex.ENUMS
Imports DaltaDex.EXT
Imports DaltaDex.TYPES

Imports LyBAS00W.VARS

Imports EvdeTec
Imports EvdeTec.EXT
Imports EvdeTec.TYPES

Imports LyFND_TYPES.TYPES

Imports LyGLBTY00W

Imports WellaVan
Imports WellaVan.BASE
Imports WellaVan.EXT
Imports WellaVan.TYPES

Imports LyNAM_TYPES
Imports LyNAM_TYPES.EXT
Imports LyNAM_TYPES.TYPES

Imports Telerik.Windows
Imports Telerik.Windows.Documents.Spreadsheet.FormatProviders.Pdf
Imports Telerik.Windows.Controls

Imports TRF03_PriceComputerWrap
Imports TRF03_PriceComputerWrap.BASE
Imports TRF03_PriceComputerWrap.TYPES

Imports LyBAS01T

Imports LyNAM00W.TRELRelationshipEnum
Imports LyNAM00W.DBO
Imports LyNAM00W.VARS

Imports LyPRP01T
Imports LyPRP01W

Imports NorvaTo
Imports NorvaTo.BASE
Imports NorvaTo.EXT
Imports NorvaTo.TYPES

Imports LyREL00T
Imports LyREL00W

Imports EvraRio
Imports EvraRio.EXT
Imports EvraRio.TYPES

Imports LyTRF00W

Imports LyTRF02_THRIFT

Imports LyTRF03C_WMSExternal

Imports LyWRH_TYPES.TYPES
Imports LyWRH_TYPES.BASE

Imports System.Security.Cryptography
Imports System.Net
Imports System.ServiceModel
Imports System.Windows.Threading

Imports Telerik
Imports Telerik.Windows.Controls.GridView
Imports System.Collections.ObjectModel
Imports System.Windows.Media.Animation
Imports Thrift.Transport
Imports Thrift.Protocol
Imports Thrift
Imports System.Windows
Imports System.Windows.Input
Imports Telerik.Windows.Documents.Fixed.Model.Editing.Flow
Imports Telerik.Windows.Documents.Spreadsheet.Expressions.Functions
Imports Telerik.Windows.Documents.Spreadsheet.Model.Printing
Imports Telerik.Windows.Controls.RichTextBoxCommands
Imports System.Windows.Media.Converters
Imports System.Xml.Linq
Imports System.Runtime.Serialization.Formatters
Imports System.Windows.Automation.Peers
Imports System.Security.Claims
Imports Microsoft.Web.WebView2.Core
Imports Telerik.Windows.Controls.Navigation
Imports Telerik.Windows.Documents.Spreadsheet.Expressions
Imports Newtonsoft.Json
Imports System.IO
Imports Telerik.Windows.Documents.Spreadsheet.Model
Imports Telerik.Windows.Documents.Spreadsheet.Expressions.Functions.Information
Imports System.Windows.Documents
Imports System.Management

Imports TRF03_PriceComputerWrap.TYPES.EXT

#End Region ' Imports

Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "Properties"

#End Region ' Properties

#Region "Functions"

#Region "Populating dictionary's"

    ''' <summary>
    ''' Sends the active shopping cart to the order service over a Thrift client, then handles
    ''' license requests, license loading and license validation for the main window. PlaceOrder
    ''' checks the cart, blocks a second send through an in-process dictionary and a collection of
    ''' ordered cart ids, and builds a header, property values and numbered detail lines. It then
    ''' sends the order and, on success, records a message, deletes the cart, opens the search view
    ''' and uploads any images over FTP. The two license handlers serve both the license window and
    ''' the settings window; a loaded file is copied into place only after ValidateLicense has
    ''' checked its company, version and device keys. Each method reports through a Short friendly
    ''' code where 0 means success, and logs exceptions to TLogCollObs together with the last
    ''' Position marker reached.
    ''' </summary>
    Function PlaceOrder() As Short

        Const THIS_METH As String = "PlaceOrder"

        ' Position is advanced at each step and written into the log entry when an exception is
        ' caught, so the log shows how far the method got.
        Dim Position As String = "?.?"
        ' FriendlyCode starts at 0 as a Short default; each later stage runs only while it is
        ' still 0, so the first non-zero code skips all remaining stages.
        Dim FriendlyCode As Short

        Dim TTOrder As TORD_ExternalOrdersStruct_V4
        Dim TTOrderReturn As TORD_ExternalOrdersStruct_V4

        Dim TTOrderDetails As TExternalOrderDetailsStruct_V4

        ' Running detail line number, starting at 1 and shared by article lines and scrap lines,
        ' so the numbers stay consecutive across both kinds.
        Dim Position_ As Long

        Dim TMessage As TMessageType = Nothing

        Dim TPRPPrpvaExt As TPRPPrpvaExt
        Dim TPRPPRPVAStruct As TPRPPRPVAStruct

        Dim FilePath As String = String.Empty
        Dim DirectoryName As String = String.Empty
        Dim RequestUrl As String = String.Empty
        Dim FileName As String = String.Empty
        Dim Request As System.Net.FtpWebRequest = Nothing
        Dim Response As System.Net.FtpWebResponse = Nothing
        Dim RequestStream As Stream = Nothing

        Dim ReturnValueFtp As String = String.Empty

        ' Image byte arrays are gathered here while the cart still exists, because
        ' TShoppingCartActive can be set to Nothing before the FTP upload in step 5 runs.
        Dim ImagesColl As ObservableCollection(Of Byte()) = Nothing

        ' True only while this call has an entry of its own in TShoppingCartsInProcessDictionary;
        ' the outer Catch checks it so that it never removes an entry another call added.
        Dim IsAddedToInProcess As Boolean = False

        Try

            ' The wait cursor is reset in the Finally block, so it is cleared on every exit path,
            ' including exceptions.
            Mouse.OverrideCursor = Cursors.Wait

            ImagesColl = New ObservableCollection(Of Byte())

            Position = "1.0"

            ' Only the first failing check sets a status message and a code. Reference problems
            ' give -100; an empty cart, an on-demand article or an early delivery date gives -101.
            If String.IsNullOrWhiteSpace(TShoppingCartActive.OrderReference) = True Then

                UpdateStatusBarMessage(My.Resources.Order_reference_cannot_be_empt,
                                       TStatusBarMessageTypeEnum.Validation)
                FriendlyCode = -100

            ElseIf ContainsInvalidFileNameChars(TShoppingCartActive.OrderReference) = True Then

                UpdateStatusBarMessage(My.Resources.Reference_contains_invalid_cha,
                                       TStatusBarMessageTypeEnum.Validation)
                FriendlyCode = -100

            ElseIf TShoppingCartActive.TShoppingCartItemCollObs IsNot Nothing AndAlso
               Not TShoppingCartActive.TShoppingCartItemCollObs.Count > 0 Then

                UpdateStatusBarMessage(My.Resources.You_need_at_least_1_item_in_yo,
                                       TStatusBarMessageTypeEnum.Validation)
                FriendlyCode = -101

            ElseIf TShoppingCartActive.TSearchMethod = TSearchMethodEnum.ArticleName AndAlso
               TShoppingCartActive.TShoppingCartItemCollObs.ContainsPurchaseOnDemand Then

                UpdateStatusBarMessage(My.Resources.You_can_t_order_an_on_demand_a,
                                       TStatusBarMessageTypeEnum.Validation)
                FriendlyCode = -101

            ElseIf TShoppingCartActive.PrefferedDeliveryDate.Date < Tomorrow Then

                UpdateStatusBarMessage(My.Resources.Preffered_delivery_date_is_not,
                                       TStatusBarMessageTypeEnum.Validation)
                FriendlyCode = -101

            End If

            If FriendlyCode = 0 Then

                Position = "2.0"

                ' Keyed by cart Id; while an entry exists, a second PlaceOrder for the same cart
                ' stops here. The entry is removed at step 3.15 after the send attempt, whatever
                ' its outcome.
                If TShoppingCartsInProcessDictionary.ContainsKey(TShoppingCartActive.Id) = False Then

                    Position = "2.1"

                    TShoppingCartsInProcessDictionary.Add(TShoppingCartActive.Id, TShoppingCartActive)
                    IsAddedToInProcess = True

                Else

                    FriendlyCode = -100

                    MessageBox.Show("You already ordered this shoppingcart or attempted to send it again.",
                                    "Order status",
                                    MessageBoxButton.OK,
                                    MessageBoxImage.Error)

                End If

            End If

            If FriendlyCode = 0 Then

                Position = "3.0"

                ' From here on, the order structure for the service is built from the active cart;
                ' nothing is sent until step 3.13.
                TTOrder = New TORD_ExternalOrdersStruct_V4

                TTOrder.TExternalOrderHeaderStruct = New TExternalOrderHeaderStruct_V4

                ' Initialize defaults
                TTOrder.TExternalOrderHeaderStruct.File = String.Empty

                ' Set data from input and shopping cart object
                TTOrder.TExternalOrderHeaderStruct.Licenseplate = TShoppingCartActive.LicensePlate
                TTOrder.TExternalOrderHeaderStruct.Make = TShoppingCartActive.Brand
                TTOrder.TExternalOrderHeaderStruct.Model = TShoppingCartActive.Model
                ' The order date is the day of sending, not a date stored on the cart.
                TTOrder.TExternalOrderHeaderStruct.OrderDate = Today
                TTOrder.TExternalOrderHeaderStruct.PreferredSupplyDate = TShoppingCartActive.PrefferedDeliveryDate
                TTOrder.TExternalOrderHeaderStruct.Remark = TShoppingCartActive.Comment
                ' The search method enum is sent as its member name, not its numeric value.
                TTOrder.TExternalOrderHeaderStruct.SearchMethod = TShoppingCartActive.TSearchMethod.ToString
                TTOrder.TExternalOrderHeaderStruct.Tag = TShoppingCartActive.OrderReference
                TTOrder.TExternalOrderHeaderStruct.VIN = TShoppingCartActive.Vin

                ' Set the relationship delivery destination
                TTOrder.TExternalOrderHeaderStruct.DeliveryRELPointerTable = TRELRelationInfo.PointerTableCd
                TTOrder.TExternalOrderHeaderStruct.DeliveryRELPointerCd = TRELRelationInfo.PointerCd
                TTOrder.TExternalOrderHeaderStruct.DeliveryRELPointerId = TRELRelationInfo.PointerId

                ' Check if there are any images to be sent,
                ' if so set the boolean, the images are
                ' sent via FTP after the order has been placed

                If Not TShoppingCartActive.Images Is Nothing AndAlso
                   TShoppingCartActive.Images.Count > 0 Then

                    ' This flag is sent to the server with the order and is read again in step 5
                    ' to decide whether the FTP upload runs at all.
                    TTOrder.TExternalOrderHeaderStruct.HasIncomingImages = True

                    ImagesColl = New ObservableCollection(Of Byte())

                    For Each ImageBytes As Byte() In TShoppingCartActive.Images

                        ImagesColl.Add(ImageBytes)

                    Next

                End If

                Position = "3.1"

                ' The property array starts empty, and each property is added with
                ' Append(...).ToArray, which builds a new array every time instead of growing the
                ' old one.
                TTOrder.TExternalOrderTPRPPRPVAStructColl = New TPRPPRPVAStructColl
                TTOrder.TExternalOrderTPRPPRPVAStructColl.TGLBReturn = New TGLBReturnStruct
                TTOrder.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl = New TPRPPRPVAStruct() {}

                If FriendlyCode = 0 Then

                    Position = "3.2"

                    TPRPPrpvaExt = New TPRPPrpvaExt

                    TPRPPrpvaExt.fldPRPPR_ID = 300010 'TARTSearchPlatform
                    TPRPPrpvaExt.DataType = "Short"
                    TPRPPrpvaExt.ValueObject = TShoppingCartActive.TARTSearchPlatform

                    Position = "3.3"

                    ' The struct takes fldLongValue and fldValue from the TPRPPrpvaExt object, not
                    ' ValueObject itself, and leaves pointer fields empty.
                    TPRPPRPVAStruct = New TPRPPRPVAStruct With
                    {
                        .FldDummy200 = String.Empty,
                        .FldLongValue = TPRPPrpvaExt.fldLongValue,
                        .FldPointerCd = String.Empty,
                        .FldPointerTable = String.Empty,
                        .FldPRPPR_ID = TPRPPrpvaExt.fldPRPPR_ID,
                        .FldValue = TPRPPrpvaExt.fldValue,
                        .TGLBReturn = New TGLBReturnStruct
                    }

                    Position = "3.4"

                    TTOrder.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl = TTOrder.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl.Append(TPRPPRPVAStruct).ToArray

                End If

                ' This second property is added only when WACSReference is not blank. Its steps
                ' reuse the position markers 3.2 to 3.4, so a log entry alone cannot tell which
                ' property was being built.
                If FriendlyCode = 0 AndAlso Not String.IsNullOrWhiteSpace(TShoppingCartActive.WACSReference) Then

                    Position = "3.2"

                    TPRPPrpvaExt = New TPRPPrpvaExt

                    TPRPPrpvaExt.fldPRPPR_ID = 300007
                    TPRPPrpvaExt.DataType = "String"
                    TPRPPrpvaExt.ValueObject = TShoppingCartActive.WACSReference

                    Position = "3.3"

                    TPRPPRPVAStruct = New TPRPPRPVAStruct With
                    {
                        .FldPRPPR_ID = TPRPPrpvaExt.fldPRPPR_ID,
                        .FldLongValue = TPRPPrpvaExt.fldLongValue,
                        .FldValue = TPRPPrpvaExt.fldValue,
                        .FldDummy200 = String.Empty,
                        .FldPointerCd = String.Empty,
                        .FldPointerTable = String.Empty,
                        .TGLBReturn = New TGLBReturnStruct
                    }

                    Position = "3.4"

                    TTOrder.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl = TTOrder.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl.Append(TPRPPRPVAStruct).ToArray

                End If

                ' Detail lines are collected in a fresh array and appended one by one in cart
                ' order.
                TTOrder.TExternalOrderDetailsStructColl = New TExternalOrderDetailsStruct_V4() {}

                Position_ = 1

                For Each TShoppingCartItem In TShoppingCartActive.TShoppingCartItemCollObs

                    Position = "3.5"

                    TTOrderDetails = New TExternalOrderDetailsStruct_V4

                    TTOrderDetails.ArticleNumber = TShoppingCartItem.TArticle.Name
                    TTOrderDetails.Comment = String.Empty
                    TTOrderDetails.CustomerPurchasePrice = Convert.ToDouble(TShoppingCartItem.TArticle.PurchasePrice)
                    TTOrderDetails.Description = TShoppingCartItem.TArticle.Description2
                    TTOrderDetails.EndCustomerGrossPrice = Convert.ToDouble(TShoppingCartItem.TArticle.SalesPrice)
                    ' For an alternative article, the original number is the name of the first
                    ' entry in Alters, so an article with IsAlter set is expected to have at least
                    ' one entry there.
                    If TShoppingCartItem.TArticle.IsAlter Then
                        TTOrderDetails.OriginalArticleNumber = TShoppingCartItem.TArticle.Alters(0).Name
                    Else : TTOrderDetails.OriginalArticleNumber = String.Empty
                    End If
                    TTOrderDetails.Position = Position_
                    TTOrderDetails.Quantity = TShoppingCartItem.Quantity
                    TTOrderDetails.TExternalOrderTPRPPRPVAStructColl = New TPRPPRPVAStructColl
                    TTOrderDetails.TExternalOrderTPRPPRPVAStructColl.TGLBReturn = New TGLBReturnStruct
                    TTOrderDetails.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl = New TPRPPRPVAStruct() {}

                    ' The article line is appended before its scrap line. For example, with items
                    ' A (scrap value 5) and B (none), the positions are A=1, A*S=2, B=3.
                    TTOrder.TExternalOrderDetailsStructColl = TTOrder.TExternalOrderDetailsStructColl.Append(TTOrderDetails).ToArray

                    Position_ = Position_ + 1

                    ' Der is scrapwaarde
                    Position = "3.6"

                    ' An extra line is added for a positive scrap value. It uses the article name
                    ' plus "*S", the same quantity, the scrap value as both purchase and gross
                    ' price, and an empty description.
                    If TShoppingCartItem.TArticle.ScrapValue > 0 Then

                        Position = "3.7"

                        TTOrderDetails = New TExternalOrderDetailsStruct_V4

                        TTOrderDetails.ArticleNumber = TShoppingCartItem.TArticle.Name & "*S"
                        TTOrderDetails.Comment = String.Empty
                        TTOrderDetails.CustomerPurchasePrice = Convert.ToDouble(TShoppingCartItem.TArticle.ScrapValue)
                        TTOrderDetails.Description = String.Empty
                        TTOrderDetails.EndCustomerGrossPrice = Convert.ToDouble(TShoppingCartItem.TArticle.ScrapValue)
                        If TShoppingCartItem.TArticle.IsAlter Then
                            TTOrderDetails.OriginalArticleNumber = TShoppingCartItem.TArticle.Alters(0).Name
                        Else : TTOrderDetails.OriginalArticleNumber = String.Empty
                        End If
                        TTOrderDetails.Position = Position_
                        TTOrderDetails.Quantity = TShoppingCartItem.Quantity
                        TTOrderDetails.TExternalOrderTPRPPRPVAStructColl = New TPRPPRPVAStructColl
                        TTOrderDetails.TExternalOrderTPRPPRPVAStructColl.TGLBReturn = New TGLBReturnStruct
                        TTOrderDetails.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl = New TPRPPRPVAStruct() {}

                        Position = "3.8"

                        TTOrder.TExternalOrderDetailsStructColl = TTOrder.TExternalOrderDetailsStructColl.Append(TTOrderDetails).ToArray

                        Position_ = Position_ + 1

                        Position = "3.9"

                    End If

                Next

                ' A fresh return structure is attached before sending, so the order goes out with
                ' an empty result block.
                TTOrder.TGLBReturn = New TGLBReturnStruct

                Position = "3.12"

                TTOrderReturn = New TORD_ExternalOrdersStruct_V4

                UpdateStatusBarMessage(My.Resources.Sending_order,
                                       TStatusBarMessageTypeEnum.Info)

                ' TOrderedIdsCollObs gets an id only after a successful send. It therefore blocks
                ' a repeat send of a cart that already went through, even after the in-process
                ' entry is gone.
                If TOrderedIdsCollObs.Contains(TShoppingCartActive.Id) = False Then

                    Position = "3.13"

                    ' The first argument joins the company uid with two 0/1 flags. For example,
                    ' uid "R1" with OverruleHidePrices True and IsRenleTorOrder False gives
                    ' "R1|1|0".
                    TTOrderReturn = Thrift03Client.ORD00_SendOrder_V4(
                        TRELCompa.fldRELUid & "|" & CStr(Convert.ToInt32(OverruleHidePrices)) & "|" & CStr(Convert.ToInt32(TShoppingCartActive.IsRenleTorOrder)), TTOrder) ' THere was some form of caching, so passing different unique string each time to indicate this is a different shopping cart after all and therefore not equal

                    ' The server's ReturnCode becomes the method's code. A missing reply or a
                    ' reply without a return block is treated as failure with -100.
                    If Not IsNothing(TTOrderReturn) AndAlso
               Not IsNothing(TTOrderReturn.TGLBReturn) Then

                        Position = "3.14"

                        FriendlyCode = TTOrderReturn.TGLBReturn.ReturnCode

                    Else : FriendlyCode = -100
                    End If

                Else

                    FriendlyCode = -100

                    MessageBox.Show(My.Resources.You_already_ordered_this_shopp,
                                    My.Resources.Order_status,
                                    MessageBoxButton.OK,
                                    MessageBoxImage.Error)

                End If

                Position = "3.15"

                ' The in-process entry is removed whatever the result, so a failed send can be
                ' retried; only a success, recorded just below, blocks further sends.
                TShoppingCartsInProcessDictionary.Remove(TShoppingCartActive.Id)
                IsAddedToInProcess = False

                If FriendlyCode = 0 Then

                    Position = "4.0"

                    ' Recording the id here is what makes the check at step 3.13 refuse this cart
                    ' from now on.
                    TOrderedIdsCollObs.Add(TShoppingCartActive.Id)

                    If ShowPopupOnSuccesfullOrder Then

                        Position = "4.1"

                        MessageBox.Show(My.Resources.Order_was_received_succesfully)

                    End If

                    UpdateStatusBarMessage(My.Resources.Order_was_received_succesfully,
                                           TStatusBarMessageTypeEnum.Info)

                    TMessage = New TMessageType

                    TMessage.HasAttachment = False
                    ' The message uses the Tag from the server's returned header rather than the
                    ' reference held in the local order.
                    TMessage.Message = My.Resources.Succesfully_placed_order_with_ & TTOrderReturn.TExternalOrderHeaderStruct.Tag & "."
                    TMessage.Title = My.Resources.Orderrequest_received
                    TMessage.SentDateTime = Date.Now
                    TMessage.TMessageType = TMessageTypeEnum.Other

                    Position = "4.2"

                    ' The message collection is created on demand, so adding the confirmation
                    ' works even when no messages existed yet.
                    If TMessageCollObs Is Nothing Then

                        Position = "4.3"

                        TMessageCollObs = New TMessageCollObsType

                    End If

                    TMessageCollObs.Add(TMessage)

                    Position = "4.4"

                    If FriendlyCode = 0 Then

                        Position = "4.5"

                        ' The cart is deleted only after a successful send, and
                        ' TShoppingCartActive is cleared only when the deletion returns 0. Code
                        ' after this point therefore reads TTOrder and TTOrderReturn instead of
                        ' the cart.
                        FriendlyCode = DeleteShoppingCart(TShoppingCartActive)

                        If FriendlyCode = 0 Then

                            Position = "4.6"

                            TShoppingCartActive = Nothing

                        End If

                    End If

                    If FriendlyCode = 0 Then

                        Position = "4.7"

                        ' The search view opens only when the deletion succeeded; its result code
                        ' also decides whether the image upload runs.
                        FriendlyCode = OpenModus(TContentModusEnum.Search)

                    End If

                Else

                    UpdateStatusBarMessage(My.Resources.Failed_to_send_order,
                                           TStatusBarMessageTypeEnum.Errorr)

                End If

                ' We add images after the order has been placed
                ' and we send them via FTP in active transfer mode

                If FriendlyCode = 0 Then

                    ' The upload has its own Try, so an FTP failure is logged and reported on the
                    ' status bar without reaching the outer Catch. FriendlyCode stays 0 there, and
                    ' the order still counts as placed.
                    Try

                        Position = "5.0"

                        If TTOrder.TExternalOrderHeaderStruct.HasIncomingImages Then

                            Position = "5.1"

                            ' The server supplies the FTP base path for this company. A Nothing or
                            ' empty path skips the upload and shows the attach-failure message
                            ' with the order tag.
                            ReturnValueFtp = Thrift03Client.WIU00_GetFtpPathForOrderImages(TRELCompa.fldRELUid)

                            If ReturnValueFtp IsNot Nothing AndAlso
                               Not ReturnValueFtp.ToString = String.Empty Then

                                Position = "5.2"

                                ' One upload per image, in the order the images were stored on the
                                ' cart; the status bar shows the running count, such as 2 of 3.
                                For i = 0 To ImagesColl.Count - 1

                                    Position = "5.3"

                                    UpdateStatusBarMessage(String.Format(My.Resources.IS_Attaching_images_to_order_0, i + 1, ImagesColl.Count),
                                                   TStatusBarMessageTypeEnum.Info)

                                    Position = "5.4"

                                    ' The name is built from the sales category, the server order
                                    ' id, a 1-based index and the total. For example, category 7,
                                    ' order 1234 and three images give 7_1234_1_3, 7_1234_2_3 and
                                    ' 7_1234_3_3.
                                    FileName = $"{SalesCategoryId}_{TTOrderReturn.TOrderId}_{i + 1}_{ImagesColl.Count}"
                                    FilePath = Path.Combine(ReturnValueFtp, FileName)
                                    Request = DirectCast(WebRequest.Create(FilePath), FtpWebRequest)
                                    ' STOR uploads the request body as a new file at the URI built
                                    ' from the base path and file name.
                                    Request.Method = "STOR"
                                    Request.UsePassive = False

                                    ' A MemoryStream over the stored bytes is copied into the FTP
                                    ' request stream; the Using block disposes only the
                                    ' MemoryStream.
                                    Using stream As Stream = New MemoryStream(ImagesColl(i))

                                        Position = "5.5"

                                        RequestStream = Request.GetRequestStream
                                        stream.CopyTo(RequestStream)

                                        Position = "5.6"

                                    End Using

                                    ' The request stream is disposed after each image and set to
                                    ' Nothing, so the Finally block does not dispose the same
                                    ' stream a second time.
                                    If Not RequestStream Is Nothing Then

                                        Position = "5.7"

                                        RequestStream.Dispose()
                                        RequestStream = Nothing

                                        Position = "5.8"

                                    End If

                                Next

                                ' Nothing inside the loop changes FriendlyCode, so this success
                                ' message appears whenever all uploads finish without an
                                ' exception.
                                If FriendlyCode = 0 Then

                                    Position = "5.9"

                                    UpdateStatusBarMessage(My.Resources.Successfully_attached_images_t,
                                       TStatusBarMessageTypeEnum.Info)

                                End If

                            Else

                                UpdateStatusBarMessage(String.Format(My.Resources.IS_Failed_to_attach_images_to_, TTOrderReturn.TExternalOrderHeaderStruct.Tag),
                                       TStatusBarMessageTypeEnum.Errorr)

                            End If

                        End If

                    Catch ex As Exception

                        ' The upload failure message uses the returned order tag, because the
                        ' active cart may already be Nothing at this point.
                        UpdateStatusBarMessage(String.Format(My.Resources.IS_Failed_to_attach_images_to_, TTOrderReturn.TExternalOrderHeaderStruct.Tag),
                                           TStatusBarMessageTypeEnum.Errorr)

                        ' This log entry has its own location GUID, so an image-upload failure can
                        ' be told apart from failures caught by the outer handler.
                        TLog = New TLogType

                        With TLog

                            .Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                            .ClassName = Me.GetType.FullName
                            .MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
                            .Exception = ex
                            .UniqueLocation = New Guid("{182BC1E5-8649-43B7-BBF0-25E3AA4A40F9}")
                            .FriendlyCode = FriendlyCode
                            .Message = "Exception occurred"
                            .Position = Position

                            TLogCollObs.Add(TLog)

                        End With

                    End Try

                End If

            End If

        Catch ex As Exception

            ' The in-process entry is removed only if this call added it and the cart still
            ' exists. Otherwise a failure before step 3.15 would leave the cart blocked for the
            ' rest of the session.
            If IsAddedToInProcess AndAlso TShoppingCartActive IsNot Nothing Then
                TShoppingCartsInProcessDictionary.Remove(TShoppingCartActive.Id)
                IsAddedToInProcess = False
            End If

            MessageBox.Show(My.Resources.Something_went_wrong_please_co)

            TLog = New TLogType

            With TLog

                .Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                .ClassName = Me.GetType.FullName
                .MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
                .Exception = ex
                .UniqueLocation = New Guid("{195A0F62-63C5-4F76-8D29-529341BD6C15}")
                .FriendlyCode = FriendlyCode
                .Message = "Exception occurred"
                .Position = Position

                TLogCollObs.Add(TLog)

            End With

            ' Any unexpected exception ends with -1, after the log entry has recorded the code and
            ' position reached before the failure.
            FriendlyCode = -1

        Finally

            ' The Finally block runs on every path; it restores the cursor and disposes a request
            ' stream still open when an exception hit during a copy.
            Mouse.OverrideCursor = Nothing

            If Not RequestStream Is Nothing Then

                RequestStream.Dispose()
                RequestStream = Nothing

            End If

        End Try

        ' 0 means the order was sent and the cart was deleted; -100 and -101 are validation or
        ' duplicate refusals; other values come from the server, DeleteShoppingCart or OpenModus;
        ' -1 is an exception.
        Return FriendlyCode

    End Function

    ''' <summary>
    ''' Handles license requests from both the license window and the settings window, but acts only
    ''' when the sender is a WINLicense instance; any other sender passes through without a request.
    ''' </summary>
    Private Sub WINLicense_RequestLicense(sender As Object, e As TRequestLicenseEventArgs) Handles WINLicense.RequestLicense, WINSettings.RequestLicense

        Const THIS_METH As String = "WINLicenseTest_RequestLicense"

        Dim Position As String = "?.?"
        Dim FriendlyCode As Short

        Dim TWINLicense As WINLicense

        Dim TORD_LicenseRequestStruct As TORD_LicenseRequestStruct
        Dim THttpClient As THttpClient
        Dim TBinaryProtocol As TBinaryProtocol
        Dim TServiceClientPlain As BTRF03ServiceSL.Client

        Dim RequestCode As String = String.Empty

        Try

            Position = "1.0"

            If TypeOf sender Is WINLicense Then

                TWINLicense = DirectCast(sender, WINLicense)

                Position = "1.1"

                TORD_LicenseRequestStruct = New TORD_LicenseRequestStruct
                TORD_LicenseRequestStruct.TGLBReturn = New TGLBReturnStruct

                ' A separate Thrift client is opened for each request, against LicenseServerUri,
                ' using an HTTP transport with the binary protocol instead of the shared
                ' Thrift03Client.
                THttpClient = New THttpClient(New Uri(LicenseServerUri))
                TBinaryProtocol = New TBinaryProtocol(THttpClient)
                THttpClient.Open()

                TServiceClientPlain = New BTRF03ServiceSL.Client(TBinaryProtocol)

                Position = "1.2"

                ' RequestCode is passed to GenerateRequestCode and then sent as the last argument
                ' of the request.
                GenerateRequestCode(RequestCode)

                Try

                    ' The request sends an empty first argument, the application's major version
                    ' as text, and the country, VAT number, device name and Windows user name
                    ' taken from the event arguments.
                    TORD_LicenseRequestStruct =
                        TServiceClientPlain.RequestLicense(String.Empty,
                                                           CStr(My.Application.Info.Version.Major),
                                                           e.CountryCode,
                                                           e.VATNumber,
                                                           e.DeviceName,
                                                           e.WindowsUsername,
                                                           RequestCode)

                Catch ex As Exception

                    ' On a service failure, the locally created struct is kept with a "not
                    ' available" message, and its MailAddress is never filled, so the failure
                    ' branch below shows that message.
                    TORD_LicenseRequestStruct.TGLBReturn.Message = My.Resources.Not_available

                End Try

                FriendlyCode = TORD_LicenseRequestStruct.TGLBReturn.ReturnCode

                ' Success needs both a 0 code and a non-blank mail address; the license file
                ' itself is not handled here, and the user only gets a message naming the address.
                If FriendlyCode = 0 AndAlso
                   Not String.IsNullOrWhiteSpace(TORD_LicenseRequestStruct.MailAddress) Then

                    MessageBox.Show(My.Resources.Your_license_file_is_being_sen & TORD_LicenseRequestStruct.MailAddress)

                Else

                    ' The status text on the license window falls back to a generic failure text
                    ' when the server gives no message.
                    If String.IsNullOrWhiteSpace(TORD_LicenseRequestStruct.TGLBReturn.Message) Then

                        TWINLicense.StatusBarMessage = My.Resources.Failed_to_request_license_file

                    Else : TWINLicense.StatusBarMessage = TORD_LicenseRequestStruct.TGLBReturn.Message

                    End If

                End If

            End If

        Catch ex As Exception

            TLog = New TLogType

            With TLog

                .Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                .ClassName = Me.GetType.FullName
                .MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
                .Exception = ex
                .UniqueLocation = New Guid("{3FB964AC-3F4E-4281-9CFE-DE7E9D460D86}")
                .FriendlyCode = FriendlyCode
                .Message = "Exception occurred"
                .Position = Position

                TLogCollObs.Add(TLog)

            End With

            FriendlyCode = -1

        End Try

    End Sub

    ''' <summary>
    ''' Loads a license file chosen in the license or settings window. The chosen file replaces the
    ''' stored license only after it passes ValidateLicense, and shopping cart prices are
    ''' recalculated after a successful load.
    ''' </summary>
    Private Sub WINLicense_LoadLicense(sender As Object, e As TLoadLicenseEventArgs) Handles WINLicense.LoadLicense, WINSettings.LoadLicense

        Const THIS_METH As String = "WINLicenseTest_LoadLicense"

        Dim Position As String = "?.?"
        Dim FriendlyCode As Short

        Dim TWINLicense As WINLicense = Nothing

        Try

            Position = "1.0"

            If TypeOf sender Is WINLicense Then

                Position = "1.1"

                TWINLicense = DirectCast(sender, WINLicense)

                ' Step 3: Validate license file, 
                ' only if this is succesful we are going to replace the current license file
                ' Step 4: if succesful copy this file and replace the current one

                ' Check if folders exist, if not setup
                If Not Directory.Exists(DirectoryPathLicense) Then

                    Position = "1.2"

                    Directory.CreateDirectory(DirectoryPathLicense)

                    Position = "1.3"

                End If

                ' The chosen file is validated where it lies; an invalid file leaves the current
                ' license file untouched.
                FriendlyCode = ValidateLicense(e.FilePath)

                If FriendlyCode = 0 Then

                    Position = "1.4"

                    ' Overwrite is True, so an existing license at FilePathLicense is replaced.
                    File.Copy(e.FilePath, FilePathLicense, True)

                    Position = "1.5"

                    ' This check uses the WINLicense field, not the sender cast above, and closes
                    ' the window only when it is open and allows closing.
                    If WINLicense IsNot Nothing AndAlso
                       WINLicense.IsOpen AndAlso
                       WINLicense.CanClose Then

                        Position = "1.6"

                        WINLicense.Close()

                    End If

                    ' When the settings window is open, the new license file is read again first;
                    ' its result code then gates the price recalculation before both windows
                    ' close.
                    If WINSettings IsNot Nothing AndAlso
                   WINSettings.IsOpen Then

                        Position = "1.7"

                        FriendlyCode = ReadLicenseFile()

                        WINSettings.CloseWINLicense()
                        WINSettings.Close()

                        Position = "1.9"

                    End If

                Else

                    UpdateStatusBarMessage(My.Resources.Invalid_license_file,
                                           TStatusBarMessageTypeEnum.Errorr)

                End If

                ' Cart prices are recalculated only when validation, the copy and any reread of
                ' the file all returned 0.
                If FriendlyCode = 0 Then

                    FriendlyCode = RecalculatePricesOfShoppingCart_V2(False)

                End If

            End If

        Catch ex As Exception

            TLog = New TLogType

            With TLog

                .Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                .ClassName = Me.GetType.FullName
                .MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
                .Exception = ex
                .UniqueLocation = New Guid("{3FB964AC-3F4E-4281-9CFE-DE7E9D460D86}")
                .FriendlyCode = FriendlyCode
                .Message = "Exception occurred"
                .Position = Position

                TLogCollObs.Add(TLog)

            End With

            FriendlyCode = -1

        End Try

    End Sub

    ''' <summary>
    ''' Checks a license file in three stages, each gated on the previous one being 0: company, then
    ''' version, then device. It returns 0 only when all three pass and -1 otherwise.
    ''' </summary>
    Function ValidateLicense(pFilePath As String) As Short

        Const THIS_METH As String = "ValidateLicense"

        Dim Position As String = "?.?"
        Dim FriendlyCode As Short

        ' The baseboard query is prepared up front but runs only in the device-check branch, when
        ' the license names a specific device.
        Dim SelectQuery As SelectQuery = New SelectQuery("Win32_BaseBoard")
        Dim ManagementObjectSearcher As ManagementObjectSearcher = New ManagementObjectSearcher(SelectQuery)
        Dim SerialNumber As String = String.Empty
        Dim ReturnValue As String = String.Empty
        Dim ReturnValueEncrypted As String = String.Empty
        Dim IsSame As Boolean

        Try

            Position = "1.0"

            ' InitializeThrift must succeed before GetCompany can reach the server; a transport
            ' failure in any call jumps to the TTransportException handler, which closes the
            ' application.
            FriendlyCode = InitializeThrift()

            If FriendlyCode = 0 Then

                Position = "2.0"

                ' Check company
                FriendlyCode = LicenseFunctions.GetLicenseKeyValue(pFilePath, "AlroRex00L", "REL", "RelationUID", ReturnValue)

                If FriendlyCode = 0 AndAlso
                   Not String.IsNullOrWhiteSpace(ReturnValue) Then

                    Position = "2.1"

                    RelUid = ReturnValue

                    FriendlyCode = GetCompany()

                    If FriendlyCode = 0 AndAlso
                       TRELCompa IsNot Nothing AndAlso
                   Not String.IsNullOrWhiteSpace(TRELCompa.fldName) AndAlso
                   Not String.IsNullOrWhiteSpace(TRELCompa.fldRELUid) Then

                        Position = "2.2"

                        UpdateStatusBarMessage(My.Resources.Company_validated,
                                   TStatusBarMessageTypeEnum.Info)

                    Else : FriendlyCode = -1
                    End If

                Else : FriendlyCode = -1
                End If

            End If

            If FriendlyCode = 0 Then

                Position = "3.0"

                'Check version
                FriendlyCode = LicenseFunctions.GetLicenseKeyValue(pFilePath, "AlroRex00L", "WIUSE", "MajorVersion", ReturnValue)

                If FriendlyCode = 0 Then

                    Position = "3.1"

                    If CInt(ReturnValue) <> CInt(FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly().Location).FileBuildPart) Then

                        FriendlyCode = -1

                        MessageBox.Show(My.Resources.Selected_license_is_no_longer_)

                    End If

                End If

            End If

            If FriendlyCode = 0 Then

                Position = "4.0"

                'Check Serial number
                FriendlyCode = LicenseFunctions.GetLicenseKeyValue(pFilePath, "AlroRex00L", "WIUSE", "DeviceUID", ReturnValue)

                If FriendlyCode = 0 Then

                    Position = "4.1"

                    ' A DeviceUID equal to this fixed literal validates without any hardware
                    ' check; any other non-empty value must match this machine, and an empty value
                    ' is refused as a different device.
                    If ReturnValue = "DaltaDex" Then

                        Position = "4.2"

                        UpdateStatusBarMessage(My.Resources.License_validated,
                                               TStatusBarMessageTypeEnum.Info)

                    ElseIf FriendlyCode = 0 And ReturnValue <> String.Empty Then

                        Position = "4.3"

                        ' With several baseboard objects, the serial of the last one enumerated is
                        ' the one used.
                        For Each managementObject As ManagementObject In ManagementObjectSearcher.Get()

                            Position = "4.4"

                            SerialNumber = managementObject("SerialNumber").ToString()

                            Position = "4.5"

                        Next

                        If FriendlyCode = 0 AndAlso
                           Not String.IsNullOrWhiteSpace(SerialNumber) Then

                            Position = "4.6"

                            ' The serial is encrypted with LicenseFunctions and compared with the
                            ' stored DeviceUID. Only the IsSame result decides the check, and a
                            ' mismatch sets -1 without showing a message.
                            FriendlyCode = LicenseFunctions.EncryptDeviceUID(SerialNumber, ReturnValueEncrypted)

                            If FriendlyCode = 0 Then

                                Position = "4.7"

                                FriendlyCode = LicenseFunctions.CompareEncryptedDeviceUID(ReturnValueEncrypted, ReturnValue, IsSame)

                                If FriendlyCode = 0 Then

                                    If IsSame Then

                                        Position = "4.8"

                                        UpdateStatusBarMessage(My.Resources.License_validated,
                                           TStatusBarMessageTypeEnum.Info)

                                        Position = "4.9"

                                    Else
                                        FriendlyCode = -1
                                    End If

                                End If

                            End If

                        End If

                    Else
                        ' Reached when the DeviceUID key was read but is empty.
                        FriendlyCode = -1

                        MessageBox.Show(My.Resources.This_license_is_for_a_differen)

                    End If

                Else

                    ' Reached when the DeviceUID key could not be read at all.
                    FriendlyCode = -1

                    MessageBox.Show(My.Resources.Invalid_license)

                End If

            End If

        Catch ex As Thrift.Transport.TTransportException

            ' A TTransportException from any server call shows the blocked-communication message
            ' and closes the application instead of returning a validation failure.
            MessageBox.Show(My.Resources.Outgoing_communication_is_bloc)

            CloseApplication()

        Catch ex As Exception

            TLog = New TLogType

            With TLog

                .Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                .ClassName = Me.GetType.FullName
                .MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
                .Exception = ex
                .UniqueLocation = New Guid("{1D5D581C-693B-474C-8B9E-7C458C14D11B}")
                .FriendlyCode = FriendlyCode
                .Message = "Exception occurred"
                .Position = Position

                TLogCollObs.Add(TLog)

            End With

            ' Any other exception is logged with the position reached and makes the whole
            ' validation fail with -1.
            FriendlyCode = -1

        End Try

        Return FriendlyCode

    End Function

#End Region ' Populating dictionary's

#End Region ' Functions

End Class ' End PBLMainExt
