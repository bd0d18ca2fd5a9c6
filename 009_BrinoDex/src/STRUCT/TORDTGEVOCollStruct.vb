' Pairs TGLBReturn with TORDTGEVOStruct items; copying the structure shares the array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDTGEVOCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDTGEVOStructColl() As TORDTGEVOStruct

    End Structure
End Namespace
