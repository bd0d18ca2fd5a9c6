' Keeps TARTBBXHDExt items in an observable list, copies the list shallowly or deeply, and turns
' it into one text string and back. Serialize asks each item for its own text and joins the pieces
' with "|#|". Deserialize splits on that marker and gives each piece to a new item's Deserialize,
' so both sides must use the same marker and no item's text may contain it. Both clone methods
' build a TARTBBXHDCollObsExt and return it as an ObservableCollection.
Imports System.Collections.ObjectModel

Namespace BASE
<Serializable()> _
Public Class TARTBBXHDCollObsBase
    Inherits ObservableCollection(Of BriteVex.EXT.TARTBBXHDExt)
    ''' <summary>
    ''' ShallowClone
    ''' </summary>
    ''' Erzeugt einen ShallowClone
    Public Overridable Function ShallowClone() As ObservableCollection(Of BriteVex.EXT.TARTBBXHDExt)
        Dim lvData As New BriteVex.EXT.TARTBBXHDCollObsExt
        For Each lvData1 As BriteVex.EXT.TARTBBXHDExt In Me
            ' The copy holds the same item objects, so an edit to an item shows in both lists,
            ' while adding or removing an item changes only one list.
            lvData.Add(lvData1)
        Next
        Return lvData
    End Function
    ''' <summary>
    ''' DeepClone
    ''' </summary>
    ''' Erzeugt einen DeepClone
    Public Overridable Function DeepClone() As ObservableCollection(Of BriteVex.EXT.TARTBBXHDExt)
        Dim lvData As New BriteVex.EXT.TARTBBXHDCollObsExt
        Dim lvTypeData As BriteVex.EXT.TARTBBXHDExt
        For Each lvData1 As BriteVex.EXT.TARTBBXHDExt In Me
            lvTypeData = New BriteVex.EXT.TARTBBXHDExt
            ' The new list gets whatever each item's DeepClone returns, so how far the copy is
            ' independent depends on that method.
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
        For Each lvData As BriteVex.EXT.TARTBBXHDExt In Me
            lvAktSerializeString = lvData.Serialize
            lvResultSerializeString = lvResultSerializeString & lvAktSerializeString & "|#|"
        Next
        ' Removes the final "|#|", so items whose texts are "a" and "b" give "a|#|b". An empty
        ' list never enters the loop and stays String.Empty, which Deserialize reads back as no
        ' items.
        If lvResultSerializeString.Length > 3 Then
            lvResultSerializeString = lvResultSerializeString.Remove(lvResultSerializeString.Length - 3)
        End If
        Return lvResultSerializeString
    End Function
    ''' <summary>
    ''' Deserialize
    ''' </summary>
    ''' Liest einen Serialize String ein
    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTBBXHDCollObsExt
        ' Items are appended to the current content rather than replacing it. An empty string
        ' adds no item.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim lvAllStrings() As String = Split(pString, "|#|")
        Dim lvTypData As BriteVex.EXT.TARTBBXHDExt
        For Each lvAktString As String In lvAllStrings
            lvTypData = New BriteVex.EXT.TARTBBXHDExt
            lvTypData.Deserialize(lvAktString)
            MyBase.Add(lvTypData)
        Next
        Return Me
    End Function
End Class
End Namespace
