Namespace BASE
<Serializable()> _
Public Class TORDARCHLBase
    Inherits WellaVan.GLBTypeBase
#Region " Members "
    ''' <summary>
    ''' Backing fields for the six properties; DeepClone, Serialize, Deserialize and each Fill
    ''' method handle them in this same order, so a new field must be added at the same place in all
    ''' of them.
    ''' </summary>
    Private pvTBL_ORDORDTY As Long
    Private pvCategoryId As Long
    Private pvMinOrderId As Long
    Private pvMaxOrderId As Long
    Private pvYear As Integer
    ''' <summary>
    ''' Starts as Nothing, while Clear sets it to String.Empty; Serialize writes either as an empty
    ''' segment, so both come back from Deserialize as an empty string.
    ''' </summary>
    Private pvDummy10 As String
#End Region
#Region " Properties "
    ''' <summary>
    ''' Setters always raise the change notification, even when the new value equals the old one.
    ''' </summary>
    Public Overridable Property fldTBL_ORDORDTY() As Long
        Get
            Return pvTBL_ORDORDTY
        End Get
        Set(ByVal value As Long)
            pvTBL_ORDORDTY = value

            MyBase.NotifyPropertyChanged("fldTBL_ORDORDTY")
        End Set
    End Property
    Public Overridable Property fldCategoryId() As Long
        Get
            Return pvCategoryId
        End Get
        Set(ByVal value As Long)
            pvCategoryId = value

            MyBase.NotifyPropertyChanged("fldCategoryId")
        End Set
    End Property
    Public Overridable Property fldMinOrderId() As Long
        Get
            Return pvMinOrderId
        End Get
        Set(ByVal value As Long)
            pvMinOrderId = value

            MyBase.NotifyPropertyChanged("fldMinOrderId")
        End Set
    End Property
    Public Overridable Property fldMaxOrderId() As Long
        Get
            Return pvMaxOrderId
        End Get
        Set(ByVal value As Long)
            pvMaxOrderId = value

            MyBase.NotifyPropertyChanged("fldMaxOrderId")
        End Set
    End Property
    Public Overridable Property fldYear() As Integer
        Get
            Return pvYear
        End Get
        Set(ByVal value As Integer)
            pvYear = value

            MyBase.NotifyPropertyChanged("fldYear")
        End Set
    End Property
    Public Overridable Property fldDummy10() As String
        Get
            Return pvDummy10
        End Get
        Set(ByVal value As String)
            pvDummy10 = value

            MyBase.NotifyPropertyChanged("fldDummy10")
        End Set
    End Property
