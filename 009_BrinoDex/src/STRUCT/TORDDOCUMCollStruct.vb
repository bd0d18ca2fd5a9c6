' Holds TGLBReturn beside TORDDOCUMStruct items; copying the structure shares the array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDDOCUMCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDDOCUMStructColl() As TORDDOCUMStruct

    End Structure
End Namespace
