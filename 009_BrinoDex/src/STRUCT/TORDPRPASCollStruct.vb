' Holds TGLBReturn and TORDPRPASStruct items; copies of the structure share one array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDPRPASCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPRPASStructColl() As TORDPRPASStruct

    End Structure
End Namespace
