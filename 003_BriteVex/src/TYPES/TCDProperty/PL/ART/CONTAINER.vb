' Gives two fixed GUID strings the names Content and ContainerType.
Namespace TYPES.TCDProperty.PL.ART
    Public Class CONTAINER
        Public Const Content As String = "{D07BF17F-E044-4AA8-9A28-089BAE1CD3A8}"
        Public Const ContainerType As String = "{0733E8BB-60E2-4CDB-8791-D829FEFB3BB8}"
    End Class
End Namespace
