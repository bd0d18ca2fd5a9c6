Imports BriteVex.EXT

Namespace BASE
    ''' <summary>
    ''' A plain list of TARTSTATCExt items with clone and text round-trip helpers. Items are joined
    ''' with "|#|", which differs from the "|@|" used between fields inside one item.
    ''' </summary>
    <Serializable()>
    Public Class TARTSTATCCollBase
        Inherits System.Collections.ObjectModel.Collection(Of TARTSTATCExt)

        ''' <summary>
        ''' Returns a new TARTSTATCCollExt holding the same item references, so a change to an item
        ''' through one collection shows through the other. Callers must cast the result to reach
        ''' TARTSTATCCollExt members.
        ''' </summary>
        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of TARTSTATCExt)
            Dim pARTSTATC As New TARTSTATCCollExt
            For Each pARTSTATCExt As TARTSTATCExt In Me
                pARTSTATC.Add(pARTSTATCExt)
            Next
            Return pARTSTATC
        End Function

        Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of TARTSTATCExt)
            Dim pARTSTATC As New TARTSTATCCollExt
            For Each pARTSTATCExt As TARTSTATCExt In Me
                Dim pARTSTATCExtNEW As New TARTSTATCExt
                ' Each item is replaced by its own DeepClone, so the new collection shares no item
                ' objects with this one.
                pARTSTATCExtNEW = pARTSTATCExt.DeepClone
                pARTSTATC.Add(pARTSTATCExtNEW)
            Next

            Return pARTSTATC
        End Function
        Public Function Serialize() As String

            Dim pLine As String = String.Empty
            Dim pCollLine As String = String.Empty

            For Each pTARTSTATC As TARTSTATCExt In Me
                pLine = pTARTSTATC.Serialize
                pCollLine = pCollLine & pLine & "|#|"
            Next
            ' The length check keeps an empty collection from calling Remove on an empty string,
            ' so the result stays "". With two items "a" and "b", the text "a|#|b|#|" becomes
            ' "a|#|b".
            If pCollLine.Length > 3 Then pCollLine = pCollLine.Remove(pCollLine.Length - 3)

            Return pCollLine
        End Function

        Public Function Deserialize(ByVal pString As String) As TARTSTATCCollExt

            ' Null or empty input adds nothing, which matches the empty text Serialize writes for
            ' an empty collection. Items are appended to those already present; the collection is
            ' not cleared first.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim pCollStrings() As String = Split(pString, "|#|", , CompareMethod.Binary)
            Dim pTARTSTATC As TARTSTATCExt

            For Each pLine As String In pCollStrings

                pTARTSTATC = New TARTSTATCExt


                pTARTSTATC.Deserialize(pLine)

                ' Each piece goes through the item's Deserialize, so one malformed piece throws
                ' and stops the loop with the earlier items already added.
                Me.Add(pTARTSTATC)
            Next

            Return Me
        End Function
    End Class
    ''' <summary>
    ''' The same helpers over an ObservableCollection, so every Add raises CollectionChanged;
    ''' Deserialize therefore raises one notification per item read.
    ''' </summary>
    <Serializable()>
    Public Class TARTSTATCCollObsBase
        Inherits System.Collections.ObjectModel.ObservableCollection(Of TARTSTATCExt)

        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of TARTSTATCExt)
            Dim pARTSTATC As New TARTSTATCCollObsExt
            For Each pARTSTATCExt As TARTSTATCExt In Me
                pARTSTATC.Add(pARTSTATCExt)
            Next
            Return pARTSTATC
        End Function

        Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of TARTSTATCExt)
            Dim pARTSTATC As New TARTSTATCCollObsExt
            For Each pARTSTATCExt As TARTSTATCExt In Me
                Dim pARTSTATCExtNEW As New TARTSTATCExt
                pARTSTATCExtNEW = pARTSTATCExt.DeepClone
                pARTSTATC.Add(pARTSTATCExtNEW)
            Next

            Return pARTSTATC
        End Function
        Public Function Serialize() As String

            Dim pLine As String = String.Empty
            Dim pCollLine As String = String.Empty

            For Each pARTSTATC As TARTSTATCExt In Me
                pLine = pARTSTATC.Serialize
                pCollLine = pCollLine & pLine & "|#|"
            Next
            If pCollLine.Length > 3 Then pCollLine = pCollLine.Remove(pCollLine.Length - 3)

            Return pCollLine
        End Function

        Public Function Deserialize(ByVal pString As String) As TARTSTATCCollObsExt

            If String.IsNullOrEmpty(pString) Then Return Me
            Dim pCollStrings() As String = Split(pString, "|#|", , CompareMethod.Binary)
            Dim pARTSTATC As TARTSTATCExt

            For Each pLine As String In pCollStrings

                pARTSTATC = New TARTSTATCExt


                pARTSTATC.Deserialize(pLine)

                Me.Add(pARTSTATC)
            Next

            Return Me
        End Function
    End Class
End Namespace
