Imports System.Collections.ObjectModel

Namespace TYPES
Public Class TArticlePickByLightInformationCollTypes
    Inherits Collection(Of TArticlePickByLightInformationTypes)

    ''' <summary>
    ''' Fields are copied by reference, so the clone shares the original's item list.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of TArticlePickByLightInformationTypes)
        Return DirectCast(MemberwiseClone(), Collection(Of TArticlePickByLightInformationTypes))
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
    ''' Appends to the existing items and returns this same collection. An empty input still reaches
    ''' row.Deserialize once.
    ''' </summary>
    Public Function Deserialize(pString As String) As TArticlePickByLightInformationCollTypes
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
