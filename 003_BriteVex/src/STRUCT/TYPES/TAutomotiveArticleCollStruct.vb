' Wraps three versioned article arrays, each beside a field named TGLBReturnStruct after its type.
' Each container version holds only elements of the matching version: TAutomotiveArticleStruct,
' _V2 or _V3.
Imports BriteVex.TYPES
Imports WellaVan.STRUCT

Namespace STRUCT.TYPES
#Disable Warning IDE1006 ' Benennungsstile: Fehlendes Suffix.

    <Serializable>
    Public Structure TAutomotiveArticleCollStruct
        Public TGLBReturnStruct As TGLBReturnStruct

        Public TAutomotiveArticleStructColl() As TAutomotiveArticleStruct
    End Structure

    <Serializable>
    Public Structure TAutomotiveArticleCollStruct_V2
        Public TGLBReturnStruct As TGLBReturnStruct

        Public TAutomotiveArticleStructColl() As TAutomotiveArticleStruct_V2
    End Structure

    ''' <summary>
    ''' A new article version needs a new container as well, because arrays of different element
    ''' types cannot be assigned to each other.
    ''' </summary>
    <Serializable>
    Public Structure TAutomotiveArticleCollStruct_V3
        Public TGLBReturnStruct As TGLBReturnStruct
        Public TAutomotiveArticleStructColl() As TAutomotiveArticleStruct_V3
    End Structure
End Namespace
#Enable Warning IDE1006 ' Benennungsstile: Fehlendes Suffix.