#End Region
#Region " Provided Methods "
    ''' <summary>
    ''' Numeric fields become 0 through Nothing. Each assignment goes through its property, so one
    ''' change notification fires per field.
    ''' </summary>
    Public Overrides Sub Clear()
        fldTBL_ORDORDTY = Nothing
        fldCategoryId = Nothing
        fldMinOrderId = Nothing
        fldMaxOrderId = Nothing
        fldYear = Nothing
        fldDummy10 = String.Empty
    End Sub
    ''' <summary>
    ''' MemberwiseClone copies the fields directly and runs no property setter, so the copy is
    ''' created without raising any change notification.
    ''' </summary>
    Public Overridable Function ShallowClone() As EXT.TORDARCHLExt
        ' Works only when this instance is a TORDARCHLExt; otherwise the conversion throws
        ' InvalidCastException.
        Dim tmpData As EXT.TORDARCHLExt = Me.MemberwiseClone()

        Return tmpData
    End Function
    Public Overridable Function DeepClone() As EXT.TORDARCHLExt
        ' Always builds a plain TORDARCHLExt, even when Me is a further subclass, and unlike
        ' ShallowClone it works whatever the runtime type of Me is; each assignment below raises a
        ' notification on the new object.
        Dim tmpData As New EXT.TORDARCHLExt()
        tmpData.fldTBL_ORDORDTY = Me.fldTBL_ORDORDTY
        tmpData.fldCategoryId = Me.fldCategoryId
        tmpData.fldMinOrderId = Me.fldMinOrderId
        tmpData.fldMaxOrderId = Me.fldMaxOrderId
        tmpData.fldYear = Me.fldYear
        tmpData.fldDummy10 = Me.fldDummy10

        Return tmpData
    End Function
    Public Overridable Function Serialize() As String
        ' Each value is turned to text with ToString, and Deserialize reads it back with CType in
        ' the same order, so the two methods must change together.
        Dim tmpString As String = String.Empty
        tmpString = tmpString & Me.fldTBL_ORDORDTY.ToString & "|@|"
        tmpString = tmpString & Me.fldCategoryId.ToString & "|@|"
        tmpString = tmpString & Me.fldMinOrderId.ToString & "|@|"
        tmpString = tmpString & Me.fldMaxOrderId.ToString & "|@|"
        tmpString = tmpString & Me.fldYear.ToString & "|@|"
        tmpString = tmpString & Me.fldDummy10 & "|@|"
        ' The trailing "|@|" is cut here, so six values give five separators, e.g. 1, 2, 100, 199,
        ' 0 and "x" become "1|@|2|@|100|@|199|@|0|@|x".
        tmpString = tmpString.Remove(tmpString.Length - 3)

        Return tmpString
    End Function
    ''' <summary>
    ''' Overwrites the fields of this same instance and returns it rather than a new object, raising
    ''' one notification per field.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TORDARCHLExt
        ' Needs at least six parts in the same order Serialize writes them. Fewer raise
        ' IndexOutOfRangeException, and non-numeric text raises InvalidCastException. Anything
        ' after a sixth "|@|" is dropped, so a fldDummy10 holding "|@|" does not survive a round
        ' trip.
        Dim tmp() As String = Split(pString, "|@|", , CompareMethod.Binary)
        ' For "1|@|2|@|100|@|199|@|0|@|x", tmp holds six parts: 1 goes to fldTBL_ORDORDTY and so
        ' on, up to "x" for fldDummy10.
        fldTBL_ORDORDTY = CType(tmp(0), Long)
        fldCategoryId = CType(tmp(1), Long)
        fldMinOrderId = CType(tmp(2), Long)
        fldMaxOrderId = CType(tmp(3), Long)
        fldYear = CType(tmp(4), Integer)
        ' An empty fldDummy10 serializes as a trailing "|@|", which still splits into six parts
        ' with an empty last one, so the empty string round-trips.
        fldDummy10 = tmp(5)

        Return Me
    End Function
    ''' <summary>
    ''' Copies the current values into a new TORDARCHLStruct; FillType does the reverse through the
    ''' setters, so it raises six notifications on this object.
    ''' </summary>
    Public Function FillStruct() As STRUCT.TORDARCHLStruct
        Dim tmpData As New STRUCT.TORDARCHLStruct()
        tmpData.fldTBL_ORDORDTY = Me.fldTBL_ORDORDTY
        tmpData.fldCategoryId = Me.fldCategoryId
        tmpData.fldMinOrderId = Me.fldMinOrderId
        tmpData.fldMaxOrderId = Me.fldMaxOrderId
        tmpData.fldYear = Me.fldYear
        tmpData.fldDummy10 = Me.fldDummy10

        Return tmpData
    End Function
    Public Sub FillType(ByVal pTORDARCHLStruct As STRUCT.TORDARCHLStruct)
        fldTBL_ORDORDTY = pTORDARCHLStruct.fldTBL_ORDORDTY
        fldCategoryId = pTORDARCHLStruct.fldCategoryId
        fldMinOrderId = pTORDARCHLStruct.fldMinOrderId
        fldMaxOrderId = pTORDARCHLStruct.fldMaxOrderId
        fldYear = pTORDARCHLStruct.fldYear
        fldDummy10 = pTORDARCHLStruct.fldDummy10
    End Sub
    ''' <summary>
    ''' Late-bound like FillTypeThrift, but without conversions: each target member must accept a
    ''' Long, an Integer or a String as it stands, or the assignment fails at run time.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTORDARCHLStruct As Object)
        pTORDARCHLStruct.fldTBL_ORDORDTY = Me.fldTBL_ORDORDTY
        pTORDARCHLStruct.fldCategoryId = Me.fldCategoryId
        pTORDARCHLStruct.fldMinOrderId = Me.fldMinOrderId
        pTORDARCHLStruct.fldMaxOrderId = Me.fldMaxOrderId
        pTORDARCHLStruct.fldYear = Me.fldYear
        pTORDARCHLStruct.fldDummy10 = Me.fldDummy10
    End Sub
    Public Sub FillTypeThrift(ByVal pTORDARCHLStruct As Object)
        ' Late-bound: members are looked up by name at run time, and a missing one raises
        ' MissingMemberException.
        fldTBL_ORDORDTY = CType(pTORDARCHLStruct.fldTBL_ORDORDTY, Long)
        ' CType converts whatever the source member holds, so an Integer or numeric text such as
        ' "5" is accepted, and Nothing becomes 0.
        fldCategoryId = CType(pTORDARCHLStruct.fldCategoryId, Long)
        fldMinOrderId = CType(pTORDARCHLStruct.fldMinOrderId, Long)
        fldMaxOrderId = CType(pTORDARCHLStruct.fldMaxOrderId, Long)
        fldYear = CType(pTORDARCHLStruct.fldYear, Integer)
        ' Nothing stays Nothing here, unlike Clear, which leaves an empty string.
        fldDummy10 = CType(pTORDARCHLStruct.fldDummy10, String)
    End Sub
