' Maintains the active shopping cart on the main class: repricing its items through one remote
' price call, editing and saving its two references, attaching and removing images, exporting
' prices, and saving and loading the whole cart collection as XML. The collection
' TShoppingCartCollObs and the current TShoppingCartActive are shared state that every method here
' reads or replaces. The save methods and the clear handler persist through
' XmlTShoppingCartCollObsWrite, which always serializes the full collection.
' XmlTShoppingCartCollObsRead rebuilds the collection from disk, numbers the carts and activates
' one. The Start and Cancel edit methods fill and release the buffered reference values that the
' Save methods later compare and validate, and each function returns a Short where 0 is success
' and -1 means an exception was caught and logged.
Option Compare Text

Imports System.Diagnostics.Eventing
Imports System.IO
Imports System.Security.Cryptography
Imports System.Windows
Imports System.Windows.Input
Imports System.Xml
Imports System.Xml.Serialization
Imports ART00.DatabaseHandler.ART00
Imports GLB00.DatabaseHandler.GLB00
Imports GLB00.DatabaseHandler.GLB00.DTOs
Imports GLB00.Utils
Imports INV00.DatabaseHandler.INV00
Imports BriteVex.ENUMS.AUTOMOTIVE
Imports DaltaDex.ENUMS
Imports DaltaDex.EXT
Imports LyPRP_PropteryPanel.My.Resources
Imports LyREL_REELUT_EXTERNAL.DatabaseHandler.REL00
Imports LyTRF03C_WMSExternal

