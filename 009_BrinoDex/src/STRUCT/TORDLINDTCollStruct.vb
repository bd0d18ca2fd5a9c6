' Holds TGLBReturn and TORDLINDTStruct items; copies of the structure share one array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDLINDTCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDLINDTStructColl() As TORDLINDTStruct

    End Structure
End Namespace
