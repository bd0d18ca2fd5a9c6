' Serializable collection subclass that adds a linear search, returning True at the first item
' whose ValueObject equals the given string.
Imports NorvaTo.EXT
Imports NorvaTo.BASE

Namespace EXT

    <Serializable()>
    Public Class TPRPPrpvaCollObsExt
        Inherits TPRPPRPVACollObsBase

        Public Sub New()

        End Sub

        Public Function ContainsValue(ByVal pValue As String) As Boolean

            ' The loop casts each item to TPRPPrpvaExt, so an item of an incompatible type throws
            ' InvalidCastException.
            For Each lPRPVA As TPRPPrpvaExt In Me.Items
                If lPRPVA.ValueObject = pValue Then
                    Return True
                End If
            Next

            ' An empty collection, or one with no match, returns False.
            Return False
        End Function

    End Class
End Namespace
