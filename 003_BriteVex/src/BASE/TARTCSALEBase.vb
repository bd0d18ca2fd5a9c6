Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports WellaVan
Imports NorvaTo
Imports LyMNM_TYPES
Imports BriteVex.EXT
Imports System.Collections.ObjectModel

Namespace BASE
    ''' <summary>
    ''' Holds one sales record of nine fields and converts it to and from four forms: a
    ''' "|@|"-delimited text line, BinaryFormatter bytes, a typed struct and a late-bound struct
    ''' passed as Object, each struct form in an older five-field layout and a full V1 layout. Every
    ''' property setter stores its value and then calls NotifyPropertyChanged with the property's
    ''' name, so Clear, DeepClone, Deserialize and the Fill methods raise one notification per field
    ''' they assign. Deserialize reads the text line back by position in the fixed order Serialize
    ''' wrote it. The two collection classes further down join item lines with "|#|" and split them
    ''' back the same way. Methods returning TARTCSALEExt either build one or hand back this
    ''' instance, so the instance is expected to be of that type at run time.
    ''' </summary>
    <Serializable()> _
   Public Class TARTCSALEBase
        Inherits GLBTypeBase

#Region "Public Attributes"

        Private pvArticleName As String
        Private pvPeriod As String
        Private pvCalculatedSale As Decimal
        Private pvUserId As Long
        Private pvOrderCount As Integer
        Private pvCustRELPointerId As Long
        Private pvAverageNetPrice As Decimal
        Private pvCategoryId As Long
        ''' <summary>
        ''' Marked NonSerialized, so BinaryFormatter leaves it out of ToByteArray output and it
        ''' comes back as Nothing until OnDeserializedMethod sets it to an empty string. The text
        ''' Serialize still writes it as the ninth part.
        ''' </summary>
        <NonSerialized()> Private pvDummy_21 As String

#End Region

#Region "Constructors"

#End Region

#Region "Public Properties"

#Region "fldArticleName"
        Public Overridable Property fldArticleName() As String
            Get
                Return Me.pvArticleName
            End Get
            Set(Value As String)
                Me.pvArticleName = Value
                NotifyPropertyChanged("fldArticleName")
            End Set
        End Property
#End Region

#Region "fldPeriod"
        Public Overridable Property fldPeriod() As String
            Get
                Return Me.pvPeriod
            End Get
            Set(Value As String)
                Me.pvPeriod = Value
                NotifyPropertyChanged("fldPeriod")
            End Set
        End Property
#End Region

#Region "fldCalculatedSale"
        Public Overridable Property fldCalculatedSale() As Decimal
            Get
                Return Me.pvCalculatedSale
            End Get
            Set(Value As Decimal)
                Me.pvCalculatedSale = Value
                NotifyPropertyChanged("fldCalculatedSale")
            End Set
        End Property
#End Region

#Region "fldUserId"
        Public Overridable Property fldUserId() As Long
            Get
                Return Me.pvUserId
            End Get
            Set(Value As Long)
                Me.pvUserId = Value
                NotifyPropertyChanged("fldUserId")
            End Set
        End Property
#End Region

#Region "fldOrderCount"
        Public Overridable Property fldOrderCount() As Integer
            Get
                Return Me.pvOrderCount
            End Get
            Set(Value As Integer)
                Me.pvOrderCount = Value
                NotifyPropertyChanged("fldOrderCount")
            End Set
        End Property
#End Region

#Region "fldCustRELPointerId"
        Public Overridable Property fldCustRELPointerId() As Long
            Get
                Return Me.pvCustRELPointerId
            End Get
            Set(Value As Long)
                Me.pvCustRELPointerId = Value
                NotifyPropertyChanged("fldCustRELPointerId")
            End Set
        End Property
#End Region

#Region "fldAverageNetPrice"
        Public Overridable Property fldAverageNetPrice() As Decimal
            Get
                Return Me.pvAverageNetPrice
            End Get
            Set(Value As Decimal)
                Me.pvAverageNetPrice = Value
                NotifyPropertyChanged("fldAverageNetPrice")
            End Set
        End Property
#End Region

