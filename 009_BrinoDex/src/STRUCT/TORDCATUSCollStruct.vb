' Pairs TGLBReturn with TORDCATUSStruct items; the array is Nothing until assigned.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDCATUSCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDCATUSStructColl() As TORDCATUSStruct

    End Structure
End Namespace
