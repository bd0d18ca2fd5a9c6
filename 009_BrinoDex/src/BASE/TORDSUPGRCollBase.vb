Namespace BASE

    ''' <summary>
    ''' A list of TORDSUPGRExt group links, joined with "|#|" as text; an empty list gives "".
    ''' ShallowClone puts the same items in a new list.
    ''' </summary>
    <Serializable()> Public Class TORDSUPGRCollBase
        Inherits ObjectModel.Collection(Of EXT.TORDSUPGRExt)

        Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of EXT.TORDSUPGRExt)

            Dim clonedColl As New EXT.TORDSUPGRCollExt
            For Each member As EXT.TORDSUPGRExt In Me
                clonedColl.Add(member)
            Next
            Return clonedColl

        End Function

        ''' <summary>
        ''' Builds a new TORDSUPGRCollExt from each item's own DeepClone result, keeping the same
        ''' order. A Nothing entry throws NullReferenceException.
        ''' </summary>
        Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of EXT.TORDSUPGRExt)

            Dim clonedColl As New EXT.TORDSUPGRCollExt
            Dim member As EXT.TORDSUPGRExt

            For Each member In Me
                Dim clonedItem As New EXT.TORDSUPGRExt
                clonedItem = member.DeepClone()
                clonedColl.Add(clonedItem)
            Next
            Return clonedColl

        End Function

        Public Function Serialize() As String

            Dim collAsString As String = String.Empty
            Dim itemAsString As String = String.Empty

            For Each item As EXT.TORDSUPGRExt In Me

                itemAsString = item.Serialize()
                ' For example, items "a", "b" and "c" build "a|#|b|#|c|#|" (12 characters), and
                ' the cut below keeps the first 9 characters, "a|#|b|#|c".
                collAsString = collAsString & itemAsString & "|#|"

            Next

            ' A text of exactly three characters, which comes from one item that serializes to "",
            ' is left as "|#|" rather than trimmed.
            If collAsString.Length > 3 Then

                collAsString = collAsString.Remove(collAsString.Length - 3)

            End If

            Return collAsString

        End Function

        ''' <summary>
        ''' Appends without clearing; an empty string adds nothing. Throws unless this instance is
        ''' a TORDSUPGRCollExt.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TORDSUPGRCollExt
            If String.IsNullOrEmpty(pString) Then Return CType(CObj(Me), EXT.TORDSUPGRCollExt)

            Dim parts() As String
            ' Split cuts on the whole "|#|", so the three-item text above yields three parts and
            ' three new items. A trailing separator would add an empty part and one more item.
            parts = Split(pString, "|#|")
            Dim item As EXT.TORDSUPGRExt

            For Each part As String In parts

                item = New EXT.TORDSUPGRExt
                item.Deserialize(part)
                ' Each new item is filled by its own Deserialize before it is added, so the order
                ' of the items follows the text.
                Me.Add(item)

            Next

            Return CType(CObj(Me), EXT.TORDSUPGRCollExt)

        End Function

    End Class

End Namespace
