Imports System.Collections.ObjectModel

Namespace BASE
''' <summary>
''' Plain collection of bill headers. It raises no change notifications, unlike an
''' ObservableCollection.
''' </summary>
<Serializable()> _
Public Class TARTBOMSTCollBase
    Inherits Collection(Of BriteVex.EXT.TARTBomsTExt)
    ''' <summary>
    ''' ShallowClone
    ''' </summary>
    ''' Erzeugt einen ShallowClone
    Public Overridable Function ShallowClone() As Collection(Of BriteVex.EXT.TARTBomsTExt)
        Dim lvData As New BriteVex.EXT.TARTBomsTCollExt
        For Each lvData1 As BriteVex.EXT.TARTBomsTExt In Me
            lvData.Add(lvData1)
        Next
        Return lvData
    End Function
    ''' <summary>
    ''' DeepClone
    ''' </summary>
    ''' Erzeugt einen DeepClone
    Public Overridable Function DeepClone() As Collection(Of BriteVex.EXT.TARTBomsTExt)
        Dim lvData As New BriteVex.EXT.TARTBomsTCollExt
        Dim lvTypeData As BriteVex.EXT.TARTBomsTExt
        For Each lvData1 As BriteVex.EXT.TARTBomsTExt In Me
            lvTypeData = New BriteVex.EXT.TARTBomsTExt
            ' Each header is copied by its own DeepClone, so the returned TARTBomsTCollExt holds
            ' independent headers.
            lvTypeData = lvData1.DeepClone
            lvData.Add(lvTypeData)
        Next
        Return lvData
    End Function
    ''' <summary>
    ''' Serialize
    ''' </summary>
    ''' Erzeugt einen Serialize String
    Public Function Serialize() As String
        Dim lvAktSerializeString As String = String.Empty
        Dim lvResultSerializeString As String = String.Empty
        For Each lvData As BriteVex.EXT.TARTBomsTExt In Me
            lvAktSerializeString = lvData.Serialize
            ' Example: headers "a|@|b" and "c|@|d" give "a|@|b|#|c|@|d" after the trailing "|#|"
            ' is cut.
            lvResultSerializeString = lvResultSerializeString & lvAktSerializeString & "|#|"
        Next
        If lvResultSerializeString.Length > 3 Then
            lvResultSerializeString = lvResultSerializeString.Remove(lvResultSerializeString.Length - 3)
        End If
        Return lvResultSerializeString
    End Function
    ''' <summary>
    ''' Deserialize
    ''' </summary>
    ''' Liest einen Serialize String ein
    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTBomsTCollExt
        ' Headers are appended to the existing ones. An empty string, as written for an
        ' empty collection, adds no headers.
        If String.IsNullOrEmpty(pString) Then
            Return Me
        End If
        Dim lvAllStrings() As String = Split(pString, "|#|")
        Dim lvTypData As BriteVex.EXT.TARTBomsTExt
        For Each lvAktString As String In lvAllStrings
            lvTypData = New BriteVex.EXT.TARTBomsTExt
            lvTypData.Deserialize(lvAktString)
            MyBase.Add(lvTypData)
        Next
        Return Me
    End Function
End Class
End Namespace
