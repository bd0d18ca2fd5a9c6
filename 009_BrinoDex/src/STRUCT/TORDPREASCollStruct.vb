' Holds TGLBReturn beside a TORDPREASStruct array; copying the structure shares the array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDPREASCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPREASStructColl() As TORDPREASStruct

    End Structure
End Namespace
