' Serializable structures that carry parameter data, with members that are public because Dim in a
' Structure declares public fields. Each collection structure pairs a TGLBReturn result with an
' array of records that stays Nothing until assigned.
Namespace STRUCT

<Serializable()> _
Public Structure TPARPARAMCollStruct
    Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Dim TPARPARAMStructColl() As TPARPARAMStruct
End Structure

<Serializable()> _
Public Structure TPARPARGRCollStruct
    Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Dim TPARPARGRStructColl() As TPARPARGRStruct
End Structure

<Serializable()> _
Public Structure TPARPARPACollStruct
    Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Dim TPARPARPAStructColl() As TPARPARPAStruct
End Structure

#Region "TBPARPARVARec table structure ----------------------------------------------------------"
<Serializable()> _
Public Structure TPARPARVACollStruct
    Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Dim TPARPARVAStructColl() As TPARPARVAStruct
End Structure

''' <summary>
''' Also carries its own TGLBReturn. Copying this structure copies the fldValue array reference, not
''' the bytes.
''' </summary>
<Serializable()> _
Public Structure TPARPARVAStruct
    Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public Property fldDomainUid As Guid
    Public Property fldParameterId As Long
    Public Property fldVariableValue As String
    Public Property fldValue As Byte()
    Public Property fldDummy200 As String
End Structure

#End Region

End Namespace
