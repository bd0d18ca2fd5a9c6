Option Strict On
Option Explicit On

Imports System.Collections.ObjectModel
Imports EvraRio.BASE

Namespace BASE
<Serializable()> Public Class TRELCATEG00CollObsBase
    Inherits ObservableCollection(Of EXT.TRELCateg00Ext)

    ''' <summary>
    ''' The copy is a new list holding the same items, so adding to either does not change the
    ''' other.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TRELCateg00Ext)
        Dim cColl As New EXT.TRELCateg00CollObsExt
        For Each cItem As EXT.TRELCateg00Ext In Me
            cColl.Add(cItem)
        Next
        Return cColl
    End Function

    Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TRELCateg00Ext)
        Dim cColl As New EXT.TRELCateg00CollObsExt
        For Each cItem As EXT.TRELCateg00Ext In Me
            Dim cEntity As New EXT.TRELCateg00Ext
            cEntity = cItem.DeepClone
            cColl.Add(cEntity)
        Next
        Return cColl
    End Function

    'Serialize
    Public Function Serialize() As String
        Dim cRet As String = String.Empty
        Dim cRecord As String = String.Empty
        For Each cItem As EXT.TRELCateg00Ext In Me
            cRecord = cItem.Serialize
            cRet &= cRecord & "|#|"
        Next
        ' Drops only the trailing "|#|"; an empty collection returns an empty string.
        If cRet.Length > 3 Then cRet = cRet.Remove(cRet.Length - 3)
        Return cRet
    End Function

    ' Deserialize
    Public Function Deserialize(pString As String) As EXT.TRELCateg00CollObsExt
        Dim cRecords() As String
        Dim cEntity As EXT.TRELCateg00Ext
        ' An empty input adds no records. Parsed items are appended to the existing
        ' contents, and each one raises CollectionChanged.
        If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TRELCateg00CollObsExt)
        cRecords = Split(pString, "|#|")
        For Each cItem As String In cRecords
            cEntity = New EXT.TRELCateg00Ext
            cEntity.Deserialize(cItem)
            MyBase.Add(cEntity)
        Next
        Return DirectCast(Me, EXT.TRELCateg00CollObsExt)
    End Function

End Class
End Namespace
