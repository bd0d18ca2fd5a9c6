Imports System.Collections.ObjectModel
Namespace BASE
<Serializable()> _
Public Class TINVINVDT2CollBase
    Inherits Collection(Of NorriNix.EXT.TINVINVDT2Ext)

#Region "Constructor"
    Public Sub New()
        MyBase.New()
    End Sub
#End Region
#Region "Framework required procedures"
    Public Overridable Function ShallowClone() As Collection(Of EXT.TINVINVDT2Ext)
        Return CType(MemberwiseClone(), Collection(Of EXT.TINVINVDT2Ext))
    End Function
    Public Overridable Function DeepClone() As Collection(Of EXT.TINVINVDT2Ext)
        Dim retColl As EXT.TINVINVDT2CollExt = New EXT.TINVINVDT2CollExt
        Dim loCol As EXT.TINVINVDT2Ext
        For Each item As EXT.TINVINVDT2Ext In Me
            loCol = New EXT.TINVINVDT2Ext
            loCol = item.DeepClone()
            retColl.Add(loCol)
        Next
        Return retColl
    End Function
    Public Overridable Function Serialize() As String
        Dim ctmp As String = String.Empty
        Dim retStr As String = String.Empty
        For Each item As EXT.TINVINVDT2Ext In Me
            ctmp = item.Serialize()
            retStr += ctmp + "|#|"
        Next item
        If retStr.Length > 3 Then
            retStr = retStr.Remove(retStr.Length - 3)
        End If
        Return retStr
    End Function
    Public Overridable Function Deserialize(pString As String) As EXT.TINVINVDT2CollExt
        Dim ctmp() As String = Split(pString, "|#|")
        Dim loItem As EXT.TINVINVDT2Ext
        For Each item As String In ctmp
            loItem = New EXT.TINVINVDT2Ext
            loItem.Deserialize(item)
            MyBase.Add(loItem)
        Next item
        Return CType(CObj(Me), EXT.TINVINVDT2CollExt)
    End Function
#End Region

End Class

<Serializable()> _
Public Class TINVINVDT2CollObsBase
    Inherits ObservableCollection(Of NorriNix.EXT.TINVINVDT2Ext)

#Region "Constructor"
    Public Sub New()
        MyBase.New()
    End Sub
#End Region
#Region "Framework required procedures"
    Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TINVINVDT2Ext)
        Return CType(MemberwiseClone(), ObservableCollection(Of EXT.TINVINVDT2Ext))
    End Function
    Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TINVINVDT2Ext)
        Dim retColl As EXT.TINVINVDT2CollObsExt = New EXT.TINVINVDT2CollObsExt
        Dim loObj As EXT.TINVINVDT2Ext
        For Each item As EXT.TINVINVDT2Ext In Me
            loObj = New EXT.TINVINVDT2Ext
            loObj = item.DeepClone()
            retColl.Add(loObj)
        Next
        Return retColl
    End Function
    Public Overridable Function Serialize() As String
        Dim ctmp As String = String.Empty
        Dim retStr As String = String.Empty
        For Each item As EXT.TINVINVDT2Ext In Me
            ctmp = item.Serialize()
            retStr += ctmp + "|#|"
        Next item
        If retStr.Length > 3 Then
            retStr = retStr.Remove(retStr.Length - 3)
        End If
        Return retStr
    End Function
    Public Overridable Function Deserialize(pString As String) As EXT.TINVINVDT2CollObsExt
        Dim ctmp() As String = Split(pString, "|#|")
        Dim loItem As EXT.TINVINVDT2Ext
        For Each item As String In ctmp
            loItem = New EXT.TINVINVDT2Ext
            loItem.Deserialize(item)
            MyBase.Add(loItem)
        Next item
        Return CType(CObj(Me), EXT.TINVINVDT2CollObsExt)
    End Function
#End Region

End Class
End Namespace
