Imports WellaVan.STRUCT

Namespace STRUCT.TYPES

    ''' <summary>
    ''' This represents a TRELSearch struct.
    ''' </summary>
    Public Structure TRELSearchCollStruct
        ''' <summary>
        ''' TGLBReturn
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' Full search results; this array stays Nothing until something is assigned.
        ''' </summary>
        Public TRELSearchStructColl() As TRELSearchStruct
    End Structure

    ''' <summary>
    ''' This represents a TRELSearch struct.
    ''' </summary>
    Public Structure TRELSearchMinimalCollStruct
        ''' <summary>
        ''' TGLBReturn
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' Same layout as TRELSearchCollStruct, but it holds TRELSearchMinimalStruct items instead.
        ''' </summary>
        Public TRELSearchMinimalStructColl() As TRELSearchMinimalStruct
    End Structure
End Namespace
