' Holds a list of TARTNAMXXExt elements and converts it to and from one string. Serialize joins
' each element's Serialize text with "|#|", and Deserialize splits on that marker and adds one new
' element per part. The clone methods return a new TARTNAMXXCollExt holding either the same
' elements or each one's DeepClone.
Imports System.Collections.ObjectModel
Imports BriteVex.EXT

Namespace BASE
<Serializable()> _
Public Class TARTNAMXXCollBase
    Inherits Collection(Of EXT.TARTNAMXXExt)

    ''' <summary>
    ''' Copies the list but not its elements, so the clone and the original share the same element
    ''' objects.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of TARTNAMXXExt)

        Dim pCollection As New EXT.TARTNAMXXCollExt
        For Each TARTNAMXXExt As TARTNAMXXExt In Me
            pCollection.Add(TARTNAMXXExt)
        Next TARTNAMXXExt
        Return pCollection

    End Function

    ''' <summary>
    ''' Makes independent copies, so changes to the clone's elements do not reach the original's.
    ''' </summary>
    Public Overridable Function DeepClone() As Collection(Of TARTNAMXXExt)

        Dim pCollection As New EXT.TARTNAMXXCollExt
        Dim pTARTNAMXXExt As EXT.TARTNAMXXExt

        For Each TARTNAMXXExt As TARTNAMXXExt In Me

            pTARTNAMXXExt = New EXT.TARTNAMXXExt

            pTARTNAMXXExt = TARTNAMXXExt.DeepClone

            pCollection.Add(pTARTNAMXXExt)

        Next TARTNAMXXExt

        Return pCollection

    End Function

    Public Function Serialize() As String

        Dim lvSerialize As String = String.Empty
        Dim lvSerializeTemp As String = String.Empty

        For Each TARTNAMXXExt As TARTNAMXXExt In Me

            lvSerialize = TARTNAMXXExt.Serialize()

            lvSerializeTemp = lvSerializeTemp & lvSerialize & "|#|"

        Next TARTNAMXXExt

        ' Removes the last separator, and an empty list returns an empty string.
        If lvSerializeTemp.Length > 3 Then

            lvSerializeTemp = lvSerializeTemp.Remove(lvSerializeTemp.Length - 3)

        End If

        Return lvSerializeTemp

    End Function

    Public Function Deserialize(ByVal pString As String) As EXT.TARTNAMXXCollExt

        ' Nothing or empty input gives an empty array, so nothing is added; any other input adds
        ' its parts after the elements already present, so "a|#|b" adds two.
        Dim lvArray As String() = If(String.IsNullOrEmpty(pString), New String() {}, Split(pString, "|#|"))
        Dim lvTARTNAMXXExt As EXT.TARTNAMXXExt

        For Each item As String In lvArray

            lvTARTNAMXXExt = New EXT.TARTNAMXXExt
            lvTARTNAMXXExt.Deserialize(item)
            Me.Add(lvTARTNAMXXExt)

        Next

        Return Me

    End Function

End Class
End Namespace
