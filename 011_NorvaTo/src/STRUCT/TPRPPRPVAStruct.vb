' Serializable structure holding one property's value. It is tied to a property id and to a
' pointer given by table, code and id, and carries the value as two byte arrays.
Imports System.Runtime.CompilerServices
Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <Header>
    ''' <para>id          : TPRPPRPVAStruct</para>
    ''' </Header>
    <Serializable()>
    Public Structure TPRPPRPVAStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldPRPPR_ID As Long
        Public Property fldPointerTable As String
        Public Property fldPointerCd As String
        Public Property fldPointerId As Long
        Public Property fldValue As Byte()
        Public Property fldLongValue As Byte()
        Public Property fldDummy200 As String
    End Structure

End Namespace
