Imports System.Collections.ObjectModel
Imports LyPAR_TYPES.EXT

Namespace BASE
<Serializable>
Public Class TPARPARVACollObsBase
    Inherits ObservableCollection(Of TPARPARVAExt)

    ''' <summary>
    ''' A new list holding the same items, without this list's handlers, so adding or removing
    ''' on either does not show in the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of TPARPARVAExt)
        Dim CollClone As New TPARPARVACollObsExt
        For Each Item As TPARPARVAExt In Me
            CollClone.Add(Item)
        Next
        Return CollClone
    End Function

    ''' <summary>
    ''' Returns a TPARPARVACollObsExt that holds a DeepClone of each item. Handlers on this
    ''' collection are not carried over.
    ''' </summary>
    Public Overridable Function DeepClone() As ObservableCollection(Of TPARPARVAExt)
        Dim CollClone As TPARPARVACollObsExt
        Dim ItemClone As TPARPARVAExt

        CollClone = New TPARPARVACollObsExt

        For Each Item As TPARPARVAExt In Me
            ItemClone = New TPARPARVAExt()
            ItemClone = Item.DeepClone()
            CollClone.Add(ItemClone)
        Next

        Return CollClone
    End Function

    Public Function Serialize() As String
        Dim SerializeString As String = String.Empty
        Dim tmp As String = String.Empty

        For Each item As TPARPARVAExt In Me
            tmp = item.Serialize
            SerializeString += tmp + "|#|"
        Next
        ' Items are joined with "|#|" and the trailing separator is cut off, so "a" and "b" give
        ' "a|#|b". An empty collection gives an empty string.
        If SerializeString.Length > 3 Then
            SerializeString = SerializeString.Remove(SerializeString.Length - 3)
        End If

        Return SerializeString
    End Function
    ''' <summary>
    ''' Appends to this collection and returns Me. Each added item raises CollectionChanged. An
    ''' empty input adds no item.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As TPARPARVACollObsExt
        Dim tmpColl As String()

        If String.IsNullOrEmpty(pString) Then Return Me
        tmpColl = Split(pString, "|#|")
        For Each item As String In tmpColl
            Dim pTPARPARVAExt As New TPARPARVAExt
            pTPARPARVAExt.Deserialize(item)
            MyBase.Add(pTPARPARVAExt)
        Next
        Return Me
    End Function

End Class

End Namespace
