' Defines a record of three numeric keys and one string, along with a plain collection and an
' observable collection of its extended type, all sharing one text format. A record becomes its
' four fields joined by "|@|", and a collection joins its records' strings with "|#|", so a
' collection string is split first on "|#|" and then each piece on "|@|". Every property setter
' reports its own name through NotifyPropertyChanged, so Clear, Deserialize, DeepClone and the
' fill methods raise one notification for each field they assign. The fill methods copy fields to
' and from a typed struct or, by late binding, any object with matching member names.
Imports BrinoDex.EXT

Namespace BASE
<Serializable()> _
Public Class TORDARCHVBase
Inherits WellaVan.GLBTypeBase


#Region " Fld Properties "

    Private pvCategoryId As Long
    ''' <summary>
    ''' The setter stores the value and then notifies, even when the new value equals the old one;
    ''' the other three properties follow the same pattern.
    ''' </summary>
    Public Overridable Property fldCategoryId() As Long
        Get
            Return Me.pvCategoryId
        End Get
        Set(ByVal value As Long)
            Me.pvCategoryId = value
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

    Private pvYear As Integer
    Public Overridable Property fldYear() As Integer
        Get
            Return Me.pvYear
        End Get
        Set(ByVal value As Integer)
            Me.pvYear = value
            NotifyPropertyChanged("fldYear")
        End Set
    End Property

    Private pvDummy10 As String
    Public Overridable Property fldDummy10() As String
        Get
            Return Me.pvDummy10
        End Get
        Set(ByVal value As String)
            Me.pvDummy10 = value
            NotifyPropertyChanged("fldDummy10")
        End Set
    End Property

#End Region

#Region " Constructor "
    Public Sub New()
        MyBase.New()

    End Sub
#End Region

#Region " Clear "
    ''' <summary>
    ''' Resets to 0 and String.Empty rather than Nothing, so a cleared record serializes as
    ''' "0|@|0|@|0|@|", and each reset raises its own change notification.
    ''' </summary>
    Public Overrides Sub Clear()
        fldCategoryId = 0
        fldOrderId = 0
        fldYear = 0
        fldDummy10 = String.Empty

    End Sub
#End Region


