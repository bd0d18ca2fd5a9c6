' Defines a record of seven Long category keys and one string, along with a plain collection and
' an observable collection of its extended type. In the text format, a record's fields are joined
' by "|@|" and records are joined by "|#|". Setters notify by property name, so bulk operations
' raise one notification per field. The typed struct mapping differs from the late-bound one:
' FillStruct writes six keys and sends fldDummy176 to the struct's fldDummy184, and FillType reads
' those back and sets fldTBL_BUNDLECATEG00 to 0, while FillStructThrift and FillTypeThrift copy
' all eight members under their own names.
Imports BrinoDex.EXT

Namespace BASE
<Serializable()> _
Public Class TORDCATLIBase
Inherits WellaVan.GLBTypeBase


#Region " Fld Properties "

    Private pvTBL_ORDCATEG00 As Long
    ''' <summary>
    ''' Each setter stores the value and then calls NotifyPropertyChanged with its property name,
    ''' even when the value does not change.
    ''' </summary>
    Public Overridable Property fldTBL_ORDCATEG00() As Long
        Get
            Return Me.pvTBL_ORDCATEG00
        End Get
        Set(ByVal value As Long)
            Me.pvTBL_ORDCATEG00 = value
            NotifyPropertyChanged("fldTBL_ORDCATEG00")
        End Set
    End Property

    Private pvTBL_ARTCATEG00 As Long
    Public Overridable Property fldTBL_ARTCATEG00() As Long
        Get
            Return Me.pvTBL_ARTCATEG00
        End Get
        Set(ByVal value As Long)
            Me.pvTBL_ARTCATEG00 = value
            NotifyPropertyChanged("fldTBL_ARTCATEG00")
        End Set
    End Property

    Private pvTBL_RELCATEG00_CLI As Long
    Public Overridable Property fldTBL_RELCATEG00_CLI() As Long
        Get
            Return Me.pvTBL_RELCATEG00_CLI
        End Get
        Set(ByVal value As Long)
            Me.pvTBL_RELCATEG00_CLI = value
            NotifyPropertyChanged("fldTBL_RELCATEG00_CLI")
        End Set
    End Property

    Private pvTBL_RELCATEG00_DEL As Long
    Public Overridable Property fldTBL_RELCATEG00_DEL() As Long
        Get
            Return Me.pvTBL_RELCATEG00_DEL
        End Get
        Set(ByVal value As Long)
            Me.pvTBL_RELCATEG00_DEL = value
            NotifyPropertyChanged("fldTBL_RELCATEG00_DEL")
        End Set
    End Property

    Private pvTBL_RELCATEG00_SUPPL As Long
    Public Overridable Property fldTBL_RELCATEG00_SUPPL() As Long
        Get
            Return Me.pvTBL_RELCATEG00_SUPPL
        End Get
        Set(ByVal value As Long)
            Me.pvTBL_RELCATEG00_SUPPL = value
            NotifyPropertyChanged("fldTBL_RELCATEG00_SUPPL")
        End Set
    End Property

    Private pvTBL_INVCATEG00 As Long
    Public Overridable Property fldTBL_INVCATEG00() As Long
        Get
            Return Me.pvTBL_INVCATEG00
        End Get
        Set(ByVal value As Long)
            Me.pvTBL_INVCATEG00 = value
            NotifyPropertyChanged("fldTBL_INVCATEG00")
        End Set
    End Property

    Private pvTBL_BUNDLECATEG00 As Long
    Public Overridable Property fldTBL_BUNDLECATEG00() As Long
        Get
            Return Me.pvTBL_BUNDLECATEG00
        End Get
        Set(ByVal value As Long)
            Me.pvTBL_BUNDLECATEG00 = value
            NotifyPropertyChanged("fldTBL_BUNDLECATEG00")
        End Set
    End Property

    Private pvDummy176 As String
    Public Overridable Property fldDummy176() As String
        Get
            Return Me.pvDummy176
        End Get
        Set(ByVal value As String)
            Me.pvDummy176 = value
            NotifyPropertyChanged("fldDummy176")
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
    ''' Resets all seven keys to 0 and the string to String.Empty, so a cleared record serializes as
    ''' "0|@|0|@|0|@|0|@|0|@|0|@|0|@|" and raises eight notifications.
    ''' </summary>
    Public Overrides Sub Clear()
        fldTBL_ORDCATEG00 = 0
        fldTBL_ARTCATEG00 = 0
        fldTBL_RELCATEG00_CLI = 0
        fldTBL_RELCATEG00_DEL = 0
        fldTBL_RELCATEG00_SUPPL = 0
        fldTBL_INVCATEG00 = 0
        fldTBL_BUNDLECATEG00 = 0
        fldDummy176 = String.Empty

    End Sub
#End Region


#Region " Clone functions "

    ''' <summary>
    ''' MemberwiseClone copies the fields without calling the setters, so no notification is raised;
    ''' the DirectCast succeeds only when this instance is a TORDCATLIExt or derives from it.
    ''' </summary>
    Public Overridable Function ShallowClone() As TORDCATLIExt
        Return DirectCast(MyBase.MemberwiseClone(), TORDCATLIExt)
    End Function

    ''' <summary>
    ''' Copies all eight values through the setters into a new TORDCATLIExt; since the fields are
    ''' Longs and an immutable string, nothing mutable is shared.
    ''' </summary>
    Public Overridable Function DeepClone() As TORDCATLIExt
        Dim lvTORDCATLI As New TORDCATLIExt

        lvTORDCATLI.fldTBL_ORDCATEG00 = fldTBL_ORDCATEG00
        lvTORDCATLI.fldTBL_ARTCATEG00 = fldTBL_ARTCATEG00
        lvTORDCATLI.fldTBL_RELCATEG00_CLI = fldTBL_RELCATEG00_CLI
        lvTORDCATLI.fldTBL_RELCATEG00_DEL = fldTBL_RELCATEG00_DEL
        lvTORDCATLI.fldTBL_RELCATEG00_SUPPL = fldTBL_RELCATEG00_SUPPL
        lvTORDCATLI.fldTBL_INVCATEG00 = fldTBL_INVCATEG00
        lvTORDCATLI.fldTBL_BUNDLECATEG00 = fldTBL_BUNDLECATEG00
        lvTORDCATLI.fldDummy176 = fldDummy176

        Return lvTORDCATLI
    End Function


#End Region

#Region " Serialize to String/Deserialize from String "

    ''' <summary>
    ''' Fields go out in this fixed order, joined by "|@|", and Deserialize reads them back by
    ''' position, so both must change together. Example: 1, 2, 3, 4, 5, 6, 7, "X" gives
    ''' "1|@|2|@|3|@|4|@|5|@|6|@|7|@|X". fldDummy176 must not contain "|@|" or "|#|".
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim lvRet As String = String.Empty
        lvRet += Me.fldTBL_ORDCATEG00.ToString & "|@|"
        lvRet += Me.fldTBL_ARTCATEG00.ToString & "|@|"
        lvRet += Me.fldTBL_RELCATEG00_CLI.ToString & "|@|"
        lvRet += Me.fldTBL_RELCATEG00_DEL.ToString & "|@|"
        lvRet += Me.fldTBL_RELCATEG00_SUPPL.ToString & "|@|"
        lvRet += Me.fldTBL_INVCATEG00.ToString & "|@|"
        lvRet += Me.fldTBL_BUNDLECATEG00.ToString & "|@|"
        ' The & operator turns a Nothing fldDummy176 into an empty string, so it deserializes as
        ' String.Empty.
        lvRet += Me.fldDummy176 & "|@|"

        ' Removes only the final "|@|", leaving seven separators between the eight fields.
        lvRet = lvRet.Remove(lvRet.Length - 3)
        Return lvRet

    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As TORDCATLIExt

        ' The input needs at least eight parts or indexing lvTmpStr(7) throws; extra parts are
        ' ignored.
        Dim lvTmpStr() As String = Split(pString, "|@|", , CompareMethod.Binary)
        ' Implicit conversion to Long throws on a non-numeric or out-of-range part, and any fields
        ' assigned before it keep their new values.
        Me.fldTBL_ORDCATEG00 = lvTmpStr(0)
        Me.fldTBL_ARTCATEG00 = lvTmpStr(1)
        Me.fldTBL_RELCATEG00_CLI = lvTmpStr(2)
        Me.fldTBL_RELCATEG00_DEL = lvTmpStr(3)
        Me.fldTBL_RELCATEG00_SUPPL = lvTmpStr(4)
        Me.fldTBL_INVCATEG00 = lvTmpStr(5)
        Me.fldTBL_BUNDLECATEG00 = lvTmpStr(6)
        Me.fldDummy176 = lvTmpStr(7)

        Return Me
    End Function

#End Region

#Region " Fill Struct/Fill Type "

    ''' <summary>
    ''' Copies six of the seven keys; fldTBL_BUNDLECATEG00 is not written to the struct here.
    ''' </summary>
    Public Function FillStruct() As STRUCT.TORDCATLIStruct
        Dim lvRet As New STRUCT.TORDCATLIStruct
        lvRet.fldTBL_ORDCATEG00 = Me.fldTBL_ORDCATEG00
        lvRet.fldTBL_ARTCATEG00 = Me.fldTBL_ARTCATEG00
        lvRet.fldTBL_RELCATEG00_CLI = Me.fldTBL_RELCATEG00_CLI
        lvRet.fldTBL_RELCATEG00_DEL = Me.fldTBL_RELCATEG00_DEL
        lvRet.fldTBL_RELCATEG00_SUPPL = Me.fldTBL_RELCATEG00_SUPPL
        lvRet.fldTBL_INVCATEG00 = Me.fldTBL_INVCATEG00
        ' The string goes to the struct member fldDummy184, whose name differs from the
        ' property's, and FillType reads it back from the same member.
        lvRet.fldDummy184 = Me.fldDummy176

        Return lvRet

    End Function

    ''' <summary>
    ''' Round trip: FillStruct followed by FillType restores six keys and the string, but
    ''' fldTBL_BUNDLECATEG00 ends up as 0 whatever it held before.
    ''' </summary>
    Public Sub FillType(ByVal pTORDCATLIStruct As STRUCT.TORDCATLIStruct)
        fldTBL_ORDCATEG00 = pTORDCATLIStruct.fldTBL_ORDCATEG00
        fldTBL_ARTCATEG00 = pTORDCATLIStruct.fldTBL_ARTCATEG00
        fldTBL_RELCATEG00_CLI = pTORDCATLIStruct.fldTBL_RELCATEG00_CLI
        fldTBL_RELCATEG00_DEL = pTORDCATLIStruct.fldTBL_RELCATEG00_DEL
        fldTBL_RELCATEG00_SUPPL = pTORDCATLIStruct.fldTBL_RELCATEG00_SUPPL
        fldTBL_INVCATEG00 = pTORDCATLIStruct.fldTBL_INVCATEG00
        ' This still goes through the setter, so a notification for fldTBL_BUNDLECATEG00 is raised
        ' even though no struct value is read.
        fldTBL_BUNDLECATEG00 = 0
        fldDummy176 = pTORDCATLIStruct.fldDummy184

    End Sub


    ''' <summary>
    ''' Late binding: the target must expose all eight settable members under these exact names,
    ''' including fldTBL_BUNDLECATEG00 and fldDummy176; otherwise a MissingMemberException is raised
    ''' after the earlier members were already set.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTORDCATLIStruct As Object)
        pTORDCATLIStruct.fldTBL_ORDCATEG00 = Me.fldTBL_ORDCATEG00
        pTORDCATLIStruct.fldTBL_ARTCATEG00 = Me.fldTBL_ARTCATEG00
        pTORDCATLIStruct.fldTBL_RELCATEG00_CLI = Me.fldTBL_RELCATEG00_CLI
        pTORDCATLIStruct.fldTBL_RELCATEG00_DEL = Me.fldTBL_RELCATEG00_DEL
        pTORDCATLIStruct.fldTBL_RELCATEG00_SUPPL = Me.fldTBL_RELCATEG00_SUPPL
        pTORDCATLIStruct.fldTBL_INVCATEG00 = Me.fldTBL_INVCATEG00
        pTORDCATLIStruct.fldTBL_BUNDLECATEG00 = Me.fldTBL_BUNDLECATEG00
        pTORDCATLIStruct.fldDummy176 = Me.fldDummy176

    End Sub

    ''' <summary>
    ''' Reads the same eight names by late binding, so unlike FillType it keeps
    ''' fldTBL_BUNDLECATEG00, converting each value to the property's type.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTORDCATLIStruct As Object)
        fldTBL_ORDCATEG00 = pTORDCATLIStruct.fldTBL_ORDCATEG00
        fldTBL_ARTCATEG00 = pTORDCATLIStruct.fldTBL_ARTCATEG00
        fldTBL_RELCATEG00_CLI = pTORDCATLIStruct.fldTBL_RELCATEG00_CLI
        fldTBL_RELCATEG00_DEL = pTORDCATLIStruct.fldTBL_RELCATEG00_DEL
        fldTBL_RELCATEG00_SUPPL = pTORDCATLIStruct.fldTBL_RELCATEG00_SUPPL
        fldTBL_INVCATEG00 = pTORDCATLIStruct.fldTBL_INVCATEG00
        fldTBL_BUNDLECATEG00 = pTORDCATLIStruct.fldTBL_BUNDLECATEG00
        fldDummy176 = pTORDCATLIStruct.fldDummy176

    End Sub

#End Region

End Class

<Serializable()> _
Public Class TORDCATLICollBase
Inherits System.Collections.ObjectModel.Collection(Of TORDCATLIExt)

    Public Sub New()
        MyBase.New()
    End Sub

#Region " Clone functions "

    ''' <summary>
    ''' Copies only the collection object. The items are the same instances in a new list.
    ''' </summary>
    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of TORDCATLIExt)
        Dim lvCollection As New TORDCATLICollExt
        For Each lvItem As TORDCATLIExt In Me
            lvCollection.Add(lvItem)
        Next
        Return lvCollection
    End Function

    ''' <summary>
    ''' Each item is replaced by its own DeepClone, so the new collection's items are independent of
    ''' this collection's items.
    ''' </summary>
    Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of TORDCATLIExt)
        Dim lvCollection As New TORDCATLICollExt
        Dim lvCloned As TORDCATLIExt

        For Each lvItem As TORDCATLIExt In Me
            lvCloned = New TORDCATLIExt
            lvCloned = lvItem.DeepClone
            lvCollection.Add(lvCloned)
        Next

        Return lvCollection

    End Function