#Region "fldCategoryId"
        Public Overridable Property fldCategoryId() As Long
            Get
                Return Me.pvCategoryId
            End Get
            Set(Value As Long)
                Me.pvCategoryId = Value
                NotifyPropertyChanged("fldCategoryId")
            End Set
        End Property
#End Region

#Region "fldDummy_21"
        Public Overridable Property fldDummy_21() As String
            Get
                Return Me.pvDummy_21
            End Get
            Set(Value As String)
                Me.pvDummy_21 = Value
                NotifyPropertyChanged("fldDummy_21")
            End Set
        End Property
#End Region

#End Region

#Region "Public Procedures"

#Region "Clear"
        ''' <summary>
        ''' Resets all nine fields through their setters rather than the backing fields, so each
        ''' reset also raises its change notification. That gives nine notifications per call.
        ''' </summary>
        Public Overrides Sub Clear()
            fldArticleName = String.Empty
            fldPeriod = String.Empty
            fldCalculatedSale = Decimal.Zero
            fldUserId = 0
            fldOrderCount = 0
            fldCustRELPointerId = 0
            fldAverageNetPrice = Decimal.Zero
            fldCategoryId = 0
            fldDummy_21 = String.Empty
        End Sub
#End Region

#Region "ShallowClone"
        ''' <summary>
        ''' MemberwiseClone copies every field value of this instance, including those of the base
        ''' class, into a new object of the same runtime type, and string fields end up referring to
        ''' the same string objects. The CType throws InvalidCastException unless this instance
        ''' really is a TARTCSALEExt.
        ''' </summary>
        Public Overridable Function ShallowClone() As TARTCSALEExt
            Return CType(MemberwiseClone(), TARTCSALEExt)
        End Function
#End Region

#Region "DeepClone"
        ''' <summary>
        ''' Unlike ShallowClone, builds a fresh TARTCSALEExt and copies only the nine properties
        ''' through its setters. Any state outside these nine, such as base-class fields, starts at
        ''' its default, and the notifications fire on the new object only.
        ''' </summary>
        Public Overridable Function DeepClone() As TARTCSALEExt
            Dim RetVal As New TARTCSALEExt
            RetVal.fldArticleName = Me.fldArticleName
            RetVal.fldPeriod = Me.fldPeriod
            RetVal.fldCalculatedSale = Me.fldCalculatedSale
            RetVal.fldUserId = Me.fldUserId
            RetVal.fldOrderCount = Me.fldOrderCount
            RetVal.fldCustRELPointerId = Me.fldCustRELPointerId
            RetVal.fldAverageNetPrice = Me.fldAverageNetPrice
            RetVal.fldCategoryId = Me.fldCategoryId
            RetVal.fldDummy_21 = Me.fldDummy_21
            Return RetVal
        End Function
#End Region

#Region "Serialize"

        ''' <summary>
        ''' Appends each field and a "|@|" in fixed order, and &amp; writes a Nothing string as
        ''' empty. Example: ArticleName "A", Period "P1", CalculatedSale 1.5, UserId 7, OrderCount 2
        ''' and the rest zero or empty build "A|@|P1|@|1.5|@|7|@|2|@|0|@|0|@|0|@||@|". String values
        ''' must not contain "|@|" themselves, or Deserialize reads every later field from the wrong
        ''' position.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim Result As String = String.Empty

            Result &= fldArticleName & "|@|"
            Result &= fldPeriod & "|@|"
            Result &= fldCalculatedSale.ToString & "|@|"
            Result &= fldUserId.ToString & "|@|"
            Result &= fldOrderCount.ToString & "|@|"
            Result &= fldCustRELPointerId.ToString & "|@|"
            Result &= fldAverageNetPrice.ToString & "|@|"
            Result &= fldCategoryId.ToString & "|@|"
            Result &= fldDummy_21 & "|@|"

            ' Cuts the delimiter written after the last field. The string always holds at least
            ' the nine appended delimiters, 27 characters, so Remove never gets a negative index.
            Result = Result.Remove(Result.Length - 3)

            Return Result
        End Function
#End Region

#Region "Deserialize"
        ''' <summary>
        ''' Splits on "|@|", overwrites this instance's fields from parts 0 to 8 in Serialize's
        ''' order, and returns this same instance. With fewer than nine parts it throws
        ''' IndexOutOfRangeException after the earlier fields are already set, and extra parts are
        ''' ignored. Numeric parts go through implicit string conversion, so a non-numeric part
        ''' throws InvalidCastException.
        ''' </summary>
        Public Overridable Function Deserialize(pString As String) As TARTCSALEExt
            Dim lvMemberPart As String()
            lvMemberPart = Split(pString, "|@|")

            fldArticleName = lvMemberPart(0)
            fldPeriod = lvMemberPart(1)
            fldCalculatedSale = lvMemberPart(2)
            fldUserId = lvMemberPart(3)
            fldOrderCount = lvMemberPart(4)
            fldCustRELPointerId = lvMemberPart(5)
            fldAverageNetPrice = lvMemberPart(6)
            fldCategoryId = lvMemberPart(7)
            fldDummy_21 = lvMemberPart(8)

            Return me
        End Function
