' Holds TORDSUPDNStruct_V1 items beside TGLBReturn; Obsolete with False makes any use warn, not
' fail.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    <Obsolete("A newer version V1 of this STRUCT is available.", False)>
    Public Structure TORDSUPDNCollStruct_V1
        Public TGLBReturn As TGLBReturnStruct
        Public TORDSUPDNStructColl() As TORDSUPDNStruct_V1

    End Structure
End Namespace
