Imports WellaVan
Imports System.Runtime.Serialization
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Namespace BASE

''' <summary>
''' Holds the fields of one record as change-notifying properties, with several ways to copy it: a
''' value copy (DeepClone), a "|@|"-delimited text form (Serialize/Deserialize) and a
''' BinaryFormatter byte form (ToByteArray/FromByteArray); most methods cast to or return
''' EXT.TORDESTMGExt, so the object is expected to actually be that type.
''' </summary>
<Serializable> _
Public Class TORDESTMGBase
    Inherits GLBTypeBase

#Region " PROPERTIES "

    ''' <summary>
    ''' Every property below keeps the same pattern: a private backing field that BinaryFormatter
    ''' writes by field, and an Overridable property whose setter stores the value first and then
    ''' passes the property's own name to NotifyPropertyChanged.
    ''' </summary>
    Private pvInvoiceCat As Long

    Public Overridable Property fldInvoiceCat() As Long
        Get
            Return Me.pvInvoiceCat
        End Get
        Set(ByVal value As Long)
            Me.pvInvoiceCat = value
            ' The value is stored before the notification is raised, so a listener that reads
            ' fldInvoiceCat inside the change handler already sees the new value; the setter does
            ' not compare old and new, so assigning an equal value still raises the notification.
            NotifyPropertyChanged("fldInvoiceCat")
        End Set
    End Property

    Private pvInvoiceId As Long

    Public Overridable Property fldInvoiceId() As Long
        Get
            Return Me.pvInvoiceId
        End Get
        Set(ByVal value As Long)
            Me.pvInvoiceId = value
            NotifyPropertyChanged("fldInvoiceId")
        End Set
    End Property

    Private pvLineId As Long

    Public Overridable Property fldLineId() As Long
        Get
            Return Me.pvLineId
        End Get
        Set(ByVal value As Long)
            Me.pvLineId = value
            NotifyPropertyChanged("fldLineId")
        End Set
    End Property

    Private pvSource As String

    Public Overridable Property fldSource() As String
        Get
            Return Me.pvSource
        End Get
        Set(ByVal value As String)
            Me.pvSource = value
            NotifyPropertyChanged("fldSource")
        End Set
    End Property

    ''' <summary>
    ''' Date is a value type, so an instance that was never set or was cleared holds Date.MinValue,
    ''' which Clear uses as the "no date" value.
    ''' </summary>
    Private pvInvoiceDate As Date

    Public Overridable Property fldInvoiceDate() As Date
        Get
            Return Me.pvInvoiceDate
        End Get
        Set(ByVal value As Date)
            Me.pvInvoiceDate = value
            NotifyPropertyChanged("fldInvoiceDate")
        End Set
    End Property

    Private pvBrand As String

    Public Overridable Property fldBrand() As String
        Get
            Return Me.pvBrand
        End Get
        Set(ByVal value As String)
            Me.pvBrand = value
            NotifyPropertyChanged("fldBrand")
        End Set
    End Property

    Private pvOrderCategoryId As Long

    Public Overridable Property fldOrderCategoryId() As Long
        Get
            Return Me.pvOrderCategoryId
        End Get
        Set(ByVal value As Long)
            Me.pvOrderCategoryId = value
            NotifyPropertyChanged("fldOrderCategoryId")
        End Set
    End Property

    Private pvOrderId As Long

    Public Overridable Property fldOrderId() As Long
        Get
            Return Me.pvOrderId
        End Get
        Set(ByVal value As Long)
            Me.pvOrderId = value
            NotifyPropertyChanged("fldOrderId")
        End Set
    End Property

    Private pvOrderLine As Integer

    Public Overridable Property fldOrderLine() As Integer
        Get
            Return Me.pvOrderLine
        End Get
        Set(ByVal value As Integer)
            Me.pvOrderLine = value
            NotifyPropertyChanged("fldOrderLine")
        End Set
    End Property

    ''' <summary>
    ''' String backing fields start as Nothing until assigned; Serialize still works on Nothing
    ''' because VB's &amp; operator treats Nothing as an empty string.
    ''' </summary>
    Private pvCustRELPointerTable As String

    Public Overridable Property fldCustRELPointerTable() As String
        Get
            Return Me.pvCustRELPointerTable
        End Get
        Set(ByVal value As String)
            Me.pvCustRELPointerTable = value
            NotifyPropertyChanged("fldCustRELPointerTable")
        End Set
    End Property

    Private pvCustRELPointerCd As String

    Public Overridable Property fldCustRELPointerCd() As String
        Get
            Return Me.pvCustRELPointerCd
        End Get
        Set(ByVal value As String)
            Me.pvCustRELPointerCd = value
            NotifyPropertyChanged("fldCustRELPointerCd")
        End Set
    End Property

    Private pvCustRELPointerId As Long

    Public Overridable Property fldCustRELPointerId() As Long
        Get
            Return Me.pvCustRELPointerId
        End Get
        Set(ByVal value As Long)
            Me.pvCustRELPointerId = value
            NotifyPropertyChanged("fldCustRELPointerId")
        End Set
    End Property

    Private pvSupplPointerTable As String

    Public Overridable Property fldSupplPointerTable() As String
        Get
            Return Me.pvSupplPointerTable
        End Get
        Set(ByVal value As String)
            Me.pvSupplPointerTable = value
            NotifyPropertyChanged("fldSupplPointerTable")
        End Set
    End Property

    Private pvSupplPointerCd As String

    Public Overridable Property fldSupplPointerCd() As String
        Get
            Return Me.pvSupplPointerCd
        End Get
        Set(ByVal value As String)
            Me.pvSupplPointerCd = value
            NotifyPropertyChanged("fldSupplPointerCd")
        End Set
    End Property

    Private pvSupplPointerId As Long

    Public Overridable Property fldSupplPointerId() As Long
        Get
            Return Me.pvSupplPointerId
        End Get
        Set(ByVal value As Long)
            Me.pvSupplPointerId = value
            NotifyPropertyChanged("fldSupplPointerId")
        End Set
    End Property

    Private pvTBL_INVPRGRP00_ID As Long

    Public Overridable Property fldTBL_INVPRGRP00_ID() As Long
        Get
            Return Me.pvTBL_INVPRGRP00_ID
        End Get
        Set(ByVal value As Long)
            Me.pvTBL_INVPRGRP00_ID = value
            NotifyPropertyChanged("fldTBL_INVPRGRP00_ID")
        End Set
    End Property

    Private pvPurchOrderCategoryId As Long

    Public Overridable Property fldPurchOrderCategoryId() As Long
        Get
            Return Me.pvPurchOrderCategoryId
        End Get
        Set(ByVal value As Long)
            Me.pvPurchOrderCategoryId = value
            NotifyPropertyChanged("fldPurchOrderCategoryId")
        End Set
    End Property

    Private pvPurchOrderId As Long

    Public Overridable Property fldPurchOrderId() As Long
        Get
            Return Me.pvPurchOrderId
        End Get
        Set(ByVal value As Long)
            Me.pvPurchOrderId = value
            NotifyPropertyChanged("fldPurchOrderId")
        End Set
    End Property

    Private pvPurchOrderLine As Integer

    Public Overridable Property fldPurchOrderLine() As Integer
        Get
            Return Me.pvPurchOrderLine
        End Get
        Set(ByVal value As Integer)
            Me.pvPurchOrderLine = value
            NotifyPropertyChanged("fldPurchOrderLine")
        End Set
    End Property

    Private pvArticleNameOrder As String

    Public Overridable Property fldArticleNameOrder() As String
        Get
            Return Me.pvArticleNameOrder
        End Get
        Set(ByVal value As String)
            Me.pvArticleNameOrder = value
            NotifyPropertyChanged("fldArticleNameOrder")
        End Set
    End Property

    ''' <summary>
    ''' Decimal is used for the quantity and all price fields, so Serialize writes them with
    ''' Decimal.ToString and Deserialize reads them back with CDec.
    ''' </summary>
    Private pvQuantity As Decimal

    Public Overridable Property fldQuantity() As Decimal
        Get
            Return Me.pvQuantity
        End Get
        Set(ByVal value As Decimal)
            Me.pvQuantity = value
            NotifyPropertyChanged("fldQuantity")
        End Set
    End Property

    Private pvPurchNetPrice As Decimal

    Public Overridable Property fldPurchNetPrice() As Decimal
        Get
            Return Me.pvPurchNetPrice
        End Get
        Set(ByVal value As Decimal)
            Me.pvPurchNetPrice = value
            NotifyPropertyChanged("fldPurchNetPrice")
        End Set
    End Property

    Private pvPurchCostPrice As Decimal

    Public Overridable Property fldPurchCostPrice() As Decimal
        Get
            Return Me.pvPurchCostPrice
        End Get
        Set(ByVal value As Decimal)
            Me.pvPurchCostPrice = value
            NotifyPropertyChanged("fldPurchCostPrice")
        End Set
    End Property

    Private pvOrderNetPrice As Decimal

    Public Overridable Property fldOrderNetPrice() As Decimal
        Get
            Return Me.pvOrderNetPrice
        End Get
        Set(ByVal value As Decimal)
            Me.pvOrderNetPrice = value
            NotifyPropertyChanged("fldOrderNetPrice")
        End Set
    End Property

    Private pvOrderCalcPrice As Decimal

    Public Overridable Property fldOrderCalcPrice() As Decimal
        Get
            Return Me.pvOrderCalcPrice
        End Get
        Set(ByVal value As Decimal)
            Me.pvOrderCalcPrice = value
            NotifyPropertyChanged("fldOrderCalcPrice")
        End Set
    End Property

    Private pvInvSalesPrice As Decimal

    Public Overridable Property fldInvSalesPrice() As Decimal
        Get
            Return Me.pvInvSalesPrice
        End Get
        Set(ByVal value As Decimal)
            Me.pvInvSalesPrice = value
            NotifyPropertyChanged("fldInvSalesPrice")
        End Set
    End Property

    ''' <summary>
    ''' NonSerialized keeps this field out of the BinaryFormatter stream, so after FromByteArray it
    ''' arrives as Nothing until OnDeserializedMethod sets it; Serialize and DeepClone still carry
    ''' it.
    ''' </summary>
    <NonSerialized()> Private pvDUMMY_80 As String

    Public Overridable Property fldDUMMY_80() As String
        Get
            Return Me.pvDUMMY_80
        End Get
        Set(ByVal value As String)
            Me.pvDUMMY_80 = value
            NotifyPropertyChanged("fldDUMMY_80")
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Resets each field through its property rather than its backing field, so every one of the 27
    ''' properties raises its own change notification during a clear.
    ''' </summary>
    Public Overrides Sub Clear()

        Me.fldInvoiceCat = 0
        Me.fldInvoiceId = 0
        Me.fldLineId = 0
        Me.fldSource = String.Empty
        ' Date.MinValue stands for an empty date here; it also round-trips through
        ' Serialize/Deserialize because ToString and CDate both handle it.
        Me.fldInvoiceDate = Date.MinValue
        Me.fldBrand = String.Empty
        Me.fldOrderCategoryId = 0
        Me.fldOrderId = 0
        Me.fldOrderLine = 0
        Me.fldCustRELPointerTable = String.Empty
        Me.fldCustRELPointerCd = String.Empty
        Me.fldCustRELPointerId = 0
        Me.fldSupplPointerTable = String.Empty
        Me.fldSupplPointerCd = String.Empty
        Me.fldSupplPointerId = 0
        Me.fldTBL_INVPRGRP00_ID = 0
        Me.fldPurchOrderCategoryId = 0
        Me.fldPurchOrderId = 0
        Me.fldPurchOrderLine = 0
        Me.fldArticleNameOrder = String.Empty
        Me.fldQuantity = 0D
        Me.fldPurchNetPrice = 0D
        Me.fldPurchCostPrice = 0D
        Me.fldOrderNetPrice = 0D
        Me.fldOrderCalcPrice = 0D
        Me.fldInvSalesPrice = 0D
        ' This field is cleared to String.Empty rather than Nothing, matching what
        ' OnDeserializedMethod restores after a binary read.
        Me.fldDUMMY_80 = String.Empty

    End Sub

    ''' <summary>
    ''' MemberwiseClone copies every field, including the NonSerialized one, and keeps the runtime
    ''' type of Me; string fields end up shared between the original and the copy, which is harmless
    ''' because strings are immutable.
    ''' </summary>
    Public Overridable Function ShallowClone() As EXT.TORDESTMGExt

        ' DirectCast succeeds only when this instance really is an EXT.TORDESTMGExt or a type
        ' derived from it; a plain TORDESTMGBase instance throws InvalidCastException here.
        Return DirectCast(Me.MemberwiseClone, EXT.TORDESTMGExt)

    End Function

    ''' <summary>
    ''' Builds a new EXT.TORDESTMGExt and copies each value through its property, so the result is
    ''' always that exact type even when Me is a subclass, and any extra state a subclass adds is
    ''' not carried over.
    ''' </summary>
    Public Overridable Function DeepClone() As EXT.TORDESTMGExt

        ' The copy raises its own change notifications as each property is set below; listeners
        ' attached to the original are not attached to the copy.
        Dim Clone As New EXT.TORDESTMGExt

        Clone.fldInvoiceCat = Me.fldInvoiceCat
        Clone.fldInvoiceId = Me.fldInvoiceId
        Clone.fldLineId = Me.fldLineId
        Clone.fldSource = Me.fldSource
        Clone.fldInvoiceDate = Me.fldInvoiceDate
        Clone.fldBrand = Me.fldBrand
        Clone.fldOrderCategoryId = Me.fldOrderCategoryId
        Clone.fldOrderId = Me.fldOrderId
        Clone.fldOrderLine = Me.fldOrderLine
        Clone.fldCustRELPointerTable = Me.fldCustRELPointerTable
        Clone.fldCustRELPointerCd = Me.fldCustRELPointerCd
        Clone.fldCustRELPointerId = Me.fldCustRELPointerId
        Clone.fldSupplPointerTable = Me.fldSupplPointerTable
        Clone.fldSupplPointerCd = Me.fldSupplPointerCd
        Clone.fldSupplPointerId = Me.fldSupplPointerId
        Clone.fldTBL_INVPRGRP00_ID = Me.fldTBL_INVPRGRP00_ID
        Clone.fldPurchOrderCategoryId = Me.fldPurchOrderCategoryId
        Clone.fldPurchOrderId = Me.fldPurchOrderId
        Clone.fldPurchOrderLine = Me.fldPurchOrderLine
        Clone.fldArticleNameOrder = Me.fldArticleNameOrder
        Clone.fldQuantity = Me.fldQuantity
        Clone.fldPurchNetPrice = Me.fldPurchNetPrice
        Clone.fldPurchCostPrice = Me.fldPurchCostPrice
        Clone.fldOrderNetPrice = Me.fldOrderNetPrice
        Clone.fldOrderCalcPrice = Me.fldOrderCalcPrice
        Clone.fldInvSalesPrice = Me.fldInvSalesPrice
        Clone.fldDUMMY_80 = Me.fldDUMMY_80

        Return Clone

    End Function

    ''' <summary>
    ''' Writes the 27 fields in a fixed order, each followed by "|@|". Deserialize reads them back
    ''' by the same positions, so adding, removing or reordering a field here must be mirrored
    ''' there.
    ''' </summary>
    Public Overridable Function Serialize() As String

        Dim ReturnString As String = String.Empty

        ' Example: InvoiceCat 1, InvoiceId 42, LineId 3 and Source "WEB" start the result as
        ' "1|@|42|@|3|@|WEB|@|…", and the last "|@|" is trimmed at the end.
        ReturnString = ReturnString & Me.fldInvoiceCat.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldInvoiceId.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldLineId.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldSource & "|@|"
        ' Dates and decimals are written with parameterless ToString, which uses the current
        ' culture, and are read back with CDate and CDec, which also use it; a string is meant to
        ' be read under the same culture that wrote it.
        ReturnString = ReturnString & Me.fldInvoiceDate.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldBrand & "|@|"
        ReturnString = ReturnString & Me.fldOrderCategoryId.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldOrderId.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldOrderLine.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldCustRELPointerTable & "|@|"
        ReturnString = ReturnString & Me.fldCustRELPointerCd & "|@|"
        ReturnString = ReturnString & Me.fldCustRELPointerId.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldSupplPointerTable & "|@|"
        ReturnString = ReturnString & Me.fldSupplPointerCd & "|@|"
        ReturnString = ReturnString & Me.fldSupplPointerId.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldTBL_INVPRGRP00_ID.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldPurchOrderCategoryId.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldPurchOrderId.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldPurchOrderLine.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldArticleNameOrder & "|@|"
        ReturnString = ReturnString & Me.fldQuantity.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldPurchNetPrice.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldPurchCostPrice.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldOrderNetPrice.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldOrderCalcPrice.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldInvSalesPrice.ToString() & "|@|"
        ' Text fields are written as they are, so any "|@|" or "|#|" inside a string value would
        ' be taken as a separator when the text is split again.
        ReturnString = ReturnString & Me.fldDUMMY_80 & "|@|"

        ' Every field adds a three-character separator, so the string always ends with "|@|" and
        ' is at least 3 characters long; Remove strips exactly that trailing separator.
        ReturnString = ReturnString.Remove(ReturnString.Length - 3)

        Return ReturnString

    End Function

    ''' <summary>
    ''' Fills this instance in place from a Serialize string and returns Me cast to
    ''' EXT.TORDESTMGExt, so the caller can use either the return value or the original reference.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TORDESTMGExt

        ' VB's Split yields one more element than there are separators; a full record gives 27
        ' elements, at indexes 0 to 26.
        Dim ArrayString() As String = Split(pString, "|@|")

        Me.fldInvoiceCat = CLng(ArrayString(0))
        Me.fldInvoiceId = CLng(ArrayString(1))
        Me.fldLineId = CLng(ArrayString(2))
        Me.fldSource = ArrayString(3)
        ' CDate throws InvalidCastException on text it cannot parse, and CLng, CInt and CDec do
        ' the same on non-numeric text; fields assigned before the bad one keep their new values.
        Me.fldInvoiceDate = CDate(ArrayString(4))
        Me.fldBrand = ArrayString(5)
        Me.fldOrderCategoryId = CLng(ArrayString(6))
        Me.fldOrderId = CLng(ArrayString(7))
        Me.fldOrderLine = CInt(ArrayString(8))
        Me.fldCustRELPointerTable = ArrayString(9)
        Me.fldCustRELPointerCd = ArrayString(10)
        Me.fldCustRELPointerId = CLng(ArrayString(11))
        Me.fldSupplPointerTable = ArrayString(12)
        Me.fldSupplPointerCd = ArrayString(13)
        Me.fldSupplPointerId = CLng(ArrayString(14))
        Me.fldTBL_INVPRGRP00_ID = CLng(ArrayString(15))
        Me.fldPurchOrderCategoryId = CLng(ArrayString(16))
        Me.fldPurchOrderId = CLng(ArrayString(17))
        Me.fldPurchOrderLine = CInt(ArrayString(18))
        Me.fldArticleNameOrder = ArrayString(19)
        ' Example: the text "2.5" read under a culture whose decimal separator is "." gives 2.5D;
        ' under a culture that uses "," the same text reads differently or fails.
        Me.fldQuantity = CDec(ArrayString(20))
        Me.fldPurchNetPrice = CDec(ArrayString(21))
        Me.fldPurchCostPrice = CDec(ArrayString(22))
        Me.fldOrderNetPrice = CDec(ArrayString(23))
        Me.fldOrderCalcPrice = CDec(ArrayString(24))
        Me.fldInvSalesPrice = CDec(ArrayString(25))
        ' With fewer than 27 parts this index is out of range and throws IndexOutOfRangeException
        ' after the earlier fields have already been set; any parts past index 26 are ignored.
        Me.fldDUMMY_80 = ArrayString(26)

        Return DirectCast(CObj(Me), EXT.TORDESTMGExt)

    End Function

    ''' <summary>
    ''' BinaryFormatter calls this after it rebuilds the object; because fldDUMMY_80 is
    ''' NonSerialized it comes back as Nothing, and this turns it into String.Empty as Clear does.
    ''' </summary>
    <OnDeserialized()> Public Sub OnDeserializedMethod(ByVal context As StreamingContext)

        If (Me.fldDUMMY_80 Is Nothing) Then

            Me.fldDUMMY_80 = String.Empty

        End If

    End Sub

    ''' <summary>
    ''' Does not change Me: it builds a new object graph from the bytes and returns that, so the
    ''' caller must use the return value. The cast throws InvalidCastException if the bytes hold a
    ''' different type.
    ''' </summary>
    Public Overridable Function FromByteArray(ByVal pByteArray() As Byte) As EXT.TORDESTMGExt

        Dim bf As New Runtime.Serialization.Formatters.Binary.BinaryFormatter

        ' The MemoryStream wraps the caller's array, and Using disposes it even when Deserialize
        ' throws.
        Using MemStr As New MemoryStream(pByteArray)

            MemStr.Position = 0
            Return DirectCast(bf.Deserialize(MemStr), EXT.TORDESTMGExt)

        End Using

    End Function

    ''' <summary>
    ''' Writes this object with BinaryFormatter (the counterpart of FromByteArray), including every
    ''' field except the NonSerialized one. Unlike the other methods here it is not Overridable.
    ''' </summary>
    Public Function ToByteArray() As Byte()

        Dim bf As New BinaryFormatter

        Using MemStr As New MemoryStream()

            ' Serialize writes the whole object graph reachable from Me, so every type in it has
            ' to be marked Serializable or a SerializationException is thrown.
            bf.Serialize(MemStr, Me)
            Return MemStr.ToArray

        End Using

    End Function

End Class

''' <summary>
''' A list of EXT.TORDESTMGExt items with the same copy and text/byte conversions. Its text form
''' joins each item's Serialize string with "|#|", and its casts expect the instance to be an
''' EXT.TORDESTMGCollExt.
''' </summary>
<Serializable> _
Public Class TORDESTMGCollBase
    Inherits System.Collections.ObjectModel.Collection(Of EXT.TORDESTMGExt)

    ''' <summary>
    ''' Builds a new collection that holds the same item references, so changing an item through
    ''' either collection is seen through the other one, while adding or removing items is not.
    ''' </summary>
    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of EXT.TORDESTMGExt)

        Dim Clone As New EXT.TORDESTMGCollExt
        For Each LI As EXT.TORDESTMGExt In Me
            Clone.Add(LI)
        Next
        Return Clone

    End Function

    ''' <summary>
    ''' Copies each item with the item's own DeepClone, so the new collection and its items share no
    ''' item references with the original.
    ''' </summary>
    Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of EXT.TORDESTMGExt)

        Dim Clone As New EXT.TORDESTMGCollExt
        Dim NewItem As EXT.TORDESTMGExt

        For Each LI As EXT.TORDESTMGExt In Me

            NewItem = New EXT.TORDESTMGExt

            ' The object created just above is replaced by the copy returned from LI.DeepClone, so
            ' only that copy is added.
            NewItem = LI.DeepClone
            Clone.Add(NewItem)

        Next

        Return Clone

    End Function

    ''' <summary>
    ''' Produces "item1|#|item2|#|…" by appending each item's Serialize output followed by "|#|".
    ''' Item text uses "|@|" internally, so the two separators do not collide.
    ''' </summary>
    Public Overridable Function Serialize() As String

        Dim LineString As String = String.Empty
        Dim ReturnString As String = String.Empty

        For Each LI As EXT.TORDESTMGExt In Me

            LineString = LI.Serialize
            ReturnString = ReturnString & LineString & "|#|"

        Next

        ' An empty collection leaves the string empty, and the length check skips Remove, which
        ' would otherwise throw on a negative index. Any item adds well over 3 characters, so with
        ' one or more items the trailing "|#|" is always removed.
        If ReturnString.Length > 3 Then

            ReturnString = ReturnString.Remove(ReturnString.Length - 3)

        End If

        Return ReturnString

    End Function

    ''' <summary>
    ''' Appends the parsed items to whatever this collection already holds; it does not clear it
    ''' first. Call Clear beforehand to replace the contents.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TORDESTMGCollExt
        ' Nothing or an empty string returns the collection unchanged. Without this check, Split
        ' would give one empty segment and the item's CLng("") would throw.
        If String.IsNullOrEmpty(pString) Then Return DirectCast(CObj(Me), EXT.TORDESTMGCollExt)

        ' Example: "A|#|B" splits into two segments, which become two new items in that order.
        Dim ArrayString() As String = Split(pString, "|#|")
        Dim LI As EXT.TORDESTMGExt

        For Each TST As String In ArrayString

            LI = New EXT.TORDESTMGExt

            LI.Deserialize(TST)
            ' Each item is fully filled before it is added; a segment that fails to parse throws,
            ' and items added from earlier segments stay in the collection.
            Me.Add(LI)

        Next

        ' The cast succeeds only when this instance really is an EXT.TORDESTMGCollExt.
        Return DirectCast(CObj(Me), EXT.TORDESTMGCollExt)

    End Function

    ''' <summary>
    ''' Returns a new collection read from the bytes and leaves Me untouched; the bytes must hold an
    ''' EXT.TORDESTMGCollExt or the cast throws.
    ''' </summary>
    Public Overridable Function FromByteArray(ByVal pByteArray() As Byte) As EXT.TORDESTMGCollExt

        Dim bf As New Runtime.Serialization.Formatters.Binary.BinaryFormatter

        Using MemStr As New MemoryStream(pByteArray)

            MemStr.Position = 0
            Return DirectCast(bf.Deserialize(MemStr), EXT.TORDESTMGCollExt)

        End Using

    End Function

    ''' <summary>
    ''' Writes the collection together with all its items; each item goes through its own binary
    ''' form, so the NonSerialized item field comes back as String.Empty through the item's
    ''' OnDeserializedMethod.
    ''' </summary>
    Public Overridable Function ToByteArray() As Byte()

        Dim bf As New Runtime.Serialization.Formatters.Binary.BinaryFormatter

        Using MemStr As New MemoryStream()

            bf.Serialize(MemStr, Me)
            Return MemStr.ToArray

        End Using

    End Function

