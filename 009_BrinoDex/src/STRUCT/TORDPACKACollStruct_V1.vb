Imports WellaVan.STRUCT

Namespace STRUCT
    ''' <summary>
    ''' For serialization, TGLBReturnStruct must also be serializable.
    ''' </summary>
    <Serializable>
    Public Structure TORDPACKACollStruct_V1

        Public TGLBReturn As TGLBReturnStruct

    End Structure
End Namespace
