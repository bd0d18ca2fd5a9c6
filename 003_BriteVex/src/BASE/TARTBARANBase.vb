' Defines a record of four text fields and a plain and an observable list of that record, each
' able to copy itself and to turn itself into delimited text and back. Every property setter
' stores its value and then calls NotifyPropertyChanged from WellaVan.GLBTypeBase with the
' property's own name. An item is written as its fields in fixed order joined by "|@|". A list is
' written as its items' texts joined by "|#|", so the list reader splits on "|#|" first and hands
' each part to the item reader, which splits on "|@|" and assigns by position.
Namespace BASE
<System.Serializable()> _
Public Class TARTBARANBase
    Inherits WellaVan.GLBTypeBase

#Region " ** TARTBARAN Public Properties ** "

    Private pvARTARTIC_Name As String
    ''' <summary>
    ''' The setter stores before it notifies, so a handler that reads the property during the
    ''' notification sees the new value; every property in this file keeps that order.
    ''' </summary>
    Public Overridable Property fldARTARTIC_Name() As String
        Get
            Return pvARTARTIC_Name
        End Get
        Set(ByVal Value As String)
            pvARTARTIC_Name = Value
            NotifyPropertyChanged("fldARTARTIC_Name")
        End Set
    End Property

    Private pvBarcode As String
    Public Overridable Property fldBarcode() As String
        Get
            Return pvBarcode
        End Get
        Set(ByVal Value As String)
            pvBarcode = Value
            NotifyPropertyChanged("fldBarcode")
        End Set
    End Property

    Private pvAscii As String
    Public Overridable Property fldAscii() As String
        Get
            Return pvAscii
        End Get
        Set(ByVal Value As String)
            pvAscii = Value
            NotifyPropertyChanged("fldAscii")
        End Set
    End Property

    Private pvDummy_100 As String
    Public Overridable Property fldDummy_100() As String
        Get
            Return pvDummy_100
        End Get
        Set(ByVal Value As String)
            pvDummy_100 = Value
            NotifyPropertyChanged("fldDummy_100")
        End Set
    End Property


#End Region

