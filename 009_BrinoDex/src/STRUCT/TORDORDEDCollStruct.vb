' Holds TGLBReturn beside TORDORDEDStruct items; copying the structure shares the array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDORDEDCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDORDEDStructColl() As TORDORDEDStruct

    End Structure
End Namespace
