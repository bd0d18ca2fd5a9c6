' Searches for a vehicle by VIN or by brand and model, links the search to a shopping cart, and
' prepares the parts view of the platform that recognises the vehicle. FindArticlesByVIN and
' FindArticlesByMmt clean or check the input, then reuse or create a TShoppingCartType and
' activate it before calling the platform helpers. The helpers either fill TRowFindVehicle from a
' signed query or open a session and store its page URL in WebPageSourceInformex. Methods pass
' data through shared class state such as SearchVIN, LastCarSearchedUri, UsedLanguage,
' SessionIdInformex and TShoppingCartActive, so each helper expects its caller to have set that
' state first. The Int16 results are 0 for success, -1 after an exception and -100 to -102 for
' lookup failures, and codes from other methods are passed through. Under Option Compare Text, =
' and <> on strings here ignore case.
Option Compare Text
Imports System.IO
Imports System.Net
Imports Telerik.Windows.Controls
Imports System.Reflection
Imports System.ServiceModel
Imports System.Xml
Imports Newtonsoft.Json
Imports BTRF03ServiceSL
Imports BriteVex.ENUMS.AUTOMOTIVE
Imports DaltaDex.BAS.EXT
Imports DaltaDex.Convert
Imports DaltaDex.ENUMS
Imports DaltaDex.PBM
Imports DaltaDex.WCFClient