#Region " Clone functions "

    ''' <summary>
    ''' MemberwiseClone copies the field values into a new object of this instance's runtime type
    ''' without going through the setters, so no notification is raised; the DirectCast succeeds
    ''' only when that type is TORDARCHVExt or derives from it.
    ''' </summary>
    Public Overridable Function ShallowClone() As TORDARCHVExt
        Return DirectCast(MyBase.MemberwiseClone(), TORDARCHVExt)
    End Function

    ''' <summary>
    ''' Builds a new TORDARCHVExt through the setters; because the fields are numbers and an
    ''' immutable string, the copy shares nothing mutable with the source.
    ''' </summary>
    Public Overridable Function DeepClone() As TORDARCHVExt
        Dim lvTORDARCHV As New TORDARCHVExt

        lvTORDARCHV.fldCategoryId = fldCategoryId
        lvTORDARCHV.fldOrderId = fldOrderId
        lvTORDARCHV.fldYear = fldYear
        lvTORDARCHV.fldDummy10 = fldDummy10

        Return lvTORDARCHV
    End Function


#End Region

#Region " Serialize to String/Deserialize from String "

    ''' <summary>
    ''' Fields go out in this fixed order, joined by "|@|", and Deserialize reads them back by
    ''' position. Example: 12, 345, 7, "X" gives "12|@|345|@|7|@|X". fldDummy10 must not contain
    ''' "|@|" or "|#|".
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim lvRet As String = String.Empty
        lvRet += Me.fldCategoryId.ToString & "|@|"
        lvRet += Me.fldOrderId.ToString & "|@|"
        lvRet += Me.fldYear.ToString & "|@|"
        ' The & operator turns a Nothing fldDummy10 into an empty string, so Nothing comes back
        ' from Deserialize as String.Empty.
        lvRet += Me.fldDummy10 & "|@|"

        ' Drops the "|@|" added after the last field; the string always has at least those three
        ' characters here, so Remove cannot fail.
        lvRet = lvRet.Remove(lvRet.Length - 3)
        Return lvRet

    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As TORDARCHVExt

        ' Binary compare matches the separator exactly; the input must hold at least four parts or
        ' indexing lvTmpStr(3) throws, and parts past the fourth are ignored.
        Dim lvTmpStr() As String = Split(pString, "|@|", , CompareMethod.Binary)
        ' Each string part is converted implicitly to Long or Integer, so a non-numeric or
        ' out-of-range part throws at that point and leaves the fields before it already assigned.
        Me.fldCategoryId = lvTmpStr(0)
        Me.fldOrderId = lvTmpStr(1)
        Me.fldYear = lvTmpStr(2)
        Me.fldDummy10 = lvTmpStr(3)

        ' Returns Me rather than a new object, so the caller's instance is updated in place; the
        ' conversion to TORDARCHVExt succeeds only when Me is of that type.
        Return Me
    End Function

#End Region

#Region " Fill Struct/Fill Type "

    Public Function FillStruct() As STRUCT.TORDARCHVStruct
        Dim lvRet As New STRUCT.TORDARCHVStruct
        lvRet.fldCategoryId = Me.fldCategoryId
        lvRet.fldOrderId = Me.fldOrderId
        lvRet.fldYear = Me.fldYear
        lvRet.fldDummy10 = Me.fldDummy10

        Return lvRet

    End Function

    Public Sub FillType(ByVal pTORDARCHVStruct As STRUCT.TORDARCHVStruct)
        fldCategoryId = pTORDARCHVStruct.fldCategoryId
        fldOrderId = pTORDARCHVStruct.fldOrderId
        fldYear = pTORDARCHVStruct.fldYear
        fldDummy10 = pTORDARCHVStruct.fldDummy10

    End Sub


    ''' <summary>
    ''' Late binding: the target is written by member name at run time, so it must expose settable
    ''' fldCategoryId, fldOrderId, fldYear and fldDummy10, otherwise a MissingMemberException is
    ''' raised after the earlier members were already set.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTORDARCHVStruct As Object)
        pTORDARCHVStruct.fldCategoryId = Me.fldCategoryId
        pTORDARCHVStruct.fldOrderId = Me.fldOrderId
        pTORDARCHVStruct.fldYear = Me.fldYear
        pTORDARCHVStruct.fldDummy10 = Me.fldDummy10

    End Sub

    ''' <summary>
    ''' Reads the same four member names by late binding, and each value is converted to the
    ''' property's type as it is assigned.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTORDARCHVStruct As Object)
        fldCategoryId = pTORDARCHVStruct.fldCategoryId
        fldOrderId = pTORDARCHVStruct.fldOrderId
        fldYear = pTORDARCHVStruct.fldYear
        fldDummy10 = pTORDARCHVStruct.fldDummy10

    End Sub

#End Region

End Class

<Serializable()> _
Public Class TORDARCHVCollBase
Inherits System.Collections.ObjectModel.Collection(Of TORDARCHVExt)

    Public Sub New()
        MyBase.New()
    End Sub