#End Region

#Region " Serialize to String/Deserialize from String "

    ''' <summary>
    ''' Example: two records serializing to "1|@|2|@|3|@|4|@|5|@|6|@|7|@|A" and
    ''' "8|@|9|@|10|@|11|@|12|@|13|@|14|@|B" are joined with "|#|" between them.
    ''' </summary>
    Public Function Serialize() As String
        Dim lvReturn As String = String.Empty
        Dim lvTempString As String = String.Empty

        For Each lvItem As TORDCATLIExt In Me
            lvTempString = lvItem.Serialize()
            lvReturn += lvTempString & "|#|"

        Next
        ' An empty collection returns an empty string; the length check keeps Remove from running
        ' on it.
        If lvReturn.Length > 3 Then
            lvReturn = lvReturn.Remove(lvReturn.Length - 3)
        End If

        Return lvReturn

    End Function

    ''' <summary>
    ''' Appends to the existing items rather than replacing them. An empty string adds nothing.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As TORDCATLICollExt
        ' An empty string would otherwise split into one empty part and fail in the record's
        ' Deserialize.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim lvTmpStr() As String = Split(pString, "|#|", , CompareMethod.Binary)

        Dim lvItem As TORDCATLIExt
        For Each lvTmp2Str As String In lvTmpStr
            lvItem = New TORDCATLIExt
            lvItem.Deserialize(lvTmp2Str)
            ' The record is filled in place by Deserialize before it is added, so its return value
            ' is not needed.
            MyBase.Add(lvItem)
        Next

        Return Me

    End Function

