Imports System.ComponentModel
Imports NorvaTo.EXT

Namespace EXT
<Serializable()>
Partial Public Class TORDPACKACollExt
	Inherits BrinoDex.BASE.TORDPACKACollBase

End Class

<Serializable()>
Partial Public Class TORDPACKACollObsExt
	Inherits BrinoDex.BASE.TORDPACKACollObsBase

End Class

#Region "basics extension"
<Serializable()>
Partial Public Class TORDPACKAExt
	Inherits BrinoDex.BASE.TORDPACKABase


#End Region


    ''' <summary>
    ''' Not carried by any of the struct or Thrift copies below. Only Clear and DeepClone handle it,
    ''' so it is lost on a struct round trip.
    ''' </summary>
    Private pvflxArticleName As String
    ''' <summary>
    ''' Gets or sets the name of the article.
    ''' </summary>
    Public Property flxArticleName() As String
        Get
            Return Me.pvflxArticleName
        End Get
        Set(ByVal value As String)
            Me.pvflxArticleName = value
            MyBase.NotifyPropertyChanged("flxArticleName")
        End Set
    End Property

    ''' <summary>
    ''' Also absent from every struct copy.
    ''' </summary>
    Private pvTPRPPrpgrCollObs As TPRPPrpgrCollObsExt

    Public Property TPRPPrpgrCollObs() As TPRPPrpgrCollObsExt
        Get
            Return Me.pvTPRPPrpgrCollObs
        End Get
        Set(ByVal value As TPRPPrpgrCollObsExt)
            Me.pvTPRPPrpgrCollObs = value
            MyBase.NotifyPropertyChanged("TPRPPrpgrCollObs")
        End Set
    End Property

    ''' <summary>
    ''' Method that 'empty' the contents of the current instance of <c>Class</c>
    ''' </summary>
    Public Overrides Sub Clear()
        'This Sub 'empty' the contents of the current instance of <c>TORDPACKAExt</c>
        MyBase.Clear()
        ' Runs after the base reset, and each setter raises its own property-changed notification.
        Me.flxArticleName = String.Empty
        ' A new empty collection rather than Nothing keeps DeepClone working on a cleared
        ' instance.
        Me.TPRPPrpgrCollObs = New TPRPPrpgrCollObsExt

    End Sub

    ''' <summary>
    ''' Method that return an copy of the current instance of <c>Class</c>
    ''' </summary>
    ''' <returns>a deeply copied instance of <c></c>.</returns>
    Public Overrides Function DeepClone() As TORDPACKAExt
        'This function returns a deeply copied instance of <c></c>.
        Dim lcDeepClonedTORDPACKA As TORDPACKAExt = MyBase.DeepClone()
        lcDeepClonedTORDPACKA.flxArticleName = Me.flxArticleName
        ' Cloned through the base collection type and cast back. The clone must be a
        ' TPRPPrpgrCollObsExt at run time or InvalidCastException follows. A Nothing collection
        ' throws NullReferenceException.
        lcDeepClonedTORDPACKA.TPRPPrpgrCollObs = CType(CType(Me.TPRPPrpgrCollObs, NorvaTo.BASE.TPRPPRPGRCollObsBase).DeepClone, TPRPPrpgrCollObsExt)
        Return lcDeepClonedTORDPACKA
    End Function
    ''' <summary>
    ''' Copies every field except fldId and fldSeqId.
    ''' </summary>
    Public Function FillStruct() As BrinoDex.STRUCT.TORDPACKAStruct
        Dim pTORDPACKAStruct As New BrinoDex.STRUCT.TORDPACKAStruct

        pTORDPACKAStruct.fldState = Me.fldState  '0 'As Short '2 Record State
        pTORDPACKAStruct.fldCategoryId = Me.fldCategoryId  '4 'As Int32 '6 Id of the Category
        pTORDPACKAStruct.fldOrderId = Me.fldOrderId  '10 'As Int64 '14 Order Id
        pTORDPACKAStruct.fldOrderLine = Me.fldOrderLine  '18 'As Int16 '20 Order Line
        pTORDPACKAStruct.fldPointerTable = Me.fldPointerTable  '20 'As String '23 Pointer Table
        pTORDPACKAStruct.fldPointerId = Me.fldPointerId  '29 'As Int64 '37 Pointer
        pTORDPACKAStruct.fldQuantity = Me.fldQuantity  '37 'As Decimal '44 Quantity
        pTORDPACKAStruct.fldDelivered = Me.fldDelivered  '44 'As Decimal '51 Delivered
        pTORDPACKAStruct.fldDummy_50 = Me.fldDummy_50  '51 'As String '51 Dummy_50

        Return pTORDPACKAStruct
    End Function
    ''' <summary>
    ''' fldId and fldSeqId are always set to 0, so FillStruct followed by FillType loses both: a
    ''' record with id 42 and seq 3 comes back with 0 and 0.
    ''' </summary>
    Public Sub FillType(ByVal pTORDPACKAStruct As BrinoDex.STRUCT.TORDPACKAStruct)
        Me.fldId = 0 '0 'As Int64 '0 unique id (on client + table / or combination of values)
        Me.fldState = pTORDPACKAStruct.fldState  '8 'As Short '2 Record State
        Me.fldCategoryId = pTORDPACKAStruct.fldCategoryId  '10 'As Int32 '6 Id of the Category
        Me.fldOrderId = pTORDPACKAStruct.fldOrderId  '14 'As Int64 '14 Order Id
        Me.fldOrderLine = pTORDPACKAStruct.fldOrderLine  '23 'As Int16 '20 Order Line
        Me.fldSeqId = 0 '20 'As Int32 '23 SeqId
        Me.fldPointerTable = pTORDPACKAStruct.fldPointerTable  '43 'As String '23 Pointer Table
        Me.fldPointerId = pTORDPACKAStruct.fldPointerId  '63 'As Int64 '37 Pointer
        Me.fldQuantity = pTORDPACKAStruct.fldQuantity  '71 'As Decimal '44 Quantity
        Me.fldDelivered = pTORDPACKAStruct.fldDelivered  '79 'As Decimal '51 Delivered
        Me.fldDummy_50 = pTORDPACKAStruct.fldDummy_50  '87 'As String '51 Dummy_50
    End Sub
    Public Sub FillStructThrift(ByRef pTORDPACKAStruct As Object)
        pTORDPACKAStruct.fldState = Me.fldState  '0 'As Short '2 Record State
        pTORDPACKAStruct.fldCategoryId = Me.fldCategoryId  '4 'As Int32 '6 Id of the Category
        pTORDPACKAStruct.fldOrderId = Me.fldOrderId  '10 'As Int64 '14 Order Id
        pTORDPACKAStruct.fldOrderLine = Me.fldOrderLine  '18 'As Int16 '20 Order Line
        pTORDPACKAStruct.fldPointerTable = Me.fldPointerTable  '20 'As String '23 Pointer Table
        pTORDPACKAStruct.fldPointerId = Me.fldPointerId  '29 'As Int64 '37 Pointer
        pTORDPACKAStruct.fldQuantity = Me.fldQuantity  '37 'As Decimal '44 Quantity
        pTORDPACKAStruct.fldDelivered = Me.fldDelivered  '44 'As Decimal '51 Delivered
        pTORDPACKAStruct.fldDummy_50 = Me.fldDummy_50  '51 'As String '51 Dummy_50
    End Sub
    ''' <summary>
    ''' Late-bound: the source needs members with these names, or MissingMemberException is thrown
    ''' at run time. Each value is converted to the property's type at run time. Unlike FillType, it
    ''' also takes fldId and fldSeqId from the source.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTORDPACKAStruct As Object)
        Me.fldId = pTORDPACKAStruct.fldId  '0 'As Int64 '0 unique id (on client + table / or combination of values)
        Me.fldState = pTORDPACKAStruct.fldState  '8 'As Short '2 Record State
        Me.fldCategoryId = pTORDPACKAStruct.fldCategoryId  '10 'As Int32 '6 Id of the Category
        Me.fldOrderId = pTORDPACKAStruct.fldOrderId  '14 'As Int64 '14 Order Id
        Me.fldOrderLine = pTORDPACKAStruct.fldOrderLine  '23 'As Int16 '20 Order Line
        Me.fldSeqId = pTORDPACKAStruct.fldSeqId  '20 'As Int32 '23 SeqId
        Me.fldPointerTable = pTORDPACKAStruct.fldPointerTable  '43 'As String '23 Pointer Table
        Me.fldPointerId = pTORDPACKAStruct.fldPointerId  '63 'As Int64 '37 Pointer
        Me.fldQuantity = pTORDPACKAStruct.fldQuantity  '71 'As Decimal '44 Quantity
        Me.fldDelivered = pTORDPACKAStruct.fldDelivered  '79 'As Decimal '51 Delivered
        Me.fldDummy_50 = pTORDPACKAStruct.fldDummy_50  '87 'As String '51 Dummy_50
    End Sub
    ''' <summary>
    ''' Builds a TORDPACKAStruct_V2 and, unlike FillStruct, includes fldSeqId; fldId is still left
    ''' out.
    ''' </summary>
    Public Function FillStruct_V1() As BrinoDex.STRUCT.TORDPACKAStruct_V2
        Dim pTORDPACKAStruct_V1 As New BrinoDex.STRUCT.TORDPACKAStruct_V2

        pTORDPACKAStruct_V1.fldState = Me.fldState  '0 'As Short '2 Record State
        pTORDPACKAStruct_V1.fldCategoryId = Me.fldCategoryId  '4 'As Int32 '6 Id of the Category
        pTORDPACKAStruct_V1.fldOrderId = Me.fldOrderId  '10 'As Int64 '14 Order Id
        pTORDPACKAStruct_V1.fldOrderLine = Me.fldOrderLine  '18 'As Int16 '20 Order Line
        pTORDPACKAStruct_V1.fldSeqId = Me.fldSeqId  '20 'As Int32 '23 SeqId
        pTORDPACKAStruct_V1.fldPointerTable = Me.fldPointerTable  '43 'As String '23 Pointer Table
        pTORDPACKAStruct_V1.fldPointerId = Me.fldPointerId  '63 'As Int64 '37 Pointer
        pTORDPACKAStruct_V1.fldQuantity = Me.fldQuantity  '71 'As Decimal '44 Quantity
        pTORDPACKAStruct_V1.fldDelivered = Me.fldDelivered  '79 'As Decimal '51 Delivered
        pTORDPACKAStruct_V1.fldDummy_50 = Me.fldDummy_50  '87 'As String '51 Dummy_50

        Return pTORDPACKAStruct_V1
    End Function
    ''' <summary>
    ''' Takes fldSeqId from the struct and leaves fldId unchanged, whereas FillType resets both to
    ''' 0.
    ''' </summary>
    Public Sub FillType_V1(ByVal pTORDPACKAStruct As BrinoDex.STRUCT.TORDPACKAStruct_V2)
        Me.fldState = pTORDPACKAStruct.fldState  '8 'As Short '2 Record State
        Me.fldCategoryId = pTORDPACKAStruct.fldCategoryId  '10 'As Int32 '6 Id of the Category
        Me.fldOrderId = pTORDPACKAStruct.fldOrderId  '14 'As Int64 '14 Order Id
        Me.fldOrderLine = pTORDPACKAStruct.fldOrderLine  '23 'As Int16 '20 Order Line
        Me.fldSeqId = pTORDPACKAStruct.fldSeqId  '23 'As Int32 '23 SeqId
        Me.fldPointerTable = pTORDPACKAStruct.fldPointerTable  '43 'As String '23 Pointer Table
        Me.fldPointerId = pTORDPACKAStruct.fldPointerId  '63 'As Int64 '37 Pointer
        Me.fldQuantity = pTORDPACKAStruct.fldQuantity  '71 'As Decimal '44 Quantity
        Me.fldDelivered = pTORDPACKAStruct.fldDelivered  '79 'As Decimal '51 Delivered
        Me.fldDummy_50 = pTORDPACKAStruct.fldDummy_50  '87 'As String '51 Dummy_50
    End Sub
    Public Sub FillStructThrift_V1(ByRef pTORDPACKAStruct As Object)
        pTORDPACKAStruct.fldId = Me.fldId  '0 'As Int64 '0 unique id (on client + table / or combination of values)
        pTORDPACKAStruct.fldState = Me.fldState  '8 'As Short '2 Record State
        pTORDPACKAStruct.fldCategoryId = Me.fldCategoryId  '10 'As Int32 '6 Id of the Category
        pTORDPACKAStruct.fldOrderId = Me.fldOrderId  '14 'As Int64 '14 Order Id
        pTORDPACKAStruct.fldOrderLine = Me.fldOrderLine  '23 'As Int16 '20 Order Line
        pTORDPACKAStruct.fldSeqId = Me.fldSeqId  '23 'As Int32 '23 SeqId
        pTORDPACKAStruct.fldPointerTable = Me.fldPointerTable  '43 'As String '23 Pointer Table
        pTORDPACKAStruct.fldPointerId = Me.fldPointerId  '63 'As Int64 '37 Pointer
        pTORDPACKAStruct.fldQuantity = Me.fldQuantity  '71 'As Decimal '44 Quantity
        pTORDPACKAStruct.fldDelivered = Me.fldDelivered  '79 'As Decimal '51 Delivered
        pTORDPACKAStruct.fldDummy_50 = Me.fldDummy_50  '87 'As String '51 Dummy_50
    End Sub
    ''' <summary>
    ''' Same late-bound rules and the same fields as FillTypeThrift, fldId and fldSeqId included.
    ''' </summary>
    Public Sub FillTypeThrift_V1(ByVal pTORDPACKAStruct As Object)
        Me.fldId = pTORDPACKAStruct.fldId  '0 'As Int64 '0 unique id (on client + table / or combination of values)
        Me.fldState = pTORDPACKAStruct.fldState  '8 'As Short '2 Record State
        Me.fldCategoryId = pTORDPACKAStruct.fldCategoryId  '10 'As Int32 '6 Id of the Category
        Me.fldOrderId = pTORDPACKAStruct.fldOrderId  '14 'As Int64 '14 Order Id
        Me.fldOrderLine = pTORDPACKAStruct.fldOrderLine  '23 'As Int16 '20 Order Line
        Me.fldSeqId = pTORDPACKAStruct.fldSeqId  '23 'As Int32 '23 SeqId
        Me.fldPointerTable = pTORDPACKAStruct.fldPointerTable  '43 'As String '23 Pointer Table
        Me.fldPointerId = pTORDPACKAStruct.fldPointerId  '63 'As Int64 '37 Pointer
        Me.fldQuantity = pTORDPACKAStruct.fldQuantity  '71 'As Decimal '44 Quantity
        Me.fldDelivered = pTORDPACKAStruct.fldDelivered  '79 'As Decimal '51 Delivered
        Me.fldDummy_50 = pTORDPACKAStruct.fldDummy_50  '87 'As String '51 Dummy_50
    End Sub

End Class
End Namespace
