' Holds TGLBReturn and TORDPURCHStruct items; Obsolete with False, so using it warns and does not
' fail.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    <Obsolete("A newer version V1 of this STRUCT is available.", False)>
    Public Structure TORDPURCHCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPURCHStructColl() As TORDPURCHStruct

    End Structure
End Namespace
