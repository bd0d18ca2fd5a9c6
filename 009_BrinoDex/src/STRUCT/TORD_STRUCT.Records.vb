Imports WellaVan.STRUCT

' <summary>
' Record structures of the order tables, with the fields each Base's (or Ext's) FillStruct/FillType
' writes and reads. The ones no Fill method reads or writes (only held in a CollStruct) carry
' only TGLBReturn.
' </summary>
Namespace STRUCT
    ''' <summary>
    ''' TORDCATLIStruct is a value type, so assigning it to another variable copies every member,
    ''' and a change to the copy leaves the original as it was. With Serializable, binary
    ''' serialization writes each field by name, including the hidden backing field the compiler
    ''' makes for each auto-property (an underscore and the property name). Renaming a property
    ''' therefore renames what is written, and data written under the old name no longer lines up.
    ''' Serializing also needs TGLBReturnStruct to be serializable, because its value is written
    ''' together with the structure.
    ''' </summary>
    <Serializable>
    Public Structure TORDCATLIStruct
        ''' <summary>
        ''' TGLBReturn is a public field rather than a property, so its own members can be set in
        ''' place on a variable that holds the structure. A property of structure type would hand
        ''' back a copy instead.
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Unset members keep their type defaults: 0 for the Long and Decimal members, Nothing (not
        ''' an empty string) for the String members, and 01/01/0001 for Date members. Readers cannot
        ''' tell an unset id from a real 0.
        ''' </summary>
        Public Property fldTBL_ORDCATEG00 As Long
        Public Property fldTBL_ARTCATEG00 As Long
        Public Property fldTBL_RELCATEG00_CLI As Long
        Public Property fldTBL_RELCATEG00_DEL As Long
        Public Property fldTBL_RELCATEG00_SUPPL As Long
        Public Property fldTBL_INVCATEG00 As Long
        Public Property fldDummy184 As String
    End Structure

    ''' <summary>
    ''' TORDCATLIStruct_V1 is a separate type. It has the same members in the same order, then adds
    ''' fldTBL_BUNDLECATEG00 before its filler, which is named fldDummy176 where the first type's is
    ''' fldDummy184. Nothing here converts between the two, so moving data from one to the other
    ''' means copying it member by member.
    ''' </summary>
    <Serializable>
    Public Structure TORDCATLIStruct_V1
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldTBL_ORDCATEG00 As Long
        Public Property fldTBL_ARTCATEG00 As Long
        Public Property fldTBL_RELCATEG00_CLI As Long
        Public Property fldTBL_RELCATEG00_DEL As Long
        Public Property fldTBL_RELCATEG00_SUPPL As Long
        Public Property fldTBL_INVCATEG00 As Long
        Public Property fldTBL_BUNDLECATEG00 As Long
        Public Property fldDummy176 As String
    End Structure

    <Serializable>
    Public Structure TORDCATUSStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    ''' <summary>
    ''' Both the old and the new quantity are stored, and the structure computes nothing from them.
    ''' A change from 10 to 7 is kept as 10 and 7, and any difference (-3) is left to whoever reads
    ''' it.
    ''' </summary>
    <Serializable>
    Public Structure TORDCHANGStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldCategoryId As Long
        Public Property fldOrderId As Long
        ''' <summary>
        ''' fldOrderLine is an Integer while the ids are Long, so a line number above 2,147,483,647
        ''' taken from a Long does not fit. With VB's default overflow checking, that assignment
        ''' throws an OverflowException.
        ''' </summary>
        Public Property fldOrderLine As Integer
        Public Property fldOldQuantityOrdered As Decimal
        Public Property fldNewQuantityOrdered As Decimal
        ''' <summary>
        ''' A Date left unset reads as 01/01/0001, the same as a real value of that day.
        ''' </summary>
        Public Property fldDateTimeReg As Date
        Public Property fldReason As String
        Public Property fldUserId As Long
        Public Property fldDummy92 As String
    End Structure

    <Serializable>
    Public Structure TORDCUSUPStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TORDDOCUMStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TORDESTMGStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TORDLINDTStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TORDLINHDStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldCategoryId As Long
        Public Property fldOrderId As Long
        Public Property fldOrderLine As Integer
        Public Property fldBrand As String
        Public Property fldName As String
        Public Property fldTBL_ORDSTATE As Long
        Public Property fldQuantity As Decimal
        Public Property fldDummy20 As String
    End Structure

    ''' <summary>
    ''' Prices, discount and VAT are independent stored values. The structure keeps no relation
    ''' between fldVat, fldVatValue and the prices, so a writer that changes one must set the others
    ''' itself.
    ''' </summary>
    <Serializable>
    Public Structure TORDORDEDStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldCategoryId As Long
        Public Property fldOrderId As Long
        Public Property fldOrderLine As Integer
        ''' <summary>
        ''' fldOriginalOrderId and fldOriginalOrderLine are plain values. Nothing here checks that
        ''' they name an existing line or differ from fldOrderId and fldOrderLine.
        ''' </summary>
        Public Property fldOriginalOrderId As Long
        Public Property fldOriginalOrderLine As Integer
        Public Property fldUniqueId As Long
        Public Property fldTBL_ORDSTATE As Long
        Public Property fldArticleName As String
        Public Property fldArticleDescription As String
        Public Property fldQuantityOrdered As Decimal
        Public Property fldQuantityDelivered As Decimal
        Public Property fldQuantityInvoiced As Decimal
        Public Property fldNetPrice As Decimal
        Public Property fldGrossPrice As Decimal
        Public Property fldCalcPrice As Decimal
        Public Property fldCommittedPrice As Decimal
        Public Property fldDiscount As Decimal
        Public Property fldRestValue As Decimal
        Public Property fldVat As Decimal
        Public Property fldVatValue As Decimal
        ''' <summary>
        ''' fldFlagSet1 is a Short here and in TORDORDERStruct, but a Long in TORDPBIPRStruct.
        ''' Copying the Long into a Short narrows the value and can overflow.
        ''' </summary>
        Public Property fldFlagSet1 As Short
        Public Property fldComment As String
        Public Property fldDummy100 As String
    End Structure

    ''' <summary>
    ''' TORDORDERStruct holds three parties (customer, delivery, supplier), each as a table, a code
    ''' and an id. Each party's three values are separate properties.
    ''' </summary>
    <Serializable>
    Public Structure TORDORDERStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldCategoryId As Long
        Public Property fldOrderId As Long
        Public Property fldOriginalOrderId As Long
        Public Property fldUniqueId As Long
        Public Property fldTag As String
        Public Property fldTBL_ORDSTATE As Long
        Public Property fldCreatedDt As Date
        ''' <summary>
        ''' The structure does not require a party's table, code and id to be set together, so a
        ''' reader may meet a table with a default id of 0.
        ''' </summary>
        Public Property fldCustRELPointerTable As String
        Public Property fldCustRELPointerCd As String
        Public Property fldCustRELPointerId As Long
        Public Property fldDelvRELPointerTable As String
        Public Property fldDelvRELPointerCd As String
        Public Property fldDelvRELPointerId As Long
        Public Property fldSupplRELPointerTable As String
        Public Property fldSupplRELPointerCd As String
        Public Property fldSupplRELPointerId As Long
        Public Property fldCurrencyCd As String
        Public Property fldRemark As String
        Public Property fldExternalOrderId As Long
        Public Property fldFlagSet1 As Short
        Public Property fldDummy87 As String
    End Structure

    ''' <summary>
    ''' TORDORDERStruct_V1 repeats every TORDORDERStruct member in order and adds fldTag2 after
    ''' fldFlagSet1. Its filler is named fldDummy57 instead of fldDummy87.
    ''' </summary>
    <Serializable>
    Public Structure TORDORDERStruct_V1
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldCategoryId As Long
        Public Property fldOrderId As Long
        Public Property fldOriginalOrderId As Long
        Public Property fldUniqueId As Long
        Public Property fldTag As String
        Public Property fldTBL_ORDSTATE As Long
        Public Property fldCreatedDt As Date
        Public Property fldCustRELPointerTable As String
        Public Property fldCustRELPointerCd As String
        Public Property fldCustRELPointerId As Long
        Public Property fldDelvRELPointerTable As String
        Public Property fldDelvRELPointerCd As String
        Public Property fldDelvRELPointerId As Long
        Public Property fldSupplRELPointerTable As String
        Public Property fldSupplRELPointerCd As String
        Public Property fldSupplRELPointerId As Long
        Public Property fldCurrencyCd As String
        Public Property fldRemark As String
        Public Property fldExternalOrderId As Long
        Public Property fldFlagSet1 As Short
        Public Property fldTag2 As String
        Public Property fldDummy57 As String
    End Structure

    ''' <summary>
    ''' In this structure fldState comes before the order keys, while in most of the other records
    ''' the keys come first.
    ''' </summary>
    <Serializable>
    Public Structure TORDPACKAStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldState As Short
        Public Property fldCategoryId As Long
        Public Property fldOrderId As Long
        Public Property fldOrderLine As Integer
        Public Property fldPointerTable As String
        Public Property fldPointerId As Long
        Public Property fldQuantity As Decimal
        Public Property fldDelivered As Decimal
        Public Property fldDummy_50 As String
    End Structure

    ''' <summary>
    ''' TORDPACKAStruct_V2 adds fldSeqId between fldOrderLine and fldPointerTable. Unlike the other
    ''' variants, its filler keeps the same name, fldDummy_50.
    ''' </summary>
    <Serializable>
    Public Structure TORDPACKAStruct_V2
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldState As Short
        Public Property fldCategoryId As Long
        Public Property fldOrderId As Long
        Public Property fldOrderLine As Integer
        Public Property fldSeqId As Integer
        Public Property fldPointerTable As String
        Public Property fldPointerId As Long
        Public Property fldQuantity As Decimal
        Public Property fldDelivered As Decimal
        Public Property fldDummy_50 As String
    End Structure

    ''' <summary>
    ''' fldFlagSet1 here is a Long, wider than the Short flag sets of the order records.
    ''' </summary>
    <Serializable>
    Public Structure TORDPBIPRStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldCategoryId As Long
        Public Property fldOrderId As Long
        Public Property fldCreatedDt As Date
        Public Property fldCreationUser As String
        Public Property fldRepresentative As String
        Public Property fldPriceGroupId As Long
        Public Property fldFlagSet1 As Long
        Public Property fldDummy98 As String
    End Structure

    ''' <summary>
    ''' TORDPBIPRStruct_V1 is TORDPBIPRStruct plus fldSalesGroupSequence (a Short) before the
    ''' filler, which is named fldDummy96 instead of fldDummy98.
    ''' </summary>
    <Serializable>
    Public Structure TORDPBIPRStruct_V1
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldCategoryId As Long
        Public Property fldOrderId As Long
        Public Property fldCreatedDt As Date
        Public Property fldCreationUser As String
        Public Property fldRepresentative As String
        Public Property fldPriceGroupId As Long
        Public Property fldFlagSet1 As Long
        Public Property fldSalesGroupSequence As Short
        Public Property fldDummy96 As String
    End Structure

    ''' <summary>
    ''' fldETADateTimeStart and fldETADateTimeEnd are stored without any check that the start comes
    ''' before the end. An unset end reads as 01/01/0001.
    ''' </summary>
    <Serializable>
    Public Structure TORDPREANStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldState As Short
        Public Property fldBrand As String
        Public Property fldPurchOrderCategoryId As Long
        Public Property fldPurchOrderId As Long
        Public Property fldPurchOrderLine As Integer
        Public Property fldSupplPointerTable As String
        Public Property fldSupplPointerCd As String
        Public Property fldSupplPointerId As Long
        Public Property fldQuantityConfirmed As Decimal
        Public Property fldQuantityDelivered As Decimal
        Public Property fldETADateTimeStart As Date
        Public Property fldETADateTimeEnd As Date
        ''' <summary>
        ''' fldPurchUniqueId is an Integer, while fldUniqueId in the order records is a Long. A Long
        ''' value above the Integer range does not fit here.
        ''' </summary>
        Public Property fldPurchUniqueId As Integer
        Public Property fldArticleNameOrder As String
        Public Property fldArticleNameExpected As String
        Public Property fldDUMMY_163 As String
    End Structure

    ''' <summary>
    ''' TORDPREANStruct_V1 adds fldFlagSet1 (a Short) after fldArticleNameExpected. Its filler is
    ''' named fldDUMMY_161 instead of fldDUMMY_163.
    ''' </summary>
    <Serializable>
    Public Structure TORDPREANStruct_V1
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldState As Short
        Public Property fldBrand As String
        Public Property fldPurchOrderCategoryId As Long
        Public Property fldPurchOrderId As Long
        Public Property fldPurchOrderLine As Integer
        Public Property fldSupplPointerTable As String
        Public Property fldSupplPointerCd As String
        Public Property fldSupplPointerId As Long
        Public Property fldQuantityConfirmed As Decimal
        Public Property fldQuantityDelivered As Decimal
        Public Property fldETADateTimeStart As Date
        Public Property fldETADateTimeEnd As Date
        Public Property fldPurchUniqueId As Integer
        Public Property fldArticleNameOrder As String
        Public Property fldArticleNameExpected As String
        Public Property fldFlagSet1 As Short
        Public Property fldDUMMY_161 As String
    End Structure

    ''' <summary>
    ''' Although it shares the TORDPREANStruct name, V2 carries no member but TGLBReturn, so none of
    ''' the V0 or V1 values can be held in it.
    ''' </summary>
    <Serializable>
    Public Structure TORDPREANStruct_V2
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TORDPREASStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBrand As String
        Public Property fldSupplPointerTable As String
        Public Property fldSupplPointerCd As String
        Public Property fldSupplPointerId As Long
        Public Property fldETADateTimeStart As Date
        Public Property fldETADateTimeEnd As Date
        Public Property fldDUMMY_20 As String
    End Structure

    <Serializable>
    Public Structure TORDPROCSStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TORDPRPASStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TORDPRPGRStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TORDPRPLNStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TORDPRPPRStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TORDPRPVAStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TORDPUINVStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TORDPURCHStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    ''' <summary>
    ''' fldActionId is an Integer code with no values defined here. fldQuantity is a Decimal, so
    ''' fractional quantities keep their exact value.
    ''' </summary>
    <Serializable>
    Public Structure TORDPURLGStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldPurchOrderCategoryId As Long
        Public Property fldPurchOrderId As Long
        Public Property fldPurchOrderLine As Integer
        Public Property fldActionId As Integer
        Public Property fldQuantity As Decimal
        Public Property fldUserId As Long
        Public Property fldDATETIMEREG As Date
        Public Property fldDUMMY_100 As String
    End Structure

    ''' <summary>
    ''' fldMinOrderNr and fldMaxOrderNr are stored as given. The structure does not check that the
    ''' minimum is at most the maximum, or that ranges of the same fldTBL_ORDORDTY do not overlap.
    ''' </summary>
    <Serializable>
    Public Structure TORDRANGEStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldTBL_ORDORDTY As Long
        Public Property fldStatus As Short
        Public Property fldMinOrderNr As Long
        Public Property fldMaxOrderNr As Long
        Public Property fldDummy20 As String
    End Structure

    ''' <summary>
    ''' fldReplyState is a Long and fldSource a String. Neither is limited to a set of values here.
    ''' </summary>
    <Serializable>
    Public Structure TORDREPLYStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldCategoryId As Long
        Public Property fldOrderId As Long
        Public Property fldReplyState As Long
        Public Property fldCreatedDt As Date
        Public Property fldSource As String
        Public Property fldDummy50 As String
    End Structure

    ''' <summary>
    ''' TORDSAPULStruct carries two line keys: a sales order line (fldOrderCategoryId, fldOrderId,
    ''' fldOrderLine) and a purchase order line (the fldPurch members). Both keys are stored side by
    ''' side, with nothing linking them beyond this record.
    ''' </summary>
    <Serializable>
    Public Structure TORDSAPULStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldState As Short
        Public Property fldOrderCategoryId As Long
        Public Property fldOrderId As Long
        Public Property fldOrderLine As Integer
        Public Property fldPurchOrderCategoryId As Long
        Public Property fldPurchOrderId As Long
        Public Property fldPurchOrderLine As Integer
        Public Property fldQuantityOrdered As Decimal
        Public Property fldQuantityCancelled As Decimal
        Public Property fldDUMMY_200 As String
    End Structure

    <Serializable>
    Public Structure TORDSUPDNStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TORDSUPDNStruct_V1
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TORDSUPDTStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    ''' <summary>
    ''' The two supplier pointers are numbered 1 and 2, and each has its own table, code and id. The
    ''' structure does not require them to differ.
    ''' </summary>
    <Serializable>
    Public Structure TORDSUPGRStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBrand As String
        Public Property fldSupplPointerTable1 As String
        Public Property fldSupplPointerCd1 As String
        Public Property fldSupplPointerId1 As Long
        Public Property fldSupplPointerTable2 As String
        Public Property fldSupplPointerCd2 As String
        Public Property fldSupplPointerId2 As Long
        Public Property fldDUMMY_100 As String
    End Structure

    <Serializable>
    Public Structure TORDSUPHDStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    ''' <summary>
    ''' All four amounts are Decimal, so sums of fldPurchasedDay into fldPurchasedTotal stay exact,
    ''' but nothing here keeps those two in step.
    ''' </summary>
    <Serializable>
    Public Structure TORDTGEVOStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBrand As String
        Public Property fldPointerTable As String
        Public Property fldPointerCd As String
        Public Property fldPointerId As Long
        Public Property fldDate As Date
        Public Property fldPurchasedDay As Decimal
        Public Property fldPurchasedTotal As Decimal
        Public Property fldDecisionFactor As Decimal
        Public Property fldCost As Decimal
        Public Property fldDummy100 As String
    End Structure

    <Serializable>
    Public Structure TORDTGSGRStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldId As Long
        Public Property fldPointerTable As String
        Public Property fldPointerCd As String
        Public Property fldPointerId As Long
        Public Property fldDummy50 As String
    End Structure

    ''' <summary>
    ''' fldLastDay and fldOrigLastDay are both stored, so changing the last day need not lose the
    ''' first value. fldFirstDay is not checked against either.
    ''' </summary>
    <Serializable>
    Public Structure TORDTGSUPStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBrand As String
        Public Property fldPointerTable As String
        Public Property fldPointerCd As String
        Public Property fldPointerId As Long
        Public Property fldTarget As Decimal
        Public Property fldFirstDay As Date
        Public Property fldLastDay As Date
        Public Property fldState As Short
        Public Property fldOrigLastDay As Date
        Public Property fldDummy96 As String
    End Structure

    ''' <summary>
    ''' TORDTGSUPStruct_V1 adds fldCurrencyCd after fldOrigLastDay. Its filler is named fldDummy93
    ''' instead of fldDummy96.
    ''' </summary>
    <Serializable>
    Public Structure TORDTGSUPStruct_V1
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBrand As String
        Public Property fldPointerTable As String
        Public Property fldPointerCd As String
        Public Property fldPointerId As Long
        Public Property fldTarget As Decimal
        Public Property fldFirstDay As Date
        Public Property fldLastDay As Date
        Public Property fldState As Short
        Public Property fldOrigLastDay As Date
        Public Property fldCurrencyCd As String
        Public Property fldDummy93 As String
    End Structure

End Namespace

Namespace Global.LyCAT_TYPES.STRUCT
    ' Category record of the CAT module; TLinkedCategoriesStruct only carries it.
    <Serializable>
    Public Structure TCATCATEG00Struct
        ''' <summary>
        ''' Because the namespace is declared with Global, this structure sits in LyCAT_TYPES.STRUCT
        ''' at the top level, not under the project's root namespace, and callers name it that way.
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct
    End Structure
End Namespace
