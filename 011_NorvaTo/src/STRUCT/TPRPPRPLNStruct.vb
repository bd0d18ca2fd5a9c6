' Serializable value structure carrying a TGLBReturn status field alongside source identifiers,
' group and property ids, and two byte-array payloads. Copying the structure copies its fields,
' but both copies point to the same byte arrays.
Imports System.Runtime.CompilerServices
Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <Header>
    ''' <para>id          : TPRPPRPLNStruct</para>
    ''' </Header>
    <Serializable()>
    Public Structure TPRPPRPLNStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldSource1 As Long
        Public Property fldSource2 As Long
        Public Property fldSourceDomainUid As Guid
        Public Property fldSourcePointerTable As String
        Public Property fldSourcePointerCd As String
        Public Property fldSourcePointerId As Long
        Public Property fldPRPGR_ID As Long
        Public Property fldPRPPR_ID As Long
        Public Property fldValue As Byte()
        Public Property fldLongValue As Byte()
        Public Property fldDummy_200 As String
    End Structure

End Namespace
