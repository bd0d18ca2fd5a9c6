Imports WellaVan.STRUCT

' Row structs of the INV tables: the fields each Base FillStruct copies.
Namespace STRUCT

    ''' <summary>
    ''' Each struct here opens with a TGLBReturn field, and each struct that has fld properties
    ''' closes with a String fldDummy property. Because these are value types, a struct copied into
    ''' a list or passed ByVal is a separate copy, so setting a property on that copy leaves the
    ''' original unchanged.
    ''' </summary>
    <Serializable()> _
    Public Structure TINVARTPGStruct
        ''' <summary>
        ''' Dim in a Structure declares a public field, so TGLBReturn is read and set directly
        ''' rather than through a property.
        ''' </summary>
        Dim TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' A New struct starts with 0 in its numeric properties and Nothing, not String.Empty, in
        ''' its String ones.
        ''' </summary>
        Property fldARTBrandShortCode As String
        Property fldARTGroupId As Long
        Property fldTBL_CATEG_ID As Long
        Property fldTBL_INVPRGRP_ID As Long
        Property fldType As Integer
        ''' <summary>
        ''' Decimal keeps exact base-10 digits, so a value such as 0.1 is stored without binary
        ''' rounding.
        ''' </summary>
        Property fldValue As Decimal
        Property fldDummy50 As String
    End Structure

    <Serializable()> _
    Public Structure TINVCATPGStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldTBL_CATEG_ID As Long
        Property fldTBL_INVPRGRP00_ID As Long
        Property fldDummy_20 As String
    End Structure

    <Serializable()> _
    Public Structure TINVCNLNKStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldCreditnoteId As Long
        Property fldSeqId As Long
        Property fldInvoiceId As Long
        Property fldLineId As Long
        ''' <summary>
        ''' fldState is a Short, so it holds only -32768 to 32767.
        ''' </summary>
        Property fldState As Short
        Property fldNewCreditNoteId As Long
        Property fldNewCreditNoteLineId As Long
        Property fldDummy_84 As String
    End Structure

    <Serializable()> _
    Public Structure TINVCOLDTStruct
        Dim TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Pointer fields come as a String table, a String code and a Long id, the same trio that
        ''' TINVINVHDStruct holds in its fldRELCust fields.
        ''' </summary>
        Property fldRELCustPointerTable As String
        Property fldRELCustPointerCd As String
        Property fldRELCustPointerId As Long
        ''' <summary>
        ''' fldInvDate is a String, whereas TINVINVHDStruct holds fldInvoiceDate as a DateTime, so
        ''' carrying one into the other needs a conversion.
        ''' </summary>
        Property fldInvDate As String
        Property fldDummy_20 As String
    End Structure

    <Serializable()> _
    Public Structure TINVEXCHRStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldCurrency1 As String
        Property fldCurrency2 As String
        Property fldExchangeRate As Decimal
        ''' <summary>
        ''' In Visual Basic, Date is the same type as DateTime, and a New struct holds Date.MinValue
        ''' here.
        ''' </summary>
        Property fldStartDateTime As Date
        Property fldDummy20 As String
    End Structure

    <Serializable()> _
    Public Structure TINVEXPFSStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldArtBrandShortCode As String
        Property fldVersion As Integer
        Property fldTBL_INVPRGRP_ID As Long
        Property fldRegionCode As String
        Property fldState As Short
        Property fldTBL_CURCD00 As String
        Property fldDummy20 As String
    End Structure

    <Serializable()> _
    Public Structure TINVEXPITStruct
        Dim TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Its three data fields are a subset of those of TINVEXPFSStruct, in a different order.
        ''' </summary>
        Property fldState As Short
        Property fldTBL_INVPRGRP_ID As Long
        Property fldRegionCode As String
        Property fldDummy20 As String
    End Structure

    <Serializable()> _
    Public Structure TINVEXPLGStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldArtBrandShortCode As String
        Property fldVersion As Integer
        Property fldTBL_INVPRGRP_ID As Long
        Property fldRegionCode As String
        Property fldState As Short
        Property fldTBL_CURCD00 As String
        ''' <summary>
        ''' Apart from this fldDateTimeChange, the fields match TINVEXPFSStruct by name and by type,
        ''' so an FS row can be copied over field by field.
        ''' </summary>
        Property fldDateTimeChange As DateTime
        Property fldDummy20 As String
    End Structure

    <Serializable()> _
    Public Structure TINVGRPPRStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldTBL_INVPRCGR00 As Long
        Property fldARTCategCD As String
        Property fldARTPointerTable As String
        Property fldARTPointerCd As String
        Property fldARTPointerId As Long
        Property fldPrice As Decimal
        ''' <summary>
        ''' fldTBL_INVCURCD00 and fldTBL_INVVATCD00 are Long, while TINVPRICEStruct carries
        ''' fldCurrencyCd and fldVatCd as String, so the two cannot be copied into each other
        ''' without a conversion.
        ''' </summary>
        Property fldTBL_INVCURCD00 As Long
        Property fldTBL_INVVATCD00 As Long
        Property fldDummy_200 As String
    End Structure

    <Serializable()> _
    Public Structure TINVINVDT2Struct
        Dim TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Int64 is Long under another name, so the ids here match the Long ids of TINVINVDTStruct
        ''' and TINVINVHDStruct.
        ''' </summary>
        Property fldInvoiceId As Int64
        Property fldLineId As Int64
        Property fldARTName As String
        Property fldARTDescription As String
        Property fldCurrency As String
        Property fldVatCode As String
        Property fldDimension As String
        Property fldSOURCEPointerTable As String
        Property fldSOURCEPointerCd As String
        Property fldSOURCECategoryId As Int64
        Property fldSOURCEPointerId As Int64
        ''' <summary>
        ''' fldSOURCEPointerLine is an Integer, a 32-bit value, while the ids beside it are 64-bit.
        ''' </summary>
        Property fldSOURCEPointerLine As Integer
        Property fldQuant As Decimal
        Property fldGrossPriceExclVat As Decimal
        Property fldDiscount As Decimal
        Property fldDiscountPerc As Decimal
        Property fldCalcPriceExclVat As Decimal
        Property fldVat As Decimal
        Property fldTotalExclVat As Decimal
        Property fldTotalInclVat As Decimal
        ''' <summary>
        ''' fldCreditnoteId is Int64 here but String in TINVINVDTStruct, so moving a line between
        ''' the two shapes needs a number-to-text conversion.
        ''' </summary>
        Property fldCreditnoteId As Int64
        Property fldNetPriceExclVAT As Decimal
        Property fldCOO As String
        Property fldDummy_1 As String
        Property fldComment As String
        Property fldExported As String
        Property fldExportId As Int64
        Property fldBrand As String
        Property fldHSCode As String
        Property fldQuantFromLocalStock As Decimal
        Property fldDummy_160 As String
    End Structure

    <Serializable()> _
    Public Structure TINVINVDTStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldInvoiceId As Long
        Property fldLineId As Long
        Property fldARTPointerTable As String
        Property fldARTPointerCd As String
        Property fldARTPointerId As Long
        Property fldARTDescription As String
        Property fldSOURCEPointerTable As String
        Property fldSOURCEPointerCd As String
        Property fldSOURCEPointerId As Long
        Property fldQuant As Decimal
        Property fldUnitPriceExclVat As Decimal
        Property fldUnitPriceVat As Decimal
        Property fldVat As Decimal
        Property fldTotalPriceInclVat As Decimal
        ''' <summary>
        ''' fldTBL_INVVatCodes is a Long, where TINVINVDT2Struct keeps fldVatCode as a String.
        ''' </summary>
        Property fldTBL_INVVatCodes As Long
        Property fldDimension As String
        Property fldDiscount As Decimal
        Property fldDiscountPerc As Decimal
        Property fldCreditnoteId As String
        Property fldComment As String
        Property fldTBL_CURCD00 As String
        Property fldSOURCEPointerLine As Integer
        Property fldDummy_193 As String
    End Structure

    <Serializable()> _
    Public Structure TINVINVHDStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldInvoiceId As Long
        Property fldInvoiceNr As String
        Property fldTBL_INVTY00 As Long
        Property fldRELCustPointerTable As String
        Property fldRELCustPointerCd As String
        Property fldRELCustPointerId As Long
        Property fldTBL_INVST00 As Long
        ''' <summary>
        ''' The totals are Decimal fields set independently; nothing in these structs adds up the
        ''' line amounts, so a header total and the sum of its lines agree only if the code that
        ''' fills them keeps them that way.
        ''' </summary>
        Property fldTotalExclVat As Decimal
        Property fldTotalInclVat As Decimal
        Property fldTotalDiscount As Decimal
        Property fldTotalVat As Decimal
        ''' <summary>
        ''' A date left unset on a New struct holds DateTime.MinValue, the first day of year 1,
        ''' rather than an empty value.
        ''' </summary>
        Property fldInvoiceDate As DateTime
        Property fldPaymentDate As DateTime
        Property fldExpireDate As DateTime
        Property fldExported As String
        Property fldExportId As Long
        Property fldExportDateTime As DateTime
        Property fldPaymentType As Short
        Property fldPaymentNotice As String
        Property fldTransactionType As Short
        Property fldTBL_CURCD00 As String
        Property fldTBL_CATEG_ID As Long
        Property fldDummy_189 As String
    End Structure

    <Serializable()> _
    Public Structure TINVLOGACStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldInvoiceCategoryId As Long
        Property fldInvoiceId As Long
        Property fldInvoiceLineId As Long
        Property fldActionId As Short
        Property fldActionDT As Date
        Property fldActionUserId As Long
        ''' <summary>
        ''' fldOldValue and fldNewValue are both String, so a numeric or date change is held as
        ''' text.
        ''' </summary>
        Property fldOldValue As String
        Property fldNewValue As String
        Property fldDummy100 As String
    End Structure

    <Serializable()> _
    Public Structure TINVPRCALStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldTBL_CATEG_ID As Long
        Property fldTBL_INVPRGRP00_ID As Long
        Property fldARTPRICEGROUP As Long
        ''' <summary>
        ''' fldPERC is Decimal, so a fraction such as 12.5 is held exactly.
        ''' </summary>
        Property fldPERC As Decimal
        Property fldBASE As Integer
        Property fldDummy_20 As String
    End Structure

    <Serializable()> _
    Public Structure TINVPRGRP00Struct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldId As Long
        Property fldDescription As String
        ''' <summary>
        ''' fldReserved and fldSelectable are Short rather than Boolean, so any value in that range
        ''' can be held, not just two.
        ''' </summary>
        Property fldReserved As Short
        Property fldSelectable As Short
        Property fldDummy20 As String
    End Structure

    <Serializable()> _
    Public Structure TINVPRICEStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldTBL_CATEG_ID As Long
        Property fldTBL_INVPRGRP00_ID As Long
        Property fldARTPointerTable As String
        Property fldARTPointerCd As String
        Property fldARTPointerId As Long
        Property fldPrice As Decimal
        Property fldCurrencyCd As String
        Property fldVatCd As String
        Property fldDummy_50 As String
    End Structure

    <Serializable()> _
    Public Structure TINVPRLSTStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldBrand As String
        ''' <summary>
        ''' fldVersion is Int64 here but Integer in TINVEXPFSStruct and TINVEXPLGStruct, so only
        ''' this struct can hold a version above 2147483647.
        ''' </summary>
        Property fldTBL_INVPRGRP00_ID As Int64
        Property fldVersion As Int64
        Property fldDateTimeReg As DateTime
        Property fldPassword As String
        Property fldDummy_50 As String
    End Structure

    <Serializable()> _
    Public Structure TINVRELCPStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldRELPointerTable As String
        Property fldRELPointerCd As String
        Property fldRELPointerId As Int64
        ''' <summary>
        ''' The String, String, Int64 pointer trio is paired with fldTBL_CATEG_ID and
        ''' fldTBL_INVPRGRP00_ID, the same pair that opens TINVPRICEStruct, TINVPRCALStruct and
        ''' TINVCATPGStruct.
        ''' </summary>
        Property fldTBL_CATEG_ID As Int64
        Property fldTBL_INVPRGRP00_ID As Int64
        Property fldDummy_50 As String
    End Structure

    <Serializable()> _
    Public Structure TINVREPVNStruct
        Dim TGLBReturn As TGLBReturnStruct
        Property fldVersionNr As Integer
        Property fldStateCd As Short
        Property fldCreationDt As DateTime
        Property fldDummy_20 As String
    End Structure

    ''' <summary>
    ''' Rows nothing in the part reads beyond their collection wrappers.
    ''' </summary>
    <Serializable()> _
    Public Structure TINVCURCD00Struct
        ''' <summary>
        ''' TGLBReturn is the only member of this struct and of the three that follow it.
        ''' </summary>
        Dim TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable()> _
    Public Structure TINVDOCTP00Struct
        Dim TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable()> _
    Public Structure TINVDOCUSStruct
        Dim TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable()> _
    Public Structure TINVSIMDTStruct
        Dim TGLBReturn As TGLBReturnStruct
    End Structure

End Namespace