Partial Public Class PBLMainExt
    Inherits PBLMainBase

    ''' <summary>
    ''' Zoek een auto op basis van een VIN nummer
    ''' </summary>
    ''' <returns>Return code</returns>
    Public Function FindArticlesByVIN() As Int16
        '*** Declaration Section
        Dim PositionString = "?.?"
        '*** Initial Values
        Dim pReturn As Int16

        Try
            ' PositionString records the last step reached, and the catch block copies it into the
            ' log entry, so it is updated before each call that can fail.
            PositionString = "1.0"
            ' The method is set before validation because the cart lookup and comparison below
            ' match carts on LastTSearchMethod.
            LastTSearchMethod = TSearchMethodEnum.VIN
            ' Strips every non-alphanumeric character and upper-cases the rest, so "ab-12 cd"
            ' becomes "AB12CD". The cleaned value is written back to SearchVIN, which both
            ' platform helpers read as it is. Regex.Replace throws on a Nothing input, which ends
            ' in the catch with -1.
            SearchVIN = System.Text.RegularExpressions.Regex.Replace(SearchVIN, "[^a-zA-Z0-9]", "").ToUpper()
            ' Neither check returns early. Setting pReturn to -100 only blocks the later steps, so
            ' an empty value fails both checks and both messages are posted in turn.
            If EvdeTec.CheckIfStringIsNullEmptyOrWhiteSpace(SearchVIN) Then
                pReturn = -100
                UpdateStatusBarMessage(My.Resources.Resources.VIN_or_License_plate_must_cont,
                                       TStatusBarMessageTypeEnum.Errorr, 5)
            End If
            ' Exactly 17 characters must remain after cleanup. "AB12CD" has 6 and is rejected,
            ' while a 19-character input containing two dashes passes once the dashes are
            ' stripped.
            If Not SearchVIN.Length = 17 Then
                pReturn = -100
                UpdateStatusBarMessage("VIN number can only be 17 alphanumeric characters long",
                                       TStatusBarMessageTypeEnum.Errorr, 5)
            End If
            If pReturn = 0 Then
                PositionString = "2.0"
                LastCarSearched = SearchVIN
                ' The cart lookup is skipped when the active cart already holds this VIN search,
                ' for example after FindArticlesByCarOfShoppingCart activated it. pReturn then
                ' stays 0 and the search goes straight to the platform step. OrElse
                ' short-circuits, so the active cart's Vin is only read when the search methods
                ' match.
                If TShoppingCartActive Is Nothing OrElse
                   TShoppingCartActive.TSearchMethod <> LastTSearchMethod OrElse
                   LastCarSearched.ToUpper <> TShoppingCartActive.Vin.ToUpper Then
                    PositionString = "2.1"
                    '* Check if auto already exists in shoppingcart
                    Dim wTShoppingCart = TShoppingCartCollObs.
                        SingleOrDefault(Function(lItem As TShoppingCartType)
                                            ' SingleOrDefault throws when two carts match, which
                                            ' ends in the catch with -1. The IsNothing guard keeps
                                            ' carts without a VIN from failing on ToUpper.
                                            Return lItem.TSearchMethod = LastTSearchMethod _
                                                   AndAlso Not IsNothing(lItem.Vin) _
                                                   AndAlso lItem.Vin.ToUpper = LastCarSearched.ToUpper
                                        End Function)
                    If wTShoppingCart Is Nothing Then
                        PositionString = "2.2"
                        '* Shoppingcart doesn't exists
                        wTShoppingCart = New TShoppingCartType()
                        ' The counter is raised before use, so each new cart gets the next id
                        ' after the highest one handed out. Brand and model stay empty until a
                        ' platform fills them in step 3.
                        MaxShoppingCartId += 1
                        wTShoppingCart.Id = MaxShoppingCartId
                        wTShoppingCart.Reference = LastCarSearched
                        wTShoppingCart.TSearchMethod = LastTSearchMethod
                        wTShoppingCart.LicensePlate = String.Empty
                        wTShoppingCart.Vin = LastCarSearched
                        wTShoppingCart.Model = String.Empty
                        wTShoppingCart.Brand = String.Empty
                        wTShoppingCart.LastCarSearched = LastCarSearched
                        ' The cart is added to the collection before it is activated, so it stays
                        ' there even if activation or the search fails.
                        TShoppingCartCollObs.Add(wTShoppingCart)
                    End If
                    '* Activate ShoppingCart
                    PositionString = "2.3"
                    ' The result of ActivateShoppingCart decides whether the search goes on. Step
                    ' 3 reads TShoppingCartActive, so activation is expected to make this cart the
                    ' active one.
                    pReturn = ActivateShoppingCart(wTShoppingCart)
                End If
            End If
            If pReturn = 0 Then
                PositionString = "3.0"
                '* Opzoeken auto op basis van shoppingcart
                Select Case TShoppingCartActive.TARTSearchPlatform
                    Case TARTSearchPlatformEnum.NOTHING
                        PositionString = "3.1"
                        pReturn = FindArticlesByVINYQService()
                        If pReturn = 0 Then
                            PositionString = "3.2"
                            pReturn = ListCategories()
                            If pReturn = 0 Then
                                PositionString = "3.3"
                                ' The platform is recorded only after both the vehicle lookup and
                                ' ListCategories succeed. The brand comes from TRowFindVehicle,
                                ' which FindArticlesByVINYQService filled.
                                TShoppingCartActive.TARTSearchPlatform = TARTSearchPlatformEnum.YQSERVICE
                                PositionString = "3.4"
                                TShoppingCartActive.Brand = TRowFindVehicle.Brand
                                PositionString = "3.5"
                            End If
                        End If
                        ' Any non-zero code from either YQService step, -1 included, triggers the
                        ' INFORMEX attempt. Its result replaces pReturn, so the earlier failure
                        ' code is dropped when INFORMEX succeeds.
                        If Not pReturn = 0 Then
                            PositionString = "3.6"
                            pReturn = FindArticlesByVINInformex()
                            If pReturn = 0 Then
                                PositionString = "3.7"
                                TShoppingCartActive.TARTSearchPlatform = TARTSearchPlatformEnum.INFORMEX
                            End If
                        End If
                    Case TARTSearchPlatformEnum.INFORMEX
                        PositionString = "3.8"
                        pReturn = FindArticlesByVINInformex()
                    ' A cart already tied to YQSERVICE gets no fallback, so a failure here ends
                    ' the search.
                    Case TARTSearchPlatformEnum.YQSERVICE
                        PositionString = "3.9"
                        pReturn = FindArticlesByVINYQService()
                        If pReturn = 0 Then
                            PositionString = "3.10"
                            pReturn = ListCategories()
                            If pReturn = 0 Then
                                PositionString = "3.11"
                                TShoppingCartActive.Brand = TRowFindVehicle.Brand
                            End If
                        Else
                            ' A -100 from the helper means the returned brand is not among the
                            ' active YQService translations. The message names the brand stored on
                            ' the cart. Other failure codes pass on without a message.
                            If pReturn = -100 Then
                                UpdateStatusBarMessage(
                                    String.Format(My.Resources.Resources.IS_This_platform_no_longer_sup,
                                                  TShoppingCartActive.Brand), ENUMS.TStatusBarMessageTypeEnum.Errorr, 0)
                            End If
                        End If
                End Select
                If pReturn = 0 Then
                    PositionString = "3.12"
                    ' A successful search is registered through Thrift03Client with the company's
                    ' ids, the VIN and the platform used. The service's ReturnCode becomes the
                    ' result, so a failed registration stops the view from opening.
                    Dim pTGLBReturnStruct =
                            Thrift03Client.ART02_RegistrateSearchByVIN(TRELCompa.fldRELUid, "RELCOMPA", "CompaId",
                                                                       TRELCompa.fldId, TShoppingCartActive.Vin,
                                                                       TShoppingCartActive.TARTSearchPlatform)
                    pReturn = pTGLBReturnStruct.ReturnCode
                    If pReturn = 0 Then
                        PositionString = "3.13"
                    End If
                End If
            End If
            If pReturn = 0 Then
                PositionString = "4.0"
                ' Only YQSERVICE and INFORMEX open a view. Any other platform value returns 0
                ' without opening anything.
                Select Case TShoppingCartActive.TARTSearchPlatform
                    Case TARTSearchPlatformEnum.YQSERVICE
                        '*** Open YQService
                        PositionString = "4.1"
                        pReturn = OpenModus(TContentModusEnum.YQService)
                    Case TARTSearchPlatformEnum.INFORMEX
                        '*** Open Informex
                        PositionString = "4.2"
                        pReturn = OpenModus(TContentModusEnum.Informex)
                End Select
            End If
        Catch ex As Exception
            '*** LogEntry
            TLog = New TLogType With {.Executable = Assembly.GetExecutingAssembly.GetName.Name,
                                      .ClassName = Me.GetType.FullName,
                                      .MethodName = MethodBase.GetCurrentMethod().Name,
                                      .Exception = ex,
                                      .UniqueLocation = New Guid("{FEF1AEA2-825D-4EEE-8BCF-00F820E020F9}"),
                                      .FriendlyCode = pReturn,
                                      .Message = "Exception occurred",
                                      .Position = PositionString}
            ' FriendlyCode holds whatever pReturn was when the exception happened. The caller gets
            ' -1 no matter which step failed.
            TLogCollObs.Add(TLog)
            Return -1
        End Try
        Return pReturn
    End Function
    ''' <summary>
    ''' Looks up SearchVIN on the YQService client and checks the returned brand against
    ''' TARTTransCollObsActiveYQService. It returns 0 when the brand is found and -100 when it is
    ''' not, or the failure code of GetYQServiceBrandsAndModels if that ran and failed but the brand
    ''' still matched. TRowFindVehicle is left set for the caller whenever the response
    ''' deserialises, even if the brand check then fails.
    ''' </summary>
    Public Function FindArticlesByVINYQService() As Int16
        '*** Declaration Section
        Dim PositionString = "?.?"
        '*** Initial Values
        Dim pReturn As Int16

        '*** Code Section
        Dim MD5 As System.Security.Cryptography.MD5 = Nothing
        Dim pYQServiceClient As YQService.ServiceWsClient = Nothing
        Try
            MD5 = System.Security.Cryptography.MD5.Create()
            pYQServiceClient = New YQService.ServiceWsClient
            ' The query key names the operation, the locale and the VIN. The same string is sent
            ' in clear and hashed below, so the two must stay identical.
            Dim pKeyYQService = $"FindVehicle:Locale={YQServiceLanguage}|IdentString={SearchVIN}"
            ' The signature is MD5 over the UTF-8 bytes of the key followed by YQServiceSecretKey.
            ' Only the key, the login and the hash are sent, never the secret itself.
            Dim pHash As Byte() = MD5.ComputeHash(Text.Encoding.UTF8.GetBytes(pKeyYQService & YQServiceSecretKey))
            ' BitConverter writes dash-separated upper-case hex, such as "0A-FF-…", and removing
            ' the dashes gives "0AFF…". For a 16-byte MD5 hash that is 32 characters.
            Dim strHash = BitConverter.ToString(pHash).Replace("-", "")
            Dim qb As New YQService.QueryDataLoginBody(pKeyYQService, YQServiceLogin, strHash)
            Dim q2 As New YQService.QueryDataLogin(qb)
            Dim l_QueryDataLoginResponse = pYQServiceClient.QueryDataLogin(q2)
            Dim pTResponseType As YQService.TResponseType
            Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(YQService.TResponseType))
            PositionString = "1.1"
            ' The response body is XML text that is deserialised into TResponseType. A body that
            ' does not fit that type raises, giving -1 with position 1.1.
            pTResponseType = CType(ser.Deserialize(New StringReader(l_QueryDataLoginResponse.Body.return)), YQService.TResponseType)
            TRowFindVehicle = pTResponseType.TFindVehicle.TRow
            ' The brand list is loaded on first use only, and its return code is kept in pReturn.
            ' If the collection is still Nothing afterwards, the lookup below raises and the
            ' result is -1.
            If TARTTransCollObsActiveYQService Is Nothing Then
                pReturn = GetYQServiceBrandsAndModels()
            End If
            ' The cart brand is matched against the Code of each active translation.
            ' SingleOrDefault throws on duplicate codes, giving -1.
            Dim pTARTTran As TARTTransType = TARTTransCollObsActiveYQService.
                SingleOrDefault(Function(t As TARTTransType)
                                    Return t.Code.ToUpper = TRowFindVehicle.Brand.ToUpper
                                End Function)
            ' The empty Then branch means a matching brand leaves pReturn as it was.
            If Not IsNothing(pTARTTran) Then
            Else
                pReturn = -100
            End If
        Catch ex As Exception
            '*** LogEntry
            TLog = New TLogType With {.Executable = Assembly.GetExecutingAssembly.GetName.Name,
                                      .ClassName = Me.GetType.FullName,
                                      .MethodName = MethodBase.GetCurrentMethod().Name,
                                      .Exception = ex,
                                      .UniqueLocation = New Guid("{FEF1AEA2-825D-4EEE-8BCF-00F820E020F9}"),
                                      .FriendlyCode = pReturn,
                                      .Message = "Exception occurred",
                                      .Position = PositionString}
            TLogCollObs.Add(TLog)
            Return -1
        Finally
            ' The Finally block runs on every exit, so the hash object is always disposed.
            If MD5 IsNot Nothing Then
                MD5.Dispose()
            End If
            If pYQServiceClient IsNot Nothing Then
                Try
                    ' Close can throw on a faulted channel. Abort then releases the client without
                    ' throwing.
                    pYQServiceClient.Close()
                Catch
                    pYQServiceClient.Abort()
                End Try
            End If
        End Try
        Return pReturn
    End Function
    ''' <summary>
    ''' Zoek op VIN nummer
    ''' </summary>
    Public Function FindArticlesByVINInformex() As Int16
        '*** Declaration Section
        Dim PositionString = "?.?"
        '*** Initial Values
        Dim pReturn As Int16

        '*** Code Section
        Dim pWebRequest As WebRequest
        Dim pWebResponse As WebResponse = Nothing
        Dim pTInformexJsonResponseType As TInformexJsonResponseType
        pTInformexJsonResponseType = Nothing
        Dim pResponseString As String
        Dim pDataStream As Stream = Nothing
        Dim pSReader As StreamReader = Nothing
        ' Opens a session for the VIN, rejects unknown vehicles and retries in "BEL-nl" when the
        ' labels are unreadable. It then confirms brand and model against the Informex lists and
        ' requests the full page URL. It writes LastCarSearchedUri, UsedLanguage,
        ' SessionIdInformex, WebPageSourceInformex and the active cart's brand and model. Results
        ' are 0, -100 for an unknown or unsupported vehicle, -101 when no page URL comes back, and
        ' -1 on any exception.
        Try
            PositionString = "1.0"
            ' Both the session request and the page request reuse UsedLanguage. It starts as
            ' InformexLanguage and may be switched to "BEL-nl" below.
            LastCarSearchedUri = $"vin/{SearchVIN}"
            UsedLanguage = InformexLanguage
            Dim pUri As String
            ' pReturn is still 0 at this point, so this block always runs.
            If pReturn = 0 Then
                PositionString = "2.0"
                pUri =
                        $"https://api-prod.cardna.be/parts-v1/{ApiKeyInformex}/session/create/{LastCarSearchedUri}/{UsedLanguage}"
                ' The API key is part of the path, followed by session/create, the "vin/…" search
                ' part and the language.
                pWebRequest = WebRequest.Create(pUri)
                PositionString = "2.1"
                pWebResponse = pWebRequest.GetResponse()
                PositionString = "2.2"
                pDataStream = pWebResponse.GetResponseStream()
                pSReader = New StreamReader(pDataStream)
                pResponseString = pSReader.ReadToEnd
                pTInformexJsonResponseType = JsonConvert.DeserializeObject(Of TInformexJsonResponseType)(pResponseString)
                PositionString = "2.3"
                ' Or evaluates both operands, so Header.Status(0) is read even when Body is
                ' Nothing. A response without a first status entry therefore raises and ends in
                ' -1.
                If pTInformexJsonResponseType.Header.Status(0).Code.Name = "UNKNOWN_VEHICLE" Or
                        pTInformexJsonResponseType.Body Is Nothing Then
                    UpdateStatusBarMessage(My.Resources.Resources.Unknown_vehicle_identification,
                                           TStatusBarMessageTypeEnum.Errorr, 5)
                    pReturn = -100
                End If
                If pReturn = 0 Then
                    PositionString = "2.4"
                    ' The pattern matches a label that is empty or made only of "?" characters,
                    ' such as "" or "???", but not "A?". Such labels count as missing in the
                    ' chosen language, and the session is recreated in "BEL-nl". A Nothing label
                    ' makes IsMatch throw.
                    If Text.RegularExpressions.Regex.IsMatch(pTInformexJsonResponseType.Body.ManufacturerLabel,
                                                             "^\?*$") OrElse
                            Text.RegularExpressions.Regex.IsMatch(
                                pTInformexJsonResponseType.Body.ModelLabel, "^\?*$") Then
                        PositionString = "2.5"
                        ' The first response is released before the variable is reused. The
                        ' retried response is not checked again for UNKNOWN_VEHICLE, so a missing
                        ' Body there raises at the brand check below.
                        pWebResponse.Dispose()

                        pTInformexJsonResponseType = Nothing
                        UsedLanguage = "BEL-nl"
                        pUri =
                            $"https://api-prod.cardna.be/parts-v1/{ApiKeyInformex}/session/create/{LastCarSearchedUri}/{UsedLanguage}"
                        pWebRequest = WebRequest.Create(pUri)
                        PositionString = "2.6"
                        pWebResponse = pWebRequest.GetResponse()
                        PositionString = "2.7"
                        pDataStream = pWebResponse.GetResponseStream()
                        pSReader = New StreamReader(pDataStream)
                        pResponseString = pSReader.ReadToEnd
                        pTInformexJsonResponseType = JsonConvert.DeserializeObject(Of TInformexJsonResponseType)(pResponseString)
                        PositionString = "2.8"
                    End If
                End If
            End If
            If pReturn = 0 Then
                ' Loads the brand list when it is Nothing or empty.
                If TInformexBrandCollObs Is Nothing OrElse TInformexBrandCollObs.Count = 0 Then
                    pReturn = GetInformexBrandsAndModels()
                End If
                ' The vehicle is accepted only when its manufacturer label is an active
                ' translation code and the brand of that name lists the model label. If the label
                ' is an active code but missing from TInformexBrandCollObs, First throws and the
                ' result is -1.
                If TARTTransCollObsActiveInformex.Any(Function(t As TARTTransType)
                                                          Return t.Code.ToUpper = pTInformexJsonResponseType.Body.ManufacturerLabel.ToUpper
                                                      End Function) AndAlso
                        TInformexBrandCollObs.First(Function(lItem As TInformexBrandType)
                                                        Return lItem.Name.ToUpper = pTInformexJsonResponseType.Body.ManufacturerLabel.ToUpper
                                                    End Function).Models.
                        Any(Function(m As TInformexModelType)
                                Return m.Name.ToUpper = pTInformexJsonResponseType.Body.ModelLabel.ToUpper
                            End Function) Then
                    PositionString = "3.0"
                    ' The Informex labels overwrite the cart's empty brand and model fields.
                    TShoppingCartActive.Model = pTInformexJsonResponseType.Body.ModelLabel
                    TShoppingCartActive.Brand = pTInformexJsonResponseType.Body.ManufacturerLabel
                    SessionIdInformex = pTInformexJsonResponseType.Body.SessionId
                    ' The page request reuses the session just created and passes LocalHost as
                    ' returnUrl.
                    pUri =
                        $"https://api-prod.cardna.be/parts-v1/{ApiKeyInformex}/session/{SessionIdInformex}/webpad/full/{UsedLanguage}?returnUrl={LocalHost}"
                    pWebRequest = WebRequest.Create(pUri)
                    PositionString = "3.1"
                    ' The current reader and response are disposed before the variables are
                    ' reassigned, because the Finally block only sees the last ones.
                    pSReader.Dispose()
                    pWebResponse.Dispose()
                    ' A WebException with a language ending in "en" is retried once with "BEL-nl".
                    ' Any other WebException or exception is rethrown to the outer handlers.
                    Try
                        pWebResponse = pWebRequest.GetResponse()
                        PositionString = "3.2"
                    Catch ex As WebException
                        If UsedLanguage.EndsWith("en") Then
                            PositionString = "3.3"
                            UsedLanguage = "BEL-nl"
                            pUri =
                            $"https://api-prod.cardna.be/parts-v1/{ApiKeyInformex}/session/{SessionIdInformex}/webpad/full/{UsedLanguage}?returnUrl={LocalHost}"
                            pWebRequest = WebRequest.Create(pUri)
                            PositionString = "3.4"
                            ' A failure of this retry is not caught here and reaches the outer
                            ' WebException handler.
                            pWebResponse = pWebRequest.GetResponse()
                            PositionString = "3.5"
                        Else
                            Throw
                        End If
                    Catch ex As Exception
                        Throw
                    End Try

                    pDataStream = pWebResponse.GetResponseStream()
                    pSReader = New StreamReader(pDataStream)
                    pResponseString = pSReader.ReadToEnd
                    pTInformexJsonResponseType = JsonConvert.DeserializeObject(Of TInformexJsonResponseType)(pResponseString)
                    ' A page response without a Body gives -101, which is separate from the -100
                    ' used for vehicle lookup failures.
                    If Not pTInformexJsonResponseType.Body Is Nothing Then
                        PositionString = "3.6"
                        LastCarSearched = SearchVIN.ToUpper
                        WebPageSourceInformex = pTInformexJsonResponseType.Body.Url
                    Else
                        pReturn = -101
                    End If
                Else
                    ' The message shows the VIN with the manufacturer and model labels that failed
                    ' the check. In FindArticlesByVIN this -100 ends the search, since INFORMEX is
                    ' the last fallback.
                    UpdateStatusBarMessage(My.Resources.Resources.Insufficient_information_found & SearchVIN & " (" &
                                           pTInformexJsonResponseType.Body.ManufacturerLabel & " " &
                                           pTInformexJsonResponseType.Body.ModelLabel &
                                           My.Resources.Resources._Please_contact_supplier,
                                           TStatusBarMessageTypeEnum.Errorr, 5)
                    pReturn = -100
                End If
            End If
        Catch ex As WebException
            ' Every WebException in this method, from the session request or the page request,
            ' shows the unavailable message and returns -1 without a log entry.
            UpdateStatusBarMessage(My.Resources.Resources.Search_platform_is_currently_u, TStatusBarMessageTypeEnum.Errorr, 5)
            Return -1
        Catch ex As Exception
            '*** LogEntry
            TLog = New TLogType With {.Executable = Assembly.GetExecutingAssembly.GetName.Name,
                                      .ClassName = Me.GetType.FullName,
                                      .MethodName = MethodBase.GetCurrentMethod().Name,
                                      .Exception = ex,
                                      .UniqueLocation = New Guid("{31421D6D-F245-46DD-BE75-76D834B59B7E}"),
                                      .FriendlyCode = pReturn,
                                      .Message = "Exception occurred",
                                      .Position = PositionString}
            TLogCollObs.Add(TLog)
            Return -1
        Finally
            ' The Finally block releases whichever response, reader and stream were created last,
            ' calling Dispose and then Close on each.
            If Not pWebResponse Is Nothing Then
                pWebResponse.Dispose()
                pWebResponse.Close()
            End If
            If Not pSReader Is Nothing Then
                pSReader.Dispose()
                pSReader.Close()
            End If
            If Not pDataStream Is Nothing Then
                pDataStream.Dispose()
                pDataStream.Close()
            End If
        End Try
        Return pReturn
    End Function
    ''' <summary>
    ''' Zoek een auto op basis van een Merk, model en type
    ''' </summary>
    ''' <returns>Return code</returns>
    Public Function FindArticlesByMmt() As Int16
        '*** Declaration Section
        Dim PositionString = "?.?"
        '*** Initial Values
        Dim pReturn As Int16

        '*** Code Section
        Dim pUri As String
        Dim pWebRequest As WebRequest
        Dim pWebResponse As WebResponse = Nothing
        Dim pDataStream As Stream = Nothing
        Dim pResponseString As String
        Dim pSReader As StreamReader = Nothing
        Dim pTInformexJsonResponse As TInformexJsonResponseType
        pTInformexJsonResponse = Nothing
        Try
            ' Opens an INFORMEX session from the selected brand and model codes and requests the
            ' full page URL, then opens the Informex view. It returns -100 when no brand is
            ' selected and -101 when no model is selected. It returns -102 when either response
            ' lacks a Body, and -1 on any exception.
            PositionString = "1.0"
            LastTSearchMethod = TSearchMethodEnum.Mmt
            ' GoTo EndOfFunction leaves the Try block. Finally still runs but has nothing to
            ' release yet.
            If IsNothing(SearchTInformexBrand) Then
                pReturn = -100
                GoTo EndOfFunction
            End If
            If IsNothing(SearchTInformexModel) Then
                pReturn = -101
                GoTo EndOfFunction
            End If
            If pReturn = 0 Then
                PositionString = "2.0"
                ' A brand named "ALPHA" with model "BETA" gives "ALPHA BETA". The URI part uses
                ' the codes instead, as "mmt/<brand code>/<model code>".
                LastCarSearched = $"{SearchTInformexBrand.Name} {SearchTInformexModel.Name}"
                LastCarSearchedUri = $"mmt/{SearchTInformexBrand.Code}/{SearchTInformexModel.Code}"
                ' Lookup and activation are skipped when the active cart already holds this brand
                ' and model search, which is the case after FindArticlesByCarOfShoppingCart.
                If TShoppingCartActive Is Nothing OrElse
                    (TShoppingCartActive.TSearchMethod <> LastTSearchMethod OrElse
                    SearchTInformexBrand.Name.ToUpper <> TShoppingCartActive.Brand.ToUpper OrElse
                    SearchTInformexModel.Name.ToUpper <> TShoppingCartActive.Model.ToUpper) Then
                    PositionString = "2.1"
                    ' SingleOrDefault throws when two carts match, giving -1. Carts with no brand
                    ' or model are passed over rather than raising.
                    Dim pTShoppingCart As TShoppingCartType = TShoppingCartCollObs.
                                SingleOrDefault(Function(lItem As TShoppingCartType)
                                                    Return lItem.TSearchMethod = LastTSearchMethod _
                                                        AndAlso Not IsNothing(lItem.Brand) _
                                                        AndAlso Not IsNothing(lItem.Model) _
                                                        AndAlso lItem.Brand.ToUpper = SearchTInformexBrand.Name.ToUpper _
                                                        AndAlso lItem.Model.ToUpper =
                                                    SearchTInformexModel.Name.ToUpper
                                                End Function)
                    If pTShoppingCart Is Nothing Then
                        PositionString = "2.2"
                        pTShoppingCart = New TShoppingCartType()
                        MaxShoppingCartId += 1
                        pTShoppingCart.Id = MaxShoppingCartId
                        pTShoppingCart.Reference = LastCarSearched
                        pTShoppingCart.TSearchMethod = LastTSearchMethod
                        pTShoppingCart.LicensePlate = String.Empty
                        pTShoppingCart.Vin = String.Empty
                        pTShoppingCart.Model = SearchTInformexModel.Name.ToUpper
                        pTShoppingCart.Brand = SearchTInformexBrand.Name.ToUpper
                        pTShoppingCart.LastCarSearched = LastCarSearched
                        ' Brand and model carts are tied to INFORMEX from creation and keep their
                        ' URI part on the cart.
                        pTShoppingCart.TARTSearchPlatform = TARTSearchPlatformEnum.INFORMEX
                        pTShoppingCart.LastCarSearchedUri = $"mmt/{SearchTInformexBrand.Code}/{SearchTInformexModel.Code}"
                        TShoppingCartCollObs.Add(pTShoppingCart)
                    End If
                    '* Activate ShoppingCart
                    PositionString = "2.3"
                    pReturn = ActivateShoppingCart(pTShoppingCart)
                End If
            End If
            If pReturn = 0 Then
                PositionString = "3.0"
                ' Unlike the VIN path, the session response is not checked for UNKNOWN_VEHICLE or
                ' unreadable labels. Only a missing Body stops the search, with -102.
                UsedLanguage = InformexLanguage
                pUri =
                    $"https://api-prod.cardna.be/parts-v1/{ApiKeyInformex}/session/create/{LastCarSearchedUri}/{UsedLanguage}"
                pWebRequest = WebRequest.Create(pUri)
                PositionString = "3.1"
                pWebResponse = pWebRequest.GetResponse()
                PositionString = "3.2"
                pDataStream = pWebResponse.GetResponseStream()
                pSReader = New StreamReader(pDataStream)
                pResponseString = pSReader.ReadToEnd
                pTInformexJsonResponse = JsonConvert.DeserializeObject(Of TInformexJsonResponseType)(pResponseString)
                PositionString = "3.3"
                If Not pTInformexJsonResponse.Body Is Nothing Then
                    SessionIdInformex = pTInformexJsonResponse.Body.SessionId
                Else
                    pReturn = -102
                End If
            End If
            If pReturn = 0 Then
                PositionString = "4.0"
                pUri =
                    $"https://api-prod.cardna.be/parts-v1/{ApiKeyInformex}/session/{SessionIdInformex}/webpad/full/{UsedLanguage}?returnUrl={LocalHost}"
                pWebRequest = WebRequest.Create(pUri)
                PositionString = "4.1"
                ' The first reader and response are released before the variables are reassigned
                ' for the page request.
                pSReader.Dispose()
                pWebResponse.Dispose()
                ' Same retry rule as the VIN path. A WebException when the language does not end
                ' in "en", or any other exception, is passed on to the outer handler.
                Try
                    pWebResponse = pWebRequest.GetResponse()
                    PositionString = "4.2"
                Catch ex As WebException
                    If UsedLanguage.EndsWith("en") Then
                        PositionString = "4.3"
                        UsedLanguage = "BEL-nl"
                        pUri =
                            $"https://api-prod.cardna.be/parts-v1/{ApiKeyInformex}/session/{SessionIdInformex}/webpad/full/{UsedLanguage}?returnUrl={LocalHost}"
                        pWebRequest = WebRequest.Create(pUri)
                        PositionString = "4.4"
                        pWebResponse = pWebRequest.GetResponse()
                        PositionString = "4.5"
                    Else
                        Throw
                    End If
                Catch ex As Exception
                    Throw
                End Try

                pDataStream = pWebResponse.GetResponseStream()
                pSReader = New StreamReader(pDataStream)
                pResponseString = pSReader.ReadToEnd
                pTInformexJsonResponse = JsonConvert.DeserializeObject(Of TInformexJsonResponseType)(pResponseString)
                PositionString = "4.6"
                ' A missing page Body gives the same -102 as a missing session Body.
                If Not pTInformexJsonResponse.Body Is Nothing Then
                    PositionString = "4.7"
                    WebPageSourceInformex = pTInformexJsonResponse.Body.Url
                Else
                    pReturn = -102
                End If
            End If
            If pReturn = 0 Then
                '*** Open Modus
                PositionString = "5.0"
                ' Only reached after both requests succeed. Its code becomes the result.
                pReturn = OpenModus(TContentModusEnum.Informex)
            End If
        Catch ex As Exception
            '*** LogEntry
            TLog = New TLogType With {.Executable = Assembly.GetExecutingAssembly.GetName.Name,
                                      .ClassName = Me.GetType.FullName,
                                      .MethodName = MethodBase.GetCurrentMethod().Name,
                                      .Exception = ex,
                                      .UniqueLocation = New Guid("{0A269199-D92E-445E-9038-03B8B97265FB}"),
                                      .FriendlyCode = pReturn,
                                      .Message = "Exception occurred",
                                      .Position = PositionString}
            ' Web failures are logged here and return -1 with no status-bar message, unlike the
            ' VIN path.
            TLogCollObs.Add(TLog)
            Return -1
        Finally
            If Not pWebResponse Is Nothing Then
                pWebResponse.Dispose()
                pWebResponse.Close()
            End If
            If Not pSReader Is Nothing Then
                pSReader.Dispose()
                pSReader.Close()
            End If
            If Not pDataStream Is Nothing Then
                pDataStream.Dispose()
                pDataStream.Close()
            End If
        End Try
