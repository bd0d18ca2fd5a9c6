' Same layout as TORDPBIPRCollStruct, but its array holds TORDPBIPRStruct_V1 items.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDPBIPRCollStruct_V1

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPBIPRStructColl() As TORDPBIPRStruct_V1

    End Structure
End Namespace
