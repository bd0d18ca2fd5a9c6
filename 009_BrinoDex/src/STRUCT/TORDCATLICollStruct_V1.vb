' Same layout as TORDCATLICollStruct, but its array holds TORDCATLIStruct_V1 items.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDCATLICollStruct_V1

        Public TGLBReturn As TGLBReturnStruct
        Public TORDCATLIStructColl() As TORDCATLIStruct_V1

    End Structure
End Namespace
