' Holds TGLBReturn and a TORDSUPDTStruct array that is Nothing until assigned.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDSUPDTCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDSUPDTStructColl() As TORDSUPDTStruct

    End Structure
End Namespace
