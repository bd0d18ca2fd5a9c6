' Holds TGLBReturn and TORDPREANStruct items; marked Obsolete with False, so references compile
' with a warning.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    <Obsolete("A newer version V1 of this STRUCT is available.", False)>
    Public Structure TORDPREANCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPREANStructColl() As TORDPREANStruct

    End Structure
End Namespace
