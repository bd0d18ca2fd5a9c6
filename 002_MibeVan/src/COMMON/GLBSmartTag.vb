' Keeps a pipe-delimited string of command=value pairs as a collection of GLBSmartTagElement
' items, looks up a value by command, and rebuilds the string from the collection. The string
' constructor and AddSmartTags fill the collection. Until one of them runs it is Nothing, and both
' SmartTag and GetSmartTag then return an empty string.
Imports WellaVan.Common
Imports MibeVan.BASE

Namespace COMMON
Public Class GLBSmartTag

    Public ReadOnly Property SmartTag() As String
        Get
            Dim lReturn As String = String.Empty
            If Me.SmartTagElementColl IsNot Nothing Then
                For Each lSmartTagElement As GLBSmartTagElement In Me.SmartTagElementColl
                    ' Every element gets a trailing pipe, so commands a and b with values 1 and 2
                    ' give a=1|b=2|.
                    lReturn += lSmartTagElement.Command & "=" & lSmartTagElement.Value & "|"
                Next
            End If
            Return lReturn
        End Get
    End Property

    Property SmartTagElementColl As GLBSmartTagElementColl

    Public Sub New()
        Me.SmartTagElementColl = Nothing
    End Sub
    Public Sub New(lSmartTag As String)
        Me.SmartTagElementColl = Nothing
        Me.AddSmartTags(lSmartTag)
    End Sub
    Public Function AddSmartTags(pSmartTag As String) As String
        Dim lReturn As String = String.Empty
        Dim lSmartTagArray As String() = {}
        Dim lDelimiters As String() = {}
        Dim lSmartTagElement As GLBSmartTagElement
        If Not (pSmartTag Is Nothing) Then
            ' This replaces any existing collection rather than adding to it.
            Me.SmartTagElementColl = New GLBSmartTagElementColl(pSmartTag)
            lSmartTagArray = pSmartTag.Split("|"c)
            ' Each segment becomes one element, empty segments included. For example, a=1||b=2
            ' gives three elements, and an empty input gives one.
            For Each lSmartTag In lSmartTagArray
                lSmartTagElement = New GLBSmartTagElement(lSmartTag)
                Me.SmartTagElementColl.Add(lSmartTagElement)
            Next
        End If
        ' The return value is always an empty string.
        Return lReturn
    End Function

    Public Function GetSmartTag(pCommandName As String) As String
        Dim lReturn As String = String.Empty
        If Not (Me.SmartTagElementColl Is Nothing) Then
            ' The first element whose command matches wins. A missing command and an empty value
            ' both give an empty string.
            For Each lSmartTagElement In Me.SmartTagElementColl
                If lSmartTagElement.Command = pCommandName Then
                    lReturn = lSmartTagElement.Value
                    Exit For
                End If
            Next
        End If
        Return lReturn
    End Function
End Class
End Namespace
