' Holds one automotive article: its TARTArticExt record, brand, state enum, image bytes and two
' Long flag sets. All are auto-properties that raise no change notification.
#Region " Option Statements "

Option Explicit On
Option Infer Off

#End Region

#Region " Imports "

Imports BriteVex.ENUMS.AUTOMOTIVE
Imports BriteVex.EXT
#End Region

Namespace TYPES.AUTOMOTIVE
    Public Class TAutomotiveArticleType


        Public Property TARTARTIC As TARTArticExt
        Public Property Brand As String
        Public Property ArticleState As TAutomotiveArticleStateEnum
        Public Property Image As Byte()
        Public Property FlagSet1 As Long
        Public Property FlagSet2 As Long
    End Class
End Namespace