#End Region

#Region "OnDeserialized"
        ''' <summary>
        ''' Called by the runtime after BinaryFormatter has rebuilt the object. fldDummy_21 is the
        ''' one field not stored in the bytes, so it is Nothing here and is set to String.Empty to
        ''' match what Clear and Deserialize leave.
        ''' </summary>
        <OnDeserialized()> _
        Public Sub OnDeserializedMethod(context As StreamingContext)
            If Me.fldDummy_21 Is Nothing Then
                Me.fldDummy_21 = String.Empty
            End If
        End Sub
#End Region

#Region "FromByteArray"
        ''' <summary>
        ''' Does not use this instance's state and returns a separate object rebuilt from bytes made
        ''' by ToByteArray. The stored object must be a TARTCSALEExt or the CType throws
        ''' InvalidCastException, and its fldDummy_21 comes from OnDeserializedMethod rather than
        ''' the bytes.
        ''' </summary>
        Public Overridable Function FromByteArray(pByteArray As Byte()) As TARTCSALEExt
            Dim lvBinaryFormatter As New BinaryFormatter()
            Dim lvTARTCSALEExt As TARTCSALEExt

            Using lvMemoryStream As New MemoryStream(pByteArray)
                lvMemoryStream.Position = 0
                lvTARTCSALEExt = CType(lvBinaryFormatter.Deserialize(lvMemoryStream), TARTCSALEExt)
            End Using

            Return lvTARTCSALEExt
        End Function
#End Region

#Region "ToByteArray"
        ''' <summary>
        ''' Writes this instance's serializable fields with BinaryFormatter into a memory buffer and
        ''' returns the buffer's contents. fldDummy_21 is skipped by its NonSerialized attribute.
        ''' </summary>
        Public Function ToByteArray() As Byte()
            Dim RetVal As Byte()
            Dim lvBinaryFormatter As New BinaryFormatter()

            Using lvMemoryStream As New MemoryStream()
                lvBinaryFormatter.Serialize(lvMemoryStream, Me)
                RetVal = lvMemoryStream.ToArray()
            End Using

            Return RetVal
        End Function
#End Region

#Region "FillStruct"
        ''' <summary>
        ''' Fills the older TARTCSALEStruct layout, which receives only five fields plus fldDummy_21
        ''' under the struct's name fldDummy_46. fldCustRELPointerId, fldAverageNetPrice and
        ''' fldCategoryId are not carried, so a FillStruct then FillType round trip zeroes them;
        ''' FillStruct_V1 keeps all nine.
        ''' </summary>
        Public Overridable Function FillStruct() As STRUCT.TARTCSALEStruct
            Dim RetVal As New STRUCT.TARTCSALEStruct
            RetVal.fldArticleName = me.fldArticleName
            RetVal.fldPeriod = me.fldPeriod
            RetVal.fldCalculatedSale = me.fldCalculatedSale
            RetVal.fldUserId = me.fldUserId
            RetVal.fldOrderCount = me.fldOrderCount
            RetVal.fldDummy_46 = me.fldDummy_21
            Return RetVal
        End Function
#End Region

#Region "FillType"
        Public Overridable Sub FillType(pTARTCSALEStruct As STRUCT.TARTCSALEStruct)
            me.fldArticleName = pTARTCSALEStruct.fldArticleName
            me.fldPeriod = pTARTCSALEStruct.fldPeriod
            me.fldCalculatedSale = pTARTCSALEStruct.fldCalculatedSale
            me.fldUserId = pTARTCSALEStruct.fldUserId
            me.fldOrderCount = pTARTCSALEStruct.fldOrderCount

            ' The older layout has no members for these three fields, so they are set to zero
            ' rather than keeping whatever this instance held before the fill.
            me.fldCustRELPointerId = 0
            me.fldAverageNetPrice = decimal.Zero
            me.fldCategoryId = 0
            me.fldDummy_21 = pTARTCSALEStruct.fldDummy_46
        End Sub
#End Region

#Region "FillStructThrift"
        ''' <summary>
        ''' Late-bound version of FillStruct: member names are looked up on the target object at run
        ''' time, so a target missing one of these members throws MissingMemberException only when
        ''' that line runs.
        ''' </summary>
        Public Overridable Sub FillStructThrift(ByRef pTARTCSALEStruct As Object)
            pTARTCSALEStruct.fldArticleName = me.fldArticleName
            pTARTCSALEStruct.fldPeriod = me.fldPeriod
            pTARTCSALEStruct.fldCalculatedSale = me.fldCalculatedSale
            pTARTCSALEStruct.fldUserId = me.fldUserId
            pTARTCSALEStruct.fldOrderCount = me.fldOrderCount

            pTARTCSALEStruct.fldDummy_46 = me.fldDummy_21
        End Sub
