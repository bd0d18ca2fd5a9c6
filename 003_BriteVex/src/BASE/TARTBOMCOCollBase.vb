Imports System.Collections.ObjectModel

Namespace BASE
''' <summary>
''' Plain collection of component lines. Unlike the observable variant, it raises no change
''' notifications to bound views.
''' </summary>
<Serializable()> _
Public Class TARTBOMCOCollBase
    Inherits Collection(Of BriteVex.EXT.TARTBomcoExt)
    ''' <summary>
    ''' ShallowClone
    ''' </summary>
    ''' Erzeugt einen ShallowClone
    Public Overridable Function ShallowClone() As Collection(Of BriteVex.EXT.TARTBomcoExt)
        Dim lvData As New BriteVex.EXT.TARTBomcoCollExt
        For Each lvData1 As BriteVex.EXT.TARTBomcoExt In Me
            lvData.Add(lvData1)
        Next
        Return lvData
    End Function
    ''' <summary>
    ''' DeepClone
    ''' </summary>
    ''' Erzeugt einen DeepClone
    Public Overridable Function DeepClone() As Collection(Of BriteVex.EXT.TARTBomcoExt)
        Dim lvData As New BriteVex.EXT.TARTBomcoCollExt
        Dim lvTypeData As BriteVex.EXT.TARTBomcoExt
        For Each lvData1 As BriteVex.EXT.TARTBomcoExt In Me
            lvTypeData = New BriteVex.EXT.TARTBomcoExt
            ' Each line is copied by its own DeepClone, so editing a cloned line leaves the
            ' original untouched. The result's runtime type is TARTBomcoCollExt.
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
        For Each lvData As BriteVex.EXT.TARTBomcoExt In Me
            lvAktSerializeString = lvData.Serialize
            ' Example: lines "a|@|b" and "c|@|d" give "a|@|b|#|c|@|d" once the trailing "|#|" is
            ' removed.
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
    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTBomcoCollExt
        ' Lines are appended to the existing ones. An empty string stands for an empty collection
        ' and adds no line.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim lvAllStrings() As String = Split(pString, "|#|")
        Dim lvTypData As BriteVex.EXT.TARTBomcoExt
        For Each lvAktString As String In lvAllStrings
            lvTypData = New BriteVex.EXT.TARTBomcoExt
            lvTypData.Deserialize(lvAktString)
            MyBase.Add(lvTypData)
        Next
        Return Me
    End Function
End Class
End Namespace
