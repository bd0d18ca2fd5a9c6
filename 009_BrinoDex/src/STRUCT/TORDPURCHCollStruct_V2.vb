' Pairs TGLBReturn with TORDPURCHStruct_V2 items; Obsolete with False, so references compile with
' a warning.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    <Obsolete("A newer version V3 of this STRUCTCOLL is available.", False)>
    Public Structure TORDPURCHCollStruct_V2

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPURCHStructColl() As TORDPURCHStruct_V2

    End Structure
End Namespace
