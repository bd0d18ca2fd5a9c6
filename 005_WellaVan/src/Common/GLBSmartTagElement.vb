Imports System.Collections.ObjectModel

Namespace Common

    ''' <summary>
    ''' One "Command=Value" piece of a smart tag. The command ends at the first "=", so a value may
    ''' hold "=" itself; a piece without "=" is a command with an empty value.
    ''' </summary>
    Public Class GLBSmartTagElement
        Public Property Command As String = String.Empty
        Public Property Value As String = String.Empty

        Public Sub New(pSmartTag As String)
            Dim lPosition As Integer
            If pSmartTag Is Nothing Then Return
            lPosition = pSmartTag.IndexOf("="c)
            If lPosition < 0 Then
                Command = pSmartTag
            Else
                Command = pSmartTag.Substring(0, lPosition)
                Value = pSmartTag.Substring(lPosition + 1)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' The elements of one smart tag. The tag text is taken for the caller's form of New only: the
    ''' caller adds the elements it splits from it.
    ''' </summary>
    Public Class GLBSmartTagElementColl
        Inherits Collection(Of GLBSmartTagElement)

        Public Sub New(pSmartTag As String)
        End Sub
    End Class

End Namespace
