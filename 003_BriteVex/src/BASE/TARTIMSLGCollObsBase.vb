' Keeps an observable list of TARTIMSLGExt elements that can be cloned and converted to and from
' one string. Serialize joins each element's Serialize text with "|#|", and Deserialize splits on
' that marker and creates one new element per part. Because this is an ObservableCollection, each
' Add raises a collection-change notification, including each Add made during Deserialize.
Imports System.Collections.ObjectModel
Imports BriteVex.EXT

Namespace BASE
<Serializable()> _
Public Class TARTIMSLGCollObsBase
    Inherits ObservableCollection(Of EXT.TARTIMSLGExt)

    ''' <summary>
    ''' Copies the items into a new list, so the clone and the original share the same element
    ''' objects.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of TARTIMSLGExt)

        Dim pCollection As New EXT.TARTIMSLGCollObsExt

        For Each pItem As TARTIMSLGExt In Me
            pCollection.Add(pItem)
        Next pItem

        Return pCollection

    End Function

    ''' <summary>
    ''' Builds a new TARTIMSLGCollObsExt of independent copies through each element's DeepClone.
    ''' </summary>
    Public Overridable Function DeepClone() As ObservableCollection(Of TARTIMSLGExt)

        Dim pCollection As New EXT.TARTIMSLGCollObsExt
        Dim pTARTIMSLGExt As EXT.TARTIMSLGExt

        For Each TARTIMSLGExt As TARTIMSLGExt In Me

            pTARTIMSLGExt = New EXT.TARTIMSLGExt

            pTARTIMSLGExt = TARTIMSLGExt.DeepClone

            pCollection.Add(pTARTIMSLGExt)

        Next TARTIMSLGExt

        Return pCollection

    End Function

    Public Function Serialize() As String

        Dim lvSerialize As String = String.Empty
        Dim lvSerializeTemp As String = String.Empty

        For Each TARTIMSLGExt As TARTIMSLGExt In Me

            lvSerialize = TARTIMSLGExt.Serialize()

            lvSerializeTemp = lvSerializeTemp & lvSerialize & "|#|"

        Next TARTIMSLGExt

        ' Removes the final "|#|", and an empty list gives an empty string.
        If lvSerializeTemp.Length > 3 Then

            lvSerializeTemp = lvSerializeTemp.Remove(lvSerializeTemp.Length - 3)

        End If

        Return lvSerializeTemp

    End Function

    Public Function Deserialize(ByVal pString As String) As EXT.TARTIMSLGCollObsExt

        ' Nothing or empty input adds no elements; any other input has its parts appended after
        ' the existing ones.
        If String.IsNullOrEmpty(pString) Then Return Me

        Dim lvArray As String() = Split(pString, "|#|")
        Dim lvTARTIMSLGExt As EXT.TARTIMSLGExt

        For Each item As String In lvArray

            lvTARTIMSLGExt = New EXT.TARTIMSLGExt
            lvTARTIMSLGExt.Deserialize(item)
            Me.Add(lvTARTIMSLGExt)

        Next

        Return Me

    End Function

End Class
End Namespace
