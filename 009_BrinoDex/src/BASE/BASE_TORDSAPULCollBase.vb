Namespace BASE

    ''' <summary>
    ''' A list of TORDSAPULExt items. The text form joins each item's own Serialize output with
    ''' "|#|". Nothing is escaped, so no item text may contain "|#|".
    ''' </summary>
    <Serializable()> Public Class TORDSAPULCollBase
        Inherits ObjectModel.Collection(Of EXT.TORDSAPULExt)

        ''' <summary>
        ''' Returns a new TORDSAPULCollExt that holds the same item references in the same order,
        ''' typed as the base Collection. A field changed on an item shows through both lists, while
        ''' adding or removing items affects only one.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of EXT.TORDSAPULExt)

            Dim clonedColl As New EXT.TORDSAPULCollExt
            For Each member As EXT.TORDSAPULExt In Me
                clonedColl.Add(member)
            Next
            Return clonedColl

        End Function

        Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of EXT.TORDSAPULExt)

            Dim clonedColl As New EXT.TORDSAPULCollExt
            Dim member As EXT.TORDSAPULExt

            For Each member In Me
                Dim clonedItem As New EXT.TORDSAPULExt
                ' The item's own DeepClone supplies the copy, so how deep the copy goes is decided
                ' in TORDSAPULExt. A Nothing entry in the list throws NullReferenceException on
                ' this call.
                clonedItem = member.DeepClone()
                clonedColl.Add(clonedItem)
            Next
            Return clonedColl

        End Function

        Public Function Serialize() As String

            Dim collAsString As String = String.Empty
            Dim itemAsString As String = String.Empty

            For Each item As EXT.TORDSAPULExt In Me

                itemAsString = item.Serialize()
                ' Every item, the last one included, gets a trailing "|#|". For example, items "A"
                ' and "B" build "A|#|B|#|" (8 characters), and the cut below keeps the first 5
                ' characters, "A|#|B".
                collAsString = collAsString & itemAsString & "|#|"

            Next

            ' Cuts the trailing "|#|". An empty collection stays "".
            If collAsString.Length > 3 Then

                ' The length check counts only characters. A single item whose own text is empty
                ' leaves exactly "|#|" (3 characters), which is kept, and Deserialize later reads
                ' it back as two items.
                collAsString = collAsString.Remove(collAsString.Length - 3)

            End If

            Return collAsString

        End Function

        ''' <summary>
        ''' Appends to the items already held and does not clear them first. An empty string adds
        ''' nothing. The final cast throws unless this instance is a TORDSAPULCollExt.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TORDSAPULCollExt
            If String.IsNullOrEmpty(pString) Then Return CType(CObj(Me), EXT.TORDSAPULCollExt)

            Dim parts() As String
            ' Split from the Visual Basic runtime cuts on the whole three-character "|#|", so
            ' "A|#|B" gives "A" and "B". A text with no separator gives one part, and so one item.
            parts = Split(pString, "|#|")
            Dim item As EXT.TORDSAPULExt

            For Each part As String In parts

                item = New EXT.TORDSAPULExt
                ' Each part, including an empty one such as the last part of "A|#|", becomes a
                ' fresh item filled by its own Deserialize. How a malformed part is handled is
                ' left to TORDSAPULExt.
                item.Deserialize(part)
                Me.Add(item)

            Next

            Return CType(CObj(Me), EXT.TORDSAPULCollExt)

        End Function

    End Class

    ''' <summary>
    ''' Observable twin of TORDSAPULCollBase, with the same text format and methods. Because items
    ''' go in one at a time through Add, each item added by a clone or by Deserialize raises its own
    ''' CollectionChanged notification.
    ''' </summary>
    <Serializable()> Public Class TORDSAPULCollObsBase
        Inherits ObjectModel.ObservableCollection(Of EXT.TORDSAPULExt)

        Public Overridable Function ShallowClone() As Collections.ObjectModel.ObservableCollection(Of EXT.TORDSAPULExt)

            Dim clonedColl As New EXT.TORDSAPULCollObsExt
            For Each member As EXT.TORDSAPULExt In Me
                clonedColl.Add(member)
            Next
            Return clonedColl

        End Function

        Public Overridable Function DeepClone() As Collections.ObjectModel.ObservableCollection(Of EXT.TORDSAPULExt)

            Dim clonedColl As New EXT.TORDSAPULCollObsExt
            Dim member As EXT.TORDSAPULExt

            For Each member In Me
                Dim clonedItem As New EXT.TORDSAPULExt
                clonedItem = member.DeepClone()
                clonedColl.Add(clonedItem)
            Next
            Return clonedColl

        End Function

        Public Function Serialize() As String

            Dim collAsString As String = String.Empty
            Dim itemAsString As String = String.Empty

            For Each item As EXT.TORDSAPULExt In Me

                itemAsString = item.Serialize()
                collAsString = collAsString & itemAsString & "|#|"

            Next

            If collAsString.Length > 3 Then

                collAsString = collAsString.Remove(collAsString.Length - 3)

            End If

            Return collAsString

        End Function

        Public Function Deserialize(ByVal pString As String) As EXT.TORDSAPULCollObsExt
            If String.IsNullOrEmpty(pString) Then Return CType(CObj(Me), EXT.TORDSAPULCollObsExt)

            Dim parts() As String
            parts = Split(pString, "|#|")
            Dim item As EXT.TORDSAPULExt

            For Each part As String In parts

                item = New EXT.TORDSAPULExt
                item.Deserialize(part)
                Me.Add(item)

            Next

            Return CType(CObj(Me), EXT.TORDSAPULCollObsExt)

        End Function

    End Class

End Namespace
