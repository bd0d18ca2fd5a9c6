Imports LyPAR_TYPES.ENUMS

Namespace STRUCT
''' <summary>
''' Every value travels as text. Any conversion to a typed value happens outside this structure.
''' </summary>
<Serializable()>
Public Structure TPARPARAMStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public Property fldType As String
    Public Property fldValue As String
    Public Property fldDataType As String
    Public Property fldDummy20 As String 'versnellen van database aanpassing door gebruik vanreserve lengte

End Structure
End Namespace