' Reached both by the normal flow and by the GoTo jumps from validation, which return -100 or -101
' directly.
EndOfFunction:
        Return pReturn
    End Function
    ''' <summary>
    ''' Zoek een auto op basis van een uitgangspunt
    ''' </summary>
    Public Function FindArticlesByCarOfShoppingCart(ByRef pTShoppingCart As TShoppingCartType) As Int16
        '*** Declaration Section
        Dim PositionString As String = "?.?"
        '*** Initial Values
        Dim pReturn As Int16
        '*** Code Section
        Try
            ' Replays the search stored in a cart by activating it and dispatching on the active
            ' cart's search method. The VIN and brand-and-model paths read SearchVIN or
            ' SearchTInformexBrand and SearchTInformexModel, not the cart, so those fields must
            ' describe this cart when they run. Their own cart check then finds the active cart
            ' matching and skips straight to the platform step.
            PositionString = "1.0"
            '* Activate ShoppingCart
            pReturn = ActivateShoppingCart(pTShoppingCart)
            If pReturn = 0 Then
                PositionString = "2.0"
                ' The dispatch reads TShoppingCartActive rather than the parameter, so it follows
                ' whatever cart activation left active.
                Select Case TShoppingCartActive.TSearchMethod
                    Case TSearchMethodEnum.Mmt
                        PositionString = "2.1"
                        pReturn = FindArticlesByMmt()
                    Case TSearchMethodEnum.VIN
                        PositionString = "2.2"
                        pReturn = FindArticlesByVIN()
                    Case TSearchMethodEnum.LicensePlate
                        ' License plate carts run no search and only open the shopping cart view.
                        pReturn = OpenModus(TContentModusEnum.ShoppingCart)
                    ' Any other method returns the activation result unchanged.
                    Case Else
                End Select
            End If
        Catch ex As Exception
            '*** LogEntry
            TLog = New TLogType With {.Executable = Assembly.GetExecutingAssembly.GetName.Name, .ClassName = Me.GetType.FullName, .MethodName = MethodBase.GetCurrentMethod().Name, .Exception = ex, .UniqueLocation = New Guid("{294BE23B-13DE-4B81-B63F-3156F11C6A53}"), .FriendlyCode = pReturn, .Message = "Exception occurred", .Position = PositionString}
            TLogCollObs.Add(TLog)
            ' Exceptions from the dispatched searches are caught inside them. This handler covers
            ' activation and the dispatch itself.
            Return -1
        Finally
        End Try
        Return pReturn
    End Function
End Class