#Region " ** TARTBARAN Public Methods ** "

    ''' <summary>
    ''' Each field goes through its setter, so one notification is raised per field. Fields become
    ''' String.Empty rather than Nothing, so after Clear, Serialize gives "|@||@||@|".
    ''' </summary>
    Public Overrides Sub Clear()
        fldARTARTIC_Name = String.Empty
        fldBarcode = String.Empty
        fldAscii = String.Empty
        fldDummy_100 = String.Empty
    End Sub

    ''' <summary>
    ''' MemberwiseClone returns Object, and the implicit conversion to TARTBARANExt succeeds only
    ''' when this instance is a TARTBARANExt or derives from it; otherwise an InvalidCastException
    ''' is thrown. All instance fields are copied, and since strings are immutable, later
    ''' assignments on either object do not show in the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As BriteVex.EXT.TARTBARANExt
        Return Me.MemberwiseClone
    End Function

    ''' <summary>
    ''' Builds a new TARTBARANExt through its parameterless constructor and copies only these four
    ''' fields through the setters, so the copy raises its own notifications and no other state of
    ''' this instance is carried over.
    ''' </summary>
    Public Overridable Function DeepClone() As BriteVex.EXT.TARTBARANExt

        Dim lvTARTBARAN As New BriteVex.EXT.TARTBARANExt()
        lvTARTBARAN.fldARTARTIC_Name = fldARTARTIC_Name
        lvTARTBARAN.fldBarcode = fldBarcode
        lvTARTBARAN.fldAscii = fldAscii
        lvTARTBARAN.fldDummy_100 = fldDummy_100
        Return lvTARTBARAN

    End Function

    ''' <summary>
    ''' Joins the fields with "|@|" and cuts the trailing delimiter. For example "A", "123", "x", ""
    ''' gives "A|@|123|@|x|@|". A field that is Nothing is written as empty text. A value that
    ''' contains "|@|" or "|#|" shifts the fields when the text is read back.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim lvString As String = String.Empty
        lvString &= fldARTARTIC_Name & "|@|"
        lvString &= fldBarcode & "|@|"
        lvString &= fldAscii & "|@|"
        lvString &= fldDummy_100 & "|@|"
        ' Every field is followed by a delimiter, so the text is always at least nine characters
        ' long and ends in "|@|"; cutting the last three characters therefore cannot fail.
        lvString = lvString.Remove(lvString.Length - 3)

        Return lvString

    End Function

    ''' <summary>
    ''' Assignment is by position, so the text must split into at least four parts. Fewer parts
    ''' throw an IndexOutOfRangeException after the earlier fields are already set, and an empty or
    ''' Nothing string gives Split a single empty part, so it fails the same way. Parts past the
    ''' fourth are ignored. A field written from Nothing reads back as String.Empty.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTBARANExt

        Dim lvValues() As String

        lvValues = Split(pString, "|@|")

        fldARTARTIC_Name = lvValues(0)
        fldBarcode = lvValues(1)
        fldAscii = lvValues(2)
        fldDummy_100 = lvValues(3)

        ' The fields are changed in place on this object. Returning Me converts it to
        ' TARTBARANExt, which works only when it is one.
        Return Me

    End Function

    ''' <summary>
    ''' Copies the four current values into a new TARTBARANStruct; later assignments to this
    ''' object's properties do not change it.
    ''' </summary>
    Public Function FillStruct() As BriteVex.STRUCT.TARTBARANStruct
        Dim lvTARTBARANStruct As New BriteVex.STRUCT.TARTBARANStruct
        lvTARTBARANStruct.fldARTARTIC_Name = fldARTARTIC_Name
        lvTARTBARANStruct.fldBarcode = fldBarcode
        lvTARTBARANStruct.fldAscii = fldAscii
        lvTARTBARANStruct.fldDummy_100 = fldDummy_100
        Return lvTARTBARANStruct
    End Function

    ''' <summary>
    ''' Overwrites all four fields from the argument through the setters, raising one notification
    ''' per field.
    ''' </summary>
    Public Sub FillType(ByVal pTARTBARANStruct As BriteVex.STRUCT.TARTBARANStruct)
        fldARTARTIC_Name = pTARTBARANStruct.fldARTARTIC_Name
        fldBarcode = pTARTBARANStruct.fldBarcode
        fldAscii = pTARTBARANStruct.fldAscii
        fldDummy_100 = pTARTBARANStruct.fldDummy_100
    End Sub

    ''' <summary>
    ''' The access is late bound: the target must expose members named exactly like these four, or a
    ''' MissingMemberException is thrown at run time. Values are converted to the target members'
    ''' types at that point. Members are set in order, so a failure leaves the earlier ones already
    ''' set.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTARTBARANStruct As Object)
        pTARTBARANStruct.fldARTARTIC_Name = fldARTARTIC_Name
        pTARTBARANStruct.fldBarcode = fldBarcode
        pTARTBARANStruct.fldAscii = fldAscii
        pTARTBARANStruct.fldDummy_100 = fldDummy_100
    End Sub

    ''' <summary>
    ''' Each value read late bound from the argument is converted to String on assignment, so the
    ''' source members may hold any type that converts to String.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTARTBARANStruct As Object)
        fldARTARTIC_Name = pTARTBARANStruct.fldARTARTIC_Name
        fldBarcode = pTARTBARANStruct.fldBarcode
        fldAscii = pTARTBARANStruct.fldAscii
        fldDummy_100 = pTARTBARANStruct.fldDummy_100
    End Sub

#End Region

End Class

<System.Serializable()> _
Public Class TARTBARANCollBase : Inherits System.Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTBARANExt)

#Region " ** TARTBARANCollBase Public Methods ** "

    ''' <summary>
    ''' The copy has its own item list holding the same items, so adding or removing through either
    ''' collection leaves the other unchanged.
    ''' </summary>
    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTBARANExt)
        ' The result is a TARTBARANCollExt even though the declared type is the base collection,
        ' so a caller can convert it back to TARTBARANCollExt. The items are the same objects, so
        ' an edit to an item shows through both collections.
        Dim lvCollection As New BriteVex.EXT.TARTBARANCollExt
        For Each lvEntity As BriteVex.EXT.TARTBARANExt In Me
            lvCollection.Add(lvEntity)
        Next
        Return lvCollection
    End Function

    Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTBARANExt)

        Dim lvCollection As New BriteVex.EXT.TARTBARANCollExt

        ' Each item goes through its own DeepClone, so the copy holds new objects and editing an
        ' item in either collection leaves the other unchanged. Every item must be non-Nothing,
        ' because its DeepClone is called.
        For Each lvEntity As BriteVex.EXT.TARTBARANExt In Me
            Dim lvClone As New BriteVex.EXT.TARTBARANExt
            lvClone = lvEntity.DeepClone
            lvCollection.Add(lvClone)
        Next

        Return lvCollection

    End Function

    Public Function Serialize() As String

        Dim lvString As String = String.Empty
        Dim lvListaString As String = String.Empty

        For Each lvEntity As BriteVex.EXT.TARTBARANExt In Me
            lvString = lvEntity.Serialize
            ' Each item text is followed by "|#|". For example, items "A|@|1|@|x|@|" and
            ' "B|@|2|@|y|@|" give "A|@|1|@|x|@||#|B|@|2|@|y|@|" once the last delimiter is cut.
            lvListaString &= lvString & "|#|"
        Next

        ' Each item text is at least nine characters long, so this test skips only the empty
        ' collection, which returns an empty string.
        If lvListaString.Length > 3 Then
            lvListaString = lvListaString.Remove(lvListaString.Length - 3)
        End If

        Return lvListaString

    End Function

    ''' <summary>
    ''' Appends to the existing items without clearing them. An empty string, the output of an empty
    ''' collection, adds no item.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTBARANCollExt

        If String.IsNullOrEmpty(pString) Then Return Me
        Dim lvStrArray() As String
        Dim lvEntity As BriteVex.EXT.TARTBARANExt

        ' Splitting on "|#|" before the items split on "|@|" keeps each item's own delimiters
        ' inside its part. Every part must satisfy the item Deserialize, and a bad part throws
        ' after the earlier items have been added.
        lvStrArray = Split(pString, "|#|")
        For Each lvString In lvStrArray
            lvEntity = New BriteVex.EXT.TARTBARANExt
            lvEntity.Deserialize(lvString)
            Me.Add(lvEntity)
        Next

        ' The conversion to TARTBARANCollExt works only when this collection is one.
        Return Me

    End Function

