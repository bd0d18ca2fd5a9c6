' Holds TGLBReturn and TORDORDERStruct items; Obsolete with False, so any use only raises a
' warning.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    <Obsolete("A newer version V1 of this STRUCT is available.", False)>
    Public Structure TORDORDERCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDORDERStructColl() As TORDORDERStruct

    End Structure
End Namespace
