' Pairs TGLBReturn with TORDORDERStruct_V1 items; the array is Nothing until assigned.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDORDERCollStruct_V1

        Public TGLBReturn As TGLBReturnStruct
        Public TORDORDERStructColl() As TORDORDERStruct_V1

    End Structure
End Namespace