#End Region
End Class
<Serializable()> _
Public Class TORDARCHLCollBase
    Inherits ObjectModel.Collection(Of EXT.TORDARCHLExt)
    ''' <summary>
    ''' The new list holds the same item references, so editing an item through the clone changes
    ''' the source's item, while adding or removing items affects only the clone.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EXT.TORDARCHLExt)
        Dim tmpData As New EXT.TORDARCHLCollExt()
        For Each tmpSourceItem As EXT.TORDARCHLExt In Me
            tmpData.Add(tmpSourceItem)
        Next

        Return tmpData
    End Function
    Public Overridable Function DeepClone() As ObjectModel.Collection(Of EXT.TORDARCHLExt)
        Dim tmpData As New EXT.TORDARCHLCollExt()
        Dim tmpItem As EXT.TORDARCHLExt
        ' Each item is copied field by field, so changes to the clone's items leave the source
        ' untouched.
        For Each tmpSourceItem As EXT.TORDARCHLExt In Me
            tmpItem = New EXT.TORDARCHLExt()
            ' DeepClone on the item yields a field-by-field copy typed TORDARCHLExt, whatever
            ' subclass the source item is.
            tmpItem = tmpSourceItem.DeepClone
            tmpData.Add(tmpItem)
        Next
        Return tmpData
    End Function
    ''' <summary>
    ''' Items are joined with "|#|", so two items serializing as A and B give "A|#|B"; the item
    ''' separator differs from the "|@|" used between fields, which keeps the two levels apart.
    ''' </summary>
    Public Function Serialize() As String
        Dim tmpItemString = String.Empty
        Dim tmpString = String.Empty
        Dim tmpItem As EXT.TORDARCHLExt
        For Each tmpItem In Me
            tmpItemString = tmpItem.Serialize
            tmpString = tmpString & tmpItemString & "|#|"
        Next
        ' An empty collection serializes to an empty string; otherwise the trailing "|#|" is
        ' removed.
        If tmpString.Length > 3 Then tmpString = tmpString.Remove(tmpString.Length - 3)
        Return tmpString
    End Function
    ''' <summary>
    ''' Items are appended to whatever the collection already holds; nothing is cleared first.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TORDARCHLCollExt
        ' This matches Serialize, which gives an empty string for an empty collection, so an empty
        ' round trip adds no items.
        If String.IsNullOrEmpty(pString) Then Return Me
        ' A fldDummy10 holding "|#|" splits its item in two; the first fragment still parses, but
        ' the second has too few parts and raises IndexOutOfRangeException in the item's
        ' Deserialize.
        Dim tmpItemArray() As String = Split(pString, "|#|", , CompareMethod.Binary)
        Dim tmpItem As EXT.TORDARCHLExt
        For Each tmpString As String In tmpItemArray
            tmpItem = New EXT.TORDARCHLExt()
            ' Each item is filled by its own Deserialize, so a malformed segment raises its
            ' exception partway through, and the items already added stay in the collection.
            tmpItem.Deserialize(tmpString)
            MyBase.Add(tmpItem)
        Next

        Return Me
    End Function
End Class
''' <summary>
''' Same cloning and text format as TORDARCHLCollBase, but built on ObservableCollection, so changes
''' to the list raise CollectionChanged.
''' </summary>
<Serializable()> _
Public Class TORDARCHLCollObsBase
    Inherits ObjectModel.ObservableCollection(Of EXT.TORDARCHLExt)
    ''' <summary>
    ''' Item references are shared with the source, as in TORDARCHLCollBase.ShallowClone; the Adds
    ''' raise CollectionChanged only on the new collection.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TORDARCHLExt)
        Dim tmpData As New EXT.TORDARCHLCollObsExt()
        For Each tmpSourceItem As EXT.TORDARCHLExt In Me
            tmpData.Add(tmpSourceItem)
        Next

        Return tmpData
    End Function
    ''' <summary>
    ''' Items are copied field by field, so changes to the clone's items leave this collection's
    ''' items untouched.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TORDARCHLExt)
        Dim tmpData As New EXT.TORDARCHLCollObsExt()
        Dim tmpItem As EXT.TORDARCHLExt
        For Each tmpSourceItem As EXT.TORDARCHLExt In Me
            tmpItem = New EXT.TORDARCHLExt()
            tmpItem = tmpSourceItem.DeepClone
            tmpData.Add(tmpItem)
        Next
        Return tmpData
    End Function
    ''' <summary>
    ''' Writes exactly the format of TORDARCHLCollBase.Serialize, so text from either collection
    ''' type can be read by the other's Deserialize.
    ''' </summary>
    Public Function Serialize() As String
        Dim tmpItemString = String.Empty
        Dim tmpString = String.Empty
        Dim tmpItem As EXT.TORDARCHLExt
        For Each tmpItem In Me
            tmpItemString = tmpItem.Serialize
            tmpString = tmpString & tmpItemString & "|#|"
        Next
        If tmpString.Length > 3 Then tmpString = tmpString.Remove(tmpString.Length - 3)
        Return tmpString
    End Function
    ''' <summary>
    ''' Items are appended to existing ones, and each Add raises CollectionChanged.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TORDARCHLCollObsExt
        ' An empty or Nothing string returns at once, so no CollectionChanged event is raised.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim tmpItemArray() As String = Split(pString, "|#|", , CompareMethod.Binary)
        Dim tmpItem As EXT.TORDARCHLExt
        For Each tmpString As String In tmpItemArray
            tmpItem = New EXT.TORDARCHLExt()
            tmpItem.Deserialize(tmpString)
            MyBase.Add(tmpItem)
        Next

        Return Me
    End Function
End Class

End Namespace
