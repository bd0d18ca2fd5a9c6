' Pairs a pointer table, code and id triple with a supplier pointer triple of the same shape, plus
' a brand.
Imports WellaVan.STRUCT

Namespace STRUCT

    <Serializable()> _
    Public Structure TINVCUSUPStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldPointerTable As String
        Property fldPointerCd As String
        Property fldPointerId As Long
        Property fldBrand As String
        Property fldSupplierPointerTable As String
        Property fldSupplierPointerCd As String
        Property fldSupplierPointerId As Long
        ''' <summary>
        ''' As a Short, this field only holds values from -32768 to 32767.
        ''' </summary>
        Property fldFlagset1 As Short
        Property fldDummy18 As String
    End Structure

End Namespace
