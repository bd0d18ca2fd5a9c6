' Keeps TARTBomcoExt lines in an observable list, copies the list shallowly or deeply, and turns
' it into one text string and back. Serialize joins each line's own "|@|" text with "|#|", and
' Deserialize splits on "|#|" and rebuilds each line through TARTBomcoExt.Deserialize. Both clone
' methods return a TARTBomcoCollObsExt under the ObservableCollection type.
Imports System.Collections.ObjectModel

Namespace BASE
<Serializable()> _
Public Class TARTBOMCOCollObsBase
    Inherits ObservableCollection(Of BriteVex.EXT.TARTBomcoExt)
    ''' <summary>
    ''' ShallowClone
    ''' </summary>
    ''' Erzeugt einen ShallowClone
    Public Overridable Function ShallowClone() As ObservableCollection(Of BriteVex.EXT.TARTBomcoExt)
        Dim lvData As New BriteVex.EXT.TARTBomcoCollObsExt
        For Each lvData1 As BriteVex.EXT.TARTBomcoExt In Me
            ' Only references are copied, so the two lists share their line objects, while adding
            ' or removing a line changes only one list.
            lvData.Add(lvData1)
        Next
        Return lvData
    End Function
    ''' <summary>
    ''' DeepClone
    ''' </summary>
    ''' Erzeugt einen DeepClone
    Public Overridable Function DeepClone() As ObservableCollection(Of BriteVex.EXT.TARTBomcoExt)
        Dim lvData As New BriteVex.EXT.TARTBomcoCollObsExt
        Dim lvTypeData As BriteVex.EXT.TARTBomcoExt
        For Each lvData1 As BriteVex.EXT.TARTBomcoExt In Me
            lvTypeData = New BriteVex.EXT.TARTBomcoExt
            ' The new list holds the copies returned by each line's DeepClone, so editing a copied
            ' line leaves the original unchanged.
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
            lvResultSerializeString = lvResultSerializeString & lvAktSerializeString & "|#|"
        Next
        ' Trimming the last "|#|" turns two lines into "line1|#|line2". With no lines the loop
        ' never runs and the result stays String.Empty.
        If lvResultSerializeString.Length > 3 Then
            lvResultSerializeString = lvResultSerializeString.Remove(lvResultSerializeString.Length - 3)
        End If
        Return lvResultSerializeString
    End Function
    ''' <summary>
    ''' Deserialize
    ''' </summary>
    ''' Liest einen Serialize String ein
    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTBomcoCollObsExt
        ' New lines are appended and raise CollectionChanged one at a time. An empty string adds
        ' no line.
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
