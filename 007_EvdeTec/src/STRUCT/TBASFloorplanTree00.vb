' Declares two serializable structures in the STRUCT namespace, each with a TGLBReturn field
' beside its data. TBASTREET00Struct is a node linked to its parent through fldParentId, with
' pointer fields, a sort number and five display strings. TBASTREEH01Struct pairs a parent pointer
' table and code with a child one. Both are value types, so assigning one copies it.
Imports WellaVan.STRUCT
Namespace STRUCT
<Serializable()>
Public Structure TBASTREET00Struct
    Public TGLBReturn As TGLBReturnStruct

    Property fldId As Int64
    Property fldParentId As Int64
    Property fldPointerTable As String
    Property fldPointerCd As String
    Property fldPointerId As Int64
    Property fldSortNr As Int64
    Property fldDisplay1 As String
    Property fldDisplay2 As String
    Property fldDisplay3 As String
    Property fldDisplay4 As String
    Property fldDisplay5 As String
    Property fldSystemIndicator As String
    Property fldDummy20 As String
End Structure
<Serializable()>
Public Structure TBASTREEH01Struct
    Public TGLBReturn As TGLBReturnStruct
    Property fldParentPointerTable As String
    Property fldParentPointerCd As String
    Property fldPointerTable As String
    Property fldPointerCd As String
    Property fldDummy20 As String
End Structure

End Namespace