#End Region

End Class

<System.Serializable()> _
Public Class TARTBARANCollObsBase : Inherits System.Collections.ObjectModel.ObservableCollection(Of BriteVex.EXT.TARTBARANExt)

#Region " ** TARTBARANCollObsBase Public Methods ** "

    ''' <summary>
    ''' The copy has its own item list holding the same items.
    ''' </summary>
    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of BriteVex.EXT.TARTBARANExt)
        ' The items are the same objects, so a change made to an item through one collection shows
        ' in the other.
        Dim lvCollection As New BriteVex.EXT.TARTBARANCollObsExt
        For Each lvEntity As BriteVex.EXT.TARTBARANExt In Me
            lvCollection.Add(lvEntity)
        Next
        Return lvCollection
    End Function

    Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of BriteVex.EXT.TARTBARANExt)

        Dim lvCollection As New BriteVex.EXT.TARTBARANCollObsExt

        ' Each item is copied through its DeepClone, so the new collection shares no items with
        ' this one.
        For Each lvEntity As BriteVex.EXT.TARTBARANExt In Me
            Dim lvClone As New BriteVex.EXT.TARTBARANExt
            lvClone = lvEntity.DeepClone
            lvCollection.Add(lvClone)
        Next

        Return lvCollection

    End Function

    Public Function Serialize() As String

        Dim lvString As String = String.Empty
        Dim lvListaString As String = String.Empty

        For Each lvEntity As BriteVex.EXT.TARTBARANExt In Me
            lvString = lvEntity.Serialize
            lvListaString &= lvString & "|#|"
        Next

        ' As in the plain collection, only an empty collection skips the cut and yields an empty
        ' string.
        If lvListaString.Length > 3 Then
            lvListaString = lvListaString.Remove(lvListaString.Length - 3)
        End If

        Return lvListaString

    End Function

    ''' <summary>
    ''' Appends without clearing. An empty string adds no item.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTBARANCollObsExt

        If String.IsNullOrEmpty(pString) Then Return Me
        Dim lvStrArray() As String
        Dim lvEntity As BriteVex.EXT.TARTBARANExt

        lvStrArray = Split(pString, "|#|")
        For Each lvString In lvStrArray
            lvEntity = New BriteVex.EXT.TARTBARANExt
            lvEntity.Deserialize(lvString)
            ' ObservableCollection raises CollectionChanged on each Add, so subscribers get one
            ' notification per parsed item rather than one for the whole string.
            Me.Add(lvEntity)
        Next

        Return Me

    End Function

#End Region

End Class

End Namespace