#End Region

#Region "FillTypeThrift"
        ''' <summary>
        ''' Late-bound version of FillType. Each source value is converted implicitly to the
        ''' property's type, and like FillType it zeroes the three fields the older layout lacks and
        ''' reads fldDummy_46 into fldDummy_21.
        ''' </summary>
        Public Overridable Sub FillTypeThrift(pTARTCSALEStruct As Object)
            me.fldArticleName = pTARTCSALEStruct.fldArticleName
            me.fldPeriod = pTARTCSALEStruct.fldPeriod
            me.fldCalculatedSale = pTARTCSALEStruct.fldCalculatedSale
            me.fldUserId = pTARTCSALEStruct.fldUserId
            me.fldOrderCount = pTARTCSALEStruct.fldOrderCount

            me.fldCustRELPointerId = 0
            me.fldAverageNetPrice = decimal.Zero
            me.fldCategoryId = 0
            me.fldDummy_21 = pTARTCSALEStruct.fldDummy_46
        End Sub
#End Region

#Region "FillStruct_V1"
        ''' <summary>
        ''' Maps all nine fields one to one onto the V1 struct, with the same names on both sides,
        ''' so FillType_V1 on the result restores every property.
        ''' </summary>
        Public Function FillStruct_V1() As STRUCT.TARTCSALEStruct_V1
            Dim RetVal As New STRUCT.TARTCSALEStruct_V1
            RetVal.fldArticleName = me.fldArticleName
            RetVal.fldPeriod = me.fldPeriod
            RetVal.fldCalculatedSale = me.fldCalculatedSale
            RetVal.fldUserId = me.fldUserId
            RetVal.fldOrderCount = me.fldOrderCount
            RetVal.fldCustRELPointerId = me.fldCustRELPointerId
            RetVal.fldAverageNetPrice = me.fldAverageNetPrice
            RetVal.fldCategoryId = me.fldCategoryId
            RetVal.fldDummy_21 = me.fldDummy_21
            Return RetVal
        End Function
#End Region

#Region "FillType_V1"
        Public Sub FillType_V1(pTARTCSALEStruct As STRUCT.TARTCSALEStruct_V1)
            me.fldArticleName = pTARTCSALEStruct.fldArticleName
            me.fldPeriod = pTARTCSALEStruct.fldPeriod
            me.fldCalculatedSale = pTARTCSALEStruct.fldCalculatedSale
            me.fldUserId = pTARTCSALEStruct.fldUserId
            me.fldOrderCount = pTARTCSALEStruct.fldOrderCount
            me.fldCustRELPointerId = pTARTCSALEStruct.fldCustRELPointerId
            me.fldAverageNetPrice = pTARTCSALEStruct.fldAverageNetPrice
            me.fldCategoryId = pTARTCSALEStruct.fldCategoryId
            me.fldDummy_21 = pTARTCSALEStruct.fldDummy_21
        End Sub
#End Region

#Region "FillStructThrift_V1"
        ''' <summary>
        ''' Late-bound version of FillStruct_V1, and the target must expose all nine members under
        ''' these exact names.
        ''' </summary>
        Public Sub FillStructThrift_V1(ByRef pTARTCSALEStruct As Object)
            pTARTCSALEStruct.fldArticleName = me.fldArticleName
            pTARTCSALEStruct.fldPeriod = me.fldPeriod
            pTARTCSALEStruct.fldCalculatedSale = me.fldCalculatedSale
            pTARTCSALEStruct.fldUserId = me.fldUserId
            pTARTCSALEStruct.fldOrderCount = me.fldOrderCount
            pTARTCSALEStruct.fldCustRELPointerId = me.fldCustRELPointerId
            pTARTCSALEStruct.fldAverageNetPrice = me.fldAverageNetPrice
            pTARTCSALEStruct.fldCategoryId = me.fldCategoryId
            pTARTCSALEStruct.fldDummy_21 = me.fldDummy_21
        End Sub
#End Region

#Region "FillTypeThrift_V1"
        ''' <summary>
        ''' Late-bound version of FillType_V1. It reads all nine members from the source, so a
        ''' source in the older layout fails at fldCustRELPointerId with MissingMemberException.
        ''' </summary>
        Public Sub FillTypeThrift_V1(pTARTCSALEStruct As Object)
            me.fldArticleName = pTARTCSALEStruct.fldArticleName
            me.fldPeriod = pTARTCSALEStruct.fldPeriod
            me.fldCalculatedSale = pTARTCSALEStruct.fldCalculatedSale
            me.fldUserId = pTARTCSALEStruct.fldUserId
            me.fldOrderCount = pTARTCSALEStruct.fldOrderCount
            me.fldCustRELPointerId = pTARTCSALEStruct.fldCustRELPointerId
            me.fldAverageNetPrice = pTARTCSALEStruct.fldAverageNetPrice
            me.fldCategoryId = pTARTCSALEStruct.fldCategoryId
            me.fldDummy_21 = pTARTCSALEStruct.fldDummy_21
        End Sub
#End Region

#End Region

    End Class

    ''' <summary>
    ''' A plain list of TARTCSALEExt items with clone, text and binary conversions. Its text form is
    ''' each item's Serialize line joined by "|#|".
    ''' </summary>
    <Serializable()> _
    Public Class TARTCSALECollBase
        Inherits Collection(Of TARTCSALEExt)

#Region "Constructors"

#End Region

#Region "Methods"

#Region "ShallowClone"
        ''' <summary>
        ''' Copies references only, so the new TARTCSALECollExt holds the very same item objects and
        ''' a change to an item is seen through both collections.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of TARTCSALEExt)
            Dim RetVal As New TARTCSALECollExt
            For Each lvCurrent As TARTCSALEExt In Me
                RetVal.Add(lvCurrent)
            Next
            Return RetVal
        End Function
