' Serializable structure holding one record: a public TGLBReturn field plus auto-implemented
' properties for codes, ids, version, status, timestamp and user. As a value type, a default
' instance has Nothing strings, zero numbers and DateTime.MinValue.
Imports WellaVan.STRUCT
Namespace STRUCT
    <Serializable()>
    Public Structure TARTVALIDStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBrandShortCode As String
        Public Property fldVersionNr As Integer
        Public Property fldActionId As Long
        Public Property fldStatus As Short
        Public Property fldOriginalId As Long
        Public Property fldReplaId As Long
        Public Property fldActionType As Short
        Public Property fldDateTime As DateTime
        Public Property fldSectionGuid As String
        Public Property fldUserID As Long
        Public Property fldDummy_50 As String
    End Structure
End Namespace
