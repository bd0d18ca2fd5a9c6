' Defines three growing versions of an article record. Each wraps a TARTARTICStruct with Brand and
' ImageUri, V2 adds ArticleState and two flag fields, and V3 adds QuantityFreeStock on top of V2.
Imports BriteVex.TYPES
Imports WellaVan.STRUCT

Namespace STRUCT.TYPES
#Disable Warning IDE1006 ' Benennungsstile: Fehlendes Suffix.

    <Serializable>
    Public Structure TAutomotiveArticleStruct
        Public TGLBReturnStruct As TGLBReturnStruct
        Public TARTARTICStruct As TARTARTICStruct

        Public Brand As String
        Public ImageUri As String
    End Structure

    <Serializable>
    Public Structure TAutomotiveArticleStruct_V2
        Public TGLBReturnStruct As TGLBReturnStruct
        Public TARTARTICStruct As TARTARTICStruct

        Public Brand As String
        Public ImageUri As String
        ''' <summary>
        ''' Int16 holds -32768 to 32767. The two Int64 flag fields below give 64 bits each, 128 in
        ''' total.
        ''' </summary>
        Public ArticleState As Int16
        Public FlagSet1 As Int64
        Public FlagSet2 As Int64
    End Structure

    <Serializable>
    Public Structure TAutomotiveArticleStruct_V3
        Public TGLBReturnStruct As TGLBReturnStruct
        Public TARTARTICStruct As TARTARTICStruct

        Public Brand As String
        Public ImageUri As String
        Public ArticleState As Int16
        ''' <summary>
        ''' Decimal keeps fractional quantities exact, so 2.5 stays 2.5 with no binary rounding.
        ''' </summary>
        Public QuantityFreeStock As Decimal
        Public FlagSet1 As Int64
        Public FlagSet2 As Int64

    End Structure
End Namespace
#Enable Warning IDE1006 ' Benennungsstile: Fehlendes Suffix.