#Region " Clone functions "

    ''' <summary>
    ''' Copies only the collection object. The items are the same instances in a new list.
    ''' </summary>
    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of TORDARCHVExt)
        Dim lvCollection As New TORDARCHVCollExt
        For Each lvItem As TORDARCHVExt In Me
            lvCollection.Add(lvItem)
        Next
        Return lvCollection
    End Function

    ''' <summary>
    ''' Each item is replaced by its own DeepClone, so edits to the copy's items do not reach this
    ''' collection's items.
    ''' </summary>
    Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of TORDARCHVExt)
        Dim lvCollection As New TORDARCHVCollExt
        Dim lvCloned As TORDARCHVExt

        For Each lvItem As TORDARCHVExt In Me
            lvCloned = New TORDARCHVExt
            lvCloned = lvItem.DeepClone
            lvCollection.Add(lvCloned)
        Next

        Return lvCollection

    End Function

#End Region

#Region " Serialize to String/Deserialize from String "

    ''' <summary>
    ''' Example: items that serialize to "1|@|2|@|3|@|A" and "4|@|5|@|6|@|B" give
    ''' "1|@|2|@|3|@|A|#|4|@|5|@|6|@|B".
    ''' </summary>
    Public Function Serialize() As String
        Dim lvReturn As String = String.Empty
        Dim lvTempString As String = String.Empty

        For Each lvItem As TORDARCHVExt In Me
            lvTempString = lvItem.Serialize()
            lvReturn += lvTempString & "|#|"

        Next
        ' An empty collection yields an empty string, and this check keeps Remove from running on
        ' it.
        If lvReturn.Length > 3 Then
            lvReturn = lvReturn.Remove(lvReturn.Length - 3)
        End If

        Return lvReturn

    End Function

    ''' <summary>
    ''' Appends to the existing items. An empty string adds nothing.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As TORDARCHVCollExt
        ' Without this guard an empty string would split into one empty part, and that record's
        ' Deserialize would fail on it.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim lvTmpStr() As String = Split(pString, "|#|", , CompareMethod.Binary)

        Dim lvItem As TORDARCHVExt
        For Each lvTmp2Str As String In lvTmpStr
            lvItem = New TORDARCHVExt
            ' Deserialize fills lvItem in place, so its return value is not needed.
            lvItem.Deserialize(lvTmp2Str)
            MyBase.Add(lvItem)
        Next

        Return Me

    End Function

#End Region

End Class

<Serializable()> _
Public Class TORDARCHVCollObsBase
Inherits System.Collections.ObjectModel.ObservableCollection(Of TORDARCHVExt)

    Public Sub New()
        MyBase.New()
    End Sub

#Region " Clone functions "

    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of TORDARCHVExt)
        Dim lvCollection As New TORDARCHVCollObsExt
        For Each lvItem As TORDARCHVExt In Me
            lvCollection.Add(lvItem)
        Next
        Return lvCollection
    End Function

    ''' <summary>
    ''' Works like the plain collection's DeepClone, except that each Add raises CollectionChanged
    ''' on the new collection.
    ''' </summary>
    Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of TORDARCHVExt)
        Dim lvCollection As New TORDARCHVCollObsExt
        Dim lvCloned As TORDARCHVExt

        For Each lvItem As TORDARCHVExt In Me
            lvCloned = New TORDARCHVExt
            lvCloned = lvItem.DeepClone
            lvCollection.Add(lvCloned)
        Next

        Return lvCollection

    End Function

#End Region

#Region " Serialize to String/Deserialize from String "

    ''' <summary>
    ''' Uses the same "|#|" format as TORDARCHVCollBase.Serialize, so strings can move between the
    ''' two collection types.
    ''' </summary>
    Public Function Serialize() As String
        Dim lvReturn As String = String.Empty
        Dim lvTempString As String = String.Empty

        For Each lvItem As TORDARCHVExt In Me
            lvTempString = lvItem.Serialize()
            lvReturn += lvTempString & "|#|"

        Next
        If lvReturn.Length > 3 Then
            lvReturn = lvReturn.Remove(lvReturn.Length - 3)
        End If

        Return lvReturn

    End Function

    ''' <summary>
    ''' Appends to the existing items, raising a change notification per item. An empty string
    ''' adds nothing.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As TORDARCHVCollObsExt
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim lvTmpStr() As String = Split(pString, "|#|", , CompareMethod.Binary)

        Dim lvItem As TORDARCHVExt
        For Each lvTmp2Str As String In lvTmpStr
            lvItem = New TORDARCHVExt
            lvItem.Deserialize(lvTmp2Str)
            MyBase.Add(lvItem)
        Next

        Return Me

    End Function

#End Region

End Class

End Namespace
