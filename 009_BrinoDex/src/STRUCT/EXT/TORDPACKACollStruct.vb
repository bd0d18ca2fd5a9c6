' Pairs a return status with an array of extended order-package records, in two parallel shapes,
' the second using the V3 element type that also carries a TPRPPRPVAStructColl.
Imports System.Xml.Serialization
Imports WellaVan.STRUCT

Namespace STRUCT.EXT
    ''' <summary>
    ''' OK
    ''' OK 2022-01-27
    ''' </summary>
    <Serializable()> _
    Public Structure TORDPACKACollStructExt
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Arrays stay Nothing until assigned, so callers must check before iterating.
        ''' </summary>
        Public TORDPACKAStructExtColl() As TORDPACKAStructExt
    End Structure
    ''' <summary>
    ''' OK
    ''' OK 2022-01-27
    ''' </summary>
    <Serializable()> _
    Public Structure TORDPACKACollStructExt_V3
        Public TGLBReturn As TGLBReturnStruct
        Public TORDPACKAStructExtColl() As TORDPACKAStructExt_V3
    End Structure

End Namespace
