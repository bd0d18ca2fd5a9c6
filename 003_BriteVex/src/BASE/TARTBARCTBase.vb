' Defines a record pairing a barcode text with a Long Id, a date and a text field, with a plain
' and an observable list of it. Setters notify by property name, and items and lists use the same
' "|@|" and "|#|" text layout as the other records here. Unlike an all-text record, the Id and the
' date are written with ToString and read back through Visual Basic's implicit string conversions.
' Both directions use the current culture, so text written under one culture may fail or give
' other values when read under another.
Namespace BASE

<System.Serializable()> _
Public Class TARTBARCTBase
    Inherits WellaVan.GLBTypeBase

#Region " ** TARTBARCT Public Properties ** "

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

    ''' <summary>
    ''' Holds a Long, so Clear and an unset record give 0, which Serialize writes as "0".
    ''' </summary>
    Private pvARTARTIC_Id As Long
    Public Overridable Property fldARTARTIC_Id() As Long
        Get
            Return pvARTARTIC_Id
        End Get
        Set(ByVal Value As Long)
            pvARTARTIC_Id = Value
            NotifyPropertyChanged("fldARTARTIC_Id")
        End Set
    End Property

    ''' <summary>
    ''' Date is a value type, so an unset record holds the default Date rather than Nothing.
    ''' </summary>
    Private pvDateTimeFirtReg As Date
    Public Overridable Property fldDateTimeFirtReg() As Date
        Get
            Return pvDateTimeFirtReg
        End Get
        Set(ByVal Value As Date)
            pvDateTimeFirtReg = Value
            NotifyPropertyChanged("fldDateTimeFirtReg")
        End Set
    End Property

    Private pvDummy20 As String
    Public Overridable Property fldDummy20() As String
        Get
            Return pvDummy20
        End Get
        Set(ByVal Value As String)
            pvDummy20 = Value
            NotifyPropertyChanged("fldDummy20")
        End Set
    End Property


#End Region

