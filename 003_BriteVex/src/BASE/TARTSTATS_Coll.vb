Imports BriteVex.EXT

Namespace BASE
    ''' <summary>
    ''' A plain list of TARTSTATSExt items with clone and text round-trip helpers. Items are
    ''' separated by "|#|", while fields inside one item use "|@|".
    ''' </summary>
    <Serializable()>
    Public Class TARTSTATSCollBase
        Inherits System.Collections.ObjectModel.Collection(Of TARTSTATSExt)

        ''' <summary>
        ''' Returns a new TARTSTATSCollExt holding the same item references, so an item edited
        ''' through either collection changes in both. The return type is the base Collection, so
        ''' callers cast to reach TARTSTATSCollExt members.
        ''' </summary>
        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of TARTSTATSExt)
            Dim pARTSTATS As New TARTSTATSCollExt
            For Each pARTSTATSExt As TARTSTATSExt In Me
                pARTSTATS.Add(pARTSTATSExt)
            Next
            Return pARTSTATS
        End Function

        Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of TARTSTATSExt)
            Dim pARTSTATS As New TARTSTATSCollExt
            For Each pARTSTATSExt As TARTSTATSExt In Me
                Dim pARTSTATSExtNEW As New TARTSTATSExt
                ' Each item is replaced by its own DeepClone, so no item object is shared with the
                ' source collection.
                pARTSTATSExtNEW = pARTSTATSExt.DeepClone
                pARTSTATS.Add(pARTSTATSExtNEW)
            Next

            Return pARTSTATS
        End Function
        Public Function Serialize() As String

            Dim pLine As String = String.Empty
            Dim pCollLine As String = String.Empty

            For Each pTARTSTATS As TARTSTATSExt In Me
                pLine = pTARTSTATS.Serialize
                pCollLine = pCollLine & pLine & "|#|"
            Next
            ' Without the length check an empty collection would call Remove on an empty string;
            ' instead it returns "". Three items "a", "b", "c" give "a|#|b|#|c|#|", trimmed to
            ' "a|#|b|#|c".
            If pCollLine.Length > 3 Then pCollLine = pCollLine.Remove(pCollLine.Length - 3)

            Return pCollLine
        End Function

        Public Function Deserialize(ByVal pString As String) As TARTSTATSCollExt

            ' Null or empty input leaves the collection as it is, so an empty collection
            ' round-trips. Read items are appended to any already present.
            If String.IsNullOrEmpty(pString) Then Return Me

            Dim pCollStrings() As String = Split(pString, "|#|", , CompareMethod.Binary)
            Dim pTARTSTATS As TARTSTATSExt

            For Each pLine As String In pCollStrings

                pTARTSTATS = New TARTSTATSExt


                pTARTSTATS.Deserialize(pLine)

                ' A malformed piece makes the item's Deserialize throw, which ends the loop with
                ' the items read before it already added.
                Me.Add(pTARTSTATS)
            Next

            Return Me
        End Function
    End Class
    ''' <summary>
    ''' The same helpers over an ObservableCollection: every Add raises CollectionChanged, so
    ''' Deserialize raises one notification per item and DeepClone and ShallowClone build their
    ''' results the same way.
    ''' </summary>
    <Serializable()>
    Public Class TARTSTATSCollObsBase
        Inherits System.Collections.ObjectModel.ObservableCollection(Of TARTSTATSExt)

        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of TARTSTATSExt)
            Dim pARTSTATS As New TARTSTATSCollObsExt
            For Each pARTSTATSExt As TARTSTATSExt In Me
                pARTSTATS.Add(pARTSTATSExt)
            Next
            Return pARTSTATS
        End Function

        Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of TARTSTATSExt)
            Dim pARTSTATS As New TARTSTATSCollObsExt
            For Each pARTSTATSExt As TARTSTATSExt In Me
                Dim pARTSTATSExtNEW As New TARTSTATSExt
                pARTSTATSExtNEW = pARTSTATSExt.DeepClone
                pARTSTATS.Add(pARTSTATSExtNEW)
            Next

            Return pARTSTATS
        End Function
        Public Function Serialize() As String

            Dim pLine As String = String.Empty
            Dim pCollLine As String = String.Empty

            For Each pTARTSTATS As TARTSTATSExt In Me
                pLine = pTARTSTATS.Serialize
                pCollLine = pCollLine & pLine & "|#|"
            Next
            If pCollLine.Length > 3 Then pCollLine = pCollLine.Remove(pCollLine.Length - 3)

            Return pCollLine
        End Function

        Public Function Deserialize(ByVal pString As String) As TARTSTATSCollObsExt

            If String.IsNullOrEmpty(pString) Then Return Me
            Dim pCollStrings() As String = Split(pString, "|#|", , CompareMethod.Binary)
            Dim pTARTSTATS As TARTSTATSExt

            For Each pLine As String In pCollStrings

                pTARTSTATS = New TARTSTATSExt


                pTARTSTATS.Deserialize(pLine)

                Me.Add(pTARTSTATS)
            Next

            Return Me
        End Function
    End Class
End Namespace