End Class

''' <summary>
''' Works the same way as TORDESTMGCollBase, but on ObservableCollection, so each Add made by the
''' clone and deserialize methods raises CollectionChanged; its casts expect an
''' EXT.TORDESTMGCollObsExt.
''' </summary>
<Serializable> _
Public Class TORDESTMGCollObsBase
    Inherits System.Collections.ObjectModel.ObservableCollection(Of EXT.TORDESTMGExt)

    ''' <summary>
    ''' The new observable collection shares item references with this one, so property changes on
    ''' an item are seen through both.
    ''' </summary>
    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of EXT.TORDESTMGExt)

        Dim Clone As New EXT.TORDESTMGCollObsExt
        For Each LI As EXT.TORDESTMGExt In Me
            Clone.Add(LI)
        Next
        Return Clone

    End Function

    ''' <summary>
    ''' Each item is copied with its DeepClone, and the copy is then added to the new collection.
    ''' </summary>
    Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of EXT.TORDESTMGExt)

        Dim Clone As New EXT.TORDESTMGCollObsExt
        Dim NewItem As EXT.TORDESTMGExt

        For Each LI As EXT.TORDESTMGExt In Me

            NewItem = New EXT.TORDESTMGExt

            NewItem = LI.DeepClone
            Clone.Add(NewItem)

        Next

        Return Clone

    End Function

    ''' <summary>
    ''' Uses the same "|#|"-joined text form as TORDESTMGCollBase, so text written by either
    ''' collection type can be read by the other.
    ''' </summary>
    Public Overridable Function Serialize() As String

        Dim LineString As String = String.Empty
        Dim ReturnString As String = String.Empty

        For Each LI As EXT.TORDESTMGExt In Me

            LineString = LI.Serialize
            ReturnString = ReturnString & LineString & "|#|"

        Next

        If ReturnString.Length > 3 Then

            ReturnString = ReturnString.Remove(ReturnString.Length - 3)

        End If

        Return ReturnString

    End Function

    ''' <summary>
    ''' Adds items one at a time, so a bound view receives one CollectionChanged Add notification
    ''' per parsed segment. The existing contents are kept.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TORDESTMGCollObsExt
        If String.IsNullOrEmpty(pString) Then Return DirectCast(CObj(Me), EXT.TORDESTMGCollObsExt)

        Dim ArrayString() As String = Split(pString, "|#|")
        Dim LI As EXT.TORDESTMGExt

        For Each LS As String In ArrayString

            LI = New EXT.TORDESTMGExt
            LI.Deserialize(LS)
            ' If a segment fails to parse, the exception stops the loop, and items already added,
            ' and already announced through CollectionChanged, stay in the collection.
            Me.Add(LI)

        Next

        Return DirectCast(CObj(Me), EXT.TORDESTMGCollObsExt)

    End Function

    ''' <summary>
    ''' Returns a new observable collection read from the bytes, or throws InvalidCastException when
    ''' the bytes hold another type; Me is not changed.
    ''' </summary>
    Public Overridable Function FromByteArray(ByVal pByteArray() As Byte) As EXT.TORDESTMGCollObsExt

        Dim bf As New Runtime.Serialization.Formatters.Binary.BinaryFormatter

        Using MemStr As New MemoryStream(pByteArray)

            MemStr.Position = 0
            Return DirectCast(bf.Deserialize(MemStr), EXT.TORDESTMGCollObsExt)

        End Using

    End Function

    ''' <summary>
    ''' The whole collection and every item it holds are written to the stream by BinaryFormatter.
    ''' </summary>
    Public Overridable Function ToByteArray() As Byte()

        Dim bf As New Runtime.Serialization.Formatters.Binary.BinaryFormatter

        Using MemStr As New MemoryStream()

            bf.Serialize(MemStr, Me)
            Return MemStr.ToArray

        End Using

    End Function

