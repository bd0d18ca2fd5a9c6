' Serializable structure describing one property definition: name, description, data type, a
' default indicator with a byte-array default value, a mandatory flag, an image URL, a short flag
' set, a group id and a sequence. Because the Obsolete attribute passes False, any use of it gives
' a compiler warning, not an error.
Imports System.Runtime.CompilerServices
Imports WellaVan.STRUCT

Namespace STRUCT
    ''' <Header>
    ''' <para>id          : TPRPPRPPRStruct</para>
    ''' </Header>
    <Serializable()>
    <Obsolete("A newer version V1 of this STRUCT is available.", False)>
    Public Structure TPRPPRPPRStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldId As Long
        Public Property fldName As String
        Public Property fldDescription As String
        Public Property fldDataType As String
        Public Property fldDefaultInd As String
        Public Property fldDefaultValue As Byte()
        Public Property fldIsMandatory As String
        Public Property fldImageUrl As String
        Public Property fldFlagset1 As Short
        Public Property fldGroupId As Long
        Public Property fldSequence As Long
        Public Property fldDummy182 As String

    End Structure

End Namespace
