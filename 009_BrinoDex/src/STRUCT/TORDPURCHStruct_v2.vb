' Holds one row of the purchases table as a serializable value type, with the same members as
' version 1 plus an invoiced quantity and a differently numbered trailing dummy string. A default
' instance has Nothing in every string, zero in every number and the minimum Date in every date,
' so an unset member looks the same as a real zero.
Option Explicit On
Option Strict On

Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' Defines properties to save Garneren updated data about table [TORDPURCH] 'purchases' in the database file (*.ldb)
    ''' </summary>
    <Serializable>
    <Obsolete("A newer version V3 of this STRUCT is available.", False)>
    Public Structure TORDPURCHStruct_V2
        ''' <summary>
        ''' This is the only public field; all other members are auto-implemented properties, and
        ''' serialization stores their backing fields.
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
        ''' <summary>
        ''' This member is new in this version. Renaming or retyping any member changes the
        ''' serialized data and can stop saved copies from loading.
        ''' </summary>
        Property fldQuantityInvoiced As Decimal
        Property fldDUMMY_149 As String
    End Structure

End Namespace
