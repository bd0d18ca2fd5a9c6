' Pairs TGLBReturn with a TORDPUINVStruct array that is Nothing until assigned.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDPUINVCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPUINVStructColl() As TORDPUINVStruct

    End Structure
End Namespace
