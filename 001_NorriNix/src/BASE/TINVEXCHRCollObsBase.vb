Imports System.Collections.ObjectModel
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports NorriNix.STRUCT
Imports NorriNix.EXT

Namespace BASE

    <Serializable()> _
    Public Class TINVEXCHRCollObsBase
        Inherits ObservableCollection(Of TINVEXCHRExt)

        Public Overridable Function ShallowClone() As ObservableCollection(Of TINVEXCHRExt)
            ' Only references are copied, so both collections point at the same item objects.
            Dim _ReturnColl As New TINVEXCHRCollObsExt
            For Each _Item As TINVEXCHRExt In Me
                _ReturnColl.Add(_Item)
            Next
            Return _ReturnColl
        End Function
        Public Overridable Function DeepClone() As ObservableCollection(Of TINVEXCHRExt)


            Dim _ReturnColl As New TINVEXCHRCollObsExt
            Dim _ReturnValue As TINVEXCHRExt

            For Each _Item As TINVEXCHRExt In Me
                _ReturnValue = New TINVEXCHRExt
                ' A fresh item is made per entry through DeepClone, and each Add raises
                ' CollectionChanged on the new collection.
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
                ' Items are separated by "|#|", with the trailing separator trimmed. Three items
                ' produce two separators.
                _ReturnString &= _ReturnValue & "|#|"
            Next

            ' Remove last | element as this is the separator separating each field
            If _ReturnString.Length > 3 Then
                _ReturnString = _ReturnString.Remove(_ReturnString.Length - 3)
            End If

            Return _ReturnString
        End Function
        Public Function Deserialize(pString As String) As TINVEXCHRCollObsExt
            Dim _ElementTable() As String
            Dim _ReturnElement As TINVEXCHRExt

            ' Split runs first. Then null or empty input replaces the result with an empty array,
            ' so the loop adds nothing, no CollectionChanged event fires, and the collection
            ' returns unchanged.
            _ElementTable = Split(pString, "|#|")
            If String.IsNullOrEmpty(pString) Then _ElementTable = New String() {}
            For Each _Element As String In _ElementTable
                _ReturnElement = New TINVEXCHRExt
                ' Each piece needs five "|@|"-separated fields, and its Decimal and Date text must
                ' convert under the current culture. A bad piece raises an exception after earlier
                ' pieces have already been added.
                _ReturnElement.Deserialize(_Element)
                Add(_ReturnElement)
            Next

            Return CType(Me, TINVEXCHRCollObsExt)
        End Function
    End Class
End Namespace
