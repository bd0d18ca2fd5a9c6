Namespace BASE

    ''' <summary>
    ''' Serializable so BinaryFormatter can write it through ToByteArray; every property stores its
    ''' value first and then calls NotifyPropertyChanged, so listeners see the new value. Serialize
    ''' and Deserialize provide a second, text-based form built with the "|@|" separator.
    ''' </summary>
    <Serializable()> _
    Public Class TINVPRLSTBase
        Inherits WellaVan.GLBTypeBase

        Private pvBrand As String
        Private pvTBL_INVPRGRP00_ID As Int64
        Private pvVersion As Int64
        Private pvDateTimeReg As DateTime
        Private pvPassword As String
        Private pvCategoryId As Int64
        Private pvCustomerId As Int64

        ''' <summary>
        ''' BinaryFormatter skips this field, so after a binary round trip it comes back as Nothing
        ''' until OnDeserializedMethod sets it to an empty string; the text form produced by
        ''' Serialize still carries it.
        ''' </summary>
        <NonSerialized()>
        Private pvDummy_34 As String

        ''' <summary>
        ''' The setter does not compare with the old value, so every assignment raises a change
        ''' notification, including assignments of the same value and those made by Clear, DeepClone
        ''' and Deserialize.
        ''' </summary>
        Public Overridable Property fldBrand() As String
            Get
                Return pvBrand
            End Get
            Set(ByVal value As String)
                pvBrand = value
                Me.NotifyPropertyChanged("fldBrand")
            End Set
        End Property

        Public Overridable Property fldTBL_INVPRGRP00_ID() As Int64
            Get
                Return pvTBL_INVPRGRP00_ID
            End Get
            Set(ByVal value As Int64)
                pvTBL_INVPRGRP00_ID = value
                Me.NotifyPropertyChanged("fldTBL_INVPRGRP00_ID")
            End Set
        End Property

        Public Overridable Property fldVersion() As Int64
            Get
                Return pvVersion
            End Get
            Set(ByVal value As Int64)
                pvVersion = value
                Me.NotifyPropertyChanged("fldVersion")
            End Set
        End Property

        Public Overridable Property fldDateTimeReg() As DateTime
            Get
                Return pvDateTimeReg
            End Get
            Set(ByVal value As DateTime)
                pvDateTimeReg = value
                Me.NotifyPropertyChanged("fldDateTimeReg")
            End Set
        End Property

        Public Overridable Property fldPassword() As String
            Get
                Return pvPassword
            End Get
            Set(ByVal value As String)
                pvPassword = value
                Me.NotifyPropertyChanged("fldPassword")
            End Set
        End Property

        Public Overridable Property fldCategoryId() As Int64
            Get
                Return pvCategoryId
            End Get
            Set(ByVal value As Int64)
                pvCategoryId = value
                Me.NotifyPropertyChanged("fldCategoryId")
            End Set
        End Property

        Public Overridable Property fldCustomerId() As Int64
            Get
                Return pvCustomerId
            End Get
            Set(ByVal value As Int64)
                pvCustomerId = value
                Me.NotifyPropertyChanged("fldCustomerId")
            End Set
        End Property

        Public Overridable Property fldDummy_34() As String
            Get
                Return pvDummy_34
            End Get
            Set(ByVal value As String)
                pvDummy_34 = value
                Me.NotifyPropertyChanged("fldDummy_34")
            End Set
        End Property

        ''' <summary>
        ''' Resets all eight properties through their setters, so eight change notifications fire;
        ''' strings become empty rather than Nothing, numbers become 0 and the date becomes
        ''' DateTime.MinValue.
        ''' </summary>
        Public Overrides Sub Clear()

            fldBrand = String.Empty
            fldTBL_INVPRGRP00_ID = 0
            fldVersion = 0
            fldDateTimeReg = DateTime.MinValue
            fldPassword = String.Empty
            fldCategoryId = 0
            fldCustomerId = 0

            fldDummy_34 = String.Empty

        End Sub
        ''' <summary>
        ''' MemberwiseClone copies every field of the runtime object; the DirectCast succeeds only
        ''' when this instance really is an EXT.TINVPRLSTExt or derives from it, and otherwise
        ''' throws InvalidCastException.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TINVPRLSTExt
            ShallowClone = DirectCast(Me.MemberwiseClone(), EXT.TINVPRLSTExt)
        End Function

        ''' <summary>
        ''' Builds a new EXT.TINVPRLSTExt and copies each property through its setter, so the copy
        ''' raises its own notifications; strings are immutable, so sharing their references cannot
        ''' link the two objects.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TINVPRLSTExt

            Dim destination As New EXT.TINVPRLSTExt

            destination.fldBrand = fldBrand
            destination.fldTBL_INVPRGRP00_ID = fldTBL_INVPRGRP00_ID
            destination.fldVersion = fldVersion
            destination.fldDateTimeReg = fldDateTimeReg
            destination.fldPassword = fldPassword
            destination.fldCategoryId = fldCategoryId
            destination.fldCustomerId = fldCustomerId


            destination.fldDummy_34 = fldDummy_34

            Return destination

        End Function
        ''' <summary>
        ''' Joins the eight values in a fixed order, each followed by "|@|", which Deserialize
        ''' relies on; for example Brand "A", ids 5, 1, 2, 3, password "p" and an empty dummy give
        ''' "A|@|5|@|1|@|&lt;date&gt;|@|p|@|2|@|3|@|" after the trim.
        ''' </summary>
        Public Overridable Function Serialize() As String

            Serialize = String.Empty

            Serialize &= fldBrand & "|@|"
            Serialize &= fldTBL_INVPRGRP00_ID.ToString & "|@|"
            Serialize &= fldVersion.ToString & "|@|"
            ' The date is written with DateTime.ToString and no format, so the text follows the
            ' current culture; Deserialize reads it back with an implicit conversion.
            Serialize &= fldDateTimeReg.ToString & "|@|"
            Serialize &= fldPassword & "|@|"
            Serialize &= fldCategoryId.ToString & "|@|"
            Serialize &= fldCustomerId.ToString & "|@|"


            Serialize &= fldDummy_34 & "|@|"

            ' Drops only the last "|@|"; an empty trailing field still leaves the separator before
            ' it, so Split later yields eight parts.
            Serialize = Serialize.Remove(Serialize.Length - 3)

        End Function

        ''' <summary>
        ''' Expects at least eight "|@|"-separated parts in the Serialize order; fewer parts throw
        ''' IndexOutOfRangeException, and a value that itself contains "|@|" shifts every following
        ''' field. It fills this instance and returns Me.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TINVPRLSTExt

            Dim s() As String = Split(pString, "|@|")

            fldBrand = s(0)
            ' Relies on implicit String-to-Int64 conversion, so a non-numeric or empty part throws
            ' InvalidCastException and leaves the properties set so far already changed.
            fldTBL_INVPRGRP00_ID = s(1)
            fldVersion = s(2)
            fldDateTimeReg = s(3)
            fldPassword = s(4)
            fldCategoryId = s(5)
            fldCustomerId = s(6)

            fldDummy_34 = s(7)
            Return Me
        End Function
        ''' <summary>
        ''' Runs after BinaryFormatter has rebuilt the object and restores the skipped field to an
        ''' empty string, so it matches the value Clear would give.
        ''' </summary>
        <System.Runtime.Serialization.OnDeserialized()> _
        Public Overloads Sub OnDeserializedMethod(ByVal context As System.Runtime.Serialization.StreamingContext)

            If fldDummy_34 Is Nothing Then fldDummy_34 = String.Empty

        End Sub
        ''' <summary>
        ''' Does not touch Me; it returns the separate object that the stream rebuilds, and the cast
        ''' fails if the bytes hold a different type.
        ''' </summary>
        Public Overridable Function FromByteArray(ByVal pByteArray As Byte()) As EXT.TINVPRLSTExt
            Dim binaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Dim temp As EXT.TINVPRLSTExt
            Using ms As New System.IO.MemoryStream(pByteArray)
                ms.Position = 0
                temp = DirectCast(binaryFormatter.Deserialize(ms), EXT.TINVPRLSTExt)
            End Using
            Return temp
        End Function

        ''' <summary>
        ''' Produces the bytes FromByteArray expects; the NonSerialized field is not included.
        ''' </summary>
        Public Function ToByteArray() As Byte()
            Dim Result() As Byte
            Dim binaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Using ms As New System.IO.MemoryStream()
                binaryFormatter.Serialize(ms, Me)
                Result = ms.ToArray
            End Using
            Return Result
        End Function

    End Class

    ''' <summary>
    ''' A plain Collection of items whose text form joins item strings with "|#|", a separator
    ''' distinct from the "|@|" used inside each item.
    ''' </summary>
    <Serializable()> _
    Public Class TINVPRLSTCollBase
        Inherits System.Collections.ObjectModel.Collection(Of EXT.TINVPRLSTExt)


        ''' <summary>
        ''' The new collection holds the same item references, so changing an item through either
        ''' collection changes it in both.
        ''' </summary>
        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of EXT.TINVPRLSTExt)
            Dim destination As New EXT.TINVPRLSTCollExt
            For Each i As EXT.TINVPRLSTExt In Me
                destination.Add(i)
            Next
            ShallowClone = destination
        End Function

        ''' <summary>
        ''' Each item is copied with its own DeepClone, so the items in the result are independent
        ''' of this collection.
        ''' </summary>
        Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of EXT.TINVPRLSTExt)

            Dim destination As New EXT.TINVPRLSTCollExt
            Dim iEXT As EXT.TINVPRLSTExt
            Dim i As EXT.TINVPRLSTExt
            For Each i In Me
                iEXT = New EXT.TINVPRLSTExt
                iEXT = i.DeepClone
                destination.Add(iEXT)
            Next

            DeepClone = destination

        End Function

        ''' <summary>
        ''' Two items serializing to "X" and "Y" give "X|#|Y|#|", trimmed to "X|#|Y"; an empty
        ''' collection gives an empty string.
        ''' </summary>
        Public Overridable Function Serialize() As String

            Dim temp As String = String.Empty
            Serialize = String.Empty

            For Each i As EXT.TINVPRLSTExt In Me
                temp = i.Serialize
                Serialize &= temp & "|#|"
            Next

            ' The guard keeps Remove from getting a negative length when the loop added nothing.
            If Serialize.Length > 3 Then
                Serialize = Serialize.Remove(Serialize.Length - 3)
            End If

        End Function

        ''' <summary>
        ''' Adds to the current contents without clearing them; null or empty input returns Me
        ''' unchanged, and each "|#|" part must be in the form TINVPRLSTBase.Deserialize accepts.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TINVPRLSTCollExt

            If String.IsNullOrEmpty(pString) Then Return Me
            Dim s() As String = Split(pString, "|#|")
            Dim iLyObj As EXT.TINVPRLSTExt

            For Each ss As String In s

                iLyObj = New EXT.TINVPRLSTExt
                iLyObj.Deserialize(ss)
                Me.Add(iLyObj)

            Next

            Return Me

        End Function

        Public Overridable Function FromByteArray(ByVal pByteArray As Byte()) As EXT.TINVPRLSTCollExt
            Dim binaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Dim temp As EXT.TINVPRLSTCollExt
            Using ms As New System.IO.MemoryStream(pByteArray)
                ms.Position = 0
                temp = DirectCast(binaryFormatter.Deserialize(ms), EXT.TINVPRLSTCollExt)
            End Using
            Return temp
        End Function

        Public Overridable Function ToByteArray() As Byte()
            Dim Result() As Byte
            Dim binaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Using ms As New System.IO.MemoryStream()
                binaryFormatter.Serialize(ms, Me)
                Result = ms.ToArray
            End Using
            Return Result
        End Function

    End Class

    ''' <summary>
    ''' Same behaviour as the plain collection, but each Add raises CollectionChanged, so
    ''' ShallowClone, DeepClone and Deserialize fire one event per item.
    ''' </summary>
    <Serializable()> _
    Public Class TINVPRLSTCollObsBase
        Inherits System.Collections.ObjectModel.ObservableCollection(Of EXT.TINVPRLSTExt)

        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of EXT.TINVPRLSTExt)
            Dim destination As New EXT.TINVPRLSTCollObsExt
            For Each i As EXT.TINVPRLSTExt In Me
                destination.Add(i)
            Next
            ShallowClone = destination
        End Function

        Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of EXT.TINVPRLSTExt)
            Dim destination As New EXT.TINVPRLSTCollObsExt
            Dim iEXT As EXT.TINVPRLSTExt
            For Each i As EXT.TINVPRLSTExt In Me
                iEXT = New EXT.TINVPRLSTExt
                iEXT = i.DeepClone
                destination.Add(iEXT)
            Next

            DeepClone = destination
        End Function

        Public Overridable Function Serialize() As String

            Dim ii As String = String.Empty
            Serialize = String.Empty

            For Each i As EXT.TINVPRLSTExt In Me
                ii = i.Serialize
                Serialize &= ii & "|#|"
            Next

            If Serialize.Length > 3 Then
                Serialize = Serialize.Remove(Serialize.Length - 3)
            End If

        End Function

        ''' <summary>
        ''' Appends one new item per "|#|" part, raising a CollectionChanged event for each one;
        ''' null or empty input leaves the collection unchanged.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TINVPRLSTCollObsExt

            If String.IsNullOrEmpty(pString) Then Return Me
            Dim s() As String = Split(pString, "|#|")
            Dim iLyObj As EXT.TINVPRLSTExt

            For Each ss As String In s

                iLyObj = New EXT.TINVPRLSTExt
                iLyObj.Deserialize(ss)
                Me.Add(iLyObj)

            Next

            Return Me

        End Function

        ''' <summary>
        ''' Returns the collection rebuilt from the bytes, not Me; its items come back with the
        ''' skipped field reset by their OnDeserializedMethod.
        ''' </summary>
        Public Overridable Function FromByteArray(ByVal pByteArray As Byte()) As EXT.TINVPRLSTCollObsExt
            Dim binaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Dim temp As EXT.TINVPRLSTCollObsExt
            Using ms As New System.IO.MemoryStream(pByteArray)
                ms.Position = 0
                temp = DirectCast(binaryFormatter.Deserialize(ms), EXT.TINVPRLSTCollObsExt)
            End Using
            Return temp
        End Function

        Public Overridable Function ToByteArray() As Byte()
            Dim Result() As Byte
            Dim binaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Using ms As New System.IO.MemoryStream()
                binaryFormatter.Serialize(ms, Me)
                Result = ms.ToArray
            End Using
            Return Result
        End Function

    End Class

End Namespace