Partial Public Class PBLMainExt
    Inherits PBLMainBase

    ''' <summary>
    ''' Reprices the active cart in one server round trip and writes the results back into the
    ''' cart's articles. It first builds one price request per cart item, each carrying that item's
    ''' known alternatives, and sends them all to
    ''' INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2. It then matches each answer to
    ''' its item by article name to update prices, prune and extend alternatives, and round
    ''' quantities. Returns 0 on success or for a missing or empty cart, the service's code when it
    ''' reports failure, or -1 after a logged exception.
    ''' </summary>
    Function RecalculatePricesOfShoppingCart_V2(pSearchNewAlternatives As Boolean) As Short
        Dim _
            _ProcedureName = "?.?",
            _ReturnCode = CShort(0)

        Try
            ' Position markers like this one are only stored in the log entry, so a caught
            ' exception shows how far the method got.
            _ProcedureName = "1.0"

            ' Wait cursor for the blocking remote call; the Finally block clears it on every path,
            ' including exceptions.
            Mouse.OverrideCursor = Cursors.Wait

            ' A missing cart, a missing item list or an empty list skips all work, and the method
            ' returns 0 without recalculating totals.
            If Not TShoppingCartActive Is Nothing Then
                If Not TShoppingCartActive.TShoppingCartItemCollObs Is Nothing Then
                    If TShoppingCartActive.TShoppingCartItemCollObs.Count > 0 Then
                        Dim _
                            TINVArticlePriceInfoCollStruct As New TINVArticlePriceInfoCollStruct,
                            Article As TArticleType

                        With TINVArticlePriceInfoCollStruct
                            .FlxTGLBReturn = New TGLBReturnStruct
                            .FlxTINVArticlePriceInfoStructColl = New List(Of TINVArticlePriceInfoStruct)

                            For Each _TShoppingCartItemType As TShoppingCartItemType In TShoppingCartActive.TShoppingCartItemCollObs
                                ' For an item showing an alternative, the price request is made
                                ' for the base article, which such items keep at Alters(0); the
                                ' same choice is repeated when reading the response so both passes
                                ' agree on the name.
                                If _TShoppingCartItemType.TArticle.IsAlter Then
                                    Article = _TShoppingCartItemType.TArticle.Alters(0)
                                Else
                                    Article = _TShoppingCartItemType.TArticle
                                End If

                                Dim _
                                    TINVArticlePriceInfoStruct As New TINVArticlePriceInfoStruct

                                ' FldName starts as the requested name; the service may answer
                                ' with a different one, which the result pass treats as a renamed
                                ' article.
                                With TINVArticlePriceInfoStruct
                                    .FlxTGLBReturn = New TGLBReturnStruct
                                    .FlxTINVArticlePriceInfoAlternativesStructColl = New List(Of TINVArticlePriceInfoCollItemStruct)
                                    .FlxArticleName = Article.Name
                                    .FlxTARTARTICStruct_V1 = New TARTARTICStruct_V1
                                    .FlxTARTARTICStruct_V1.TGLBReturn = New TGLBReturnStruct
                                    .FlxTARTARTICStruct_V1.FldName = Article.Name
                                    ' Each alternative already known locally is sent along so the
                                    ' service can price it; an article without alternatives sends
                                    ' an empty list.
                                    For Each _TArticleType In Article.Alters
                                        Dim _
                                            TINVArticlePriceInfoCollItemStruct As New TINVArticlePriceInfoCollItemStruct

                                        With TINVArticlePriceInfoCollItemStruct
                                            .FlxArticleName = _TArticleType.Name
                                            .FlxTGLBReturn = New TGLBReturnStruct
                                            .FlxTARTARTICStruct_V1 = New TARTARTICStruct_V1
                                            .FlxTARTARTICStruct_V1.FldName = _TArticleType.Name
                                            .FlxTARTARTICStruct_V1.TGLBReturn = New TGLBReturnStruct
                                        End With

                                        TINVArticlePriceInfoStruct.FlxTINVArticlePriceInfoAlternativesStructColl.Add(TINVArticlePriceInfoCollItemStruct)
                                    Next

                                    TINVArticlePriceInfoCollStruct.FlxTINVArticlePriceInfoStructColl.Add(TINVArticlePriceInfoStruct)
                                End With
                            Next

                            ' Single remote call for the whole cart; the returned structure
                            ' replaces the request, so everything below reads only the service's
                            ' answer.
                            TINVArticlePriceInfoCollStruct = Thrift03Client.INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2(TRELCompa.fldRELUid, ArticleCategroryId, SalesCategoryId, ActiveCurrency, False, TShoppingCartActive.IsRenleTorOrder, String.Empty, String.Empty, TINVArticlePriceInfoCollStruct)

                            _ReturnCode = TINVArticlePriceInfoCollStruct.FlxTGLBReturn.ReturnCode

                            ' Any nonzero return code leaves every article and quantity as it was
                            ' and is returned to the caller.
                            If _ReturnCode = CShort(0) Then
                                For Each _TShoppingCartItemType In TShoppingCartActive.TShoppingCartItemCollObs

                                    If _TShoppingCartItemType.TArticle.IsAlter Then
                                        Article = _TShoppingCartItemType.TArticle.Alters(0)
                                    Else
                                        Article = _TShoppingCartItemType.TArticle
                                    End If

                                    ' Under Option Compare Text this name match ignores case, and
                                    ' FirstOrDefault takes the first answer, so two cart items
                                    ' with the same article name read the same entry. An item with
                                    ' no matching answer keeps its old prices and quantity.
                                    Dim _
                                        TINVArticlePriceInfoStruct = TINVArticlePriceInfoCollStruct.FlxTINVArticlePriceInfoStructColl.FirstOrDefault(Function(item) item.FlxArticleName = Article.Name)

                                    If Not IsNothing(TINVArticlePriceInfoStruct) Then

                                        Article.ArticleExistsForAPF = True

                                        ' A different non-empty name from the service renames the
                                        ' article and keeps the requested name visible: asking for
                                        ' ABC and getting ABD gives Name ABD and Description2
                                        ' "(ABC) " followed by the old text. With text comparison,
                                        ' an answer differing only in letter case does not count
                                        ' as a rename.
                                        If TINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldName <> String.Empty AndAlso TINVArticlePriceInfoStruct.FlxArticleName <> TINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldName Then
                                            Article.Name = TINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldName
                                            Article.Description2 = String.Format("({0}) {1}", TINVArticlePriceInfoStruct.FlxArticleName, Article.Description2)
                                        End If

                                        ' ToUpper together with text comparison accepts any casing
                                        ' of the marker. FldDescription2 must not be Nothing,
                                        ' since calling ToUpper on it throws and ends in the catch
                                        ' block with -1. The unavailable text replaces any rename
                                        ' note written just above.
                                        If TINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldDescription2.ToUpper = "UNAVAILABLE" Then
                                            Article.IsUnavailable = True
                                            Article.Description2 = My.Resources.Unavailable_cannot_be_ordered
                                        End If

                                        ' Price fields are copied as returned, PurchasePrice
                                        ' taking the calculated price and SalesPrice the gross
                                        ' price; HasValidatedPrice marks the base article as
                                        ' priced in ActiveCurrency.
                                        Article.Discount = TINVArticlePriceInfoStruct.FlxDiscount
                                        Article.MinimumOrderQuantity = TINVArticlePriceInfoStruct.FlxMinimumOrderQuantity
                                        Article.Multiply = TINVArticlePriceInfoStruct.FlxMultiply
                                        Article.PurchasePrice = TINVArticlePriceInfoStruct.FlxCalculatedPrice
                                        Article.SalesPrice = TINVArticlePriceInfoStruct.FlxGrossPrice
                                        Article.ScrapValue = TINVArticlePriceInfoStruct.FlxScrapValue
                                        Article.Currency = ActiveCurrency
                                        Article.HasValidatedPrice = True

                                        If Article.Alters.Count > 0 Then
                                            Dim _
                                                CreatedArticle As TArticleType
                                            Dim _
                                                LastIndex As Integer = Article.Alters.Count - 1
                                            ' Walks backward because alternatives are removed
                                            ' inside the loop; removing at or after the current
                                            ' index never shifts the entries still to be visited.
                                            For i As Integer = LastIndex To 0 Step -1
                                                CreatedArticle = Article.Alters(i)
                                                Dim _
                                                    TINVArticlePriceInfoCollItemStruct = TINVArticlePriceInfoStruct.FlxTINVArticlePriceInfoAlternativesStructColl.FirstOrDefault(Function(item) item.FlxArticleName = CreatedArticle.Name)
                                                If Not IsNothing(TINVArticlePriceInfoCollItemStruct) Then
                                                    ' An alternative is kept only when the service
                                                    ' returns it with a calculated price above zero; a
                                                    ' missing answer or a price of zero or less drops it
                                                    ' from Alters.
                                                    If TINVArticlePriceInfoCollItemStruct.FlxCalculatedPrice > 0.0 Then
                                                        CreatedArticle.SalesPrice = TINVArticlePriceInfoCollItemStruct.FlxGrossPrice
                                                        CreatedArticle.Discount = TINVArticlePriceInfoCollItemStruct.FlxDiscount
                                                        CreatedArticle.PurchasePrice = TINVArticlePriceInfoCollItemStruct.FlxCalculatedPrice
                                                        CreatedArticle.ScrapValue = TINVArticlePriceInfoCollItemStruct.FlxScrapValue
                                                        CreatedArticle.Currency = ActiveCurrency
                                                        CreatedArticle.HasValidatedPrice = True
                                                        ' When the cart line itself shows an alternative,
                                                        ' that displayed article gets the same refreshed
                                                        ' prices once its name matches this alternative.
                                                        If _TShoppingCartItemType.TArticle.IsAlter Then
                                                            If CreatedArticle.Name = _TShoppingCartItemType.TArticle.Name Then
                                                                _TShoppingCartItemType.TArticle.SalesPrice = CreatedArticle.SalesPrice
                                                                _TShoppingCartItemType.TArticle.Discount = CreatedArticle.Discount
                                                                _TShoppingCartItemType.TArticle.PurchasePrice = CreatedArticle.PurchasePrice
                                                                _TShoppingCartItemType.TArticle.ScrapValue = CreatedArticle.ScrapValue
                                                                _TShoppingCartItemType.TArticle.Currency = ActiveCurrency
                                                                _TShoppingCartItemType.TArticle.HasValidatedPrice = True
                                                            End If
                                                        End If
                                                    Else
                                                        Article.Alters.Remove(CreatedArticle)
                                                    End If
                                                Else
                                                    Article.Alters.Remove(CreatedArticle)
                                                End If
                                            Next
                                        End If

                                        ' Adds alternatives the service proposes that are not yet
                                        ' in Alters, matched on the returned FldName and requiring
                                        ' a positive calculated price; descriptions for new
                                        ' entries come from the service.
                                        For Each _TINVArticlePriceInfoCollItemStruct In TINVArticlePriceInfoStruct.FlxTINVArticlePriceInfoAlternativesStructColl
                                            _ProcedureName = "6.0"

                                            If Not Article.Alters.Any(Function(item) item.Name = _TINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.FldName) AndAlso _TINVArticlePriceInfoCollItemStruct.FlxCalculatedPrice > 0.0 Then
                                                _ProcedureName = "6.1"

                                                Dim _
                                                    TArticleType As New TArticleType

                                                TArticleType.Name = _TINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.FldName
                                                TArticleType.Description1 = _TINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.FldDescription1
                                                TArticleType.Description2 = _TINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.FldDescription2
                                                TArticleType.Description3 = _TINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.FldDescription3
                                                TArticleType.PurchasePrice = _TINVArticlePriceInfoCollItemStruct.FlxCalculatedPrice
                                                TArticleType.SalesPrice = _TINVArticlePriceInfoCollItemStruct.FlxGrossPrice
                                                TArticleType.Currency = ActiveCurrency
                                                TArticleType.Discount = _TINVArticlePriceInfoCollItemStruct.FlxDiscount
                                                TArticleType.ScrapValue = _TINVArticlePriceInfoCollItemStruct.FlxScrapValue
                                                TArticleType.HasValidatedPrice = True
                                                _ProcedureName = "6.2"

                                                Article.Alters.Add(TArticleType)

                                                _ProcedureName = "6.3"

                                            End If
                                        Next

                                        ' A line showing an alternative falls back to the base
                                        ' article when none of the base article's alternatives is
                                        ' still available. This includes the case where the
                                        ' pruning above emptied Alters, since Any over an empty
                                        ' list is False.
                                        If _TShoppingCartItemType.TArticle.IsAlter Then
                                            If Not _TShoppingCartItemType.TArticle.Alters(0).Alters.Any(Function(item) Not item.IsUnavailable) Then
                                                If _TShoppingCartItemType.TArticle.IsAlter Then
                                                    _TShoppingCartItemType.TArticle = Article
                                                End If
                                            End If
                                        End If

                                        ' Quantity uses the line's current article, so after the
                                        ' fallback above it follows the base article's limits.
                                        ' Below the minimum it is raised to the minimum;
                                        ' otherwise, with Multiply set, it is rounded up to the
                                        ' next multiple of the minimum. For example, with a
                                        ' minimum of 5, 3 becomes 5, 12 becomes 15 (remainder 2,
                                        ' plus 3), and 10 stays. Convert.ToInt16 throws on results
                                        ' outside the Short range, which ends in the catch block.
                                        If _TShoppingCartItemType.Quantity < _TShoppingCartItemType.TArticle.MinimumOrderQuantity Then
                                            _TShoppingCartItemType.Quantity = Convert.ToInt16(_TShoppingCartItemType.TArticle.MinimumOrderQuantity)
                                        Else
                                            If _TShoppingCartItemType.TArticle.Multiply Then
                                                Dim _
                                                    _Remainder As Decimal = _TShoppingCartItemType.Quantity Mod _TShoppingCartItemType.TArticle.MinimumOrderQuantity
                                                If _Remainder <> 0 Then
                                                    _TShoppingCartItemType.Quantity = Convert.ToInt16(_TShoppingCartItemType.Quantity + (_TShoppingCartItemType.TArticle.MinimumOrderQuantity - _Remainder))
                                                End If
                                            End If
                                        End If
                                    End If
                                Next

                                ' Totals are recomputed once, after every line has been updated,
                                ' and only on success.
                                If _ReturnCode = CShort(0) Then
                                    TShoppingCartActive.CalculateTotalPrices()
                                End If
                            End If
                        End With
                    End If
                End If
            End If
        Catch ex As Exception
            ' Logs the exception with this method's fixed GUID, the last position marker and the
            ' return code held at that moment, then reports -1; the exception is not rethrown.
            TLog = New TLogType

            With TLog
                .Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                .ClassName = [GetType]().FullName
                .MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
                .Exception = ex
                .UniqueLocation = New Guid("{96DF1A1A-E3F1-4D23-9CD2-6F2D5E085BC9}")
                .FriendlyCode = _ReturnCode
                .Message = "Exception occurred"
                .Position = _ProcedureName
            End With

            TLogCollObs.Add(TLog)

            _ReturnCode = CShort(-1)
        Finally
            ' Restores the default cursor whether the call succeeded, failed or threw.
            Mouse.OverrideCursor = Nothing
        End Try

        Return _ReturnCode
    End Function

    ''' <summary>
    ''' Passes the active cart's Reference to the shopping cart grid's ExportToXlsx and returns that
    ''' call's code unchanged; it returns -1 if the call throws, including when no cart is active.
    ''' </summary>
    Function ExportShoppingCartPrices() As Short
        Dim _
           _ProcedureName = "?.?",
           _ReturnCode = CShort(0)

        Try
            _ProcedureName = "1.0"

            _ReturnCode = WINMain.UCRadGridViewShoppingCartItems.ExportToXlsx(TShoppingCartActive.Reference)

            If _ReturnCode = CShort(0) Then
                _ProcedureName = "1.1"
            End If

        Catch ex As Exception
            ' Same logging pattern as the other methods, with its own GUID to tell the source
            ' apart.
            TLog = New TLogType

            With TLog
                .Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                .ClassName = [GetType]().FullName
                .MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
                .Exception = ex
                .UniqueLocation = New Guid("{93E6DA58-36FE-4603-9FF5-BDABD8C60230}")
                .FriendlyCode = _ReturnCode
                .Message = "Exception occurred"
                .Position = _ProcedureName
            End With

            TLogCollObs.Add(TLog)

            _ReturnCode = CShort(-1)
        Finally

        End Try

        Return _ReturnCode
    End Function

    '' Regular Reference
    Public Sub StartEditReference()
        ' Copies the current reference into the buffer that SaveReference later compares and
        ' validates, so the buffer must be filled here before a save.
        TShoppingCartActiveNewReference = TShoppingCartActive.Reference
        Me.IsEditingTShoppingCartActiveReference = True
    End Sub

    Public Sub CancelEditReference()
        ' Only raises the not-editing flag; the buffer keeps its value and the cart's Reference is
        ' unchanged.
        Me.IsNotEditingTShoppingCartActiveReference = True
    End Sub

    '' WACS Reference
    Public Sub StartEditWACSReference()
        ' Same as StartEditReference, but for the WACS reference, feeding SaveWACSReference.
        TShoppingCartActiveNewWACSReference = TShoppingCartActive.WACSReference
        Me.IsEditingTShoppingCartActiveWACSReference = True
    End Sub

    Public Sub CancelEditWACSReference()
        Me.IsNotEditingTShoppingCartActiveWACSReference = True
    End Sub

    ''' <summary>
    ''' Saves the buffered reference into the active cart and persists all carts. Returns 0 when
    ''' nothing changed or the save worked, -100 when validation or the write fails, and -1 on
    ''' exception.
    ''' </summary>
    Function SaveReference() As Short
        Dim _
           _ProcedureName = "?.?",
           _ReturnCode = CShort(0),
           OldReference As String = String.Empty
        Try
            _ProcedureName = "1.0"
            ' String.Equals compares ordinally and is not affected by Option Compare Text, so a
            ' change only in letter case still counts as a new reference. A Nothing buffer makes
            ' this call throw, and the method returns -1.
            If Not TShoppingCartActiveNewReference.Equals(TShoppingCartActive.Reference) Then

                ' Validation happens before the cart is touched: blank or whitespace values, and
                ' values with characters not allowed in file names, are rejected with a status bar
                ' message.
                If String.IsNullOrWhiteSpace(TShoppingCartActiveNewReference) Then
                    _ProcedureName = "2.1"
                    NotValidReferenceMessage = My.Resources.Reference_can_not_be_empty
                    Me.IsNotValidTShoppingCartActiveNewReference = True
                    Me.UpdateStatusBarMessage(Me.NotValidReferenceMessage, TStatusBarMessageTypeEnum.Validation, 0)
                    _ReturnCode = CShort(-100)
                ElseIf ContainsInvalidFileNameChars(TShoppingCartActiveNewReference) Then
                    _ProcedureName = "2.2"
                    NotValidReferenceMessage = My.Resources.Reference_contains_invalid_cha
                    Me.IsNotValidTShoppingCartActiveNewReference = True
                    Me.UpdateStatusBarMessage(Me.NotValidReferenceMessage, TStatusBarMessageTypeEnum.Validation, 0)
                    _ReturnCode = CShort(-101)
                End If

                If _ReturnCode = CShort(0) Then
                    _ProcedureName = "1.1"

                    ' The old value is kept so that a failed write can put it back on the cart.
                    OldReference = TShoppingCartActive.Reference

                    TShoppingCartActive.Reference = TShoppingCartActiveNewReference

                    _ProcedureName = "1.2"

                    ' Persists the whole cart collection, not just this cart.
                    _ReturnCode = XmlTShoppingCartCollObsWrite()
                End If

                If _ReturnCode = CShort(0) Then
                    _ProcedureName = "1.3"

                    ' On success both the valid flag and the not-editing flag are raised, ending
                    ' the edit.
                    Me.UpdateStatusBarMessage(My.Resources.Successfully_saved_new_referen, TStatusBarMessageTypeEnum.Info, 0)
                    IsValidTShoppingCartActiveNewReference = True
                    Me.IsNotEditingTShoppingCartActiveReference = True
                Else
                    _ProcedureName = "3.1"
                    TShoppingCartActive.Reference = OldReference
                    NotValidReferenceMessage = My.Resources.Something_went_wrong_trying_to
                    Me.IsNotValidTShoppingCartActiveNewReference = True
                    Me.UpdateStatusBarMessage(Me.NotValidReferenceMessage, TStatusBarMessageTypeEnum.Validation, 0)
                    _ReturnCode = CShort(-100)
                End If
            End If

            _ProcedureName = "1.5"
        Catch ex As Exception
            TLog = New TLogType

            With TLog
                .Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                .ClassName = [GetType]().FullName
                .MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
                .Exception = ex
                .UniqueLocation = New Guid("{2B154CF1-E385-4D4F-9C97-C8270DD40734}")
                .FriendlyCode = _ReturnCode
                .Message = "Exception occurred"
                .Position = _ProcedureName
            End With

            TLogCollObs.Add(TLog)

            _ReturnCode = CShort(-1)
        Finally

        End Try
        Return _ReturnCode
    End Function

    ''' <summary>
    ''' Same flow as SaveReference, applied to WACSReference with its own resource messages. An
    ''' unchanged value returns 0 without writing, validation or write failures end as -100, and
    ''' exceptions as -1.
    ''' </summary>
    Function SaveWACSReference() As Short
        Dim _
           _ProcedureName = "?.?",
           _ReturnCode = CShort(0),
           OldWACSReference As String = String.Empty
        Try
            _ProcedureName = "1.0"
            ' Ordinal Equals here too, so a case-only change is saved.
            If Not TShoppingCartActiveNewWACSReference.Equals(TShoppingCartActive.WACSReference) Then

                If String.IsNullOrWhiteSpace(TShoppingCartActiveNewWACSReference) Then
                    _ProcedureName = "2.1"
                    NotValidWACSReferenceMessage = My.Resources.WACSReference_can_not_be_empty
                    Me.IsNotValidTShoppingCartActiveNewWACSReference = True
                    Me.UpdateStatusBarMessage(Me.NotValidWACSReferenceMessage, TStatusBarMessageTypeEnum.Validation, 0)
                    _ReturnCode = CShort(-100)
                ElseIf ContainsInvalidFileNameChars(TShoppingCartActiveNewWACSReference) Then
                    _ProcedureName = "2.2"
                    NotValidWACSReferenceMessage = My.Resources.WACSReference_contains_invalid
                    Me.IsNotValidTShoppingCartActiveNewWACSReference = True
                    Me.UpdateStatusBarMessage(Me.NotValidWACSReferenceMessage, TStatusBarMessageTypeEnum.Validation, 0)
                    _ReturnCode = CShort(-101)
                End If

                If _ReturnCode = CShort(0) Then
                    _ProcedureName = "1.1"

                    ' Kept so that a failed write can restore the WACS reference.
                    OldWACSReference = TShoppingCartActive.WACSReference

                    TShoppingCartActive.WACSReference = TShoppingCartActiveNewWACSReference

                    _ProcedureName = "1.2"

                    _ReturnCode = XmlTShoppingCartCollObsWrite()
                End If

                If _ReturnCode = CShort(0) Then
                    _ProcedureName = "1.3"

                    Me.UpdateStatusBarMessage(My.Resources.Successfully_saved_New_WACS_Re, TStatusBarMessageTypeEnum.Info, 0)
                    IsValidTShoppingCartActiveNewWACSReference = True
                    Me.IsNotEditingTShoppingCartActiveWACSReference = True
                Else
                    _ProcedureName = "3.1"
                    TShoppingCartActive.WACSReference = OldWACSReference
                    NotValidWACSReferenceMessage = My.Resources.Something_went_wrong_trying_to3
                    Me.IsNotValidTShoppingCartActiveNewWACSReference = True
                    Me.UpdateStatusBarMessage(Me.NotValidWACSReferenceMessage, TStatusBarMessageTypeEnum.Validation, 0)
                    _ReturnCode = CShort(-100)
                End If
            End If
            _ProcedureName = "1.5"
        Catch ex As Exception
            TLog = New TLogType

            With TLog
                .Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                .ClassName = [GetType]().FullName
                .MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
                .Exception = ex
                .UniqueLocation = New Guid("{562FF394-384D-4440-AA7A-1202E45F6B4D}")
                .FriendlyCode = _ReturnCode
                .Message = "Exception occurred"
                .Position = _ProcedureName
            End With

            TLogCollObs.Add(TLog)

            _ReturnCode = CShort(-1)
        Finally

        End Try

        Return _ReturnCode
    End Function
    ''' <summary>
    ''' Lets the user pick any number of jpg, png or bmp files and appends each file's full contents
    ''' as a byte array to the active cart's Images. Cancelling the dialog returns 0 with no change.
    ''' </summary>
    Function AddImagesToTshoppingCartActive() As Short
        Dim _
           _ProcedureName = "?.?",
           _ReturnCode = CShort(0),
           _OpenFileDialog As System.Windows.Forms.OpenFileDialog = Nothing
        Try
            _ProcedureName = "1.0"

            _OpenFileDialog = New System.Windows.Forms.OpenFileDialog

            _OpenFileDialog.Filter = "Image Files|*.jpg;*.png;*.bmp"

            _OpenFileDialog.Multiselect = True

            _ProcedureName = "1.1"

            If _OpenFileDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' Files are read in selection order; if one read throws, images already added stay
                ' in the list and the method returns -1.
                For Each _FileName In _OpenFileDialog.FileNames
                    TShoppingCartActive.Images.Add(IO.File.ReadAllBytes(_FileName))
                Next
                _ProcedureName = "1.2"
            End If
        Catch ex As Exception
            TLog = New TLogType

            With TLog
                .Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                .ClassName = [GetType]().FullName
                .MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
                .Exception = ex
                .UniqueLocation = New Guid("{EB8E1534-F34B-444C-9319-6E067428665D}")
                .FriendlyCode = _ReturnCode
                .Message = "Exception occurred"
                .Position = _ProcedureName
            End With

            TLogCollObs.Add(TLog)

            _ReturnCode = CShort(-1)
        Finally
            ' The WinForms dialog is disposed on every path, even when ShowDialog or a file read
            ' throws.
            If Not _OpenFileDialog Is Nothing Then
                _OpenFileDialog.Dispose()
                _OpenFileDialog = Nothing
            End If
        End Try

        Return _ReturnCode
    End Function
    ''' <summary>
    ''' Removes one image from the active cart. Byte arrays do not override Equals, so under default
    ''' equality the argument must be the same array instance held in Images; an equal copy removes
    ''' nothing and still returns 0.
    ''' </summary>
    Function DeleteImageFromTShoppingCartActive(pByteArray() As Byte) As Short
        Dim _
           _ProcedureName = "?.?",
           _ReturnCode = CShort(0)
        Try
            _ProcedureName = "1.0"

            TShoppingCartActive.Images.Remove(pByteArray)

            _ProcedureName = "1.1"
        Catch ex As Exception
            TLog = New TLogType

            With TLog
                .Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                .ClassName = [GetType]().FullName
                .MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
                .Exception = ex
                .UniqueLocation = New Guid("{475AB47A-18B8-4FC2-8988-20BBCA4192DF}")
                .FriendlyCode = _ReturnCode
                .Message = "Exception occurred"
                .Position = _ProcedureName
            End With

            TLogCollObs.Add(TLog)

            _ReturnCode = CShort(-1)
        Finally

        End Try

        Return _ReturnCode
    End Function

    ''' <summary>
    ''' Handles the settings window's request to delete all carts. With no carts nothing happens;
    ''' otherwise the user must confirm with Yes, after which the collection is emptied, the active
    ''' cart is dropped and the empty collection is written. Failures are only logged, since an
    ''' event handler has no return value.
    ''' </summary>
    Private Sub WINSettings_ClearShoppingCarts(sender As Object, e As EventArgs) Handles WINSettings.ClearShoppingCarts
        Dim _
           _ProcedureName = "?.?",
           _ReturnCode = CShort(0),
           OldWACSReference As String = String.Empty
        Try
            _ProcedureName = "1.0"
            If Not TShoppingCartCollObs Is Nothing Then
                If TShoppingCartCollObs.Count > 0 Then
                    _ProcedureName = "1.1"
                    Dim _
                    result As MessageBoxResult
                    result = MessageBox.Show(My.Resources.Are_you_sure_you_want_to_delet0,
                                             My.Resources.Delete_all_shopping_carts,
                                             MessageBoxButton.YesNo
                                             )
                    ' Any answer other than Yes leaves the carts untouched.
                    If result <> MessageBoxResult.Yes Then
                    Else
                        _ProcedureName = "1.2"
                        '' Clear shopping carts
                        TShoppingCartCollObs.Clear()

                        ' Cleared as well, so nothing keeps pointing at a cart that is no longer
                        ' in the collection.
                        TShoppingCartActive = Nothing

                        _ProcedureName = "1.3"
                        _ReturnCode = XmlTShoppingCartCollObsWrite()
                        If _ReturnCode = 0 Then
                            _ProcedureName = "1.3"
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            TLog = New TLogType

            With TLog
                .Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                .ClassName = [GetType]().FullName
                .MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
                .Exception = ex
                .UniqueLocation = New Guid("{DE61A389-CE6C-4AF9-B0B5-54225CC49914}")
                .FriendlyCode = _ReturnCode
                .Message = "Exception occurred"
                .Position = _ProcedureName
            End With

            TLogCollObs.Add(TLog)

            _ReturnCode = CShort(-1)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Serializes the whole TShoppingCartCollObs, indented, to shoppingcartsTest.xml inside the
    ''' folder named by Application.ApplicationName under the roaming application data folder.
    ''' XmlWriter.Create with a path replaces any existing file; the folder must already exist,
    ''' otherwise creation throws and -1 is returned.
    ''' </summary>
    Function XmlTShoppingCartCollObsWrite() As Short
        Dim _
           _ProcedureName = "?.?",
           _ReturnCode = CShort(0),
           _Xmlwriter As XmlWriter = Nothing, _TShoppingCartCollObs As TShoppingCartCollObsType
        Try
            _ProcedureName = "1.0"

            Dim _
                _XmlWriterSettings As New XmlWriterSettings

            _XmlWriterSettings.Indent = True

            _ProcedureName = "1.1"

            _Xmlwriter = XmlWriter.Create(System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.ApplicationName, "shoppingcartsTest.xml"), _XmlWriterSettings)

            ' The serializer is built from the collection's runtime type, so the collection must
            ' not be Nothing here; the reader builds its serializer the same way.
            Dim xmlSerializer As New XmlSerializer(TShoppingCartCollObs.GetType())

            _ProcedureName = "1.2"

            xmlSerializer.Serialize(_Xmlwriter, TShoppingCartCollObs)

            _ProcedureName = "1.3"

        Catch ex As Exception
            TLog = New TLogType

            With TLog
                .Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                .ClassName = [GetType]().FullName
                .MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
                .Exception = ex
                .UniqueLocation = New Guid("{ABB409C7-A463-48D5-88BA-E1D27351B331}")
                .FriendlyCode = _ReturnCode
                .Message = "Exception occurred"
                .Position = _ProcedureName
            End With

            TLogCollObs.Add(TLog)

            _ReturnCode = CShort(-1)
        Finally
            ' Releases the file handle on every path so that a later write or read can open the
            ' file.
            If Not _Xmlwriter Is Nothing Then
                _Xmlwriter.Dispose()
                _Xmlwriter.Close()
            End If
        End Try

        Return _ReturnCode
    End Function

    ''' <summary>
    ''' Loads carts from FilePathShoppingCarts, renumbers them, fills in a missing search platform
    ''' and activates one. Returns 0 on success; -1 when the file's root does not match the
    ''' collection type (with no log entry) or after a logged exception; otherwise
    ''' ActivateShoppingCart's code.
    ''' </summary>
    Private Function XmlTShoppingCartCollObsRead() As Short
        Dim _
           _ProcedureName = "?.?",
           _ReturnCode = CShort(0),
           _Xmlserializer As XmlSerializer,
           _Xmlreader As XmlReader = Nothing

        Try
            _ProcedureName = "1.0"

            UpdateStatusBarMessage(My.Resources.Loading_shopping_carts, TStatusBarMessageTypeEnum.Info, 0)

            ' Without a file, the current collection is written first; the return code of that
            ' write is not checked.
            If Not File.Exists(FilePathShoppingCarts) Then
                XmlTShoppingCartCollObsWrite()
            End If
            _Xmlserializer = New XmlSerializer(TShoppingCartCollObs.GetType())

            _Xmlreader = XmlReader.Create(FilePathShoppingCarts)

            _ProcedureName = "1.1"

            ' CanDeserialize only checks that the root element fits the collection type; on a
            ' mismatch the in-memory collection is left as it was.
            If _Xmlserializer.CanDeserialize(_Xmlreader) Then

                _ProcedureName = "1.2"

                ' The deserialized collection replaces the shared one outright.
                TShoppingCartCollObs = CType(_Xmlserializer.Deserialize(_Xmlreader), TShoppingCartCollObsType)

                _Xmlreader.Close()

                _ProcedureName = "1.3"

                For Each _TShoppingCartType In TShoppingCartCollObs
                    ' Ids continue from the running MaxShoppingCartId counter rather than from
                    ' what the file held: with the counter at 0 and three carts, they get 1, 2 and
                    ' 3, and a second load would give 4, 5 and 6.
                    MaxShoppingCartId = MaxShoppingCartId + 1
                    _TShoppingCartType.Id = MaxShoppingCartId

                    If Not _TShoppingCartType.TShoppingCartItemCollObs Is Nothing Then
                        If _TShoppingCartType.TShoppingCartItemCollObs.Count > 0 Then
                            ' Carts with items and an unset platform (0) get one inferred from
                            ' their search method: ArticleName means AUTOMOTIVE, ProductRangeName,
                            ' Typing or Barcode mean MECHANICAL, and any other method leaves 0.
                            If _TShoppingCartType.TARTSearchPlatform = 0 Then
                                Select Case _TShoppingCartType.TSearchMethod

                                    Case TSearchMethodEnum.ArticleName
                                        _TShoppingCartType.TARTSearchPlatform = TARTSearchPlatformEnum.AUTOMOTIVE
                                    Case TSearchMethodEnum.ProductRangeName, TSearchMethodEnum.Typing, TSearchMethodEnum.Barcode
                                        If Not _TShoppingCartType.TShoppingCartItemCollObs Is Nothing AndAlso _TShoppingCartType.TShoppingCartItemCollObs.Count > 0 Then
                                            _TShoppingCartType.TARTSearchPlatform = TARTSearchPlatformEnum.MECHANICAL
                                        End If

                                    Case Else
                                        Continue For
                                End Select
                            End If
                        End If

                    End If

                Next


                ' The first cart flagged IsActive is activated, and Nothing is passed when none is
                ' flagged. A result of -100 from ActivateShoppingCart is accepted as success.
                _ReturnCode = ActivateShoppingCart(TShoppingCartCollObs.FirstOrDefault(Function(s) s.IsActive))

                If _ReturnCode = CShort(-100) Then
                    _ReturnCode = CShort(0)
                End If

                If _ReturnCode = CShort(0) Then
                    _ProcedureName = "1.4"

                    ' Falls back to the first cart when no cart ended up active; an empty
                    ' collection leaves none active.
                    If TShoppingCartActive Is Nothing Then

                        _ProcedureName = "2.0"
                        If TShoppingCartCollObs.Count > 0 Then
                            _ProcedureName = "2.1"
                            _ReturnCode = ActivateShoppingCart(TShoppingCartCollObs.Item(0))
                            If _ReturnCode = CShort(0) Then
                                _ProcedureName = "2.2"
                            End If
                        End If

                    End If

                    _ProcedureName = "1.5"

                End If

            Else
                ' Cannot de-serialize the model
                _ReturnCode = CShort(-1)
            End If

        Catch ex As Exception
            TLog = New TLogType

            With TLog
                .Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                .ClassName = [GetType]().FullName
                .MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
                .Exception = ex
                .UniqueLocation = New Guid("{73657342-51D7-46C0-946C-368C1917A8CB}")
                .FriendlyCode = _ReturnCode
                .Message = "Exception occurred"
                .Position = _ProcedureName
            End With

            TLogCollObs.Add(TLog)

            _ReturnCode = CShort(-1)
        Finally
            ' Disposes the reader on all paths, including when deserialization throws before the
            ' explicit Close.
            If Not _Xmlreader Is Nothing Then
                _Xmlreader.Dispose()
                _Xmlreader.Close()
            End If
        End Try

        Return _ReturnCode
    End Function

End Class
