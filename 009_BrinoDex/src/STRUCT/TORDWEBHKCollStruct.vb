' Pairs TGLBReturn with TORDWEBHKStruct items; copying the structure shares the array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDWEBHKCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDWEBHKStructColl() As TORDWEBHKStruct

    End Structure
End Namespace
