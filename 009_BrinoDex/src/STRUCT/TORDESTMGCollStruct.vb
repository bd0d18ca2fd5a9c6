' Pairs TGLBReturn with a TORDESTMGStruct array that is Nothing until assigned.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDESTMGCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDESTMGStructColl() As TORDESTMGStruct

    End Structure
End Namespace
