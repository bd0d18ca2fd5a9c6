' A serializable list of TRELCompaExt items that can copy itself and round-trip through one
' string. Serialize joins each item's own serialized text with "|#|". Deserialize splits on that
' separator and appends one newly deserialized item per piece.
Imports System.Collections.ObjectModel
Imports EvraRio.EXT
Imports EvraRio.STRUCT

Namespace BASE

    <Serializable()> _
    Public Class TRELCOMPACollBase
        Inherits Collection(Of TRELCompaExt)

#Region " Shallow- and Deep cloning "

        ''' <summary>
        ''' The copy is a new list holding the same items, so adding or removing items in either one
        ''' does not show in the other.
        ''' </summary>
        Public Overridable Function [ShallowClone]() As Collection(Of TRELCompaExt)
            Dim lNew As New TRELCompaCollExt
            For Each lExisting As TRELCompaExt In Me
                lNew.Add(lExisting)
            Next
            Return lNew
        End Function

        ''' <summary>
        ''' Unlike ShallowClone, the copy holds no item shared with this list.
        ''' </summary>
        Public Overridable Function [DeepClone]() As Collection(Of TRELCompaExt)
            Dim lNew As New TRELCompaCollExt

            For Each lExisting As TRELCompaExt In Me
                Dim lItem As New TRELCompaExt
                ' The item built on the line above is replaced by the item's own deep copy.
                lItem = lExisting.DeepClone()
                lNew.Add(lItem)
            Next

            Return lNew
        End Function
#End Region

#Region " Serialize / Deserialize "

        Public Function Serialize() As String
            Dim lSingleStringItem As String = String.Empty
            Dim lString As String = String.Empty

            For Each lItem As TRELCompaExt In Me
                lSingleStringItem = lItem.Serialize
                lString = lString & lSingleStringItem & "|#|"
            Next

            ' Drops the trailing separator, e.g. items "a" and "b" give "a|#|b|#|", then "a|#|b".
            If lString.Length > 3 Then lString = lString.Remove(lString.Length - 3)
            Return lString
        End Function

        Public Function Deserialize(ByVal pString As String) As TRELCompaCollExt

            ' An empty string adds nothing and returns the list as it stands.
            If pString = String.Empty Then Return CType(Me, TRELCompaCollExt)

            Dim lStringCollection() As String = Split(pString, "|#|")
            Dim lItem As TRELCompaExt

            For Each lString As String In lStringCollection
                lItem = New TRELCompaExt
                lItem.Deserialize(lString)
                ' Items are appended after any the list already holds.
                Me.Add(lItem)
            Next

            Return CType(Me, TRELCompaCollExt)

        End Function

#End Region


    End Class

End Namespace
