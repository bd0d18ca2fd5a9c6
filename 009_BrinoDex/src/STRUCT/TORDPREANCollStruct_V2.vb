' Pairs TGLBReturn with TORDPREANStruct_V2 items; the array is Nothing until assigned.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDPREANCollStruct_V2

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPREANStructColl() As TORDPREANStruct_V2

    End Structure
End Namespace
