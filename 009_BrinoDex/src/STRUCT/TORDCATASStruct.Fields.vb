' Serializable data half of a partial structure that carries a domain identifier string and a
' category id.
Namespace STRUCT
    <Serializable()>
    Partial Public Structure TORDCATASStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property fldDomainUid As String
        Public Property fldCATCATEG_Id As Long
        Public Property fldDummy20 As String
    End Structure
End Namespace
