' Holds lists of EXT.TPRPPRPLNExt items in two forms, a plain Collection and an
' ObservableCollection, and gives both forms the same copy and text conversion methods. Copies and
' parsed results are built as the EXT collection types, so these base classes rely on those
' derived types existing. Serialize and Deserialize work as a pair: each item is written with its
' own Serialize and the pieces are joined by "|#|", and reading splits on that same marker and
' hands each piece to a new item's Deserialize. Reading adds to whatever items the collection
' already holds.
Imports System.Collections.ObjectModel
Imports Telerik.Windows.Data
Imports WellaVan
Imports WellaVan.BASE


Namespace BASE

    <Serializable>
    Public Class TPRPPRPLNCollBase
        Inherits Collection(Of EXT.TPRPPRPLNExt)
        ''' <summary>
        ''' Copies only the list. Both collections then hold the same item objects, so an edit to an
        ''' item shows in both, while adding or removing items in one leaves the other alone. The
        ''' result is a TPRPPRPLNCollExt, so callers can cast it back to that type.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of EXT.TPRPPRPLNExt)
            Dim lCollShallowCloned As New EXT.TPRPPRPLNCollExt
            For Each lObj In Me
                lCollShallowCloned.Add(lObj)
            Next
            Return lCollShallowCloned
        End Function
        ''' <summary>
        ''' Each item is replaced by the result of its own DeepClone, so how deep the copy goes
        ''' depends on that method.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of EXT.TPRPPRPLNExt)
            Dim lCollDeepCloned As New EXT.TPRPPRPLNCollExt
            Dim lObjDeepCloned As EXT.TPRPPRPLNExt
            For Each lObj In Me
                lObjDeepCloned = New EXT.TPRPPRPLNExt
                lObjDeepCloned = lObj.DeepClone
                lCollDeepCloned.Add(lObjDeepCloned)
            Next
            Return lCollDeepCloned
        End Function
        Public Function Serialize() As String
            Dim lReturn As String = String.Empty
            Dim lReturnTemp As String = String.Empty
            For Each lObj In Me
                lReturn = lObj.Serialize
                lReturnTemp = lReturnTemp & lReturn & "|#|"
            Next
            ' Drops the "|#|" after the last item. For example, items "a" and "b" give "a|#|b|#|",
            ' which is trimmed to "a|#|b". An empty collection returns empty text, and Deserialize
            ' reads that as no items, so the two methods agree.
            If lReturnTemp.Length > 3 Then
                lReturnTemp = lReturnTemp.Remove(lReturnTemp.Length - 3)
            End If
            Return lReturnTemp
        End Function
        ''' <summary>
        ''' Appends to the current items rather than replacing them, and returns Me, which must be a
        ''' TPRPPRPLNCollExt. An empty string adds no items.
        ''' </summary>
        Function Deserialize(ByVal pString As String) As EXT.TPRPPRPLNCollExt
            If pString = String.Empty Then Return Me
            ' Every piece becomes a new item, including an empty piece between two markers. For
            ' example, "a|#||#|b" gives three items, and the middle one receives empty text.
            Dim lLines() As String = Split(pString, "|#|")
            Dim lObjTemp As EXT.TPRPPRPLNExt
            For Each item As String In lLines
                lObjTemp = New EXT.TPRPPRPLNExt
                lObjTemp.Deserialize(item)
                Me.Add(lObjTemp)
            Next
            Return Me
        End Function
    End Class

    <Serializable>
    Public Class TPRPPRPLNCollObsBase
        Inherits ObservableCollection(Of EXT.TPRPPRPLNExt)
        ''' <summary>
        ''' Same as the plain version, except the copy is a TPRPPRPLNCollObsExt. The items are
        ''' shared, so a property change made through either list reaches the same object.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TPRPPRPLNExt)
            Dim lCollShallowCloned As New EXT.TPRPPRPLNCollObsExt
            For Each lObj In Me
                lCollShallowCloned.Add(lObj)
            Next
            Return lCollShallowCloned
        End Function
        Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TPRPPRPLNExt)
            Dim lCollDeepCloned As New EXT.TPRPPRPLNCollObsExt
            Dim lObjDeepCloned As EXT.TPRPPRPLNExt
            For Each lObj In Me
                lObjDeepCloned = New EXT.TPRPPRPLNExt
                lObjDeepCloned = lObj.DeepClone
                lCollDeepCloned.Add(lObjDeepCloned)
            Next
            Return lCollDeepCloned
        End Function
        Public Function Serialize() As String
            Dim lReturn As String = String.Empty
            Dim lReturnTemp As String = String.Empty
            For Each lObj In Me
                lReturn = lObj.Serialize
                lReturnTemp = lReturnTemp & lReturn & "|#|"
            Next
            If lReturnTemp.Length > 3 Then
                lReturnTemp = lReturnTemp.Remove(lReturnTemp.Length - 3)
            End If
            Return lReturnTemp
        End Function
        ''' <summary>
        ''' Works like the plain collection version: it appends to the present items, and Me must be
        ''' a TPRPPRPLNCollObsExt, or the return conversion throws InvalidCastException. Each Add
        ''' raises a collection change event, so listeners see one event for each parsed item.
        ''' </summary>
        Function Deserialize(ByVal pString As String) As EXT.TPRPPRPLNCollObsExt
            If pString = String.Empty Then Return Me
            Dim lLines() As String = Split(pString, "|#|")
            Dim lObjTemp As EXT.TPRPPRPLNExt
            For Each item As String In lLines
                lObjTemp = New EXT.TPRPPRPLNExt
                lObjTemp.Deserialize(item)
                Me.Add(lObjTemp)
            Next
            Return Me
        End Function

    End Class

End Namespace
