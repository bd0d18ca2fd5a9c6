' Holds one invoice header as a serializable value: id and number, a customer pointer table, code
' and id triple, Decimal totals, dates, export markers and payment fields.
Imports WellaVan.STRUCT

Namespace STRUCT
    ''' <summary>
    ''' Cloned from LyINV0 TINVINVHDStruct for access to pointer system
    ''' </summary>
    <Serializable()> _
    Public Structure TINVINVHD2Struct_V1
        Dim TGLBReturn As TGLBReturnStruct
        Property fldInvoiceId As Long
        Property fldInvoiceNr As String
        Property fldTBL_INVTY00 As Long
        Property fldRELCustPointerTable As String
        Property fldRELCustPointerCd As String
        Property fldRELCustPointerId As Long
        Property fldTBL_INVST00 As Long
        ''' <summary>
        ''' The totals use Decimal, so base-10 amounts such as 0.10 stay exact rather than taking
        ''' binary floating-point rounding.
        ''' </summary>
        Property fldTotalExclVat As Decimal
        Property fldTotalInclVat As Decimal
        Property fldTotalDiscount As Decimal
        Property fldTotalVat As Decimal
        ''' <summary>
        ''' A newly declared Structure starts with default values, so any Date member left
        ''' unassigned reads as Date.MinValue.
        ''' </summary>
        Property fldInvoiceDate As Date
        Property fldPaymentDate As Date
        Property fldExpireDate As Date
        Property fldExported As String
        Property fldExportId As Long
        Property fldExportDateTime As Date
        Property fldPaymentType As Short
        Property fldPaymentNotice As String
        Property fldTransactionType As Short
        Property fldCurrency As String
        Property fldTBL_CATEG_ID As Long
        ''' <summary>
        ''' This field is declared Long here, while TINVCUSUPStruct declares its fldFlagset1 as
        ''' Short.
        ''' </summary>
        Property fldFlagSet1 As Long
        Property fldUserId As Long
        Property fldDummy_84 As String
    End Structure

End Namespace
