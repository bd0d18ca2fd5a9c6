' Declares a serializable record tying an order and category to an external supplier's order id, a
' state code and a webhook string, beside a return-status field. Assignment copies the whole
' value.
Imports WellaVan.STRUCT

Namespace STRUCT
<Serializable()>
Public Structure TORDWEBHKStruct

    Public TGLBReturn As TGLBReturnStruct
    Public Property fldCategoryId() As Int64
    Public Property fldOrderId() As Int64
    Public Property fldExternalSupplierCd() As String
    Public Property fldExternalOrderId() As String
    Public Property fldTBL_ORDSTATE() As Int64
    Public Property fldWebHook() As String
    Public Property fldDummy89() As String

End Structure
End Namespace
