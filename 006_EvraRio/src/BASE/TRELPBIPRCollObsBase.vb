' Gives an observable list of TRELPBIPRExt records ways to copy itself and to round-trip through
' text. ShallowClone and DeepClone each build a new TRELPBIPRCollObsExt. The first shares the same
' items, and the second fills the new list with each item's own DeepClone. Serialize joins each
' item's Serialize text with "|#|", and Deserialize splits such text and appends one new item per
' record, so no item's text may contain "|#|".
Imports System.Collections.ObjectModel
Imports EvraRio.EXT


Namespace BASE
    <Serializable()> Public Class TRELPBIPRCollObsBase
        Inherits ObservableCollection(Of TRELPBIPRExt)

        '****** ShallowClone ******
        Public Overridable Function ShallowClone() As ObservableCollection(Of TRELPBIPRExt)
            ' The copy is a new list holding the original's items.
            Dim wColl = New TRELPBIPRCollObsExt
            For Each wTRELPbipr As TRELPBIPRExt In Me
                wColl.Add(wTRELPbipr)
            Next
            Return wColl
        End Function

        '****** DeepClone ******
        Public Overridable Function DeepClone() As ObservableCollection(Of TRELPBIPRExt)
            Dim wColl = New TRELPBIPRCollObsExt
            For Each wTRELPbipr In Me
                Dim wNew = New TRELPBIPRExt
                wNew = wTRELPbipr.DeepClone()
                wColl.Add(wNew)
            Next

            Return wColl
        End Function

        '****** Serialize ******
        Public Function Serialize() As String
            Dim wRecordSeparator As String = "|#|"
            Dim wString As String = String.Empty
            Dim wStringTotal As String = String.Empty
            For Each wTRELPbipr In Me
                wString = wTRELPbipr.Serialize()
                wStringTotal += wString & wRecordSeparator
            Next
            ' Drops the trailing separator, so items "a" and "b" turn "a|#|b|#|" into "a|#|b". An
            ' empty list leaves the empty string untouched.
            If (wStringTotal.Length > 3) Then
                wStringTotal = wStringTotal.Remove(wStringTotal.Length - 3)
            End If
            Return wStringTotal
        End Function

        '****** Deserialize ******
        Public Function Deserialize(ByVal pString As String) As TRELPBIPRCollObsExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim wRecordSeparator As String = "|#|"
            Dim wRecords() As String
            wRecords = Split(pString, wRecordSeparator)

            Dim wColl As TRELPBIPRExt
            For Each wString As String In wRecords
                wColl = New TRELPBIPRExt()
                wColl.Deserialize(wString)
                ' Each Add raises the collection's change notification once per record, and any
                ' items already in the list stay ahead of the new ones.
                MyBase.Add(wColl)
            Next

            Return Me
        End Function


    End Class

End Namespace
