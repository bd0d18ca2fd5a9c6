' Declares a serializable record of a return-status value plus brand, pointer, target, period,
' state, currency and supplier-group fields. As a Structure it is copied on assignment, so
' changing a property on a copy taken from a list leaves the stored item unchanged.
Imports WellaVan.STRUCT

Namespace STRUCT
<Serializable()> _
Public Structure TORDTGSUPStruct_V2

    Public TGLBReturn As TGLBReturnStruct

    Public Property fldBrand As String
    Public Property fldPointerTable As String
    Public Property fldPointerCd As String
    Public Property fldPointerId As Int64
    Public Property fldTarget As Decimal
    Public Property fldFirstDay As DateTime
    Public Property fldLastDay As DateTime
    Public Property fldState As Short
    Public Property fldOrigLastDay As DateTime
    Public Property fldCurrencyCd As String
    Public Property fldSupplierGroupId As Int64
    Public Property fldDummy85 As String

End Structure

End Namespace
