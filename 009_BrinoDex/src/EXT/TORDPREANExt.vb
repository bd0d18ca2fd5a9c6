' Extends the base record with six extra properties and a computed Difference of confirmed minus
' delivered quantity, and each of those setters raises a change notification. Four pairs of copy
' routines move the base fields into and out of struct types: one typed pair and one late-bound
' pair for the plain struct, and the same two pairs for the _V1 struct. The plain pairs leave
' fldFlagSet1 out when writing and reset it to 0 when reading, while the _V1 pairs carry it both
' ways. None of the copy routines touches the extra properties, so they live only on this object.
' Clear and DeepClone extend the base versions to cover those properties.
Imports BrinoDex.BASE
Imports BrinoDex.STRUCT

Namespace EXT
    ''' <summary>
    ''' This class extends TORDPREANBase
    ''' </summary>
    ''' <remarks>
    ''' All buisness relevant functions shall be implemented in this class
    ''' </remarks>
    <Serializable()> _
    Public Class TORDPREANExt
        Inherits TORDPREANBase

        ''' <summary>
        ''' Backing stores for the extra properties; no struct copy routine reads or writes them, so
        ''' a struct round trip neither carries nor changes them.
        ''' </summary>
        Private pvQuantityOpen As Decimal
        Private pvSupplierName As String
        ''' <summary>
        ''' Held as Int16; Clear leaves this and pvErrorCode untouched, so both survive a reset.
        ''' </summary>
        Private pvFullyConfirmed As Int16
        Private pvErrorCode As Int16
        Private pvMessage As String
        Private pvOpenPreannouncedQuantity As Decimal

        Public Property QuantityOpen() As Decimal
            Get
                Return Me.pvQuantityOpen
            End Get
            Set(ByVal value As Decimal)
                Me.pvQuantityOpen = value
                NotifyPropertyChanged("QuantityOrdered")
            End Set
        End Property

        Public Property SupplierName() As String
            Get
                Return Me.pvSupplierName
            End Get
            Set(ByVal value As String)
                Me.pvSupplierName = value
                NotifyPropertyChanged("SupplierName")
            End Set
        End Property

        Public Property FullyConfirmed() As Int16
            Get
                Return Me.pvFullyConfirmed
            End Get
            Set(ByVal value As Int16)
                Me.pvFullyConfirmed = value
                NotifyPropertyChanged("FullyConfirmed")
            End Set
        End Property

        Public Property ErrorCode() As Int16
            Get
                Return Me.pvErrorCode
            End Get
            Set(ByVal value As Int16)
                Me.pvErrorCode = value
                NotifyPropertyChanged("ErrorCode")
            End Set
        End Property

        Public Property Message() As String
            Get
                Return Me.pvMessage
            End Get
            Set(ByVal value As String)
                Me.pvMessage = value
                NotifyPropertyChanged("Message")
            End Set
        End Property


        Public Property OpenPreannouncedQuantity() As Decimal
            Get
                Return Me.pvOpenPreannouncedQuantity
            End Get
            Set(ByVal value As Decimal)
                Me.pvOpenPreannouncedQuantity = value
                NotifyPropertyChanged("OpenPreannouncedQuantity")
            End Set
        End Property


        ''' <summary>
        ''' Computed with Decimal.Subtract on each read and never stored: confirmed 10 and delivered
        ''' 4 give 6, confirmed 4 and delivered 10 give -6, and a result outside the Decimal range
        ''' throws OverflowException.
        ''' </summary>
        Public ReadOnly Property Difference As Decimal
            Get
                Return Decimal.Subtract(Me.fldQuantityConfirmed, Me.fldQuantityDelivered)
            End Get
        End Property

        ''' <summary>
        ''' Builds a new typed struct from the base fields only; the extra properties and
        ''' fldFlagSet1 are not transferred, and fldDUMMY_152 lands in the struct's fldDUMMY_163.
        ''' </summary>
        Public Function FillStruct() As TORDPREANStruct
            Dim pTORDPREANStruct As New TORDPREANStruct
            pTORDPREANStruct.fldState = Me.fldState
            pTORDPREANStruct.fldBrand = Me.fldBrand
            pTORDPREANStruct.fldPurchOrderCategoryId = Me.fldPurchOrderCategoryId
            pTORDPREANStruct.fldPurchOrderId = Me.fldPurchOrderId
            pTORDPREANStruct.fldPurchOrderLine = Me.fldPurchOrderLine
            pTORDPREANStruct.fldSupplPointerTable = Me.fldSupplPointerTable
            pTORDPREANStruct.fldSupplPointerCd = Me.fldSupplPointerCd
            pTORDPREANStruct.fldSupplPointerId = Me.fldSupplPointerId
            pTORDPREANStruct.fldQuantityConfirmed = Me.fldQuantityConfirmed
            pTORDPREANStruct.fldQuantityDelivered = Me.fldQuantityDelivered
            pTORDPREANStruct.fldETADateTimeStart = Me.fldETADateTimeStart
            pTORDPREANStruct.fldETADateTimeEnd = Me.fldETADateTimeEnd
            pTORDPREANStruct.fldPurchUniqueId = Me.fldPurchUniqueId
            pTORDPREANStruct.fldArticleNameOrder = Me.fldArticleNameOrder
            pTORDPREANStruct.fldArticleNameExpected = Me.fldArticleNameExpected
            pTORDPREANStruct.fldDUMMY_163 = Me.fldDUMMY_152
            Return pTORDPREANStruct
        End Function

        ''' <summary>
        ''' Reverse of FillStruct, overwriting the base fields from the struct, while the extra
        ''' properties keep whatever values they had before the call.
        ''' </summary>
        Public Sub FillType(ByVal pTORDPREANStruct As TORDPREANStruct)
            Me.fldState = pTORDPREANStruct.fldState
            Me.fldBrand = pTORDPREANStruct.fldBrand
            Me.fldPurchOrderCategoryId = pTORDPREANStruct.fldPurchOrderCategoryId
            Me.fldPurchOrderId = pTORDPREANStruct.fldPurchOrderId
            Me.fldPurchOrderLine = pTORDPREANStruct.fldPurchOrderLine
            Me.fldSupplPointerTable = pTORDPREANStruct.fldSupplPointerTable
            Me.fldSupplPointerCd = pTORDPREANStruct.fldSupplPointerCd
            Me.fldSupplPointerId = pTORDPREANStruct.fldSupplPointerId
            Me.fldQuantityConfirmed = pTORDPREANStruct.fldQuantityConfirmed
            Me.fldQuantityDelivered = pTORDPREANStruct.fldQuantityDelivered
            Me.fldETADateTimeStart = pTORDPREANStruct.fldETADateTimeStart
            Me.fldETADateTimeEnd = pTORDPREANStruct.fldETADateTimeEnd
            Me.fldPurchUniqueId = pTORDPREANStruct.fldPurchUniqueId
            Me.fldArticleNameOrder = pTORDPREANStruct.fldArticleNameOrder
            Me.fldArticleNameExpected = pTORDPREANStruct.fldArticleNameExpected
            ' The plain mapping carries no flag value, so the flag is reset: a record with
            ' fldFlagSet1 = 5 that goes through FillStruct and then FillType comes back with 0.
            Me.fldFlagSet1 = 0
            Me.fldDUMMY_152 = pTORDPREANStruct.fldDUMMY_163
        End Sub

        ''' <summary>
        ''' Fills the struct the caller passed. Members are assigned by
        ''' late binding, which needs Option Strict Off.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTORDPREANStruct As Object)
            ' Each member is resolved on the argument's runtime type, so a missing member or
            ' mismatched type fails at run time on that line, after the earlier members have
            ' already been written.
            pTORDPREANStruct.fldState = Me.fldState
            pTORDPREANStruct.fldBrand = Me.fldBrand
            pTORDPREANStruct.fldPurchOrderCategoryId = Me.fldPurchOrderCategoryId
            pTORDPREANStruct.fldPurchOrderId = Me.fldPurchOrderId
            pTORDPREANStruct.fldPurchOrderLine = Me.fldPurchOrderLine
            pTORDPREANStruct.fldSupplPointerTable = Me.fldSupplPointerTable
            pTORDPREANStruct.fldSupplPointerCd = Me.fldSupplPointerCd
            pTORDPREANStruct.fldSupplPointerId = Me.fldSupplPointerId
            pTORDPREANStruct.fldQuantityConfirmed = Me.fldQuantityConfirmed
            pTORDPREANStruct.fldQuantityDelivered = Me.fldQuantityDelivered
            pTORDPREANStruct.fldETADateTimeStart = Me.fldETADateTimeStart
            pTORDPREANStruct.fldETADateTimeEnd = Me.fldETADateTimeEnd
            pTORDPREANStruct.fldPurchUniqueId = Me.fldPurchUniqueId
            pTORDPREANStruct.fldArticleNameOrder = Me.fldArticleNameOrder
            pTORDPREANStruct.fldArticleNameExpected = Me.fldArticleNameExpected
            pTORDPREANStruct.fldDUMMY_163 = Me.fldDUMMY_152
        End Sub

        ''' <summary>
        ''' Late-bound counterpart of FillType: members are read from the argument's runtime type
        ''' and converted to the field types at run time, and fldFlagSet1 is again reset to 0.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTORDPREANStruct As Object)
            Me.fldState = pTORDPREANStruct.fldState
            Me.fldBrand = pTORDPREANStruct.fldBrand
            Me.fldPurchOrderCategoryId = pTORDPREANStruct.fldPurchOrderCategoryId
            Me.fldPurchOrderId = pTORDPREANStruct.fldPurchOrderId
            Me.fldPurchOrderLine = pTORDPREANStruct.fldPurchOrderLine
            Me.fldSupplPointerTable = pTORDPREANStruct.fldSupplPointerTable
            Me.fldSupplPointerCd = pTORDPREANStruct.fldSupplPointerCd
            Me.fldSupplPointerId = pTORDPREANStruct.fldSupplPointerId
            Me.fldQuantityConfirmed = pTORDPREANStruct.fldQuantityConfirmed
            Me.fldQuantityDelivered = pTORDPREANStruct.fldQuantityDelivered
            Me.fldETADateTimeStart = pTORDPREANStruct.fldETADateTimeStart
            Me.fldETADateTimeEnd = pTORDPREANStruct.fldETADateTimeEnd
            Me.fldPurchUniqueId = pTORDPREANStruct.fldPurchUniqueId
            Me.fldArticleNameOrder = pTORDPREANStruct.fldArticleNameOrder
            Me.fldArticleNameExpected = pTORDPREANStruct.fldArticleNameExpected
            Me.fldFlagSet1 = 0
            Me.fldDUMMY_152 = pTORDPREANStruct.fldDUMMY_163
        End Sub

        ''' <summary>
        ''' Same mapping as FillStruct but for the _V1 struct, which also receives fldFlagSet1;
        ''' fldDUMMY_152 goes to fldDUMMY_161 here instead of fldDUMMY_163.
        ''' </summary>
        Public Function FillStruct_V1() As TORDPREANStruct_V1
            Dim pTORDPREANStruct As New TORDPREANStruct_V1
            pTORDPREANStruct.fldState = Me.fldState
            pTORDPREANStruct.fldBrand = Me.fldBrand
            pTORDPREANStruct.fldPurchOrderCategoryId = Me.fldPurchOrderCategoryId
            pTORDPREANStruct.fldPurchOrderId = Me.fldPurchOrderId
            pTORDPREANStruct.fldPurchOrderLine = Me.fldPurchOrderLine
            pTORDPREANStruct.fldSupplPointerTable = Me.fldSupplPointerTable
            pTORDPREANStruct.fldSupplPointerCd = Me.fldSupplPointerCd
            pTORDPREANStruct.fldSupplPointerId = Me.fldSupplPointerId
            pTORDPREANStruct.fldQuantityConfirmed = Me.fldQuantityConfirmed
            pTORDPREANStruct.fldQuantityDelivered = Me.fldQuantityDelivered
            pTORDPREANStruct.fldETADateTimeStart = Me.fldETADateTimeStart
            pTORDPREANStruct.fldETADateTimeEnd = Me.fldETADateTimeEnd
            pTORDPREANStruct.fldPurchUniqueId = Me.fldPurchUniqueId
            pTORDPREANStruct.fldArticleNameOrder = Me.fldArticleNameOrder
            pTORDPREANStruct.fldArticleNameExpected = Me.fldArticleNameExpected
            pTORDPREANStruct.fldFlagSet1 = Me.fldFlagSet1
            pTORDPREANStruct.fldDUMMY_161 = Me.fldDUMMY_152
            Return pTORDPREANStruct
        End Function

        ''' <summary>
        ''' Restores fldFlagSet1 from the struct, so a FillStruct_V1 then FillType_V1 round trip
        ''' keeps a flag of 5 as 5, unlike the plain pair.
        ''' </summary>
        Public Sub FillType_V1(ByVal pTORDPREANStruct As TORDPREANStruct_V1)
            Me.fldState = pTORDPREANStruct.fldState
            Me.fldBrand = pTORDPREANStruct.fldBrand
            Me.fldPurchOrderCategoryId = pTORDPREANStruct.fldPurchOrderCategoryId
            Me.fldPurchOrderId = pTORDPREANStruct.fldPurchOrderId
            Me.fldPurchOrderLine = pTORDPREANStruct.fldPurchOrderLine
            Me.fldSupplPointerTable = pTORDPREANStruct.fldSupplPointerTable
            Me.fldSupplPointerCd = pTORDPREANStruct.fldSupplPointerCd
            Me.fldSupplPointerId = pTORDPREANStruct.fldSupplPointerId
            Me.fldQuantityConfirmed = pTORDPREANStruct.fldQuantityConfirmed
            Me.fldQuantityDelivered = pTORDPREANStruct.fldQuantityDelivered
            Me.fldETADateTimeStart = pTORDPREANStruct.fldETADateTimeStart
            Me.fldETADateTimeEnd = pTORDPREANStruct.fldETADateTimeEnd
            Me.fldPurchUniqueId = pTORDPREANStruct.fldPurchUniqueId
            Me.fldArticleNameOrder = pTORDPREANStruct.fldArticleNameOrder
            Me.fldArticleNameExpected = pTORDPREANStruct.fldArticleNameExpected
            Me.fldFlagSet1 = pTORDPREANStruct.fldFlagSet1
            Me.fldDUMMY_152 = pTORDPREANStruct.fldDUMMY_161
        End Sub

        ''' <summary>
        ''' Fills the struct the caller passed. Members are assigned by
        ''' late binding, and fldFlagSet1 is included as in FillStruct_V1.
        ''' </summary>
        Public Sub FillStructThrift_V1(ByRef pTORDPREANStruct As Object)
            ' Writes to the V1 member names; an object lacking fldFlagSet1 or fldDUMMY_161 fails
            ' at run time when that line is reached, with the earlier members already written.
            pTORDPREANStruct.fldState = Me.fldState
            pTORDPREANStruct.fldBrand = Me.fldBrand
            pTORDPREANStruct.fldPurchOrderCategoryId = Me.fldPurchOrderCategoryId
            pTORDPREANStruct.fldPurchOrderId = Me.fldPurchOrderId
            pTORDPREANStruct.fldPurchOrderLine = Me.fldPurchOrderLine
            pTORDPREANStruct.fldSupplPointerTable = Me.fldSupplPointerTable
            pTORDPREANStruct.fldSupplPointerCd = Me.fldSupplPointerCd
            pTORDPREANStruct.fldSupplPointerId = Me.fldSupplPointerId
            pTORDPREANStruct.fldQuantityConfirmed = Me.fldQuantityConfirmed
            pTORDPREANStruct.fldQuantityDelivered = Me.fldQuantityDelivered
            pTORDPREANStruct.fldETADateTimeStart = Me.fldETADateTimeStart
            pTORDPREANStruct.fldETADateTimeEnd = Me.fldETADateTimeEnd
            pTORDPREANStruct.fldPurchUniqueId = Me.fldPurchUniqueId
            pTORDPREANStruct.fldArticleNameOrder = Me.fldArticleNameOrder
            pTORDPREANStruct.fldArticleNameExpected = Me.fldArticleNameExpected
            pTORDPREANStruct.fldFlagSet1 = Me.fldFlagSet1
            pTORDPREANStruct.fldDUMMY_161 = Me.fldDUMMY_152
        End Sub

        ''' <summary>
        ''' Late-bound counterpart of FillType_V1; it reads fldFlagSet1 and fldDUMMY_161, so the
        ''' argument must expose both in addition to the members shared with the plain mapping.
        ''' </summary>
        Public Sub FillTypeThrift_V1(ByVal pTORDPREANStruct As Object)
            Me.fldState = pTORDPREANStruct.fldState
            Me.fldBrand = pTORDPREANStruct.fldBrand
            Me.fldPurchOrderCategoryId = pTORDPREANStruct.fldPurchOrderCategoryId
            Me.fldPurchOrderId = pTORDPREANStruct.fldPurchOrderId
            Me.fldPurchOrderLine = pTORDPREANStruct.fldPurchOrderLine
            Me.fldSupplPointerTable = pTORDPREANStruct.fldSupplPointerTable
            Me.fldSupplPointerCd = pTORDPREANStruct.fldSupplPointerCd
            Me.fldSupplPointerId = pTORDPREANStruct.fldSupplPointerId
            Me.fldQuantityConfirmed = pTORDPREANStruct.fldQuantityConfirmed
            Me.fldQuantityDelivered = pTORDPREANStruct.fldQuantityDelivered
            Me.fldETADateTimeStart = pTORDPREANStruct.fldETADateTimeStart
            Me.fldETADateTimeEnd = pTORDPREANStruct.fldETADateTimeEnd
            Me.fldPurchUniqueId = pTORDPREANStruct.fldPurchUniqueId
            Me.fldArticleNameOrder = pTORDPREANStruct.fldArticleNameOrder
            Me.fldArticleNameExpected = pTORDPREANStruct.fldArticleNameExpected
            Me.fldFlagSet1 = pTORDPREANStruct.fldFlagSet1
            Me.fldDUMMY_152 = pTORDPREANStruct.fldDUMMY_161
        End Sub


        ''' <summary>
        ''' Resets four of the extra properties and then hands over to the base Clear;
        ''' FullyConfirmed and ErrorCode keep their values.
        ''' </summary>
        Public Overrides Sub Clear()

            ' Going through the properties rather than the backing fields means each reset raises
            ' its change notification for any listener.
            Me.SupplierName = String.Empty
            ' Nothing assigned to a Decimal yields 0, so both open quantities read 0 after Clear
            ' rather than an empty value.
            Me.QuantityOpen = Nothing
            Me.OpenPreannouncedQuantity = Nothing
            Me.Message = String.Empty
            MyBase.Clear()
        End Sub

        ''' <summary>
        ''' Starts from the base deep copy, which must be assignable to TORDPREANExt or the
        ''' assignment throws at run time, then copies the extra properties onto it; each assignment
        ''' raises the clone's change notification.
        ''' </summary>
        Public Overrides Function DeepClone() As TORDPREANExt
            Dim myCloneTORDPREANExt As TORDPREANExt = MyBase.DeepClone
            myCloneTORDPREANExt.SupplierName = Me.SupplierName
            myCloneTORDPREANExt.QuantityOpen = Me.QuantityOpen
            myCloneTORDPREANExt.OpenPreannouncedQuantity = Me.OpenPreannouncedQuantity
            myCloneTORDPREANExt.FullyConfirmed = Me.FullyConfirmed
            ' ErrorCode is not assigned here, so the clone holds whatever value the base copy gave
            ' it.
            myCloneTORDPREANExt.Message = Me.Message

            Return myCloneTORDPREANExt
        End Function

    End Class
End Namespace