#Region " ** TARTBARCT Public Methods ** "

    ''' <summary>
    ''' Setting the Date to Nothing gives its default value, 1 January of year 1 at midnight.
    ''' Serialize still writes that as date text, so a cleared record round-trips to the same
    ''' default date.
    ''' </summary>
    Public Overrides Sub Clear()
        fldBarcode = String.Empty
        fldARTARTIC_Id = 0
        fldDateTimeFirtReg = Nothing
        fldDummy20 = String.Empty
    End Sub

    ''' <summary>
    ''' MemberwiseClone succeeds only when this instance is a TARTBARCTExt or derives from it. The
    ''' Long and Date fields are value types and the strings are immutable, so the copy's four
    ''' values stay independent of the original.
    ''' </summary>
    Public Overridable Function ShallowClone() As BriteVex.EXT.TARTBARCTExt
        Return Me.MemberwiseClone
    End Function

    ''' <summary>
    ''' Creates a new TARTBARCTExt and copies only these four fields through its setters, so each
    ''' copy raises its own notifications and no other state is carried over.
    ''' </summary>
    Public Overridable Function DeepClone() As BriteVex.EXT.TARTBARCTExt

        Dim lvTARTBARCT As New BriteVex.EXT.TARTBARCTExt()
        lvTARTBARCT.fldBarcode = fldBarcode
        lvTARTBARCT.fldARTARTIC_Id = fldARTARTIC_Id
        lvTARTBARCT.fldDateTimeFirtReg = fldDateTimeFirtReg
        lvTARTBARCT.fldDummy20 = fldDummy20
        Return lvTARTBARCT

    End Function

    ''' <summary>
    ''' The Id and the date are written with ToString in the current culture. The general date
    ''' format keeps only whole seconds, so milliseconds are lost on a round trip. For example
    ''' barcode "ABC", Id 42 and an empty fldDummy20 give "ABC|@|42|@|" followed by the date text.
    ''' A Nothing fldBarcode or fldDummy20 is written as empty text.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim lvString As String = String.Empty
        lvString &= fldBarcode & "|@|"
        lvString &= fldARTARTIC_Id.ToString & "|@|"
        ' The default DateTime.ToString uses the current culture's short date and long time
        ' patterns, so the date part has no fixed layout.
        lvString &= fldDateTimeFirtReg.ToString & "|@|"
        lvString &= fldDummy20 & "|@|"
        ' The date text is never empty, so the string is always well over three characters and the
        ' cut cannot fail.
        lvString = lvString.Remove(lvString.Length - 3)

        Return lvString

    End Function

    ''' <summary>
    ''' The text must split into at least four parts, and parts past the fourth are ignored. Fields
    ''' are assigned in order, so a failing part leaves the fields before it already changed.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTBARCTExt

        Dim lvValues() As String

        lvValues = Split(pString, "|@|")

        fldBarcode = lvValues(0)
        ' The implicit conversion parses the text as a number, so "42" gives 42. An empty or
        ' non-numeric part throws an InvalidCastException, after fldBarcode has already been set.
        fldARTARTIC_Id = lvValues(1)
        ' The text is parsed as a date in the current culture. A day-first text read under a
        ' month-first culture either throws an InvalidCastException or yields a different date.
        fldDateTimeFirtReg = lvValues(2)
        fldDummy20 = lvValues(3)

        Return Me

    End Function

    ''' <summary>
    ''' The four current values are copied into a new TARTBARCTStruct, with the Long and Date copied
    ''' by value.
    ''' </summary>
    Public Function FillStruct() As BriteVex.STRUCT.TARTBARCTStruct
        Dim lvTARTBARCTStruct As New BriteVex.STRUCT.TARTBARCTStruct
        lvTARTBARCTStruct.fldBarcode = fldBarcode
        lvTARTBARCTStruct.fldARTARTIC_Id = fldARTARTIC_Id
        lvTARTBARCTStruct.fldDateTimeFirtReg = fldDateTimeFirtReg
        lvTARTBARCTStruct.fldDummy20 = fldDummy20
        Return lvTARTBARCTStruct
    End Function

    ''' <summary>
    ''' Overwrites all four fields from the argument through the setters, one notification each.
    ''' </summary>
    Public Sub FillType(ByVal pTARTBARCTStruct As BriteVex.STRUCT.TARTBARCTStruct)
        fldBarcode = pTARTBARCTStruct.fldBarcode
        fldARTARTIC_Id = pTARTBARCTStruct.fldARTARTIC_Id
        fldDateTimeFirtReg = pTARTBARCTStruct.fldDateTimeFirtReg
        fldDummy20 = pTARTBARCTStruct.fldDummy20
    End Sub

    ''' <summary>
    ''' Late-bound writes: the target must have members with these exact names, or a
    ''' MissingMemberException is thrown at run time, and each value is converted to the target
    ''' member's type.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTARTBARCTStruct As Object)
        pTARTBARCTStruct.fldBarcode = fldBarcode
        pTARTBARCTStruct.fldARTARTIC_Id = fldARTARTIC_Id
        pTARTBARCTStruct.fldDateTimeFirtReg = fldDateTimeFirtReg
        pTARTBARCTStruct.fldDummy20 = fldDummy20
    End Sub

    ''' <summary>
    ''' Late-bound reads are converted to String, Long and Date on assignment, so a source member
    ''' that holds text is parsed as in Deserialize.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTARTBARCTStruct As Object)
        fldBarcode = pTARTBARCTStruct.fldBarcode
        fldARTARTIC_Id = pTARTBARCTStruct.fldARTARTIC_Id
        fldDateTimeFirtReg = pTARTBARCTStruct.fldDateTimeFirtReg
        fldDummy20 = pTARTBARCTStruct.fldDummy20
    End Sub

#End Region

End Class

<System.Serializable()> _
Public Class TARTBARCTCollBase : Inherits System.Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTBARCTExt)

