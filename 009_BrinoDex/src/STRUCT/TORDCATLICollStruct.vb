' Holds TGLBReturn beside a TORDCATLIStruct array that starts as Nothing.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDCATLICollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDCATLIStructColl() As TORDCATLIStruct

    End Structure
End Namespace
