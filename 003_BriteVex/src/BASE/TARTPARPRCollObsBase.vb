Imports System.Collections.ObjectModel

Namespace BASE
    ''' <summary>
    ''' Observable list of parameter records. Items are joined by "|#|" in text form, so no item's
    ''' own text may contain that marker.
    ''' </summary>
    <Serializable()> Public Class TARTPARPRCollObsBase
        Inherits ObservableCollection(Of BriteVex.EXT.TARTPARPRExt)

        ''' <summary>
        ''' Builds a new TARTPARPRCollObsExt and adds each existing item to it uncloned, so the
        ''' result has the same order and the same item instances.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of BriteVex.EXT.TARTPARPRExt)
            Dim lvRetColl As New BriteVex.EXT.TARTPARPRCollObsExt
            For Each xEnum As BriteVex.EXT.TARTPARPRExt In Me
                lvRetColl.Add(xEnum)
            Next
            Return lvRetColl
        End Function

        ''' <summary>
        ''' Keeps the same order as ShallowClone, but each entry is the result of that item's own
        ''' DeepClone.
        ''' </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of BriteVex.EXT.TARTPARPRExt)
            Dim lvRetColl As New BriteVex.EXT.TARTPARPRCollObsExt()
            For Each xEnum As BriteVex.EXT.TARTPARPRExt In Me
                Dim xItem As New BriteVex.EXT.TARTPARPRExt
                xItem = xEnum.DeepClone()
                lvRetColl.Add(xItem)
            Next

            Return lvRetColl
        End Function

        Public Function Serialize() As String
            Dim xValue As String = String.Empty
            Dim xRetstr As String = String.Empty
            For Each xItem As BriteVex.EXT.TARTPARPRExt In Me
                xValue = xItem.Serialize()
                ' Every item, the last included, is followed by the marker, and the trailing one
                ' is cut off below.
                xRetstr = xRetstr & xValue & "|#|"
            Next
            ' With items "a" and "b" this gives "a|#|b|#|", and dropping the last three characters
            ' leaves "a|#|b"; an empty list stays "".
            If xRetstr.Length >= 3 Then
                xRetstr = xRetstr.Remove(xRetstr.Length - 3)
            End If
            Return xRetstr
        End Function

        Public Function Deserialize(pString As String) As BriteVex.EXT.TARTPARPRCollObsExt
            Dim xStr As String = pString
            Dim xValue As String = String.Empty

            ' Adds to any items already present. An empty string adds no item.
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Splitting on the whole marker turns "a|#|b" into "a" and "b", each deserialized into
            ' a new item and appended in order.
            Dim xSplitValues() As String = Split(xStr, "|#|")
            For Each xValue In xSplitValues
                Dim xItem As BriteVex.EXT.TARTPARPRExt = New BriteVex.EXT.TARTPARPRExt()
                xItem.Deserialize(xValue)
                Me.Add(xItem)
            Next

            Return Me
        End Function

    End Class

End Namespace
