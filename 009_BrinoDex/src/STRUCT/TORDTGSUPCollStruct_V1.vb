' Holds TORDTGSUPStruct_V1 items and TGLBReturn; its Obsolete attribute has no error flag, so
' references compile with only a warning.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    <Obsolete("There is a newer version of TORDTGSUPCollStruct class available use TORDTGSUPCollStruct_V1 instead")>
    Public Structure TORDTGSUPCollStruct_V1

        Public TGLBReturn As TGLBReturnStruct
        Public TORDTGSUPStructColl() As TORDTGSUPStruct_V1

    End Structure
End Namespace
