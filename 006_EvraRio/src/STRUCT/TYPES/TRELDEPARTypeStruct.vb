Imports WellaVan.STRUCT

Namespace STRUCT.TYPES

    ''' <summary>
    ''' This represents a TRELDEPARTypeStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELDEPARTypeStruct
        Public TGLBReturn As TGLBReturnStruct
        Public TRELDEPARStruct As TRELDEPARStruct
        ''' <summary>
        ''' The contact collection has its own TGLBReturn, separate from this outer status.
        ''' </summary>
        Public TRELCONTAStructColl As TRELCONTAStructColl
    End Structure
End Namespace
