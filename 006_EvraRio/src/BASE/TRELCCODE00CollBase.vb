Option Strict On
Option Explicit On

Imports System.Collections.ObjectModel
Imports EvraRio.BASE

Namespace BASE
<Serializable()> Public Class TRELCCODE00CollBase
    Inherits Collection(Of EXT.TRELCcode00Ext)

    ''' <summary>
    ''' The copy is a new list holding the same items, so adding to either does not change the
    ''' other.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of EXT.TRELCcode00Ext)
        Dim cColl As New EXT.TRELCcode00CollExt
        For Each cItem As EXT.TRELCcode00Ext In Me
            cColl.Add(cItem)
        Next
        Return cColl
    End Function

    Public Overridable Function DeepClone() As Collection(Of EXT.TRELCcode00Ext)
        Dim cColl As New EXT.TRELCcode00CollExt
        For Each cItem As EXT.TRELCcode00Ext In Me
            Dim cEntity As New EXT.TRELCcode00Ext
            cEntity = cItem.DeepClone
            cColl.Add(cEntity)
        Next
        Return cColl
    End Function

    'Serialize
    Public Function Serialize() As String
        Dim cRet As String = String.Empty
        Dim cRecord As String = String.Empty
        For Each cItem As EXT.TRELCcode00Ext In Me
            cRecord = cItem.Serialize
            cRet &= cRecord & "|#|"
        Next
        ' Drops only the trailing "|#|"; an empty collection returns an empty string.
        If cRet.Length >= 3 Then cRet = cRet.Remove(cRet.Length - 3)
        Return cRet
    End Function

    ' Deserialize
    Public Function Deserialize(pString As String) As EXT.TRELCcode00CollExt
        Dim cRecords() As String
        Dim cEntity As EXT.TRELCcode00Ext
        ' An empty input adds no records, and parsed items are appended after any existing ones.
        If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TRELCcode00CollExt)
        cRecords = Split(pString, "|#|")
        For Each cItem As String In cRecords
            cEntity = New EXT.TRELCcode00Ext
            cEntity.Deserialize(cItem)
            MyBase.Add(cEntity)
        Next
        Return DirectCast(Me, EXT.TRELCcode00CollExt)
    End Function

End Class
End Namespace
