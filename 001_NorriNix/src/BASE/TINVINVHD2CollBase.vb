Imports System.Collections.ObjectModel
Namespace BASE
''' <summary>
''' Plain Collection of TINVINVHD2Ext records. It clones, joins and splits them by handing each
''' record to its own DeepClone, Serialize and Deserialize, and it round-trips the whole list
''' through BinaryFormatter.
''' </summary>
<Serializable()> _
Public Class TINVINVHD2CollBase
    Inherits Collection(Of NorriNix.EXT.TINVINVHD2Ext)

#Region "Constructor"
    Public Sub New()
        MyBase.New()
    End Sub
#End Region
#Region "Framework required procedures"
    ''' <summary>
    ''' Copies references only, so both collections hold the same record objects.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of EXT.TINVINVHD2Ext)
        Dim retColl As EXT.TINVINVHD2CollExt = New EXT.TINVINVHD2CollExt
        For Each item As EXT.TINVINVHD2Ext In Me
            retColl.Add(item)
        Next
        Return retColl
    End Function
    Public Overridable Function DeepClone() As Collection(Of EXT.TINVINVHD2Ext)
        Dim retColl As EXT.TINVINVHD2CollExt = New EXT.TINVINVHD2CollExt
        Dim loCol As EXT.TINVINVHD2Ext
        For Each item As EXT.TINVINVHD2Ext In Me
            loCol = New EXT.TINVINVHD2Ext
            loCol = item.DeepClone()
            retColl.Add(loCol)
        Next
        Return retColl
    End Function
    ''' <summary>
    ''' Records are separated by "|#|", distinct from the "|@|" between a record's fields. An empty
    ''' collection gives "", and a single record gives its own text unchanged.
    ''' </summary>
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
    ''' <summary>
    ''' Records are added after the existing ones. In Visual Basic a comparison with "" is also true
    ''' for Nothing, so both empty and null input add nothing and return this instance.
    ''' </summary>
    Public Overridable Function Deserialize(pString As String) As EXT.TINVINVHD2CollExt
        If pString = "" Then
            Return CType(CObj(Me), EXT.TINVINVHD2CollExt)
        End If
        Dim ctmp() As String = Split(pString, "|#|")
        Dim loItem As EXT.TINVINVHD2Ext
        ' Every piece must hold a complete record. An empty piece between two separators reaches
        ' TINVINVHD2Ext.Deserialize, where indexing past its single piece throws.
        For Each item As String In ctmp
            loItem = New EXT.TINVINVHD2Ext
            loItem.Deserialize(item)
            MyBase.Add(loItem)
        Next item
        Return CType(CObj(Me), EXT.TINVINVHD2CollExt)
    End Function
    ''' <summary>
    ''' Returns a new collection built from the bytes and does not modify this one. The cast fails
    ''' unless the stored root is a TINVINVHD2CollExt.
    ''' </summary>
    Public Overridable Function FromByteArray(pByteArray() As Byte) As EXT.TINVINVHD2CollExt
        Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim retObj As EXT.TINVINVHD2CollExt
        Using ms As New System.IO.MemoryStream(pByteArray)
            ms.Position = 0
            retObj = CType(bf.Deserialize(ms), EXT.TINVINVHD2CollExt)
        End Using
        Return retObj
    End Function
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