End Class

''' <summary>
''' Holds one record with eight fields and the same copy, text ("|@|") and byte conversions as
''' TORDESTMGBase; its casts expect an EXT.TORDLINDTExt instance.
''' </summary>
<Serializable> _
Public Class TORDLINDTBase
    Inherits GLBTypeBase

#Region " PROPERTIES "

    ''' <summary>
    ''' As above, each property stores the value in its backing field and then passes its own name
    ''' to NotifyPropertyChanged.
    ''' </summary>
    Private pvCategoryId As Long

    Public Overridable Property fldCategoryId() As Long
        Get
            Return Me.pvCategoryId
        End Get
        Set(ByVal value As Long)
            Me.pvCategoryId = value
            ' No equality check is made, so setting the same value again still raises a
            ' notification.
            NotifyPropertyChanged("fldCategoryId")
        End Set
    End Property

    Private pvOrderId As Long

    Public Overridable Property fldOrderId() As Long
        Get
            Return Me.pvOrderId
        End Get
        Set(ByVal value As Long)
            Me.pvOrderId = value
            NotifyPropertyChanged("fldOrderId")
        End Set
    End Property

    Private pvOrderLine As Integer

    Public Overridable Property fldOrderLine() As Integer
        Get
            Return Me.pvOrderLine
        End Get
        Set(ByVal value As Integer)
            Me.pvOrderLine = value
            NotifyPropertyChanged("fldOrderLine")
        End Set
    End Property

    Private pvDateTime As Date

    Public Overridable Property fldDateTime() As Date
        Get
            Return Me.pvDateTime
        End Get
        Set(ByVal value As Date)
            Me.pvDateTime = value
            NotifyPropertyChanged("fldDateTime")
        End Set
    End Property

    Private pvTBL_ORDSTATE As Long

    Public Overridable Property fldTBL_ORDSTATE() As Long
        Get
            Return Me.pvTBL_ORDSTATE
        End Get
        Set(ByVal value As Long)
            Me.pvTBL_ORDSTATE = value
            NotifyPropertyChanged("fldTBL_ORDSTATE")
        End Set
    End Property

    Private pvQuantity As Decimal

    Public Overridable Property fldQuantity() As Decimal
        Get
            Return Me.pvQuantity
        End Get
        Set(ByVal value As Decimal)
            Me.pvQuantity = value
            NotifyPropertyChanged("fldQuantity")
        End Set
    End Property

    Private pvUserId As Long

    Public Overridable Property fldUserId() As Long
        Get
            Return Me.pvUserId
        End Get
        Set(ByVal value As Long)
            Me.pvUserId = value
            NotifyPropertyChanged("fldUserId")
        End Set
    End Property

    ''' <summary>
    ''' Left out of the binary form by NonSerialized, but still written by Serialize and copied by
    ''' DeepClone; OnDeserializedMethod turns it back into String.Empty after a binary read.
    ''' </summary>
    <NonSerialized()> Private pvDummy20 As String

    Public Overridable Property fldDummy20() As String
        Get
            Return Me.pvDummy20
        End Get
        Set(ByVal value As String)
            Me.pvDummy20 = value
            NotifyPropertyChanged("fldDummy20")
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Each of the eight fields is reset through its property, so eight change notifications are
    ''' raised, and the date becomes Date.MinValue.
    ''' </summary>
    Public Overrides Sub Clear()

        Me.fldCategoryId = 0
        Me.fldOrderId = 0
        Me.fldOrderLine = 0
        Me.fldDateTime = Date.MinValue
        Me.fldTBL_ORDSTATE = 0
        Me.fldQuantity = 0D
        Me.fldUserId = 0
        Me.fldDummy20 = String.Empty

    End Sub

    ''' <summary>
    ''' MemberwiseClone keeps the runtime type, so the cast fails with InvalidCastException unless
    ''' this instance is an EXT.TORDLINDTExt or a type derived from it.
    ''' </summary>
    Public Overridable Function ShallowClone() As EXT.TORDLINDTExt

        Return DirectCast(Me.MemberwiseClone, EXT.TORDLINDTExt)

    End Function

    ''' <summary>
    ''' Always returns a new EXT.TORDLINDTExt whatever the runtime type of Me, copying only these
    ''' eight properties.
    ''' </summary>
    Public Overridable Function DeepClone() As EXT.TORDLINDTExt

        Dim Clone As New EXT.TORDLINDTExt

        Clone.fldCategoryId = Me.fldCategoryId
        Clone.fldOrderId = Me.fldOrderId
        Clone.fldOrderLine = Me.fldOrderLine
        Clone.fldDateTime = Me.fldDateTime
        Clone.fldTBL_ORDSTATE = Me.fldTBL_ORDSTATE
        Clone.fldQuantity = Me.fldQuantity
        Clone.fldUserId = Me.fldUserId
        Clone.fldDummy20 = Me.fldDummy20

        Return Clone

    End Function

    ''' <summary>
    ''' Writes the eight fields in order, each followed by "|@|"; Deserialize depends on this exact
    ''' order, from index 0 to index 7.
    ''' </summary>
    Public Overridable Function Serialize() As String

        Dim ReturnString As String = String.Empty

        ReturnString = ReturnString & Me.fldCategoryId.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldOrderId.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldOrderLine.ToString() & "|@|"
        ' The date is written in the current culture's default format and read back with CDate, so
        ' writing and reading under the same culture keeps the value.
        ReturnString = ReturnString & Me.fldDateTime.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldTBL_ORDSTATE.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldQuantity.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldUserId.ToString() & "|@|"
        ReturnString = ReturnString & Me.fldDummy20 & "|@|"

        ' The last field always adds a trailing "|@|", so removing the final 3 characters is
        ' always valid. Example: "5|@|100|@|2|@|…|@|x|@|" becomes "5|@|100|@|2|@|…|@|x".
        ReturnString = ReturnString.Remove(ReturnString.Length - 3)

        Return ReturnString

    End Function

    ''' <summary>
    ''' Overwrites this instance's fields from a Serialize string and returns Me. Conversion errors
    ''' throw, leaving the earlier fields already changed.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TORDLINDTExt

        ' A valid string splits into exactly 8 parts; fewer than 8 throw IndexOutOfRangeException
        ' at the first missing index, and extra parts are ignored.
        Dim ArrayString() As String = Split(pString, "|@|")

        Me.fldCategoryId = CLng(ArrayString(0))
        Me.fldOrderId = CLng(ArrayString(1))
        Me.fldOrderLine = CInt(ArrayString(2))
        Me.fldDateTime = CDate(ArrayString(3))
        Me.fldTBL_ORDSTATE = CLng(ArrayString(4))
        Me.fldQuantity = CDec(ArrayString(5))
        Me.fldUserId = CLng(ArrayString(6))
        ' A text value that contained "|@|" would have been split into several parts, so this
        ' field would receive only the first of them.
        Me.fldDummy20 = ArrayString(7)

        Return DirectCast(CObj(Me), EXT.TORDLINDTExt)

    End Function

    ''' <summary>
    ''' Runs after a BinaryFormatter read and replaces the Nothing left in the NonSerialized
    ''' fldDummy20 with String.Empty, so code reading it does not get Nothing.
    ''' </summary>
    <OnDeserialized()> Public Sub OnDeserializedMethod(ByVal context As StreamingContext)

        If (Me.fldDummy20 Is Nothing) Then

            Me.fldDummy20 = String.Empty

        End If

    End Sub

    ''' <summary>
    ''' Builds and returns a new object from the bytes without touching Me; the bytes must hold an
    ''' EXT.TORDLINDTExt or the cast throws.
    ''' </summary>
    Public Overridable Function FromByteArray(ByVal pByteArray() As Byte) As EXT.TORDLINDTExt

        Dim bf As New Runtime.Serialization.Formatters.Binary.BinaryFormatter

        Using MemStr As New MemoryStream(pByteArray)

            MemStr.Position = 0
            Return DirectCast(bf.Deserialize(MemStr), EXT.TORDLINDTExt)

        End Using

    End Function

    ''' <summary>
    ''' Writes this object with BinaryFormatter into a new MemoryStream and returns its contents;
    ''' like its counterpart in TORDESTMGBase, it is not Overridable.
    ''' </summary>
    Public Function ToByteArray() As Byte()

        Dim bf As New BinaryFormatter

        Using MemStr As New MemoryStream()

            bf.Serialize(MemStr, Me)
            Return MemStr.ToArray

        End Using

    End Function

End Class

End Namespace