#End Region

End Class

<Serializable()> _
Public Class TORDCATLICollObsBase
Inherits System.Collections.ObjectModel.ObservableCollection(Of TORDCATLIExt)

    Public Sub New()
        MyBase.New()
    End Sub

#Region " Clone functions "

    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of TORDCATLIExt)
        Dim lvCollection As New TORDCATLICollObsExt
        For Each lvItem As TORDCATLIExt In Me
            lvCollection.Add(lvItem)
        Next
        Return lvCollection
    End Function

    ''' <summary>
    ''' Works like the plain collection's DeepClone, except that each Add raises CollectionChanged
    ''' on the new collection.
    ''' </summary>
    Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of TORDCATLIExt)
        Dim lvCollection As New TORDCATLICollObsExt
        Dim lvCloned As TORDCATLIExt

        For Each lvItem As TORDCATLIExt In Me
            lvCloned = New TORDCATLIExt
            lvCloned = lvItem.DeepClone
            lvCollection.Add(lvCloned)
        Next

        Return lvCollection

    End Function

#End Region

#Region " Serialize to String/Deserialize from String "

    ''' <summary>
    ''' Produces the same "|#|" format as TORDCATLICollBase.Serialize, so either collection can read
    ''' the other's output.
    ''' </summary>
    Public Function Serialize() As String
        Dim lvReturn As String = String.Empty
        Dim lvTempString As String = String.Empty

        For Each lvItem As TORDCATLIExt In Me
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
    Public Function Deserialize(ByVal pString As String) As TORDCATLICollObsExt
        ' Returns at once on Nothing or an empty string, so no notification is raised in that
        ' case.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim lvTmpStr() As String = Split(pString, "|#|", , CompareMethod.Binary)

        Dim lvItem As TORDCATLIExt
        For Each lvTmp2Str As String In lvTmpStr
            lvItem = New TORDCATLIExt
            lvItem.Deserialize(lvTmp2Str)
            MyBase.Add(lvItem)
        Next

        Return Me

    End Function

#End Region

End Class

End Namespace
