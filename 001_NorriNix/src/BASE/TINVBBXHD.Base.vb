' Holds one record with a Long id and three strings, and converts it to and from a "|@|"-joined
' text, a STRUCT type and late-bound objects. Two lists, one plain and one observable, clone
' EXT.TINVBBXHDExt items and join their texts with "|#|". The record's Serialize and Deserialize
' share one field order, with fldId first. This order is not the one used by the other record
' types, so texts of different types cannot be read in place of each other.
Namespace BASE
    <Serializable()>
    Public Class TINVBBXHDBase
        Inherits WellaVan.GLBTypeBase

        'Dim var
        Private pvId As Long
        Private pvDescription As String
        Private pvEndpoint As String
        Private pvDummy_50 As String

        'Property
        Public Overridable Property fldId() As Long
            Get
                Return pvId
            End Get
            Set(ByVal Value As Long)
                pvId = Value
                ' Every set calls NotifyPropertyChanged, even with an unchanged value. The string
                ' must be kept equal to the property name by hand.
                NotifyPropertyChanged("fldId")
            End Set
        End Property
        Public Overridable Property fldDescription() As String
            Get
                Return pvDescription
            End Get
            Set(ByVal Value As String)
                pvDescription = Value
                NotifyPropertyChanged("fldDescription")
            End Set
        End Property
        Public Overridable Property fldEndpoint() As String
            Get
                Return pvEndpoint
            End Get
            Set(ByVal Value As String)
                pvEndpoint = Value
                NotifyPropertyChanged("fldEndpoint")
            End Set
        End Property
        Public Overridable Property fldDummy_50() As String
            Get
                Return pvDummy_50
            End Get
            Set(ByVal Value As String)
                pvDummy_50 = Value
                NotifyPropertyChanged("fldDummy_50")
            End Set
        End Property
        ''' <summary>
        ''' Strings are reset to empty, not Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            fldId = 0
            fldDescription = String.Empty
            fldEndpoint = String.Empty
            fldDummy_50 = String.Empty
        End Sub

        Public Overridable Function ShallowClone() As EXT.TINVBBXHDExt
            ' The new object keeps this instance's runtime type. DirectCast throws
            ' InvalidCastException unless that type is EXT.TINVBBXHDExt or derives from it, and no
            ' notifications are raised.
            Return DirectCast(Me.MemberwiseClone(), EXT.TINVBBXHDExt)
        End Function
        Public Overridable Function DeepClone() As EXT.TINVBBXHDExt
            ' Fills a new EXT.TINVBBXHDExt field by field through its setters, so the copy raises
            ' four notifications and never shares state with this object.
            Dim mydata As New EXT.TINVBBXHDExt()

            'Load Data
            mydata.fldId = fldId

            mydata.fldDescription = fldDescription

            mydata.fldEndpoint = fldEndpoint

            mydata.fldDummy_50 = fldDummy_50

            Return mydata
        End Function

        Public Overridable Function Serialize() As String
            ' Worked example: fldId 7, fldDescription "X", fldEndpoint "Y" and an empty
            ' fldDummy_50 build "7|@|X|@|Y|@||@|", and cutting three characters leaves
            ' "7|@|X|@|Y|@|". A fldDescription or fldEndpoint containing "|@|" would split into
            ' extra parts when read back.
            Serialize = String.Empty

            'Load Data
            Serialize &= fldId.ToString() & "|@|"

            Serialize &= fldDescription & "|@|"

            Serialize &= fldEndpoint & "|@|"

            Serialize &= fldDummy_50 & "|@|"

            ' Four separators were just appended, so the text is always at least 12 characters
            ' long and this cut never fails.
            Serialize = Serialize.Remove(Serialize.Length - 3)
        End Function
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TINVBBXHDExt
            ' Fills this instance and returns Me, which must be an EXT.TINVBBXHDExt at run time.
            Dim myarray As String() = Split(pString, "|@|")

            'Load Data
            fldId = CLng(myarray(0))

            fldDescription = myarray(1)

            fldEndpoint = myarray(2)

            fldDummy_50 = myarray(3)

            Return Me
        End Function

        'Fill Structure Object
        Public Function FillStruct() As STRUCT.TINVBBXHDStruct
            ' Copies the four fields into a new STRUCT.TINVBBXHDStruct with matching member names.
            Dim o As New STRUCT.TINVBBXHDStruct
            With o

                'Load Data
                .fldId = fldId

                .fldDescription = fldDescription

                .fldEndpoint = fldEndpoint

                .fldDummy_50 = fldDummy_50

            End With
            Return o
        End Function

        'Fill Type
        Public Sub FillType(ByVal pTINVBBXHDStruct As STRUCT.TINVBBXHDStruct)
            ' Values go through the setters, so each field raises its notification even if it
            ' already held that value.
            With pTINVBBXHDStruct

                'Load Data
                fldId = .fldId

                fldDescription = .fldDescription

                fldEndpoint = .fldEndpoint

                fldDummy_50 = .fldDummy_50

            End With
        End Sub

        'Fill Structure Object Thrift
        Public Sub FillStructThrift(ByRef pTINVBBXHDStruct As Object)

            'Load Data
            pTINVBBXHDStruct.fldId = fldId

            ' Late bound through Object: the target needs writable members named as here. Without
            ' them the call throws at run time, after fldId has already been written.
            pTINVBBXHDStruct.fldDescription = fldDescription

            pTINVBBXHDStruct.fldEndpoint = fldEndpoint

            pTINVBBXHDStruct.fldDummy_50 = fldDummy_50

        End Sub

        'Fill Type Thrift
        Public Sub FillTypeThrift(ByVal pTINVBBXHDStruct As Object)
            'Load Data
            fldId = pTINVBBXHDStruct.fldId

            ' Each value is read by name at run time and converted on assignment. A failure
            ' partway leaves fldId and any earlier fields already changed.
            fldDescription = pTINVBBXHDStruct.fldDescription

            fldEndpoint = pTINVBBXHDStruct.fldEndpoint

            fldDummy_50 = pTINVBBXHDStruct.fldDummy_50

        End Sub

    End Class

    ''' <summary>
    ''' A plain list of EXT.TINVBBXHDExt records; TINVBBXHDCollObsBase repeats this logic over an
    ''' observable list.
    ''' </summary>
    <Serializable()>
    Public Class TINVBBXHDCollBase
        Inherits System.Collections.ObjectModel.Collection(Of EXT.TINVBBXHDExt)

        ''' <summary>
        ''' The clone is a new list holding the same items, so adding or removing through one does
        ''' not change the other.
        ''' </summary>
        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of EXT.TINVBBXHDExt)
            Dim mydata As New EXT.TINVBBXHDCollExt()
            For Each rec As EXT.TINVBBXHDExt In Me
                mydata.Add(rec)
            Next
            Return mydata
        End Function
        Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of EXT.TINVBBXHDExt)
            ' Every item gets its own DeepClone, so the two lists share no records. An item that
            ' is Nothing throws NullReferenceException.
            Dim mydata As New EXT.TINVBBXHDCollExt()
            Dim myrecord As EXT.TINVBBXHDExt

            For Each rec As EXT.TINVBBXHDExt In Me

                myrecord = New EXT.TINVBBXHDExt()
                myrecord = rec.DeepClone()

                mydata.Add(myrecord)
            Next

            Return mydata
        End Function
        Public Function Serialize() As String
            Serialize = String.Empty
            Dim buffer As String = String.Empty

            For Each rec As EXT.TINVBBXHDExt In Me
                buffer = rec.Serialize()
                ' Two records with texts "a" and "b" produce "a|#|b|#|", and the cut below leaves
                ' "a|#|b".
                Serialize &= buffer & "|#|"
            Next

            ' The Length check leaves an empty list as an empty string, where Remove with start -3
            ' would throw.
            If Serialize.Length > 3 Then Serialize = Serialize.Remove(Serialize.Length - 3)
        End Function
        ''' <summary>
        ''' Adds to the existing items. An empty string, the text of an empty collection, adds no
        ''' records.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TINVBBXHDCollExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim myarray As String() = Split(pString, "|#|")

            Dim buffer As EXT.TINVBBXHDExt
            ' Each part becomes a new record. A part that fails to parse stops the loop with the
            ' earlier records already added.
            For Each pstr As String In myarray
                buffer = New EXT.TINVBBXHDExt()
                buffer.Deserialize(pstr)
                Add(buffer)
            Next

            Return Me
        End Function
    End Class
    ''' <summary>
    ''' Same logic as TINVBBXHDCollBase, with each Add raising CollectionChanged.
    ''' </summary>
    <Serializable()>
    Public Class TINVBBXHDCollObsBase
        Inherits ObjectModel.ObservableCollection(Of EXT.TINVBBXHDExt)

        ''' <summary>
        ''' A new list with the same items, in the same way as the plain collection clone.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TINVBBXHDExt)
            Dim mydata As New EXT.TINVBBXHDCollObsExt()
            For Each rec As EXT.TINVBBXHDExt In Me
                mydata.Add(rec)
            Next
            Return mydata
        End Function
        Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TINVBBXHDExt)
            Dim mydata As New EXT.TINVBBXHDCollObsExt()
            Dim myrecord As EXT.TINVBBXHDExt

            For Each rec As EXT.TINVBBXHDExt In Me

                myrecord = New EXT.TINVBBXHDExt()
                myrecord = rec.DeepClone()

                mydata.Add(myrecord)
            Next

            Return mydata
        End Function
        Public Function Serialize() As String
            ' The output is the same as the plain list's: record texts joined by "|#|", or empty
            ' text for no items.
            Serialize = String.Empty
            Dim buffer As String = String.Empty

            For Each rec As EXT.TINVBBXHDExt In Me
                buffer = rec.Serialize()
                Serialize &= buffer & "|#|"
            Next

            If Serialize.Length > 3 Then Serialize = Serialize.Remove(Serialize.Length - 3)
        End Function
        Public Function Deserialize(ByVal pString As String) As EXT.TINVBBXHDCollObsExt
            ' An empty string adds nothing. Otherwise each record is added separately, so
            ' listeners see one CollectionChanged event per record.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim myarray As String() = Split(pString, "|#|")

            Dim buffer As EXT.TINVBBXHDExt
            For Each pstr As String In myarray
                buffer = New EXT.TINVBBXHDExt()
                buffer.Deserialize(pstr)
                Add(buffer)
            Next

            Return Me
        End Function
    End Class

End Namespace