#End Region

#Region "DeepClone"
        ''' <summary>
        ''' Adds each item's own DeepClone, so the result shares no item objects with this list. The
        ''' Finally disposes the enumerator even if a clone throws, and a Nothing item throws
        ''' NullReferenceException.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of TARTCSALEExt)
            Dim RetVal As New TARTCSALECollExt
            Dim lvObject As TARTCSALEExt
            Dim lvEnumerator As IEnumerator(Of TARTCSALEExt) = Nothing
            Try
                lvEnumerator = GetEnumerator()
                Dim lvCurrent As TARTCSALEExt
                While lvEnumerator.MoveNext
                    lvCurrent = lvEnumerator.Current
                    lvObject = New TARTCSALEExt
                    lvObject = lvCurrent.DeepClone()
                    RetVal.Add(lvObject)

                End While
            Finally
                If lvEnumerator IsNot Nothing Then
                    lvEnumerator.Dispose()
                End If
            End Try
            Return RetVal
        End Function
#End Region

#Region "Serialize"
        ''' <summary>
        ''' Appends each item's line followed by "|#|". Two items x and y build "x|#|y|#|", and the
        ''' trim below leaves "x|#|y"; an empty list yields an empty string.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim RetVal As String = String.Empty
            Dim StrTemp As String = String.Empty

            Dim lvEnumerator As IEnumerator(Of TARTCSALEExt) = Nothing
            Try
                lvEnumerator = GetEnumerator()
                Dim lvObject As TARTCSALEExt
                While lvEnumerator.MoveNext
                    lvObject = lvEnumerator.Current
                    StrTemp = lvObject.Serialize()
                    RetVal &= StrTemp & "|#|"
                End While
            Finally
                If lvEnumerator IsNot Nothing Then
                    lvEnumerator.Dispose()
                End If
            End Try

            ' Skips trimming when the loop added nothing. A nonempty result is always longer than
            ' three characters, because each item line already holds eight "|@|" delimiters.
            If RetVal.Length > 3 Then
                RetVal = RetVal.Remove(RetVal.Length - 3)
            End If

            Return RetVal
        End Function
#End Region

#Region "Deserialize"
        ''' <summary>
        ''' Appends to the items already present rather than replacing them, so call it on an empty
        ''' list to rebuild a serialized one. Null or empty input returns the list unchanged. Each
        ''' "|#|" part becomes a new TARTCSALEExt through its Deserialize, and if one part throws,
        ''' the items added before it stay in the list.
        ''' </summary>
        Public Overridable Function Deserialize(pString As String) As TARTCSALECollExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lvArray As String
            Dim lvMemberPart As String()
            lvMemberPart = Split(pString, "|#|")

            Dim lvObject As TARTCSALEExt
            For Each lvArray In lvMemberPart
                lvObject = New TARTCSALEExt
                lvObject.Deserialize(lvArray)
                Me.Add(lvObject)
            Next

            Return Me
        End Function
#End Region

#Region "FromByteArray"
        ''' <summary>
        ''' Leaves this list untouched and returns a new one rebuilt from ToByteArray output. The
        ''' stored object must be a TARTCSALECollExt or the CType throws InvalidCastException.
        ''' </summary>
        Public Overridable Function FromByteArray(pByteArray As Byte()) As TARTCSALECollExt
            Dim lvBinaryFormatter As New BinaryFormatter()
            Dim lvCollObsExt As TARTCSALECollExt

            Using lvMemoryStream As New MemoryStream(pByteArray)
                lvMemoryStream.Position = 0
                lvCollObsExt = CType(lvBinaryFormatter.Deserialize(lvMemoryStream), TARTCSALECollExt)
            End Using

            Return lvCollObsExt
        End Function
#End Region

#Region "ToByteArray"
        ''' <summary>
        ''' Writes the list together with its items. Each item follows its own binary rules, so
        ''' fldDummy_21 is dropped and later restored as empty.
        ''' </summary>
        Public Overridable Function ToByteArray() As Byte()
            Dim RetVal As Byte()
            Dim lvBinaryFormatter As New BinaryFormatter()

            Using lvMemoryStream As New MemoryStream()
                lvBinaryFormatter.Serialize(lvMemoryStream, Me)
                RetVal = lvMemoryStream.ToArray()
            End Using

            Return RetVal
        End Function
#End Region

#End Region

    End Class

    ''' <summary>
    ''' Offers the same operations as the plain list above, but on an ObservableCollection. Every
    ''' Add made by ShallowClone, DeepClone or Deserialize raises CollectionChanged on the
    ''' collection being filled.
    ''' </summary>
    <Serializable()> _
    Public Class TARTCSALECollObsBase
        Inherits ObservableCollection(Of TARTCSALEExt)

