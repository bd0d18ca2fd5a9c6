' Holds TGLBReturn and TORDPRPVAStruct items; copies of the structure share the array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDPRPVACollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPRPVAStructColl() As TORDPRPVAStruct

    End Structure
End Namespace
