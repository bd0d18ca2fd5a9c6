' Holds TGLBReturn with an array of TORDTGSUPStruct items that is Nothing until assigned.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDTGSUPCollStruct_V2

        Public TGLBReturn As TGLBReturnStruct
        Public TORDTGSUPStructColl() As TORDTGSUPStruct

    End Structure
End Namespace
