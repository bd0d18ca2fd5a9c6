' Carries a return status, one TORDORDEDStruct record and three quantity figures reported
' alongside it.
Imports System.Xml.Serialization
Imports WellaVan.STRUCT
Imports LyMNM_TYPES.STRUCT

Namespace STRUCT.TYPES
    ''' <summary>
    ''' OK
    ''' OK 2020-11-21
    ''' </summary>
    <Serializable()> _
    Public Structure TORDORDEDCustomerStatusStruct
        ''' <summary>
        ''' OK
        ''' OK 2022-01-20
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' OK
        ''' OK 2020-11-21
        ''' </summary>
        Public TORDORDEDStruct As TORDORDEDStruct
        ''' <summary>
        ''' Quantities are Double, so they can hold fractional amounts, and each one defaults to 0
        ''' when it is not set.
        ''' </summary>
        Public QuantityBackorder As Double
        Public QuantityInHandling As Double
        Public QuantityShipped As Double
    End Structure

End Namespace
