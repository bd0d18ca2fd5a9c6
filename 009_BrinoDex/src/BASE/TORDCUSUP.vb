Imports System.Windows
Imports WellaVan
Namespace BASE
    ''' <summary>
    ''' Holds nine values that link a customer pointer to a supplier pointer by table, code and id,
    ''' plus a brand and a flag set. Each setter raises a change notification. The type round-trips
    ''' through the "|@|" text format and, through ToByteArray and FromByteArray, through
    ''' BinaryFormatter. Clear, DeepClone, Serialize and Deserialize list the fields in the same
    ''' order, which must stay aligned.
    ''' </summary>
    <Serializable()>
    Public Class TORDCUSUPBase
        Inherits GLBTypeBase
        '-------------------------------------------------------------------------------------
        ' TYPE : TORDCUSUP
        '-------------------------------------------------------------------------------------
        Private pvCustomerPointerTable As String
        Private pvCustomerPointerCd As String
        Private pvCustomerPointerId As Int64
        Private pvBrand As String
        Private pvSupplierPointerTable As String
        Private pvSupplierPointerCd As String
        Private pvSupplierPointerId As Int64
        Private pvFlagset1 As Int16
        ''' <summary>
        ''' NonSerialized makes BinaryFormatter skip pvDummy18, so an object rebuilt from bytes
        ''' starts with it as Nothing; OnDeserializedMethod then sets it to String.Empty. The text
        ''' format written by Serialize still includes this field.
        ''' </summary>
        <NonSerialized()>
        Private pvDummy18 As String
        '=========================
        Public Overridable Property fldCustomerPointerTable() As String
            Get
                Return pvCustomerPointerTable
            End Get
            Set(value As String)
                pvCustomerPointerTable = value
                NotifyPropertyChanged("fldCustomerPointerTable")
            End Set
        End Property
        '=========================
        Public Overridable Property fldCustomerPointerCd() As String
            Get
                Return pvCustomerPointerCd
            End Get
            Set(value As String)
                pvCustomerPointerCd = value
                NotifyPropertyChanged("fldCustomerPointerCd")
            End Set
        End Property
        '=========================
        Public Overridable Property fldCustomerPointerId() As Int64
            Get
                Return pvCustomerPointerId
            End Get
            Set(value As Int64)
                pvCustomerPointerId = value
                NotifyPropertyChanged("fldCustomerPointerId")
            End Set
        End Property
        '=========================
        Public Overridable Property fldBrand() As String
            Get
                Return pvBrand
            End Get
            Set(value As String)
                pvBrand = value
                NotifyPropertyChanged("fldBrand")
            End Set
        End Property
        '=========================
        Public Overridable Property fldSupplierPointerTable() As String
            Get
                Return pvSupplierPointerTable
            End Get
            Set(value As String)
                pvSupplierPointerTable = value
                NotifyPropertyChanged("fldSupplierPointerTable")
            End Set
        End Property
        '=========================
        Public Overridable Property fldSupplierPointerCd() As String
            Get
                Return pvSupplierPointerCd
            End Get
            Set(value As String)
                pvSupplierPointerCd = value
                NotifyPropertyChanged("fldSupplierPointerCd")
            End Set
        End Property
        '=========================
        Public Overridable Property fldSupplierPointerId() As Int64
            Get
                Return pvSupplierPointerId
            End Get
            Set(value As Int64)
                pvSupplierPointerId = value
                NotifyPropertyChanged("fldSupplierPointerId")
            End Set
        End Property
        '=========================
        Public Overridable Property fldFlagset1() As Int16
            Get
                Return pvFlagset1
            End Get
            Set(value As Int16)
                pvFlagset1 = value
                NotifyPropertyChanged("fldFlagset1")
            End Set
        End Property
        '=========================
        Public Overridable Property fldDummy18() As String
            Get
                Return pvDummy18
            End Get
            Set(value As String)
                pvDummy18 = value
                NotifyPropertyChanged("fldDummy18")
            End Set
        End Property
        '=========================
        Public Overrides Sub Clear()
            ' Resets through the setters, raising a notification for each field. Strings become
            ' String.Empty and numbers become zero.
            fldCustomerPointerTable = String.Empty
            fldCustomerPointerCd = String.Empty
            fldCustomerPointerId = 0
            fldBrand = String.Empty
            fldSupplierPointerTable = String.Empty
            fldSupplierPointerCd = String.Empty
            fldSupplierPointerId = 0
            fldFlagset1 = 0
            fldDummy18 = String.Empty
        End Sub
        '=========================
        Public Overridable Function ShallowClone() As EXT.TORDCUSUPExt
            ' MemberwiseClone copies all instance fields and keeps the runtime type. The cast
            ' throws InvalidCastException unless this object is an EXT.TORDCUSUPExt or derives
            ' from it.
            Return DirectCast(MemberwiseClone(), EXT.TORDCUSUPExt)
        End Function
        '=========================
        Public Overridable Function DeepClone() As EXT.TORDCUSUPExt
            ' Copies only the nine listed values into a new EXT.TORDCUSUPExt through its setters.
            ' The result is exactly that type even when this object is a subclass.
            Dim tExtType As New EXT.TORDCUSUPExt
            '-------------------------
            tExtType.fldCustomerPointerTable = fldCustomerPointerTable
            tExtType.fldCustomerPointerCd = fldCustomerPointerCd
            tExtType.fldCustomerPointerId = fldCustomerPointerId
            tExtType.fldBrand = fldBrand
            tExtType.fldSupplierPointerTable = fldSupplierPointerTable
            tExtType.fldSupplierPointerCd = fldSupplierPointerCd
            tExtType.fldSupplierPointerId = fldSupplierPointerId
            tExtType.fldFlagset1 = fldFlagset1
            tExtType.fldDummy18 = fldDummy18
            '-------------------------
            Return tExtType
        End Function
        '=========================
        Public Overridable Function Serialize() As String
            ' Writes the nine values in declaration order, each followed by "|@|", then trims the
            ' last separator. With all strings empty and all numbers zero, the result is
            ' "|@||@|0|@||@||@||@|0|@|0|@|".
            Dim OutputString As String = String.Empty
            '-------------------------
            OutputString &= fldCustomerPointerTable & "|@|"
            ' A Nothing string is appended as an empty piece. A value that contains "|@|" adds
            ' pieces and shifts every later field when the text is read back.
            OutputString &= fldCustomerPointerCd & "|@|"
            OutputString &= fldCustomerPointerId.ToString() & "|@|"
            OutputString &= fldBrand & "|@|"
            OutputString &= fldSupplierPointerTable & "|@|"
            OutputString &= fldSupplierPointerCd & "|@|"
            OutputString &= fldSupplierPointerId.ToString() & "|@|"
            ' The Int16 flag set is written as plain decimal text; for example, 5 becomes "5".
            OutputString &= fldFlagset1.ToString() & "|@|"
            OutputString &= fldDummy18 & "|@|"
            '-------------------------
            OutputString = OutputString.Remove(OutputString.Length - 3)
            Return OutputString
        End Function
        '=========================
        Public Overridable Function Deserialize(pString As String) As EXT.TORDCUSUPExt
            ' Split must give at least nine pieces, or the indexing below throws
            ' IndexOutOfRangeException; extra pieces are ignored.
            Dim MyStringArray As String() = Split(pString, "|@|")
            fldCustomerPointerTable = MyStringArray(0)
            fldCustomerPointerCd = MyStringArray(1)
            ' The piece is converted to Int64 implicitly; text that is not a number throws
            ' InvalidCastException.
            fldCustomerPointerId = MyStringArray(2)
            fldBrand = MyStringArray(3)
            fldSupplierPointerTable = MyStringArray(4)
            fldSupplierPointerCd = MyStringArray(5)
            fldSupplierPointerId = MyStringArray(6)
            ' Int16 accepts only -32768 to 32767, so a piece such as "40000" throws
            ' OverflowException here, after the first seven fields are already set.
            fldFlagset1 = MyStringArray(7)
            fldDummy18 = MyStringArray(8)
            ' Fills this instance in place and returns it, which requires a runtime type of
            ' EXT.TORDCUSUPExt or a subclass.
            Return DirectCast(Me, EXT.TORDCUSUPExt)
        End Function
        '=========================
        <System.Runtime.Serialization.OnDeserialized()>
        Public Sub OnDeserializedMethod(ByVal context As System.Runtime.Serialization.StreamingContext)
            ' The OnDeserialized attribute makes the runtime call this after BinaryFormatter
            ' rebuilds the object, including each item inside a rebuilt collection. The call goes
            ' through the setter, so it raises a notification.
            If fldDummy18 Is Nothing Then fldDummy18 = String.Empty
        End Sub
        '=========================
        Public Overridable Function FromByteArray(pByteArray As Byte()) As EXT.TORDCUSUPExt
            ' Builds and returns a new object from the bytes; this instance is not changed and
            ' only serves as the caller. The bytes must encode an EXT.TORDCUSUPExt or a subclass,
            ' or the cast throws InvalidCastException. Truncated or unrelated bytes make the
            ' formatter throw.
            Dim tBinaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Using tMemoryStream As New System.IO.MemoryStream(pByteArray)
                ' A stream built over an array already starts at zero; setting Position makes that
                ' starting point explicit before the read.
                tMemoryStream.Position = 0
                Return DirectCast(tBinaryFormatter.Deserialize(tMemoryStream), EXT.TORDCUSUPExt)
            End Using
        End Function
        '=========================
        Public Function ToByteArray() As Byte()
            ' Serializes this object's whole object graph except NonSerialized fields. ToArray
            ' copies the buffer before Using disposes the stream.
            Dim tBinaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Using tMemoryStream As New System.IO.MemoryStream()
                tBinaryFormatter.Serialize(tMemoryStream, Me)
                Return tMemoryStream.ToArray()
            End Using
        End Function
    End Class
    '=========================================
    <Serializable()>
    Public Class TORDCUSUPCollBase :
        Inherits ObjectModel.Collection(Of EXT.TORDCUSUPExt)
        '-------------------------------------------------------------------------------------
        ' TYPE : TORDCUSUP
        '-------------------------------------------------------------------------------------
        Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EXT.TORDCUSUPExt)
            Dim tCollExt As New EXT.TORDCUSUPCollExt
            For Each tExtType As EXT.TORDCUSUPExt In Me
                ' The copy shares the element references with this collection; only membership is
                ' independent.
                tCollExt.Add(tExtType)
            Next
            Return tCollExt
        End Function
        '=========================
        Public Overridable Function DeepClone() As ObjectModel.Collection(Of EXT.TORDCUSUPExt)
            Dim tCollExt As New EXT.TORDCUSUPCollExt
            Dim tExtType As EXT.TORDCUSUPExt
            '-------------------------
            For Each tExtType In Me
                Dim tElement As New EXT.TORDCUSUPExt
                ' Each element is copied with its own DeepClone, in the same order, so the result
                ' shares no element with this collection.
                tElement = tExtType.DeepClone()
                tCollExt.Add(tElement)
            Next
            '-------------------------
            Return tCollExt
        End Function
        '=========================
        Public Overridable Function Serialize() As String
            Dim tReturnString As String = String.Empty
            Dim tTotalString As String = String.Empty
            '-------------------------
            Dim tExtType As EXT.TORDCUSUPExt
            For Each tExtType In Me
                tReturnString = tExtType.Serialize()
                ' Records are joined with "|#|", so each record's "|@|" fields stay inside one
                ' piece when the collection text is split.
                tTotalString &= tReturnString & "|#|"
            Next
            '-------------------------
            If tTotalString.Length > 3 Then tTotalString = tTotalString.Remove(tTotalString.Length - 3)
            '-------------------------
            Return tTotalString
        End Function
        '=========================
        Public Overridable Function Deserialize(pString As String) As EXT.TORDCUSUPCollExt
            ' Nothing or empty text adds nothing, matching the empty output Serialize gives for an
            ' empty collection. Otherwise records are appended without clearing existing items.
            If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TORDCUSUPCollExt)
            Dim MyStringArray As String() = Split(pString, "|#|")
            Dim tTORDCUSUPExt As EXT.TORDCUSUPExt
            '-------------------------
            For Each OneString As String In MyStringArray
                tTORDCUSUPExt = New EXT.TORDCUSUPExt
                tTORDCUSUPExt.Deserialize(OneString)
                ' A record that fails to parse throws before it is added, while the earlier
                ' records remain in the collection.
                Me.Add(tTORDCUSUPExt)
            Next
            '-------------------------
            Return DirectCast(Me, EXT.TORDCUSUPCollExt)
        End Function

        '=========================
        Public Overridable Function FromByteArray(pByteArray As Byte()) As EXT.TORDCUSUPCollExt
            ' Returns a new collection built from the bytes and leaves this one untouched. Each
            ' rebuilt item runs its own OnDeserializedMethod, so fldDummy18 comes back as an empty
            ' string. The bytes must encode an EXT.TORDCUSUPCollExt or a subclass, or the cast
            ' throws InvalidCastException.
            Dim tBinaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Using tMemoryStream As New System.IO.MemoryStream(pByteArray)
                tMemoryStream.Position = 0
                Return DirectCast(tBinaryFormatter.Deserialize(tMemoryStream), EXT.TORDCUSUPCollExt)
            End Using
        End Function
        '=========================
        Public Overridable Function ToByteArray() As Byte()
            Dim tBinaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Using tMemoryStream As New System.IO.MemoryStream()
                ' The collection is serialized together with its items, and each item omits its
                ' NonSerialized field.
                tBinaryFormatter.Serialize(tMemoryStream, Me)
                Return tMemoryStream.ToArray()
            End Using
        End Function
    End Class
    '=========================================
    <Serializable()>
    Public Class TORDCUSUPCollObsBase :
        Inherits ObjectModel.ObservableCollection(Of EXT.TORDCUSUPExt)
        '-------------------------------------------------------------------------------------
        ' TYPE : TORDCUSUP
        '-------------------------------------------------------------------------------------
        Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TORDCUSUPExt)
            Dim tCollExt As New EXT.TORDCUSUPCollObsExt
            For Each tExtType As EXT.TORDCUSUPExt In Me
                ' Shares element references with this collection; only the ObservableCollection
                ' wrapper is new.
                tCollExt.Add(tExtType)
            Next
            Return tCollExt
        End Function
        '=========================
        Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TORDCUSUPExt)
            Dim tCollExt As New EXT.TORDCUSUPCollObsExt
            Dim tExtType As EXT.TORDCUSUPExt
            '-------------------------
            For Each tExtType In Me
                Dim tElement As New EXT.TORDCUSUPExt
                tElement = tExtType.DeepClone()
                ' Each element is copied with its own DeepClone, so edits to the clone never reach
                ' this collection.
                tCollExt.Add(tElement)
            Next
            '-------------------------
            Return tCollExt
        End Function
        '=========================
        Public Overridable Function Serialize() As String
            Dim tReturnString As String = String.Empty
            Dim tTotalString As String = String.Empty
            '-------------------------
            Dim tExtType As EXT.TORDCUSUPExt
            For Each tExtType In Me
                tReturnString = tExtType.Serialize()
                ' Uses the same "|#|" record format as TORDCUSUPCollBase, so the text can be read
                ' by either collection's Deserialize.
                tTotalString &= tReturnString & "|#|"
            Next
            '-------------------------
            If tTotalString.Length > 3 Then tTotalString = tTotalString.Remove(tTotalString.Length - 3)
            '-------------------------
            Return tTotalString
        End Function
        '=========================
        Public Overridable Function Deserialize(pString As String) As EXT.TORDCUSUPCollObsExt
            ' Nothing or empty text returns this collection unchanged; otherwise records are
            ' appended to the current items.
            If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TORDCUSUPCollObsExt)
            Dim MyStringArray As String() = Split(pString, "|#|")
            Dim tTORDCUSUPExt As EXT.TORDCUSUPExt
            '-------------------------
            For Each OneString As String In MyStringArray
                tTORDCUSUPExt = New EXT.TORDCUSUPExt
                tTORDCUSUPExt.Deserialize(OneString)
                ' Each Add raises a CollectionChanged event, one per record read.
                Me.Add(tTORDCUSUPExt)
            Next
            '-------------------------
            Return DirectCast(Me, EXT.TORDCUSUPCollObsExt)
        End Function
        '=========================
        Public Overridable Function FromByteArray(pByteArray As Byte()) As EXT.TORDCUSUPCollObsExt
            ' The bytes must encode an EXT.TORDCUSUPCollObsExt; bytes written by the plain
            ' collection variant fail this cast with InvalidCastException. The result is a new
            ' collection, and this one is not changed.
            Dim tBinaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Using tMemoryStream As New System.IO.MemoryStream(pByteArray)
                tMemoryStream.Position = 0
                Return DirectCast(tBinaryFormatter.Deserialize(tMemoryStream), EXT.TORDCUSUPCollObsExt)
            End Using
        End Function
        '=========================
        Public Overridable Function ToByteArray() As Byte()
            Dim tBinaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Using tMemoryStream As New System.IO.MemoryStream()
                tBinaryFormatter.Serialize(tMemoryStream, Me)
                ' ToArray copies the serialized bytes before the stream is disposed at the end of
                ' Using.
                Return tMemoryStream.ToArray()
            End Using
        End Function
    End Class
End Namespace
