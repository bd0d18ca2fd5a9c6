' Pairs TGLBReturn with TORDSUPDNStruct items; copying the structure shares the array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDSUPDNCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDSUPDNStructColl() As TORDSUPDNStruct

    End Structure
End Namespace