#Region "Constructors"

#End Region

#Region "Methods"

#Region "ShallowClone"
        Public Overridable Function ShallowClone() As ObservableCollection(Of TARTCSALEExt)
            Dim RetVal As New TARTCSALECollObsExt
            For Each lvCurrent As TARTCSALEExt In Me
                RetVal.Add(lvCurrent)
            Next
            Return RetVal
        End Function
#End Region

#Region "DeepClone"
        ''' <summary>
        ''' Adds a DeepClone of each item to a new observable list, so no item objects are shared.
        ''' The enumerator is disposed in Finally whatever happens in the loop.
        ''' </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of TARTCSALEExt)
            Dim RetVal As New TARTCSALECollObsExt
            Dim lvObject As TARTCSALEExt
            Dim lvEnumerator As IEnumerator(Of TARTCSALEExt) = Nothing
            Try
                lvEnumerator = GetEnumerator()
                Dim lvCurrent As TARTCSALEExt
                While lvEnumerator.MoveNext
                    lvCurrent = lvEnumerator.Current
                    lvObject = New TARTCSALEExt
                    lvObject = lvCurrent.DeepClone()
                    RetVal.Add(lvObject)

                End While
            Finally
                If lvEnumerator IsNot Nothing Then
                    lvEnumerator.Dispose()
                End If
            End Try
            Return RetVal
        End Function
