Imports System.Collections.ObjectModel
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports NorriNix.STRUCT
Imports NorriNix.EXT

Namespace BASE

    <Serializable()> _
    Public Class TINVEXCHRCollBase
        Inherits Collection(Of TINVEXCHRExt)

        Public Overridable Function ShallowClone() As Collection(Of TINVEXCHRExt)
            ' The new collection shares the same item objects, so editing an item's fields affects
            ' both collections.
            Dim _ReturnColl As New TINVEXCHRCollExt
            For Each _Item As TINVEXCHRExt In Me
                _ReturnColl.Add(_Item)
            Next
            Return _ReturnColl
        End Function
        Public Overridable Function DeepClone() As Collection(Of TINVEXCHRExt)


            Dim _ReturnColl As New TINVEXCHRCollExt
            Dim _ReturnValue As TINVEXCHRExt

            For Each _Item As TINVEXCHRExt In Me
                _ReturnValue = New TINVEXCHRExt
                ' Each entry is rebuilt by the item's DeepClone, which copies its five fields into
                ' a fresh TINVEXCHRExt.
                _ReturnValue = _Item.DeepClone()
                _ReturnColl.Add(_ReturnValue)
            Next

            Return _ReturnColl
        End Function

        Public Function Serialize() As String
            Dim _ReturnValue As String = String.Empty
            Dim _ReturnString As String = String.Empty

            For Each _Item In Me
                _ReturnValue = _Item.Serialize  'All the stuf fields in the table
                ' Items are joined by "|#|", and their fields by "|@|". Two items give one
                ' separator after the trim, and an empty collection gives an empty string.
                _ReturnString &= _ReturnValue & "|#|"
            Next

            ' Remove last | element as this is the separator separating each field
            If _ReturnString.Length > 3 Then
                _ReturnString = _ReturnString.Remove(_ReturnString.Length - 3)
            End If

            Return _ReturnString
        End Function

        Public Function Deserialize(pString As String) As TINVEXCHRCollExt
            Dim _ElementTable() As String
            Dim _ReturnElement As TINVEXCHRExt

            ' Null or empty input returns the collection untouched. Otherwise each piece is parsed
            ' into a new item and appended after existing entries, and the collection itself is
            ' returned.
            If String.IsNullOrEmpty(pString) Then Return CType(Me, TINVEXCHRCollExt)
            _ElementTable = Split(pString, "|#|")
            For Each _Element As String In _ElementTable
                _ReturnElement = New TINVEXCHRExt
                _ReturnElement.Deserialize(_Element)
                Add(_ReturnElement)
            Next

            Return CType(Me, TINVEXCHRCollExt)
        End Function
    End Class
End Namespace
