' Holds one row of the purchases table as a serializable value type: a public TGLBReturn field
' followed by auto-implemented properties for order identity, supplier pointer, quantities, prices
' and dates. Its Obsolete attribute passes False, so code that still uses it compiles with a
' warning rather than an error.
Option Explicit On
Option Strict On

Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' Defines properties to save Garneren updated data about table [TORDPURCH] 'purchases' in the database file (*.ldb)
    ''' </summary>
    <Serializable>
    <Obsolete("A newer version V2 of this STRUCT is available.", False)>
    Public Structure TORDPURCHStruct_V1
        ''' <summary>
        ''' Unlike every member below, this is a public field rather than a property, and it is
        ''' serialized together with the properties' backing fields.
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct
        Property fldState As Short
        Property fldBrand As String
        Property fldPurchOrderCategoryId As Long
        Property fldPurchOrderId As Long
        Property fldPurchOrderLine As Integer
        Property fldOrigPurchOrderId As Long
        Property fldOrigPurchOrderLine As Integer
        Property fldPurchUniqueId As Integer
        Property fldPurchOrderDateTime As Date
        Property fldArticleNameOrder As String
        Property fldArticleNameSupplier As String
        Property fldSupplPointerTable As String
        Property fldSupplPointerCd As String
        Property fldSupplPointerId As Long
        ''' <summary>
        ''' Quantities and prices use Decimal, so sums and differences of decimal amounts stay
        ''' exact.
        ''' </summary>
        Property fldQuantityOrdered As Decimal
        Property fldQuantityDelivered As Decimal
        Property fldNetPrice As Decimal
        Property fldCostPrice As Decimal
        Property fldCurrencyCd As String
        Property fldETA As Date
        Property fldQuantityToCancel As Decimal
        Property fldQuantityCancelled As Decimal
        Property fldFlagSet1 As Long
        Property fldQuantityToKeep As Decimal
        Property fldFirstArrivalDateTime As Date
        Property fldDUMMY_155 As String
    End Structure

End Namespace
