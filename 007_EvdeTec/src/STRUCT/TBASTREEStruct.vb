' Serializable tree node value. Compared with TBASTREET00Struct, fldSortNr is Int32,
' fldSystemIndicator is Boolean, and it has no pointer table or display fields.
Imports WellaVan.STRUCT

Namespace STRUCT
<Serializable()>
Public Structure TBASTREEStruct
    Public TGLBReturn As TGLBReturnStruct
    Property fldId As Int64
    Property fldParentId As Int64
    Property fldPointerCd As String
    Property fldPointerId As Int64
    Property fldSortNr As Int32
    Property fldSystemIndicator As Boolean
    Property fldDummy20 As String
End Structure

End Namespace
