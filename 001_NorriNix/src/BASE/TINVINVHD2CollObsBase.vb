Imports System.Collections.ObjectModel
Namespace BASE
''' <summary>
''' Offers the same text and binary round trips as the plain collection, but as an
''' ObservableCollection. Each Add, including those made during Deserialize, raises its own
''' CollectionChanged event for bound views.
''' </summary>
<Serializable()> _
Public Class TINVINVHD2CollObsBase
    Inherits ObservableCollection(Of NorriNix.EXT.TINVINVHD2Ext)

#Region "Constructor"
    Public Sub New()
        MyBase.New()
    End Sub
#End Region
#Region "Framework required procedures"
    ''' <summary>
    ''' The new collection shares the same record objects, so editing a record shows through both.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TINVINVHD2Ext)
        Dim retColl As EXT.TINVINVHD2CollObsExt = New EXT.TINVINVHD2CollObsExt
        For Each item As EXT.TINVINVHD2Ext In Me
            retColl.Add(item)
        Next
        Return retColl
    End Function
    Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TINVINVHD2Ext)
        Dim retColl As EXT.TINVINVHD2CollObsExt = New EXT.TINVINVHD2CollObsExt
        Dim loObj As EXT.TINVINVHD2Ext
        For Each item As EXT.TINVINVHD2Ext In Me
            loObj = New EXT.TINVINVHD2Ext
            loObj = item.DeepClone()
            retColl.Add(loObj)
        Next
        Return retColl
    End Function
    Public Overridable Function Serialize() As String
        Dim ctmp As String = String.Empty
        Dim retStr As String = String.Empty
        For Each item As EXT.TINVINVHD2Ext In Me
            ctmp = item.Serialize()
            retStr += ctmp + "|#|"
        Next item
        If retStr.Length > 3 Then
            retStr = retStr.Remove(retStr.Length - 3)
        End If
        Return retStr
    End Function
    Public Overridable Function Deserialize(pString As String) As EXT.TINVINVHD2CollObsExt
        ' IsNullOrEmpty catches both Nothing and "". Split would otherwise turn either into one
        ' empty piece, which would then fail inside the record's Deserialize.
        Dim ctmp() As String = If(String.IsNullOrEmpty(pString), New String() {}, Split(pString, "|#|"))
        Dim loItem As EXT.TINVINVHD2Ext
        For Each item As String In ctmp
            loItem = New EXT.TINVINVHD2Ext
            ' Each record parses its own fields. A malformed piece throws here, after earlier
            ' records were already added and their change events raised.
            loItem.Deserialize(item)
            MyBase.Add(loItem)
        Next item
        ' The cast requires this instance to be a TINVINVHD2CollObsExt at run time.
        Return CType(CObj(Me), EXT.TINVINVHD2CollObsExt)
    End Function
    Public Overridable Function FromByteArray(pByteArray() As Byte) As EXT.TINVINVHD2CollObsExt
        Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim retObj As EXT.TINVINVHD2CollObsExt
        Using ms As New System.IO.MemoryStream(pByteArray)
            ms.Position = 0
            retObj = CType(bf.Deserialize(ms), EXT.TINVINVHD2CollObsExt)
        End Using
        Return retObj
    End Function
    ''' <summary>
    ''' Serializes the collection and every record it holds with BinaryFormatter. FromByteArray
    ''' reads back only bytes produced this way as a TINVINVHD2CollObsExt.
    ''' </summary>
    Public Overridable Function ToByteArray() As Byte()
        Dim retArr() As Byte
        Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Using ms As New System.IO.MemoryStream()
            bf.Serialize(ms, Me)
            retArr = ms.ToArray()
        End Using
        Return retArr
    End Function
#End Region

End Class
End Namespace
