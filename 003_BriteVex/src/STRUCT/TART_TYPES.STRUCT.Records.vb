Imports WellaVan.STRUCT

' <summary>
' Record structures of the article tables, with the fields each Base's FillStruct/FillType
' writes and reads. The ones no Base fills carry only TGLBReturn.
' </summary>
Namespace STRUCT
    ''' <summary>
    ''' Like every record in this namespace, this is a Structure, so assigning it to another
    ''' variable or passing it ByVal copies the whole record, and changes made to the copy do not
    ''' reach the original.
    ''' </summary>
    <Serializable>
    Public Structure TARTARTITWTStruct
        ''' <summary>
        ''' TGLBReturn is a public field and the first member of every record here. Because it is a
        ''' field and not a property, it can be assigned directly on a record held in a local
        ''' variable.
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    ''' <summary>
    ''' Every member after TGLBReturn is an auto-implemented property. VB rejects setting one on a
    ''' record reached through a property or a List indexer, as in list(0).fldBarcode = x, because
    ''' that would change a temporary copy. Copy the record out, change it, then store it back.
    ''' </summary>
    <Serializable>
    Public Structure TARTBARANStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' An unset String property holds Nothing, not an empty string. Calling .Length or .Trim on
        ''' a field that was never filled throws NullReferenceException, so test it with
        ''' String.IsNullOrEmpty first.
        ''' </summary>
        Public Property fldARTARTIC_Name As String
        Public Property fldBarcode As String
        Public Property fldAscii As String
        ''' <summary>
        ''' Like every record that has properties, this one ends with a String property named
        ''' fldDummy plus a suffix. It starts as Nothing like the other strings.
        ''' </summary>
        Public Property fldDummy_100 As String
    End Structure

    ''' <summary>
    ''' Under Serializable, runtime serialization stores each property's hidden backing field, named
    ''' with a leading underscore (for example _fldBarcode). Renaming a property therefore changes
    ''' the stored member name, and data serialized before the rename no longer maps onto it.
    ''' </summary>
    <Serializable>
    Public Structure TARTBARCTStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBarcode As String
        ''' <summary>
        ''' An unset Int64 reads as 0.
        ''' </summary>
        Public Property fldARTARTIC_Id As Int64
        ''' <summary>
        ''' An unset DateTime reads as DateTime.MinValue, which is 1 January 0001 00:00:00. Because
        ''' the type is not nullable, a record never given a date cannot be told from one given
        ''' MinValue. Keep the name spelled as it is, since the serialized backing-field name
        ''' follows it.
        ''' </summary>
        Public Property fldDateTimeFirtReg As DateTime
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTBBXHDStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Int16 holds -32768 to 32767. TARTBRSUPStruct.fldBlackBoxId has the same name and type,
        ''' so a value can move between the two records without conversion.
        ''' </summary>
        Public Property fldBlackBoxId As Int16
        Public Property fldName As String
        Public Property fldFilePath As String
        Public Property fldDummy100 As String
    End Structure

    <Serializable>
    Public Structure TARTBOMCOStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' The three BOMST_ members match TARTBOMSTStruct's fldPointerTable, fldPointerCd and
        ''' fldBomId in type (String, String, Int64). They can therefore be filled straight from
        ''' such a record.
        ''' </summary>
        Public Property fldBOMST_PointerTable As String
        Public Property fldBOMST_PointerCd As String
        Public Property fldBOMST_BomId As Int64
        ''' <summary>
        ''' fldSeqNr is Integer here but Int16 in TARTBRLANStruct. A value copied there must fit
        ''' -32768 to 32767.
        ''' </summary>
        Public Property fldSeqNr As Integer
        Public Property fldPointerTable As String
        Public Property fldPointerCd As String
        Public Property fldPointerId As Int64
        ''' <summary>
        ''' Decimal keeps base-10 values exactly, so 0.1D + 0.2D equals 0.3D. A Double would leave a
        ''' tiny remainder here.
        ''' </summary>
        Public Property fldAmount As Decimal
        Public Property fldPosition As Integer
        Public Property fldDummy_16 As String
    End Structure

    <Serializable>
    Public Structure TARTBOMSTStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldPointerTable As String
        Public Property fldPointerCd As String
        Public Property fldPointerId As Int64
        Public Property fldBomId As Int64
        ''' <summary>
        ''' An unset start date reads as DateTime.MinValue. Any comparison against it sees that
        ''' date, not an empty value.
        ''' </summary>
        Public Property fldStartDate As DateTime
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTBRLANStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBrand As String
        ''' <summary>
        ''' Assigning a larger Integer, such as a TARTBOMCOStruct fldSeqNr of 40000, to this Int16
        ''' throws OverflowException. This happens whether the conversion is implicit or done with
        ''' CShort.
        ''' </summary>
        Public Property fldSeqNr As Int16
        Public Property fldLanguage As String
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTBRSUPStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' The first six properties, fldType through fldRegionCode, match those of TARTPARPRStruct
        ''' in name, type and order. Those values can be copied one by one between the two records.
        ''' </summary>
        Public Property fldType As Int16
        Public Property fldShortcodeBrand As String
        Public Property fldSupplierPointerTable As String
        Public Property fldSupplierPointerCd As String
        Public Property fldSupplierPointerId As Int64
        Public Property fldRegionCode As String
        Public Property fldNumberOfSeqId As Integer
        ''' <summary>
        ''' fldStatus and fldBlackBoxId are both Int16. An unset one reads as 0.
        ''' </summary>
        Public Property fldStatus As Int16
        Public Property fldBlackBoxId As Int16
        Public Property fldDummy2 As String
    End Structure

    <Serializable>
    Public Structure TARTCATASStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TARTCATEG00Struct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TARTCATMEStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TARTCSALEStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldArticleName As String
        Public Property fldPeriod As String
        Public Property fldCalculatedSale As Decimal
        Public Property fldUserId As Int64
        Public Property fldOrderCount As Integer
        Public Property fldDummy_46 As String
    End Structure

    ''' <summary>
    ''' This is a separate type from TARTCSALEStruct, and neither converts to the other. It repeats
    ''' that record's five properties with the same names and types, then adds fldCustRELPointerId,
    ''' fldAverageNetPrice and fldCategoryId before its fldDummy. Moving data across means setting
    ''' each property, and the three extra ones stay 0 unless filled.
    ''' </summary>
    <Serializable>
    Public Structure TARTCSALEStruct_V1
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldArticleName As String
        Public Property fldPeriod As String
        Public Property fldCalculatedSale As Decimal
        Public Property fldUserId As Int64
        Public Property fldOrderCount As Integer
        Public Property fldCustRELPointerId As Int64
        Public Property fldAverageNetPrice As Decimal
        Public Property fldCategoryId As Int64
        Public Property fldDummy_21 As String
    End Structure

    <Serializable>
    Public Structure TARTCURCDStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Here the property is fldCurrencyCode. TARTESTACStruct, TARTPURCHStruct, TARTSALESStruct
        ''' and TARTREPVNStruct name it fldCurrencyCd, so matching by name misses this one.
        ''' </summary>
        Public Property fldCurrencyCode As String
        Public Property fldDescription As String
        Public Property fldDummy10 As String
    End Structure

    <Serializable>
    Public Structure TARTDCGRPStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldSupplierPointerTable As String
        Public Property fldSupplierPointerCd As String
        Public Property fldSupplierPointerId As Int64
        Public Property fldDiscountGroup As String
        ''' <summary>
        ''' A Decimal discount value holds exactly the digits it is given. Nothing in the record
        ''' limits its range.
        ''' </summary>
        Public Property fldDiscountValue As Decimal
        Public Property fldStateCd As Int16
        ''' <summary>
        ''' An Int16 flag set has 16 bits. Setting the top bit makes the value negative, for example
        ''' &amp;H8000S reads as -32768. Mask with And rather than comparing with greater-than.
        ''' </summary>
        Public Property fldFlagset As Int16
        Public Property fldDummy200 As String
    End Structure

    <Serializable>
    Public Structure TARTDOCUM00Struct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TARTDOCUMStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' fldId and fldPointerId are both Int64 and start as 0 when not filled.
        ''' </summary>
        Public Property fldId As Int64
        Public Property fldStateCd As Int16
        Public Property fldDescription As String
        Public Property fldPointerTable As String
        Public Property fldPointerCd As String
        Public Property fldPointerId As Int64
        Public Property fldTBL_DOCDOCUM As Int16
        Public Property fldTBL_LANLANGC As Int16
        Public Property fldFileName As String
        Public Property fldFileType As String
        ''' <summary>
        ''' fldVersion is a String here, while other records keep versions as numbers. Compared as
        ''' text, "10" sorts before "9", so convert before ordering by it.
        ''' </summary>
        Public Property fldVersion As String
        Public Property fldFlagSet1 As Int16
        Public Property fldDummy200 As String
    End Structure

    <Serializable>
    Public Structure TARTEOLIFStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldARTName As String
        Public Property fldEndOfLifeDate As DateTime
        Public Property fldDummy20 As String
    End Structure

    ''' <summary>
    ''' fldSupplierPointerTable, fldSupplierPointerCd and fldSupplierPointerId appear with these
    ''' names and types (String, String, Int64) in TARTBRSUPStruct, TARTDCGRPStruct,
    ''' TARTIMHDRStruct, TARTPARPRStruct, TARTPURCHStruct and TARTSTPURStruct as well.
    ''' </summary>
    <Serializable>
    Public Structure TARTESTACStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldStateCd As Int16
        Public Property fldSupplierPointerTable As String
        Public Property fldSupplierPointerCd As String
        Public Property fldSupplierPointerId As Int64
        ''' <summary>
        ''' fldVersionNr is Integer here and in TARTREPVNStruct, but Int16 in TARTLOGCHStruct.
        ''' </summary>
        Public Property fldVersionNr As Integer
        Public Property fldCreationDt As DateTime
        ''' <summary>
        ''' Both dates start at DateTime.MinValue. Nothing in the record requires fldExpiredDate to
        ''' be later than fldCreationDt.
        ''' </summary>
        Public Property fldExpiredDate As DateTime
        Public Property fldCurrencyCd As String
        Public Property fldDummy50 As String
    End Structure

    <Serializable>
    Public Structure TARTEXCHGStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' TARTEXCHRStruct holds the same kinds of values under other names and in another order:
        ''' fldCurrency1, fldCurrency2, fldExchangeRate, then fldStartDateTime. Copying between the
        ''' two has to be written by hand.
        ''' </summary>
        Public Property fldActiveFromDateTime As DateTime
        Public Property fldFromCurrencyCd As String
        Public Property fldToCurrencyCd As String
        ''' <summary>
        ''' Decimal multiplication adds the scales of its operands. For example, 100.00D * 1.0825D
        ''' gives 108.250000D with six decimals, so round with Math.Round when a fixed number of
        ''' digits is wanted.
        ''' </summary>
        Public Property fldExchangeRate As Decimal
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTEXCHRStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldCurrency1 As String
        Public Property fldCurrency2 As String
        Public Property fldExchangeRate As Decimal
        Public Property fldStartDateTime As DateTime
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTFTPLGStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TARTGROUPStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldId As Int64
        ''' <summary>
        ''' fldStateCd is a String in this record but Int16 in the others that carry it. Converting
        ''' with CShort throws InvalidCastException on text that is not a number.
        ''' </summary>
        Public Property fldStateCd As String
        Public Property fldDescription As String
        ''' <summary>
        ''' fldParentGroupId has the same Int64 type as fldId and reads 0 when not set.
        ''' </summary>
        Public Property fldParentGroupId As Int64
        Public Property fldDummy12 As String
    End Structure

    <Serializable>
    Public Structure TARTGRPIDStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' fldGroupId is Int64, the same type as TARTGROUPStruct.fldId.
        ''' </summary>
        Public Property fldGroupId As Int64
        Public Property fldStateCd As Int16
        Public Property fldBrand As String
        Public Property fldSupplierClass As String
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTIMHDR00Struct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TARTIMHDRStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBrand As String
        Public Property fldHeaderNormalized As String
        Public Property fldSupplierPointerTable As String
        Public Property fldSupplierPointerCd As String
        Public Property fldSupplierPointerId As Int64
        Public Property fldHeaderSource As String
        Public Property fldFileName As String
        Public Property fldTableName As String
        ''' <summary>
        ''' fldRowOffset is Int16, so it cannot go above 32767.
        ''' </summary>
        Public Property fldRowOffset As Int16
        Public Property fldKeyIndex As String
        Public Property fldFileType As String
        ''' <summary>
        ''' fldDate starts as DateTime.MinValue when not filled.
        ''' </summary>
        Public Property fldDate As DateTime
        Public Property fldDummy200 As String
    End Structure

    <Serializable>
    Public Structure TARTIMLLGStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldStatus As Int16
        Public Property fldBrandShortCode As String
        Public Property fldLanguageCode As String
        Public Property fldImportName As String
        Public Property fldImportDateTime As DateTime
        ''' <summary>
        ''' Here the version is fldVersion As Int64. TARTIMPLGStruct, TARTIMRLGStruct,
        ''' TARTIMSLGStruct and TARTPRSMPStruct call it fldVersionId.
        ''' </summary>
        Public Property fldVersion As Int64
        Public Property fldDummy12 As String
    End Structure

    <Serializable>
    Public Structure TARTIMPCHStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldType As String
        Public Property fldImportName As String
        Public Property fldName As String
        Public Property fldDummy20 As String
    End Structure

    ''' <summary>
    ''' TARTIMPLGStruct and TARTIMRLGStruct declare the same properties with the same names, types
    ''' and order. They are still distinct types: one cannot be assigned or DirectCast to the other,
    ''' and each property must be copied.
    ''' </summary>
    <Serializable>
    Public Structure TARTIMPLGStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldStatus As Int16
        Public Property fldBrandShortCode As String
        Public Property fldVersionId As Int64
        Public Property fldSeqId As Integer
        Public Property fldSupplierPointerTable As String
        Public Property fldSupplierPointerCd As String
        Public Property fldSupplierPointerId As Int64
        Public Property fldImportName As String
        Public Property fldImportDateTime As DateTime
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTIMRLGStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldStatus As Int16
        Public Property fldBrandShortCode As String
        Public Property fldVersionId As Int64
        Public Property fldSeqId As Integer
        Public Property fldSupplierPointerTable As String
        Public Property fldSupplierPointerCd As String
        Public Property fldSupplierPointerId As Int64
        Public Property fldImportName As String
        Public Property fldImportDateTime As DateTime
        Public Property fldDummy20 As String
    End Structure

    ''' <summary>
    ''' This record follows TARTIMRLGStruct but adds fldRegionCode after fldBrandShortCode and has
    ''' no supplier pointer properties.
    ''' </summary>
    <Serializable>
    Public Structure TARTIMSLGStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldStatus As Int16
        Public Property fldBrandShortCode As String
        Public Property fldRegionCode As String
        Public Property fldVersionId As Int64
        Public Property fldSeqId As Integer
        Public Property fldImportName As String
        Public Property fldImportDateTime As DateTime
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTLOGCHStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldUserName As String
        Public Property fldType As Int16
        Public Property fldRegion As String
        ''' <summary>
        ''' fldVersionNr is Int16 here. A version of 40000 taken from the Integer fldVersionNr of
        ''' TARTESTACStruct or TARTREPVNStruct throws OverflowException when assigned.
        ''' </summary>
        Public Property fldVersionNr As Int16
        Public Property fldArticleName As String
        Public Property fldActionValue As String
        ''' <summary>
        ''' fldOldValue and fldNewValue are plain strings, so any typed value must be turned into
        ''' text before it is stored and parsed back when read.
        ''' </summary>
        Public Property fldOldValue As String
        Public Property fldNewValue As String
        ''' <summary>
        ''' An unset change time reads as DateTime.MinValue.
        ''' </summary>
        Public Property fldDateTimeChange As DateTime
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTNAMXXStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldArticleName As String
        Public Property fldDescription1 As String
        Public Property fldDescription2 As String
        Public Property fldDescription3 As String
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTPACKQStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TARTPACKUStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TARTPARPRStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldType As Int16
        Public Property fldShortcodeBrand As String
        Public Property fldSupplierPointerTable As String
        Public Property fldSupplierPointerCd As String
        Public Property fldSupplierPointerId As Int64
        Public Property fldRegionCode As String
        ''' <summary>
        ''' The five factors and the offset are Decimal and start at 0 when not filled.
        ''' </summary>
        Public Property fldExtraCostFactor As Decimal
        Public Property fldNetPriceFactor As Decimal
        Public Property fldBrutoPriceFactor As Decimal
        Public Property fldDiscountFactor As Decimal
        Public Property fldOffsetOfPrice As Decimal
        Public Property fldDummy20 As String
    End Structure

    ''' <summary>
    ''' This record has every property of TARTPARPRStruct, adds fldSaleRuleId, and ends with
    ''' fldDummy12 instead of fldDummy20. It is a separate type, so values move across only property
    ''' by property.
    ''' </summary>
    <Serializable>
    Public Structure TARTPARPRStruct_V1
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldType As Int16
        Public Property fldShortcodeBrand As String
        Public Property fldSupplierPointerTable As String
        Public Property fldSupplierPointerCd As String
        Public Property fldSupplierPointerId As Int64
        Public Property fldRegionCode As String
        Public Property fldExtraCostFactor As Decimal
        Public Property fldNetPriceFactor As Decimal
        Public Property fldBrutoPriceFactor As Decimal
        Public Property fldDiscountFactor As Decimal
        Public Property fldOffsetOfPrice As Decimal
        ''' <summary>
        ''' fldSaleRuleId has the same Int64 type as TARTSARULStruct.fldRuleId.
        ''' </summary>
        Public Property fldSaleRuleId As Int64
        Public Property fldDummy12 As String
    End Structure

    <Serializable>
    Public Structure TARTPRMAPStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TARTPRSMPStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldStatus As Int16
        Public Property fldBrandShortCode As String
        Public Property fldRegionCode As String
        Public Property fldVersionId As Int64
        Public Property fldSeqId As Integer
        ''' <summary>
        ''' fldSeqId and fldExtBrandSeqId are both Integer and kept side by side.
        ''' </summary>
        Public Property fldExtBrandSeqId As Integer
        Public Property fldDateTimeFile As DateTime
        Public Property fldFileName As String
        ''' <summary>
        ''' The original and the renamed file name are separate strings. Setting one does not change
        ''' the other.
        ''' </summary>
        Public Property fldRenamedFileName As String
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTPTLOGStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBrand As String
        Public Property fldARTCatId As Int64
        Public Property fldSupplPointerTable As String
        Public Property fldSupplPointerCd As String
        Public Property fldSupplPointerId As Int64
        ''' <summary>
        ''' fldWeekDay is Int16, the same type as in TARTPUTIMStruct.
        ''' </summary>
        Public Property fldWeekDay As Int16
        ''' <summary>
        ''' An unset TimeSpan reads as TimeSpan.Zero (00:00:00), which cannot be told apart from
        ''' midnight.
        ''' </summary>
        Public Property fldTime As TimeSpan
        Public Property fldExecutedTime As DateTime
        Public Property fldStatus As Int16
        Public Property fldDummy_100 As String
    End Structure

    <Serializable>
    Public Structure TARTPUDECStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBrand As String
        Public Property fldARTCatId As Int64
        Public Property fldSupplPointerTable As String
        Public Property fldSupplPointerCd As String
        Public Property fldSupplPointerId As Int64
        Public Property fldFlagset1 As Int16
        ''' <summary>
        ''' This general fldDeliveryTime is followed by seven pairs, one per day prefix MO, TU, WE,
        ''' TH, FR, SA and SU. Each pair has a String delivery time and a TimeSpan cut-off. The
        ''' pairs are separate properties rather than an array, so code handling all days must name
        ''' each one.
        ''' </summary>
        Public Property fldDeliveryTime As String
        Public Property fldDecisionFactor As Decimal
        Public Property fldMO_DeliveryTime As String
        ''' <summary>
        ''' A TimeSpan may be negative or longer than a day, for example 1.02:00:00, and the record
        ''' does not limit it.
        ''' </summary>
        Public Property fldMO_CutOffTime As TimeSpan
        Public Property fldTU_DeliveryTime As String
        Public Property fldTU_CutOffTime As TimeSpan
        Public Property fldWE_DeliveryTime As String
        Public Property fldWE_CutOffTime As TimeSpan
        Public Property fldTH_DeliveryTime As String
        Public Property fldTH_CutOffTime As TimeSpan
        Public Property fldFR_DeliveryTime As String
        Public Property fldFR_CutOffTime As TimeSpan
        Public Property fldSA_DeliveryTime As String
        Public Property fldSA_CutOffTime As TimeSpan
        Public Property fldSU_DeliveryTime As String
        ''' <summary>
        ''' The SU pair is the last of the seven, ahead of fldDummy_89.
        ''' </summary>
        Public Property fldSU_CutOffTime As TimeSpan
        Public Property fldDummy_89 As String
    End Structure

    <Serializable>
    Public Structure TARTPUDIVStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBrand As String
        Public Property fldARTCatId As Int64
        Public Property fldSupplPointerTable As String
        Public Property fldSupplPointerCd As String
        Public Property fldSupplPointerId As Int64
        Public Property fldPurchaseCost As Decimal
        ''' <summary>
        ''' fldMaxToOrder is an Integer, while quantities in the other records are Decimal.
        ''' </summary>
        Public Property fldMaxToOrder As Integer
        Public Property fldDeliveryCycle As String
        Public Property fldDummy_50 As String
    End Structure

    <Serializable>
    Public Structure TARTPURCHStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldSupplierPointerTable As String
        Public Property fldSupplierPointerCd As String
        Public Property fldSupplierPointerId As Int64
        Public Property fldArticleName As String
        Public Property fldSupplierArticleName As String
        ''' <summary>
        ''' fldPurchasePrice, fldPurchaseTotalCost, fldDiscountPerc and fldOrderQuantity are
        ''' independent Decimals. The record does not compute one from the others, so code that
        ''' changes a price must set the total itself.
        ''' </summary>
        Public Property fldPurchasePrice As Decimal
        Public Property fldPurchaseTotalCost As Decimal
        Public Property fldDiscountPerc As Decimal
        Public Property fldOrderQuantity As Decimal
        Public Property fldLastUpdatedDate As DateTime
        Public Property fldCurrencyCd As String
        Public Property fldDummy50 As String
    End Structure

    ''' <summary>
    ''' This record has every property of TARTPURCHStruct, adds fldDiscountCodeSuppl, and ends with
    ''' fldDummy30 instead of fldDummy50.
    ''' </summary>
    <Serializable>
    Public Structure TARTPURCHStruct_V1
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldSupplierPointerTable As String
        Public Property fldSupplierPointerCd As String
        Public Property fldSupplierPointerId As Int64
        Public Property fldArticleName As String
        Public Property fldSupplierArticleName As String
        Public Property fldPurchasePrice As Decimal
        Public Property fldPurchaseTotalCost As Decimal
        Public Property fldDiscountPerc As Decimal
        Public Property fldOrderQuantity As Decimal
        Public Property fldLastUpdatedDate As DateTime
        Public Property fldCurrencyCd As String
        Public Property fldDiscountCodeSuppl As String
        Public Property fldDummy30 As String
    End Structure

    <Serializable>
    Public Structure TARTPURCOStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TARTPURPRStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldLastArticleName As String
        Public Property fldCreatedDT As DateTime
        Public Property fldForecast As Decimal
        Public Property fldCorrection As Decimal
        Public Property fldQuantity As Decimal
        Public Property fldActualStock As Decimal
        ''' <summary>
        ''' One table and code pair, fldSupplRELPointerTable and fldSupplRELPointerCd, sits beside
        ''' two Int64 ids: fldSupplPrefPointerId and fldSupplRushPointerId.
        ''' </summary>
        Public Property fldSupplRELPointerTable As String
        Public Property fldSupplRELPointerCd As String
        Public Property fldSupplPrefPointerId As Int64
        ''' <summary>
        ''' fldDeliveryTime is Int16 here but String in TARTPUDECStruct and TARTSTPURStruct, so
        ''' copying between them needs a conversion.
        ''' </summary>
        Public Property fldDeliveryTime As Int16
        Public Property fldSupplRushPointerId As Int64
        Public Property fldPreferredPrice As Decimal
        Public Property fldRushPrice As Decimal
        Public Property fldPurchaseOrderId As Int64
        ''' <summary>
        ''' Nothing in the record keeps fldStartPeriod before fldEndPeriod. Both read as
        ''' DateTime.MinValue when not filled.
        ''' </summary>
        Public Property fldStartPeriod As DateTime
        Public Property fldEndPeriod As DateTime
        Public Property fldOrderedInPeriod As Decimal
        Public Property fldUserId As Int64
        Public Property fldRequestId As Int16
        Public Property fldDummy18 As String
    End Structure

    <Serializable>
    Public Structure TARTPURVNStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TARTPUTIMStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBrand As String
        Public Property fldARTCatId As Int64
        Public Property fldSupplPointerTable As String
        Public Property fldSupplPointerCd As String
        Public Property fldSupplPointerId As Int64
        Public Property fldWeekDay As Int16
        Public Property fldTime As TimeSpan
        Public Property fldTargetPercentage As Decimal
        Public Property fldFlagset1 As Int16
        Public Property fldDummy_100 As String
    End Structure

    <Serializable>
    Public Structure TARTRANGEStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TARTRELLGStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' fldRELUid is held as a String, unlike TARTVALDHStruct.fldSectionGuid, which is a
        ''' System.Guid.
        ''' </summary>
        Public Property fldRELUid As String
        Public Property fldPointerTable As String
        Public Property fldPointerCd As String
        Public Property fldPointerId As Int64
        Public Property fldArticleName As String
        Public Property fldRegistrationDt As DateTime
        Public Property fldSource As Integer
        Public Property fldDummy16 As String
    End Structure

    <Serializable>
    Public Structure TARTREPEPStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' In this record the state property is fldState, not fldStateCd.
        ''' </summary>
        Public Property fldState As Int16
        Public Property fldEndPointId As Int64
        Public Property fldEndPoint As String
        Public Property fldDescription As String
        Public Property fldDummy_50 As String
    End Structure

    <Serializable>
    Public Structure TARTREPLAStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldId As Int64
        ''' <summary>
        ''' fldReplacedById has the same Int64 type as fldId.
        ''' </summary>
        Public Property fldReplacedById As Int64
        Public Property fldInsertDate As DateTime
        Public Property fldDummy20 As String
    End Structure

    ''' <summary>
    ''' The V1 record adds only fldFlagset1 (Int16) and ends with fldDummy18 instead of fldDummy20.
    ''' </summary>
    <Serializable>
    Public Structure TARTREPLAStruct_V1
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldId As Int64
        Public Property fldReplacedById As Int64
        Public Property fldInsertDate As DateTime
        Public Property fldFlagset1 As Int16
        Public Property fldDummy18 As String
    End Structure

    <Serializable>
    Public Structure TARTREPLIStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldARTName As String
        Public Property fldId As Int64
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTREPVNStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBrand As String
        Public Property fldType As Int16
        Public Property fldRegion As String
        Public Property fldVersionNr As Integer
        Public Property fldStateCd As Int16
        Public Property fldCreationDt As DateTime
        ''' <summary>
        ''' fldActualDeltaNumber and fldActiveDeltaNumber are separate Int64 values that both start
        ''' at 0.
        ''' </summary>
        Public Property fldActualDeltaNumber As Int64
        Public Property fldActiveDeltaNumber As Int64
        Public Property fldCurrencyCd As String
        Public Property fldDummy1 As String
    End Structure

    <Serializable>
    Public Structure TARTSALESStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldRegionCode As String
        Public Property fldArticleName As String
        Public Property fldSalesPrice As Decimal
        Public Property fldOrderQuantity As Decimal
        Public Property fldLastUpdatedDate As DateTime
        Public Property fldCurrencyCd As String
        Public Property fldDummy17 As String
    End Structure

    <Serializable>
    Public Structure TARTSALVNStruct
        Public TGLBReturn As TGLBReturnStruct
    End Structure

    <Serializable>
    Public Structure TARTSARULStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldRuleId As Int64
        Public Property fldSequenceId As Int16
        ''' <summary>
        ''' fldMask is Int16 and starts at 0 when not filled.
        ''' </summary>
        Public Property fldMask As Int16
        Public Property fldValue As Decimal
        Public Property fldCostfactor As Decimal
        Public Property fldRounding As Int16
        Public Property fldDummy_100 As String
    End Structure

    <Serializable>
    Public Structure TARTSETDTStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldStatus As Int16
        ''' <summary>
        ''' fldSetId has the same Int64 type as fldSetId in TARTSETHDStruct and its V1.
        ''' </summary>
        Public Property fldSetId As Int64
        Public Property fldType As Int16
        Public Property fldFileName As String
        Public Property fldImportDateTime As DateTime
        Public Property fldDummy_50 As String
    End Structure

    <Serializable>
    Public Structure TARTSETHDStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldStatus As Int16
        Public Property fldSetId As Int64
        Public Property fldSetName As String
        Public Property fldImportDateTime As DateTime
        Public Property fldDummy_50 As String
    End Structure

    ''' <summary>
    ''' The V1 record adds fldFlagSet1 and ends with fldDummy_48 instead of fldDummy_50.
    ''' </summary>
    <Serializable>
    Public Structure TARTSETHDStruct_V1
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldStatus As Int16
        Public Property fldSetId As Int64
        Public Property fldSetName As String
        Public Property fldImportDateTime As DateTime
        Public Property fldFlagSet1 As Int16
        Public Property fldDummy_48 As String
    End Structure

    <Serializable>
    Public Structure TARTSTATCStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBrandShortCode As String
        Public Property fldArticleName As String
        ''' <summary>
        ''' The ten fldVar values are Single, which keeps about seven significant digits. A Decimal
        ''' such as 1234567.89 becomes 1234567.875 when stored here.
        ''' </summary>
        Public Property fldVar1 As Single
        Public Property fldVar2 As Single
        Public Property fldVar3 As Single
        Public Property fldVar4 As Single
        Public Property fldVar5 As Single
        Public Property fldVar6 As Single
        Public Property fldVar7 As Single
        Public Property fldVar8 As Single
        Public Property fldVar9 As Single
        Public Property fldVar10 As Single
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTSTATSStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldBrandShortCode As String
        Public Property fldArticleName As String
        ''' <summary>
        ''' The sales and stock values in this record are Decimal, unlike the Single values of
        ''' TARTSTATCStruct.
        ''' </summary>
        Public Property fldSalesQuantity As Decimal
        Public Property fldOutstandingPurchQty As Decimal
        Public Property fldRevenue As Decimal
        Public Property fldInStock As Decimal
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTSTPURStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldSupplierPointerTable As String
        Public Property fldSupplierPointerCd As String
        Public Property fldSupplierPointerId As Int64
        Public Property fldArticleName As String
        Public Property fldSupplierArticleName As String
        Public Property fldPurchasePrice As Decimal
        Public Property fldOrderQuantity As Decimal
        Public Property fldStockQuantity As Decimal
        ''' <summary>
        ''' fldQuantityOrdered and fldOrderQuantity are two distinct Decimal properties. Setting one
        ''' leaves the other at its old value.
        ''' </summary>
        Public Property fldQuantityOrdered As Decimal
        Public Property fldStartDate As DateTime
        Public Property fldExpireDate As DateTime
        Public Property fldDeliveryTime As String
        Public Property fldDummy50 As String
    End Structure

    <Serializable>
    Public Structure TARTTRANSStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldType As String
        Public Property fldStateCd As Int16
        Public Property fldCode As String
        Public Property fldShortCode As String
        Public Property fldIntCompCode As String
        ''' <summary>
        ''' fldIsAlter is a String, not a Boolean, so it is tested by comparing text.
        ''' </summary>
        Public Property fldIsAlter As String
        Public Property fldDummy10 As String
    End Structure

    <Serializable>
    Public Structure TARTVALDHStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' fldSectionGuid is a value type and cannot be Nothing.
        ''' </summary>
        Public Property fldSectionGuid As System.Guid
        Public Property fldBrandShortCode As String
        Public Property fldVersionNr As Integer
        ''' <summary>
        ''' fldLastActionId is Int64 and reads 0 when not filled.
        ''' </summary>
        Public Property fldLastActionId As Int64
        Public Property fldDummy_20 As String
    End Structure
End Namespace
