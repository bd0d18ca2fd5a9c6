Imports System.Collections.ObjectModel

Namespace TYPES
Public Class TArticlePickByLightInformationCollTypes
    Inherits Collection(Of TArticlePickByLightInformationTypes)

    ''' <summary>
    ''' A new list holding the same rows, so adding or removing on either does not show in the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of TArticlePickByLightInformationTypes)
        Dim pvColl As New TArticlePickByLightInformationCollTypes
        For Each row As TArticlePickByLightInformationTypes In Me
            pvColl.Add(row)
        Next
        Return pvColl
    End Function
    ''' <summary>
    ''' Each row is copied with the row's own DeepClone, which copies only PickNr and Quantity.
    ''' </summary>
    Public Overridable Function DeepClone() As Collection(Of TArticlePickByLightInformationTypes)
        Dim pvColl As New TArticlePickByLightInformationCollTypes
        For Each row As TArticlePickByLightInformationTypes In Me
            Dim pvItem As New TArticlePickByLightInformationTypes
            pvItem = row.DeepClone
            pvColl.Add(pvItem)
        Next
        Return pvColl
    End Function
    Public Function Serialize() As String
        Dim pvValue As String = String.Empty
        Dim pvResult As String = String.Empty
        For Each row As TArticlePickByLightInformationTypes In Me
            pvValue = row.Serialize
            ' Rows are joined by "|#|": rows "a" and "b" give "a|#|b".
            pvResult &= (pvValue & "|#|")
        Next
        ' An empty collection stays "", so Remove never gets a negative index.
        If pvResult.Length > 3 Then
            pvResult = pvResult.Remove(pvResult.Length - 3)
        End If
        Return pvResult
    End Function
    ''' <summary>
    ''' Appends to the existing items and returns this same collection. An empty input adds
    ''' no rows.
    ''' </summary>
    Public Function Deserialize(pString As String) As TArticlePickByLightInformationCollTypes
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim temp As String() = Split(pString, "|#|")

        For Each item As String In temp
            Dim row As New TArticlePickByLightInformationTypes
            row.Deserialize(item)
            MyBase.Add(row)
        Next
        Return Me
    End Function
End Class
End Namespace
