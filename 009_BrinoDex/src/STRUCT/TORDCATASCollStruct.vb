' Holds TGLBReturn and a TORDCATASStruct array that is Nothing until filled.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDCATASCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDCATASStructColl() As TORDCATASStruct

    End Structure
End Namespace
