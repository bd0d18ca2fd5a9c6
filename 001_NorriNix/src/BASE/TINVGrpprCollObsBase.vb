Imports System.Collections.ObjectModel
Namespace BASE
<Serializable()> _
Public Class TINVGrpprCollObsBase
    Inherits ObservableCollection(Of NorriNix.EXT.TINVGrpprExt)

#Region "Constructor"
    Public Sub New()
        MyBase.New()
    End Sub
#End Region
#Region "Framework required procedures"
    Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TINVGrpprExt)
        Return CType(MemberwiseClone(), ObservableCollection(Of EXT.TINVGrpprExt))
    End Function
    Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TINVGrpprExt)
        Dim retColl As EXT.TINVGrpprCollObsExt = New EXT.TINVGrpprCollObsExt
        Dim loObj As EXT.TINVGrpprExt
        For Each item As EXT.TINVGrpprExt In Me
            loObj = New EXT.TINVGrpprExt
            loObj = item.DeepClone()
            retColl.Add(loObj)
        Next
        Return retColl
    End Function
    Public Overridable Function Serialize() As String
        Dim ctmp As String = String.Empty
        Dim retStr As String = String.Empty
        For Each item As EXT.TINVGrpprExt In Me
            ctmp = item.Serialize()
            retStr += ctmp + "|#|"
        Next item
        If retStr.Length > 3 Then
            retStr = retStr.Remove(retStr.Length - 3)
        End If
        Return retStr
    End Function
    Public Overridable Function Deserialize(pString As String) As EXT.TINVGrpprCollObsExt
        Dim ctmp() As String = Split(pString, "|#|")
        Dim loItem As EXT.TINVGrpprExt
        For Each item As String In ctmp
            loItem = New EXT.TINVGrpprExt
            loItem.Deserialize(item)
            MyBase.Add(loItem)
        Next item
        Return CType(CObj(Me), EXT.TINVGrpprCollObsExt)
    End Function
#End Region

End Class
End Namespace
