' Two list types for TPARPARGRExt items, one plain and one that raises change notifications, each
' able to copy itself and to turn itself into text. Serialize asks each item for its own string
' and joins the strings with |#|. Deserialize splits on the same marker and hands each piece to a
' new item's Deserialize, appending the items to the current list. Both classes carry the same
' logic, so a change to the text format must be made in both.
Imports System.Collections.ObjectModel
Imports LyPAR_TYPES.STRUCT
Imports LyPAR_TYPES.EXT

Namespace BASE

#Region "LyAuditingParGroup Base Type"

<Serializable()> _
Public Class TPARPARGRCollBase
    Inherits Collection(Of TPARPARGRExt)

    ''' <summary>
    ''' A new list holding the same items, so adding or removing on either does not show in the
    ''' other. Use DeepClone for independent items.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of TPARPARGRExt)

        Dim aRes As New TPARPARGRCollExt
        For Each aData As TPARPARGRExt In Me
            aRes.Add(aData)
        Next
        Return aRes

    End Function

    Public Overridable Function DeepClone() As Collection(Of TPARPARGRExt)

        Dim aRes As New TPARPARGRCollExt

        For Each aData As TPARPARGRExt In Me

            Dim aItem As New TPARPARGRExt
            ' Each copy comes from the item's own DeepClone, so that method decides how deep the
            ' copy goes.
            aItem = aData.DeepClone
            aRes.Add(aItem)

        Next
        Return aRes

    End Function

    Public Function Serialize() As String

        Dim aRes As String = String.Empty
        Dim aStepData As String = String.Empty
        For Each aData As TPARPARGRExt In Me

            aStepData = aData.Serialize()
            ' Each piece is followed by |#| and the trailing marker is cut off afterwards: items a
            ' and b give a|#|b|#|, then a|#|b. An empty list yields an empty string.
            aRes = aRes & aStepData & "|#|"

        Next
        If aRes.Length > 3 Then
            aRes = aRes.Remove(aRes.Length - 3)
        End If
        Return aRes

    End Function

    Public Function Deserialize(ByVal pString As String) As TPARPARGRCollExt

        Dim aRes As TPARPARGRCollExt
        Dim aResItem As TPARPARGRExt
        Dim aCol As String()
        ' Nothing or an empty string leaves the list as it is. Otherwise items are appended to any
        ' already held, so call Clear first to rebuild the list from text.
        If String.IsNullOrEmpty(pString) Then Return Me
        aCol = Split(pString, "|#|")

        For Each aStr As String In aCol

            aResItem = New TPARPARGRExt
            aResItem.Deserialize(aStr)
            Add(aResItem)

        Next

        ' Returning Me as TPARPARGRCollExt works only when this object is that type at run time;
        ' otherwise the conversion throws InvalidCastException.
        aRes = Me
        Return aRes

    End Function

End Class

<Serializable()> _
Public Class TPARPARGRCollObsBase
    Inherits ObservableCollection(Of TPARPARGRExt)

    Public Overridable Function ShallowClone() As ObservableCollection(Of TPARPARGRExt)

        Dim aRes As New TPARPARGRCollObsExt
        For Each aData As TPARPARGRExt In Me
            aRes.Add(aData)
        Next
        Return aRes

    End Function

    Public Overridable Function DeepClone() As ObservableCollection(Of TPARPARGRExt)

        Dim aRes As New TPARPARGRCollObsExt

        For Each aData As TPARPARGRExt In Me

            Dim aItem As New TPARPARGRExt
            aItem = aData.DeepClone
            aRes.Add(aItem)

        Next
        Return aRes

    End Function

    Public Function Serialize() As String

        Dim aRes As String = String.Empty
        Dim aStepData As String = String.Empty
        For Each aData As TPARPARGRExt In Me

            aStepData = aData.Serialize()
            aRes = aRes & aStepData & "|#|"

        Next
        If aRes.Length > 3 Then
            aRes = aRes.Remove(aRes.Length - 3)
        End If
        Return aRes

    End Function

    Public Function Deserialize(ByVal pString As String) As TPARPARGRCollObsExt

        Dim aRes As TPARPARGRCollObsExt
        Dim aResItem As TPARPARGRExt
        Dim aCol As String()
        If String.IsNullOrEmpty(pString) Then Return Me
        aCol = Split(pString, "|#|")

        For Each aStr As String In aCol

            aResItem = New TPARPARGRExt
            aResItem.Deserialize(aStr)
            ' On this observable list each Add raises CollectionChanged, so a bound view is told
            ' once per piece.
            Add(aResItem)

        Next

        aRes = Me
        Return aRes

    End Function

End Class

#End Region

End Namespace
