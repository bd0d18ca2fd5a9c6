' Holds TGLBReturn beside a TORDPACKAStruct array; copies of the structure share the array.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDPACKACollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPACKAStructColl() As TORDPACKAStruct

    End Structure
End Namespace
