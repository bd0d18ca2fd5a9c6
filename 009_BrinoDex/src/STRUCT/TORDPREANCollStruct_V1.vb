' Holds TORDPREANStruct_V1 items beside TGLBReturn; the Obsolete warning points callers to the V2
' collection.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    <Obsolete("A newer version V2 of this STRUCTCOLL is available.", False)>
    Public Structure TORDPREANCollStruct_V1

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPREANStructColl() As TORDPREANStruct_V1

    End Structure
End Namespace
