Namespace BASE

    ''' <summary>
    ''' A list of TORDSUPDNExt items. Items are joined with "|#|" and the fields inside each item
    ''' with "|@|". Nothing is escaped, so neither may occur inside a field value.
    ''' </summary>
    <Serializable()> Public Class TORDSUPDNCollBase
        Inherits ObjectModel.Collection(Of EXT.TORDSUPDNExt)

        ''' <summary>
        ''' Builds a new TORDSUPDNCollExt with the same item references in the same order. Field
        ''' edits on an item show through both lists, but adding or removing items touches only one.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of EXT.TORDSUPDNExt)

            Dim clonedColl As New EXT.TORDSUPDNCollExt
            For Each member As EXT.TORDSUPDNExt In Me
                clonedColl.Add(member)
            Next
            Return clonedColl

        End Function

        ''' <summary>
        ''' Each item is rebuilt through its own DeepClone, so later edits to an original item don't
        ''' reach the copy.
        ''' </summary>
        Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of EXT.TORDSUPDNExt)

            Dim clonedColl As New EXT.TORDSUPDNCollExt
            Dim member As EXT.TORDSUPDNExt

            For Each member In Me
                Dim clonedItem As New EXT.TORDSUPDNExt
                ' Whatever the item's DeepClone returns is what gets stored. A Nothing entry in
                ' the list throws NullReferenceException on this call.
                clonedItem = member.DeepClone()
                clonedColl.Add(clonedItem)
            Next
            Return clonedColl

        End Function

        Public Function Serialize() As String

            Dim collAsString As String = String.Empty
            Dim itemAsString As String = String.Empty

            For Each item As EXT.TORDSUPDNExt In Me

                ' Here "|#|" only separates whole items, and each item's text is placed unchanged
                ' between separators. For example, item texts "1|@|x" and "2|@|y" end as
                ' "1|@|x|#|2|@|y".
                itemAsString = item.Serialize()
                collAsString = collAsString & itemAsString & "|#|"

            Next

            If collAsString.Length > 3 Then

                ' The last "|#|" is removed only when the built text is longer than three
                ' characters. One item with empty text therefore stays as "|#|" and reads back as
                ' two items.
                collAsString = collAsString.Remove(collAsString.Length - 3)

            End If

            Return collAsString

        End Function

        ''' <summary>
        ''' Adds to the current contents rather than replacing them. An empty string adds nothing.
        ''' Throws InvalidCastException unless called on a TORDSUPDNCollExt.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TORDSUPDNCollExt
            If String.IsNullOrEmpty(pString) Then Return CType(CObj(Me), EXT.TORDSUPDNCollExt)

            Dim parts() As String
            ' Only the three-character "|#|" splits the text here. Any "|@|" sequences stay inside
            ' each part and are handed whole to the item's Deserialize.
            parts = Split(pString, "|#|")
            Dim item As EXT.TORDSUPDNExt

            For Each part As String In parts

                item = New EXT.TORDSUPDNExt
                item.Deserialize(part)
                ' Add places each new item after any items already held, so calling Deserialize
                ' twice with the same text doubles the contents.
                Me.Add(item)

            Next

            Return CType(CObj(Me), EXT.TORDSUPDNCollExt)

        End Function

    End Class

    ''' <summary>
    ''' Observable form of TORDSUPDNCollBase, with identical cloning and text format. Every Add,
    ''' including each one made by Deserialize, raises a separate CollectionChanged notification.
    ''' </summary>
    <Serializable()> Public Class TORDSUPDNCollObsBase
        Inherits ObjectModel.ObservableCollection(Of EXT.TORDSUPDNExt)

        Public Overridable Function ShallowClone() As Collections.ObjectModel.ObservableCollection(Of EXT.TORDSUPDNExt)

            Dim clonedColl As New EXT.TORDSUPDNCollObsExt
            For Each member As EXT.TORDSUPDNExt In Me
                clonedColl.Add(member)
            Next
            Return clonedColl

        End Function

        Public Overridable Function DeepClone() As Collections.ObjectModel.ObservableCollection(Of EXT.TORDSUPDNExt)

            Dim clonedColl As New EXT.TORDSUPDNCollObsExt
            Dim member As EXT.TORDSUPDNExt

            For Each member In Me
                Dim clonedItem As New EXT.TORDSUPDNExt
                clonedItem = member.DeepClone()
                clonedColl.Add(clonedItem)
            Next
            Return clonedColl

        End Function

        Public Function Serialize() As String

            Dim collAsString As String = String.Empty
            Dim itemAsString As String = String.Empty

            For Each item As EXT.TORDSUPDNExt In Me

                itemAsString = item.Serialize()
                collAsString = collAsString & itemAsString & "|#|"

            Next

            If collAsString.Length > 3 Then

                collAsString = collAsString.Remove(collAsString.Length - 3)

            End If

            Return collAsString

        End Function

        ''' <summary>
        ''' Like the plain collection's version, this appends without clearing. The returned value
        ''' is this same instance cast to TORDSUPDNCollObsExt, and the cast throws
        ''' InvalidCastException on any other runtime type.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TORDSUPDNCollObsExt
            If String.IsNullOrEmpty(pString) Then Return CType(CObj(Me), EXT.TORDSUPDNCollObsExt)

            Dim parts() As String
            parts = Split(pString, "|#|")
            Dim item As EXT.TORDSUPDNExt

            For Each part As String In parts

                item = New EXT.TORDSUPDNExt
                item.Deserialize(part)
                Me.Add(item)

            Next

            Return CType(CObj(Me), EXT.TORDSUPDNCollObsExt)

        End Function

    End Class

End Namespace