#End Region

#Region "Serialize"
        ''' <summary>
        ''' Builds the same "|#|"-joined text as the plain list. Two items x and y give "x|#|y", and
        ''' an empty list gives an empty string.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim RetVal As String = String.Empty
            Dim StrTemp As String = String.Empty

            Dim lvEnumerator As IEnumerator(Of TARTCSALEExt) = Nothing
            Try
                lvEnumerator = GetEnumerator()
                Dim lvObject As TARTCSALEExt
                While lvEnumerator.MoveNext
                    lvObject = lvEnumerator.Current
                    StrTemp = lvObject.Serialize()
                    RetVal &= StrTemp & "|#|"
                End While
            Finally
                If lvEnumerator IsNot Nothing Then
                    lvEnumerator.Dispose()
                End If
            End Try

            If RetVal.Length > 3 Then
                RetVal = RetVal.Remove(RetVal.Length - 3)
            End If

            Return RetVal
        End Function
#End Region

#Region "Deserialize"
        ''' <summary>
        ''' Appends parsed items to this observable list, so anything bound to it receives one
        ''' CollectionChanged per part, and null or empty input leaves it unchanged.
        ''' </summary>
        Public Overridable Function Deserialize(pString As String) As TARTCSALECollObsExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lvArray As String
            Dim lvMemberPart As String()
            lvMemberPart = Split(pString, "|#|")

            Dim lvObject As TARTCSALEExt
            For Each lvArray In lvMemberPart
                lvObject = New TARTCSALEExt
                lvObject.Deserialize(lvArray)
                Me.Add(lvObject)
            Next

            Return Me
        End Function
#End Region

#Region "FromByteArray"
        ''' <summary>
        ''' Returns a separate observable list rebuilt from the bytes. The stored object must be a
        ''' TARTCSALECollObsExt, so bytes from the plain list's ToByteArray fail the cast.
        ''' </summary>
        Public Overridable Function FromByteArray(pByteArray As Byte()) As TARTCSALECollObsExt
            Dim lvBinaryFormatter As New BinaryFormatter()
            Dim lvCollObsExt As TARTCSALECollObsExt

            Using lvMemoryStream As New MemoryStream(pByteArray)
                lvMemoryStream.Position = 0
                lvCollObsExt = CType(lvBinaryFormatter.Deserialize(lvMemoryStream), TARTCSALECollObsExt)
            End Using

            Return lvCollObsExt
        End Function
#End Region

#Region "ToByteArray"
        ''' <summary>
        ''' Serializes this observable list and its items with BinaryFormatter, and the returned
        ''' array is what FromByteArray expects.
        ''' </summary>
        Public Overridable Function ToByteArray() As Byte()
            Dim RetVal As Byte()
            Dim lvBinaryFormatter As New BinaryFormatter()

            Using lvMemoryStream As New MemoryStream()
                lvBinaryFormatter.Serialize(lvMemoryStream, Me)
                RetVal = lvMemoryStream.ToArray()
            End Using

            Return RetVal
        End Function
#End Region

#End Region

    End Class
End Namespace
