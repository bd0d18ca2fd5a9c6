' Fills the order overview in three alternative ways: by a date range, by a reference property
' value, or by a brand plus article name. A fourth method loads the lines of the order currently
' held in TOrder. Each Refresh method calls Thrift03Client with a key built as fldRELUid, "|" and
' OverruleHidePrices as 0 or 1, maps every returned TORDORDERStruct to a TOrderType and then
' replaces TOrderCollObs with a copy sorted by creation date. Failures are logged into TLogCollObs
' with a fixed Guid and the last currentPosition marker, and the method then returns -1. Option
' Compare Text makes the = comparisons on strings in this file case-insensitive.
Option Compare Text

Imports System.Text.RegularExpressions
Imports System.Windows.Input

Partial Public Class PBLMainExt
    Inherits PBLMainBase

    ''' <summary>
    ''' Returns 0 on success, -100 when the range is longer than six months, and -1 on an exception.
    ''' The service's own return code is never copied into returnCode, so a non-zero service code
    ''' leaves the list empty and the method still returns 0.
    ''' </summary>
    Public Function RefreshOrderCollObsByDate() As Short
        Dim currentPosition As String = "?.?"
        Dim returnCode As Short
        Dim tTOrder As DaltaDex.TOrderType
        Dim rTORDORDERColl As TORDORDERCollStruct
        Try
            currentPosition = "1.0"
            ' The list is replaced before validation, so a rejected range or a failed call leaves
            ' an empty overview rather than the previous results.
            TOrderCollObs = New TOrderCollObsType
            Mouse.OverrideCursor = Cursors.Wait
            ' Both dates are cut to midnight, so the six-month limit counts calendar days only.
            ' For example, a start of 1 Jan allows an end up to 1 Jul, and an end of 2 Jul fails.
            Dim datumMoet As Date = OrderOverviewFilterSelectedStartDate.Date.AddMonths(6)
            Dim datumFilter As Date = OrderOverviewFilterSelectedEndDate.Date

            If datumMoet >= datumFilter Then
                currentPosition = "1.1"
            Else
                Me.UpdateStatusBarMessage(My.Resources.Resources.Difference_between_start_and_e0, ENUMS.TStatusBarMessageTypeEnum.Validation, 0)
                ' Because returnCode is non-zero, the service call below is skipped. It also
                ' starts at 0 by default, which lets the check on the next step pass for a valid
                ' range.
                returnCode = -100
            End If

            If returnCode = 0 Then
                currentPosition = "2.0"
                ' The key is the relation uid, "|" and the flag, so a uid "X" with
                ' OverruleHidePrices True gives "X|1". Unlike the check above, the dates are sent
                ' with their time of day, as OLE Automation doubles.
                rTORDORDERColl = Me.Thrift03Client.ORD00_GetOrdersByCustomerAndDateTimeRange_V2(Me.TRELCompa.fldRELUid & "|" & Convert.ToInt32(Me.OverruleHidePrices), Me.OrderOverviewFilterSelectedStartDate.ToOADate, Me.OrderOverviewFilterSelectedEndDate.ToOADate)
                If rTORDORDERColl.TGLBReturn.ReturnCode = 0 AndAlso rTORDORDERColl.TORDORDERStructColl.Count > 0 Then
                    currentPosition = "2.1"
                    For Each rTORDORDERStruct As TORDORDERStruct In rTORDORDERColl.TORDORDERStructColl
                        currentPosition = "2.2"
                        tTOrder = New DaltaDex.TOrderType

                        tTOrder.Reference = rTORDORDERStruct.FldTag
                        tTOrder.OrderId = rTORDORDERStruct.FldOrderId
                        ' CType does not check the range, so a state number the enum does not
                        ' declare is stored as an undeclared enum value.
                        tTOrder.OrderStatus = CType(rTORDORDERStruct.FldTBL_ORDSTATE, BrinoDex.ENUMS.TORDOrderStateEnum)
                        ' FromOADate turns the service's day-count double back into a DateTime. A
                        ' value outside the supported range throws, which ends in the catch and
                        ' returns -1.
                        tTOrder.CreationDate = DateTime.FromOADate(rTORDORDERStruct.FldCreatedDt)
                        tTOrder.SalesCategoryId = rTORDORDERStruct.FldCategoryId
                        tTOrder.Currency = rTORDORDERStruct.FldCurrencyCd

                        currentPosition = "2.3"
                        Me.TOrderCollObs.Add(tTOrder)
                        currentPosition = "2.4"

                        ' Clearing the local does not affect the list, which keeps its own
                        ' reference to the added order.
                        tTOrder = Nothing
                    Next

                    currentPosition = "2.5"
                    ' OrderBy is ascending and stable, so orders with equal creation dates keep
                    ' the service's order. The sorted sequence becomes a new collection instance,
                    ' and any holder of the old instance still sees the unsorted one.
                    Me.TOrderCollObs = New DaltaDex.TOrderCollObsType(Me.TOrderCollObs.OrderBy(Function(order) order.CreationDate))
                    currentPosition = "2.6"
                End If
            End If
        Catch ex As Exception
            Me.TLog = New DaltaDex.TLogType
            Me.TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType.FullName
            Me.TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            Me.TLog.Exception = CType(ex, Exception)
            Me.TLog.UniqueLocation = New Guid("{3D69B90C-7015-4CE5-9304-2917CEE79A06}")
            ' FriendlyCode records whatever returnCode held before the failure, which is normally
            ' 0 here.
            Me.TLog.FriendlyCode = returnCode
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = currentPosition
            Me.TLogCollObs.Add(Me.TLog)

            returnCode = -1
        Finally
            ' The wait cursor is cleared in every outcome: success, validation failure or
            ' exception.
            Mouse.OverrideCursor = Nothing
        End Try
        RefreshOrderCollObsByDate = returnCode
    End Function

    ''' <summary>
    ''' A blank filter only shows a validation message and keeps the previous list, returning 0. As
    ''' in the date search, a non-zero service code is not returned and simply leaves an empty list.
    ''' </summary>
    Public Function RefreshOrderCollObsByWACSReference() As Short
        Dim currentPosition As String = "?.?"
        Dim returnCode As Short
        Dim tTOrder As DaltaDex.TOrderType
        Dim rTORDORDERColl As TORDORDERCollStruct
        Dim tPRPPRPVA As TPRPPRPVAStruct
        Dim tPrpva As NorvaTo.EXT.TPRPPrpvaExt
        Try
            Mouse.OverrideCursor = Cursors.Wait
            If Not String.IsNullOrWhiteSpace(OrderOverViewFilterByWACSReference) Then

                currentPosition = "1.0"
                Me.TOrderCollObs = New DaltaDex.TOrderCollObsType

                ' create the value {now a string} of importance
                tPrpva = New NorvaTo.EXT.TPRPPrpvaExt
                ' The wrapper is used only to obtain fldValue and fldLongValue for the filter
                ' text, which are then copied into the struct sent to the service.
                tPrpva.DataType = "String"
                tPrpva.ValueObject = OrderOverViewFilterByWACSReference

                ' set the structure for assembling the value as a string
                tPRPPRPVA = New TPRPPRPVAStruct
                tPRPPRPVA.TGLBReturn = New TGLBReturnStruct
                tPRPPRPVA.FldValue = tPrpva.fldValue
                tPRPPRPVA.FldLongValue = tPrpva.fldLongValue
                ' The property id is fixed, and the service receives it together with the value to
                ' search on.
                tPRPPRPVA.FldPRPPR_ID = 300007

                currentPosition = "1.1"
                ' The literals "RELCOMPA" and "CompaId", together with the company's fldId, limit
                ' the search to the current company record.
                rTORDORDERColl = Me.Thrift03Client.ORD00_GetOrdersByTPRPPRPVAStruct(Me.TRELCompa.fldRELUid & "|" & Convert.ToInt32(Me.OverruleHidePrices), "RELCOMPA", "CompaId", Me.TRELCompa.fldId, tPRPPRPVA)
                If rTORDORDERColl.TGLBReturn.ReturnCode = 0 AndAlso rTORDORDERColl.TORDORDERStructColl.Count > 0 Then
                    currentPosition = "2.0"
                    For Each rTORDORDERStruct As TORDORDERStruct In rTORDORDERColl.TORDORDERStructColl

                        currentPosition = "2.1"
                        tTOrder = New DaltaDex.TOrderType

                        tTOrder.Reference = rTORDORDERStruct.FldTag
                        tTOrder.OrderId = rTORDORDERStruct.FldOrderId
                        tTOrder.OrderStatus = CType(rTORDORDERStruct.FldTBL_ORDSTATE, BrinoDex.ENUMS.TORDOrderStateEnum)
                        tTOrder.CreationDate = DateTime.FromOADate(rTORDORDERStruct.FldCreatedDt)
                        tTOrder.SalesCategoryId = rTORDORDERStruct.FldCategoryId
                        tTOrder.Currency = rTORDORDERStruct.FldCurrencyCd
                        ' Only this search fills WACSReference, and it takes the filter text typed
                        ' by the user, not a value from the service.
                        tTOrder.WACSReference = OrderOverViewFilterByWACSReference
                        currentPosition = "2.2"
                        Me.TOrderCollObs.Add(tTOrder)
                        currentPosition = "2.3"

                        tTOrder = Nothing
                    Next

                    currentPosition = "2.4"
                    Me.TOrderCollObs = New DaltaDex.TOrderCollObsType(Me.TOrderCollObs.OrderBy(Function(order) order.CreationDate))
                    currentPosition = "2.5"
                End If
            Else
                ' Message: fill in a wacs reference
                Me.UpdateStatusBarMessage(My.Resources.Resources.WACSReference_can_not_be_empty, ENUMS.TStatusBarMessageTypeEnum.Validation, 3)
            End If
        Catch ex As Exception
            Me.TLog = New DaltaDex.TLogType
            Me.TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType.FullName
            Me.TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            Me.TLog.Exception = CType(ex, Exception)
            Me.TLog.UniqueLocation = New Guid("{8BA604E1-AD7B-4157-9AE9-95B391986507}")
            Me.TLog.FriendlyCode = returnCode
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = currentPosition
            Me.TLogCollObs.Add(Me.TLog)

            returnCode = -1
        Finally
            Mouse.OverrideCursor = Nothing
        End Try
        RefreshOrderCollObsByWACSReference = returnCode
    End Function

    ''' <summary>
    ''' A brand and a non-blank article name are both required; otherwise a message is shown, the
    ''' previous list stays and the method returns 0. Unlike the other two searches, the service
    ''' return code is passed back to the caller.
    ''' </summary>
    Public Function RefreshOrderCollObsByArticleName() As Short
        Dim currentPosition As String = "?.?"
        Dim returnCode As Short
        Dim tTOrder As DaltaDex.TOrderType
        Dim rTORDORDERColl As TORDORDERCollStruct
        Dim articleName As String

        Try
            Mouse.OverrideCursor = Cursors.Wait
            If Not String.IsNullOrWhiteSpace(OrderOverViewFilterByArticleName) AndAlso Not OrderFilterTBrand Is Nothing Then
                currentPosition = "1.0"
                Me.TOrderCollObs = New DaltaDex.TOrderCollObsType
                ' Only ASCII letters and digits survive, in upper case. For example, " ab-12 34 "
                ' becomes "AB1234". Input made only of symbols leaves an empty string, and for the
                ' ME brand, reading its first character then throws, which ends in the catch and
                ' returns -1.
                articleName = Regex.Replace(OrderOverViewFilterByArticleName.Trim(), "[^a-zA-Z0-9]", "").ToUpper()
                If OrderFilterTBrand.fldShortCode.ToUpper = "FI" Then
                    ' PadLeft only lengthens, so names over 13 characters are kept as they are.
                    ' For example, "12345X" becomes "000000012345X", and because it ends in a
                    ' letter, the character at index 2 is swapped for "K", giving "00K000012345X".
                    articleName = articleName.PadLeft(13, "0"c)
                    If Not IsNumeric(articleName.Last) Then
                        articleName = articleName.Remove(2, 1).Insert(2, "K")
                    End If
                ElseIf OrderFilterTBrand.fldShortCode.ToUpper = "ME" AndAlso IsNumeric(articleName(0)) Then
                    ' For ME, a leading digit gets an "A" prefix, so "123" becomes "A123".
                    articleName = articleName.Insert(0, "A")
                ElseIf OrderFilterTBrand.fldShortCode.ToUpper = "IV" AndAlso articleName.StartsWith("0") Then
                    ' For IV, all leading zeros are removed, so "00789" becomes "789".
                    articleName = articleName.TrimStart("0"c)
                End If
                currentPosition = "1.1"
                ' The brand code is prefixed in its stored casing, not upper case, giving for
                ' example "ME-A123".
                articleName = OrderFilterTBrand.fldShortCode & "-" & articleName

                currentPosition = "1.2"
                rTORDORDERColl = Me.Thrift03Client.ORD00_GetOrdersByCustomerAndArticleName(Me.TRELCompa.fldRELUid & "|" & Convert.ToInt32(Me.OverruleHidePrices), "RELCOMPA", "CompaId", Me.TRELCompa.fldId, articleName)

                returnCode = rTORDORDERColl.TGLBReturn.ReturnCode
                If returnCode = 0 Then
                    currentPosition = "2.0"
                    If rTORDORDERColl.TORDORDERStructColl.Count > 0 Then
                        currentPosition = "2.1"
                        For Each rTORDORDERStruct As TORDORDERStruct In rTORDORDERColl.TORDORDERStructColl
                            currentPosition = "2.2"
                            tTOrder = New DaltaDex.TOrderType

                            tTOrder.Reference = rTORDORDERStruct.FldTag
                            tTOrder.OrderId = rTORDORDERStruct.FldOrderId
                            tTOrder.OrderStatus = CType(rTORDORDERStruct.FldTBL_ORDSTATE, BrinoDex.ENUMS.TORDOrderStateEnum)
                            tTOrder.CreationDate = DateTime.FromOADate(rTORDORDERStruct.FldCreatedDt)
                            tTOrder.SalesCategoryId = rTORDORDERStruct.FldCategoryId
                            tTOrder.Currency = rTORDORDERStruct.FldCurrencyCd

                            currentPosition = "2.3"
                            Me.TOrderCollObs.Add(tTOrder)
                            currentPosition = "2.4"

                            tTOrder = Nothing
                        Next

                        currentPosition = "2.5"
                        Me.TOrderCollObs = New DaltaDex.TOrderCollObsType(Me.TOrderCollObs.OrderBy(Function(order) order.CreationDate))
                        currentPosition = "2.6"
                    End If
                End If
            Else
                ' fill in article name Or select brand
                Me.UpdateStatusBarMessage(My.Resources.Resources.Please_fill_in_brand_and_artic, ENUMS.TStatusBarMessageTypeEnum.Validation, 3)
            End If
        Catch ex As Exception
            Me.TLog = New DaltaDex.TLogType
            Me.TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType.FullName
            Me.TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            Me.TLog.Exception = CType(ex, Exception)
            Me.TLog.UniqueLocation = New Guid("{8BA604E1-AD7B-4157-9AE9-95B391986507}")
            Me.TLog.FriendlyCode = returnCode
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = currentPosition
            Me.TLogCollObs.Add(Me.TLog)

            returnCode = -1
        Finally
            Mouse.OverrideCursor = Nothing
        End Try
        Return returnCode
    End Function

    ''' <summary>
    ''' Reads Me.TOrder, which is normally one of the orders placed in TOrderCollObs by the Refresh
    ''' methods, and returns 0 without changes when none is selected. OrderLines is replaced only
    ''' when the header call succeeds with at least one line; otherwise any earlier lines stay. No
    ''' wait cursor is shown here.
    ''' </summary>
    Public Function GetCompleteOrderAndDetailInformation() As Short
        Dim currentPosition As String = "?.?"
        Dim returnCode As Short
        Dim tmpTOrderInfo As New TORDORDERInfoStructExt
        Dim tmpTOrderLine As DaltaDex.TOrderLineType
        Dim tmpOrderLineState As New TORDORDEDCustomerStatusStruct
        Try
            currentPosition = "1.0"
            If Not Me.TOrder Is Nothing Then
                currentPosition = "1.1"

                ' SalesCategoryId and OrderId together identify the order on the service side, so
                ' both must come from the mapped order.
                tmpTOrderInfo = Me.Thrift03Client.ORD00_GetCompleteOrderAndDetailInformation(Me.TRELCompa.fldRELUid & "|" & Convert.ToInt32(Me.OverruleHidePrices), Me.TOrder.SalesCategoryId, Me.TOrder.OrderId)
                returnCode = tmpTOrderInfo.TGLBReturn.ReturnCode
                If returnCode = 0 AndAlso tmpTOrderInfo.TORDORDEDCollStruct IsNot Nothing AndAlso tmpTOrderInfo.TORDORDEDCollStruct.Count > 0 Then
                    currentPosition = "1.2"
                    Me.TOrder.OrderLines = New DaltaDex.TOrderLineCollObsType

                    For Each tTORDORDEDStructExt As TORDORDEDStructExt In tmpTOrderInfo.TORDORDEDCollStruct
                        currentPosition = "1.3"
                        tmpTOrderLine = New DaltaDex.TOrderLineType
                        tmpTOrderLine.ArticleName = tTORDORDEDStructExt.TORDORDEDStruct.FldArticleName
                        ' CShort rounds a fractional quantity to the nearest even whole number and
                        ' throws above 32767. That ends in the catch with only the lines added so
                        ' far.
                        tmpTOrderLine.QuantityOrdered = CShort(tTORDORDEDStructExt.TORDORDEDStruct.FldQuantityOrdered)
                        tmpTOrderLine.CalculatedPrice = CDec(tTORDORDEDStructExt.TORDORDEDStruct.FldCalcPrice)
                        tmpTOrderLine.GrossPrice = CDec(tTORDORDEDStructExt.TORDORDEDStruct.FldGrossPrice)
                        tmpTOrderLine.Discount = CDec(tTORDORDEDStructExt.TORDORDEDStruct.FldDiscount)
                        tmpTOrderLine.OrderLineId = tTORDORDEDStructExt.TORDORDEDStruct.FldOrderLine
                        ' Lines carry no currency of their own, so each copies the order header's
                        ' currency.
                        tmpTOrderLine.Currency = Me.TOrder.Currency

                        ' returnCode is shared across the loop. Once a status call returns
                        ' non-zero, later lines are still added, but without handling or shipped
                        ' quantities, and the method returns that code.
                        If returnCode = 0 Then
                            currentPosition = "1.4"
                            ' This call sends the bare relation uid, without the "|" and
                            ' price-flag suffix used by the other calls.
                            tmpOrderLineState = Me.Thrift03Client.ORD00_GetOrderLineStatusForCustomer(Me.TRELCompa.fldRELUid, Me.TOrder.SalesCategoryId, Me.TOrder.OrderId, tmpTOrderLine.OrderLineId)
                            returnCode = tmpOrderLineState.TGLBReturn.ReturnCode
                            ' The quantities are read from the status struct's top-level fields,
                            ' but only when its nested TORDORDEDStruct is present.
                            If returnCode = 0 AndAlso Not tmpOrderLineState.TORDORDEDStruct Is Nothing Then
                                currentPosition = "1.5"
                                tmpTOrderLine.QuantityInHandling = CDec(tmpOrderLineState.QuantityInHandling)
                                tmpTOrderLine.QuantityShipped = CDec(tmpOrderLineState.QuantityShipped)

                            End If
                        End If

                        currentPosition = "1.6"
                        Me.TOrder.OrderLines.Add(tmpTOrderLine)
                        currentPosition = "1.7"
                    Next
                End If
            End If
        Catch ex As Exception
            ' Lines already added before the exception remain in OrderLines, and no Finally is
            ' needed because the cursor was never changed.
            Me.TLog = New DaltaDex.TLogType
            Me.TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType.FullName
            Me.TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            Me.TLog.Exception = CType(ex, Exception)
            Me.TLog.UniqueLocation = New Guid("{F1D399AA-5C30-48FB-B468-E0E5234E2DE2}")
            Me.TLog.FriendlyCode = returnCode
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = currentPosition
            Me.TLogCollObs.Add(Me.TLog)

            returnCode = -1
        End Try
        Return returnCode
    End Function

End Class
