Imports System.Collections.ObjectModel
Imports BriteVex.EXT

Namespace BASE
<Serializable()> _
Public Class TARTLOGCHCollBase
    Inherits Collection(Of EXT.TARTLOGCHExt)

    ''' <summary>
    ''' Copies only references: the new TARTLOGCHCollExt holds the same TARTLOGCHExt objects, so a
    ''' change to an item shows through both collections.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of TARTLOGCHExt)

        Dim pCollection As New EXT.TARTLOGCHCollExt

        For Each TARTLOGCHExt As TARTLOGCHExt In Me

            pCollection.Add(TARTLOGCHExt)

        Next TARTLOGCHExt

        Return pCollection

    End Function

    ''' <summary>
    ''' Each element's own DeepClone result goes into a new TARTLOGCHCollExt in the same order, so
    ''' no item is shared with this collection.
    ''' </summary>
    Public Overridable Function DeepClone() As Collection(Of TARTLOGCHExt)

        Dim pCollection As New EXT.TARTLOGCHCollExt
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

            ' Each item is followed by "|#|"; for items "a" and "b" this builds "a|#|b|#|".
            lvSerializeTemp = lvSerializeTemp & lvSerialize & "|#|"

        Next TARTLOGCHExt

        ' Cuts the trailing separator, turning "a|#|b|#|" into "a|#|b"; an empty collection yields
        ' an empty string.
        If lvSerializeTemp.Length > 3 Then

            lvSerializeTemp = lvSerializeTemp.Remove(lvSerializeTemp.Length - 3)

        End If

        Return lvSerializeTemp

    End Function

    Public Function Deserialize(ByVal pString As String) As EXT.TARTLOGCHCollExt

        ' Null or empty input adds nothing and returns the collection as it is.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim lvArray As String() = Split(pString, "|#|")
        Dim lvTARTLOGCHExt As EXT.TARTLOGCHExt

        ' Parsed items are appended after any already held, in text order.
        For Each item As String In lvArray

            lvTARTLOGCHExt = New EXT.TARTLOGCHExt
            lvTARTLOGCHExt.Deserialize(item)
            Me.Add(lvTARTLOGCHExt)

        Next

        Return Me

    End Function

End Class
End Namespace
