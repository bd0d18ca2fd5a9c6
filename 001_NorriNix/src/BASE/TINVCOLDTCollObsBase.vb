Imports System.Collections.ObjectModel
Imports NorriNix.EXT

Namespace BASE
    <Serializable()>
    Public Class TINVCOLDTCollObsBase
        Inherits ObservableCollection(Of TINVCOLDTExt)


        ''' <summary>
        ''' Copies only item references, so the new collection holds the same item objects and a
        ''' change made to an item through either collection shows in both. Adding or removing items
        ''' stays independent.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of TINVCOLDTExt)
            Dim _ReturnColl As New TINVCOLDTCollObsExt
            For Each _Item As TINVCOLDTExt In Me
                _ReturnColl.Add(_Item)
            Next
            Return _ReturnColl
        End Function

        Public Overridable Function DeepClone() As ObservableCollection(Of TINVCOLDTExt)

            Dim _ReturnColl As New TINVCOLDTCollObsExt
            Dim _ReturnValue As TINVCOLDTExt

            ' Each entry is replaced by its own DeepClone. The result therefore shares no item
            ' objects with this collection, to the extent that the item's DeepClone copies its
            ' data.
            For Each _Item As TINVCOLDTExt In Me
                _ReturnValue = New TINVCOLDTExt
                _ReturnValue = _Item.DeepClone()
                _ReturnColl.Add(_ReturnValue)
            Next

            Return _ReturnColl
        End Function
        Public Function Serialize() As String
            Dim _ReturnValue As String = String.Empty
            Dim _ReturnString As String = String.Empty

            For Each _Item In Me
                _ReturnValue = _Item.Serialize
                ' Items are joined with the three-character "|#|" separator. With two items that
                ' serialize to "a" and "b", the loop builds "a|#|b|#|", and the final trim cuts
                ' this to "a|#|b". An empty collection returns an empty string.
                _ReturnString &= _ReturnValue & "|#|"
            Next

            ' Remove last | element as this is the separator separating each field
            If _ReturnString.Length > 3 Then
                _ReturnString = _ReturnString.Remove(_ReturnString.Length - 3)
            End If

            Return _ReturnString
        End Function
        Public Function Deserialize(pString As String) As TINVCOLDTCollObsExt
            Dim _ElementTable() As String
            Dim _ReturnElement As TINVCOLDTExt
            If String.IsNullOrEmpty(pString) Then
                Return CType(Me, TINVCOLDTCollObsExt)
            End If
            ' Each piece becomes a new item that is appended to the current contents, which are
            ' not cleared first. The collection returns itself, so the cast needs its run-time
            ' type to be TINVCOLDTCollObsExt.
            _ElementTable = Split(pString, "|#|")
            For Each _Element As String In _ElementTable
                _ReturnElement = New TINVCOLDTExt
                _ReturnElement.Deserialize(_Element)
                Add(_ReturnElement)
            Next
            Return CType(Me, TINVCOLDTCollObsExt)
        End Function

    End Class
End Namespace
