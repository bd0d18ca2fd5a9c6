' Serializable collection type that adds nothing to its base class except a public parameterless
' constructor.
Imports System


Imports NorvaTo.EXT
Imports NorvaTo.BASE

Namespace EXT

    <Serializable()>
    Public Class TPRPPrpvaCollExt
        Inherits TPRPPRPVACollBase


        Public Sub New()

        End Sub


    End Class
End Namespace
