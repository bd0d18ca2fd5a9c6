Imports System.Collections.ObjectModel
Imports BriteVex.EXT

Namespace BASE
<Serializable()> _
Public Class TARTLOGCHCollObsBase
    Inherits ObservableCollection(Of EXT.TARTLOGCHExt)

    ''' <summary>
    ''' The new TARTLOGCHCollObsExt holds the same item references and none of this collection's
    ''' CollectionChanged subscribers.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of TARTLOGCHExt)

        Dim pCollection As New EXT.TARTLOGCHCollObsExt
        For Each TARTLOGCHExt As TARTLOGCHExt In Me
            pCollection.Add(TARTLOGCHExt)
        Next TARTLOGCHExt
        Return pCollection

    End Function

    ''' <summary>
    ''' Items come from each element's DeepClone, so edits to the copies leave this collection's
    ''' items untouched.
    ''' </summary>
    Public Overridable Function DeepClone() As ObservableCollection(Of TARTLOGCHExt)

        Dim pCollection As New EXT.TARTLOGCHCollObsExt
        Dim pTARTLOGCHExt As EXT.TARTLOGCHExt

        For Each TARTLOGCHExt As TARTLOGCHExt In Me

            pTARTLOGCHExt = New EXT.TARTLOGCHExt

            pTARTLOGCHExt = TARTLOGCHExt.DeepClone

            pCollection.Add(pTARTLOGCHExt)

        Next TARTLOGCHExt

        Return pCollection

    End Function

    Public Function Serialize() As String

        Dim lvSerialize As String = String.Empty
        Dim lvSerializeTemp As String = String.Empty

        For Each TARTLOGCHExt As TARTLOGCHExt In Me

            lvSerialize = TARTLOGCHExt.Serialize()

            ' Joins items with "|#|": items "x" and "y" give "x|#|y|#|" before trimming.
            lvSerializeTemp = lvSerializeTemp & lvSerialize & "|#|"

        Next TARTLOGCHExt

        ' Removes the last separator only when the text is longer than three characters; a lone
        ' item serialized as empty text leaves "|#|".
        If lvSerializeTemp.Length > 3 Then

            lvSerializeTemp = lvSerializeTemp.Remove(lvSerializeTemp.Length - 3)

        End If

        Return lvSerializeTemp

    End Function

    Public Function Deserialize(ByVal pString As String) As EXT.TARTLOGCHCollObsExt

        ' Null or empty input returns the collection unchanged and raises no change events.
        If String.IsNullOrEmpty(pString) Then Return Me
        ' The VB Split treats the whole "|#|" as one delimiter, so "x|#|y" gives two pieces.
        Dim lvArray As String() = Split(pString, "|#|")
        Dim lvTARTLOGCHExt As EXT.TARTLOGCHExt

        For Each item As String In lvArray

            lvTARTLOGCHExt = New EXT.TARTLOGCHExt
            lvTARTLOGCHExt.Deserialize(item)
            ' Each Add appends after existing items and raises its own CollectionChanged event.
            Me.Add(lvTARTLOGCHExt)

        Next

        Return Me

    End Function

End Class
End Namespace
