' Holds TORDPURCHStruct_V1 items with TGLBReturn; the Obsolete warning points callers to
' TORDPURCHCollStruct_V2.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    <Obsolete("A newer version V2 of this STRUCT is available.", False)>
    Public Structure TORDPURCHCollStruct_V1

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPURCHStructColl() As TORDPURCHStruct_V1

    End Structure
End Namespace
