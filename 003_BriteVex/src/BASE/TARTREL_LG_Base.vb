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
            ' MemberwiseClone copies the reference to the collection's inner item list, so the
            ' clone and this collection share storage. Adding or removing through either one shows
            ' in the other.
            Return DirectCast(Me.MemberwiseClone(), Collection(Of TARTRELLGExt))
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
            ' cleared first. Split on an empty string yields one empty element, so "" still makes
            ' one Deserialize call on a new item.
            Dim TARTRELLGStrings As String() = Split(pString, "|#|")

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
            ' The clone shares the inner item list with this collection, so changes through one
            ' show in the other.
            Return DirectCast(Me.MemberwiseClone(), ObservableCollection(Of TARTRELLGExt))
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
            ' bound views. An empty string still produces one element and one item Deserialize
            ' call.
            Dim TARTRELCollCollStrings As String() = Split(pString, "|#|")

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
