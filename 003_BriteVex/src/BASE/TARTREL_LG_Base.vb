Imports System.Collections.ObjectModel
Imports WellaVan
Imports BriteVex.EXT

Namespace BASE

    ''' <summary>
    ''' Collection Base Object TARTRELLGCollBase 
    ''' </summary>
    <Serializable()> _
    Public Class TARTRELLGCollBase
        Inherits Collection(Of TARTRELLGExt)

#Region "Get Shallow & DeepCopy"

        ''' <summary> Get a ShallowClone </summary>
        Public Overridable Function ShallowClone() As Collection(Of TARTRELLGExt)
            ' The clone is a new TARTRELLGCollExt holding the same item instances in the same
            ' order, so adding or removing through either one does not show in the other.
            Dim TARTRELLGCollShallow As New TARTRELLGCollExt
            For Each ARTREL As TARTRELLGExt In Me
                TARTRELLGCollShallow.Add(ARTREL)
            Next
            Return TARTRELLGCollShallow
        End Function

        ''' <summary> Get a DeepClone </summary>
        Public Overridable Function DeepClone() As Collection(Of TARTRELLGExt)
            ' The result is a new TARTRELLGCollExt holding each item's own DeepClone in the same
            ' order, so no item instance is shared with this collection.
            Dim TARTRELLGCollClone As New TARTRELLGCollExt
            Dim TARTRELLGClone As TARTRELLGExt

            For Each ARTREL As TARTRELLGExt In Me
                TARTRELLGClone = New TARTRELLGExt
                TARTRELLGClone = ARTREL.DeepClone
                TARTRELLGCollClone.Add(TARTRELLGClone)
            Next

            Return TARTRELLGCollClone
        End Function

#End Region

#Region "Serialize & Deserialize"

        ''' <summary> Serialize the Object </summary>
        Public Function Serialize() As String
            Dim TARTRELLGStruct As String = String.Empty
            Dim TARTRELLGCollString As String = String.Empty

            For Each TARTREL As TARTRELLGExt In Me
                TARTRELLGStruct = TARTREL.Serialize()
                TARTRELLGCollString &= TARTRELLGStruct & "|#|"
            Next
            ' This strips the separator after the last item. An empty collection yields an empty
            ' string.
            If TARTRELLGCollString.Length > 3 Then TARTRELLGCollString = TARTRELLGCollString.Remove(TARTRELLGCollString.Length - 3)

            Return TARTRELLGCollString
        End Function

        ''' <summary> Deserialize the Object </summary>
        Public Function Deserialize(ByVal pString As String) As TARTRELLGCollExt
            Dim TARTREL As TARTRELLGExt
            ' Items are appended to whatever this collection already holds, because nothing is
            ' cleared first. An empty string is the form of an empty collection and adds no item.
            Dim TARTRELLGStrings As String() = If(String.IsNullOrEmpty(pString), New String() {}, Split(pString, "|#|"))

            For Each TARTREL2 As String In TARTRELLGStrings
                TARTREL = New TARTRELLGExt
                TARTREL.Deserialize(TARTREL2)
                Me.Add(TARTREL)
            Next

            ' This throws InvalidCastException unless this instance is a TARTRELLGCollExt.
            Return DirectCast(Me, TARTRELLGCollExt)
        End Function

#End Region


    End Class

    ''' <summary>
    ''' Collection Base Object TARTRELLGCollObsBase
    ''' </summary>
    <Serializable()> _
    Public Class TARTRELLGCollObsBase
        Inherits ObservableCollection(Of TARTRELLGExt)

#Region "Get Shallow & DeepCopy"

        ''' <summary> Get a ShallowClone </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of TARTRELLGExt)
            ' The clone is a new TARTRELLGCollObsExt holding the same item instances, with its own
            ' item list and no subscribers, so changes through one do not show in the other.
            Dim TARTRELLGCollObsShallow As New TARTRELLGCollObsExt
            For Each ARTREL As TARTRELLGExt In Me
                TARTRELLGCollObsShallow.Add(ARTREL)
            Next
            Return TARTRELLGCollObsShallow
        End Function

        ''' <summary> Get a DeepClone </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of TARTRELLGExt)
            ' Each item is deep-cloned into a new TARTRELLGCollObsExt in the same order. Each Add
            ' raises CollectionChanged on the new collection only.
            Dim TARTRELLGCollObsClone As New TARTRELLGCollObsExt
            Dim TARTRELLGClone As TARTRELLGExt

            For Each ARTREL As TARTRELLGExt In Me
                TARTRELLGClone = New TARTRELLGExt
                TARTRELLGClone = ARTREL.DeepClone
                TARTRELLGCollObsClone.Add(TARTRELLGClone)
            Next

            Return TARTRELLGCollObsClone
        End Function

#End Region

#Region "Serialize & Deserialize"

        ''' <summary> Serialize the Object </summary>
        Public Function Serialize() As String
            Dim TARTRELLGString As String = String.Empty
            Dim TARTRELLGCollObsString As String = String.Empty

            For Each ARTREL As TARTRELLGExt In Me
                TARTRELLGString = ARTREL.Serialize()
                TARTRELLGCollObsString &= TARTRELLGString & "|#|"
            Next
            ' This strips the separator after the last item. An empty collection yields an empty
            ' string.
            If TARTRELLGCollObsString.Length > 3 Then TARTRELLGCollObsString = TARTRELLGCollObsString.Remove(TARTRELLGCollObsString.Length - 3)

            Return TARTRELLGCollObsString
        End Function

        ''' <summary> Deserialize the Object </summary>
        Public Function Deserialize(ByVal pString As String) As TARTRELLGCollObsExt
            Dim TARTRELCollObsExt As TARTRELLGExt
            ' Items are appended to existing contents, and each Add raises CollectionChanged for
            ' bound views. An empty string is the form of an empty collection and adds no item.
            Dim TARTRELCollCollStrings As String() = If(String.IsNullOrEmpty(pString), New String() {}, Split(pString, "|#|"))

            For Each TARTREL As String In TARTRELCollCollStrings
                TARTRELCollObsExt = New TARTRELLGExt
                TARTRELCollObsExt.Deserialize(TARTREL)
                Me.Add(TARTRELCollObsExt)
            Next

            ' This throws InvalidCastException unless this instance is a TARTRELLGCollObsExt.
            Return DirectCast(Me, TARTRELLGCollObsExt)
        End Function

#End Region


    End Class

End Namespace
