' Holds TGLBReturn beside TORDPRPLNStruct items; copying the structure shares the array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDPRPLNCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPRPLNStructColl() As TORDPRPLNStruct

    End Structure
End Namespace