#Region " ** TARTBARCTCollBase Public Methods ** "

    ''' <summary>
    ''' The copy has its own item list holding the same items, so adding or removing through either
    ''' collection leaves the other unchanged.
    ''' </summary>
    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTBARCTExt)
        ' The copy is a TARTBARCTCollExt that holds the same item objects as this collection.
        Dim lvCollection As New BriteVex.EXT.TARTBARCTCollExt
        For Each lvEntity As BriteVex.EXT.TARTBARCTExt In Me
            lvCollection.Add(lvEntity)
        Next
        Return lvCollection
    End Function

    Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTBARCTExt)

        Dim lvCollection As New BriteVex.EXT.TARTBARCTCollExt

        ' Each item is copied through its DeepClone, so the Id and date of every copy are
        ' independent of the original. Every item must be non-Nothing.
        For Each lvEntity As BriteVex.EXT.TARTBARCTExt In Me
            Dim lvClone As New BriteVex.EXT.TARTBARCTExt
            lvClone = lvEntity.DeepClone
            lvCollection.Add(lvClone)
        Next

        Return lvCollection

    End Function

    Public Function Serialize() As String

        Dim lvString As String = String.Empty
        Dim lvListaString As String = String.Empty

        For Each lvEntity As BriteVex.EXT.TARTBARCTExt In Me
            lvString = lvEntity.Serialize
            ' Items appear in collection order, each followed by "|#|" until the last delimiter is
            ' cut.
            lvListaString &= lvString & "|#|"
        Next

        ' Only an empty collection leaves the text at length zero here, so only it skips the cut.
        If lvListaString.Length > 3 Then
            lvListaString = lvListaString.Remove(lvListaString.Length - 3)
        End If

        Return lvListaString

    End Function

    ''' <summary>
    ''' Appends without clearing. Each part is converted as in the item Deserialize, and an empty
    ''' string adds no item.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTBARCTCollExt

        If String.IsNullOrEmpty(pString) Then Return Me
        Dim lvStrArray() As String
        Dim lvEntity As BriteVex.EXT.TARTBARCTExt

        ' Parts are parsed in order and added one by one, so a part whose Id or date fails to
        ' convert throws after the earlier items have been added.
        lvStrArray = Split(pString, "|#|")
        For Each lvString In lvStrArray
            lvEntity = New BriteVex.EXT.TARTBARCTExt
            lvEntity.Deserialize(lvString)
            Me.Add(lvEntity)
        Next

        ' Converting Me to TARTBARCTCollExt works only when this collection is one.
        Return Me

    End Function

#End Region

End Class

<System.Serializable()> _
Public Class TARTBARCTCollObsBase : Inherits System.Collections.ObjectModel.ObservableCollection(Of BriteVex.EXT.TARTBARCTExt)

#Region " ** TARTBARCTCollObsBase Public Methods ** "

    ''' <summary>
    ''' The copy has its own item list holding the same items.
    ''' </summary>
    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of BriteVex.EXT.TARTBARCTExt)
        ' The items are shared with this collection rather than copied.
        Dim lvCollection As New BriteVex.EXT.TARTBARCTCollObsExt
        For Each lvEntity As BriteVex.EXT.TARTBARCTExt In Me
            lvCollection.Add(lvEntity)
        Next
        Return lvCollection
    End Function

    Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of BriteVex.EXT.TARTBARCTExt)

        Dim lvCollection As New BriteVex.EXT.TARTBARCTCollObsExt

        ' Each item goes through its DeepClone, so the copy shares no items with this collection.
        For Each lvEntity As BriteVex.EXT.TARTBARCTExt In Me
            Dim lvClone As New BriteVex.EXT.TARTBARCTExt
            lvClone = lvEntity.DeepClone
            lvCollection.Add(lvClone)
        Next

        Return lvCollection

    End Function

    Public Function Serialize() As String

        Dim lvString As String = String.Empty
        Dim lvListaString As String = String.Empty

        For Each lvEntity As BriteVex.EXT.TARTBARCTExt In Me
            lvString = lvEntity.Serialize
            lvListaString &= lvString & "|#|"
        Next

        ' The test skips the cut only for an empty collection, which returns an empty string.
        If lvListaString.Length > 3 Then
            lvListaString = lvListaString.Remove(lvListaString.Length - 3)
        End If

        Return lvListaString

    End Function

    ''' <summary>
    ''' Appends without clearing. An empty string adds no item.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTBARCTCollObsExt

        If String.IsNullOrEmpty(pString) Then Return Me
        Dim lvStrArray() As String
        Dim lvEntity As BriteVex.EXT.TARTBARCTExt

        lvStrArray = Split(pString, "|#|")
        For Each lvString In lvStrArray
            lvEntity = New BriteVex.EXT.TARTBARCTExt
            lvEntity.Deserialize(lvString)
            ' Each Add raises CollectionChanged, one notification per parsed item. A failing part
            ' stops the loop with the earlier items already added and notified.
            Me.Add(lvEntity)
        Next

        Return Me

    End Function

#End Region

End Class

End Namespace
