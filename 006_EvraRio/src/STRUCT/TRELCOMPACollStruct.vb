' Pairs a TGLBReturnStruct with an array of company records. The _V1 shape holds
' TRELCOMPAStruct_V1 items.
Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELCOMPACollStruct struct.
    ''' </summary>
    <Serializable()>
    Public Structure TRELCOMPACollStruct_V1
        Public TGLBReturn As TGLBReturnStruct
        Public TRELCOMPAStructColl() As TRELCOMPAStruct_V1
    End Structure

    ''' <summary>
    ''' The older shape holds TRELCOMPAStruct items. Any use of it raises a compiler warning.
    ''' </summary>
    <Serializable()>
    <Obsolete("There is a newer version of TRELCOMPAStructColl class available use TRELCOMPAStructColl_V1 instead")>
    Public Structure TRELCOMPAStructColl
        Public TGLBReturn As TGLBReturnStruct
        Public TRELCOMPAStructColl() As TRELCOMPAStruct
    End Structure
End Namespace
