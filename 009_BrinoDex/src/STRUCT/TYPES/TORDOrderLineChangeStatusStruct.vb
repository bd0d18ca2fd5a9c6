' Holds a return status together with one integer NewOrderLine value.
Imports System.Xml.Serialization
Imports WellaVan.STRUCT
Imports LyMNM_TYPES.STRUCT

Namespace STRUCT.TYPES
    ''' <summary>
    ''' OK
    ''' OK 2020-11-21
    ''' </summary>
    <Serializable()> _
    Public Structure TORDOrderLineChangeStatusStruct
        ''' <summary>
        ''' OK
        ''' OK 2022-01-20
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' Reads as 0 when it is never assigned.
        ''' </summary>
        Public NewOrderLine As Integer
    End Structure

End Namespace
