Imports WellaVan.STRUCT

Namespace STRUCT.TYPES

    ''' <summary>
    ''' This represents a TRELCOMPATypeStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELCOMPATypeStruct
        Public TGLBReturn As TGLBReturnStruct
        Public TRELCOMPAStruct As TRELCOMPAStruct_V1
        ''' <summary>
        ''' The contact collection has its own TGLBReturn, separate from this outer status.
        ''' </summary>
        Public TRELCONTAStructColl As TRELCONTAStructColl
    End Structure
End Namespace
