' Keeps ordered lists of EXT.TARTIMLLGExt items in two forms, a plain Collection and an
' ObservableCollection, and both forms offer the same clone and text methods. Serialize joins the
' text from each item's own Serialize with the separator |#|. Deserialize splits on that separator
' and passes each piece to a new item's Deserialize, so item text must not contain |#| or the item
' count changes on a round trip. Clones are built as the EXT collection types but returned as the
' base collection type.
Namespace BASE
    <Serializable()>
    Public Class TARTIMLLGCollBase
        Inherits ObjectModel.Collection(Of EXT.TARTIMLLGExt)

        ''' <summary>
        ''' The new EXT.TARTIMLLGCollExt holds the same item references, so an item changed through
        ''' either collection shows the change in both.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EXT.TARTIMLLGExt)
            Dim oClone As New EXT.TARTIMLLGCollExt
            For Each oItem As EXT.TARTIMLLGExt In Me
                oClone.Add(oItem)
            Next
            Return oClone
        End Function

        Public Overridable Function DeepClone() As ObjectModel.Collection(Of EXT.TARTIMLLGExt)
            Dim oClone As New EXT.TARTIMLLGCollExt

            For Each oItem As EXT.TARTIMLLGExt In Me
                Dim oCopy As New EXT.TARTIMLLGExt
                ' Each element is copied through its own DeepClone, so the clone shares no items
                ' with this collection.
                oCopy = oItem.DeepClone()
                oClone.Add(oCopy)
            Next

            Return oClone
        End Function

        Public Function Serialize() As String
            Dim strItem As String = String.Empty
            Dim strRet As String = String.Empty

            For Each oItem As EXT.TARTIMLLGExt In Me
                strItem = oItem.Serialize()
                strRet &= strItem + "|#|"
            Next
            ' With no items strRet stays empty and is returned as it is. Otherwise the |#| added
            ' after the last item is cut off: items "a" and "b" give "a|#|b|#|", which becomes
            ' "a|#|b".
            If strRet.Length > 3 Then
                strRet = strRet.Remove(strRet.Length - 3)
            End If

            Return strRet
        End Function

        Public Function Deserialize(ByVal pString As String) As EXT.TARTIMLLGCollExt
            ' An empty input adds no items. New items are appended and existing ones are kept.
            If String.IsNullOrEmpty(pString) Then
                Return Me
            End If
            ' Example: "a|#|b" yields two pieces, so two new items are appended in that order.
            Dim strArray() As String = Split(pString, "|#|")
            Dim oItem As EXT.TARTIMLLGExt

            For Each strItem As String In strArray
                oItem = New EXT.TARTIMLLGExt
                oItem.Deserialize(strItem)
                Me.Add(oItem)
            Next

            Return Me
        End Function

    End Class

    <Serializable()>
    Public Class TARTIMLLGCollObsBase
        Inherits ObjectModel.ObservableCollection(Of EXT.TARTIMLLGExt)

        Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TARTIMLLGExt)
            Dim oClone As New EXT.TARTIMLLGCollObsExt
            For Each oItem As EXT.TARTIMLLGExt In Me
                oClone.Add(oItem)
            Next
            Return oClone
        End Function

        Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TARTIMLLGExt)
            Dim oClone As New EXT.TARTIMLLGCollObsExt

            For Each oItem As EXT.TARTIMLLGExt In Me
                Dim oCopy As New EXT.TARTIMLLGExt
                oCopy = oItem.DeepClone()
                oClone.Add(oCopy)
            Next

            Return oClone
        End Function

        Public Function Serialize() As String
            Dim strItem As String = String.Empty
            Dim strRet As String = String.Empty

            For Each oItem As EXT.TARTIMLLGExt In Me
                strItem = oItem.Serialize()
                strRet &= strItem + "|#|"
            Next
            If strRet.Length > 3 Then
                strRet = strRet.Remove(strRet.Length - 3)
            End If

            Return strRet
        End Function

        Public Function Deserialize(ByVal pString As String) As EXT.TARTIMLLGCollObsExt
            If String.IsNullOrEmpty(pString) Then
                Return Me
            End If
            Dim strArray() As String = Split(pString, "|#|")
            Dim oItem As EXT.TARTIMLLGExt

            For Each strItem As String In strArray
                oItem = New EXT.TARTIMLLGExt
                oItem.Deserialize(strItem)
                ' Each Add raises CollectionChanged, so listeners get one notification for each
                ' item read.
                Me.Add(oItem)
            Next

            Return Me
        End Function

    End Class
End Namespace
