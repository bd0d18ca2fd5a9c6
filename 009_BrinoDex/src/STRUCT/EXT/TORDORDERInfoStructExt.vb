' Groups TGLBReturn with a TORDORDERStruct, a Long TOrderType and an array of TORDORDEDStructExt
' that is Nothing until assigned.
Imports WellaVan.STRUCT

Namespace STRUCT.EXT
    <Serializable>
    Public Structure TORDORDERInfoStructExt

        Public TGLBReturn As TGLBReturnStruct

        Public TORDORDERStruct As TORDORDERStruct
        Public TOrderType As Long
        Public TORDORDEDCollStruct() As TORDORDEDStructExt

    End Structure
End Namespace
