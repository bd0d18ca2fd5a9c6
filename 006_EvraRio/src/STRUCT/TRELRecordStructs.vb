Namespace STRUCT
   ''' <summary>
   ''' Wire structs of the relation records: each holds the fields its record's FillStruct writes, in
   ''' that order, after the return block.
   ''' </summary>
   <Serializable()> _
   Public Structure TRELCOMPAStruct_V1
      ''' <summary>
      ''' The return block is a public field, unlike the auto-properties after it. No member has an
      ''' initializer, so in a new value strings are Nothing, numbers are 0 and dates are
      ''' DateTime.MinValue.
      ''' </summary>
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      ''' <summary>
      ''' The struct is a value type: assigning it, or reading it out of a collection, copies it, so
      ''' setting a property on that copy leaves the original unchanged.
      ''' </summary>
      Public Property fldId() As Long
      Public Property fldStateCd() As String
      Public Property fldLanguageCd() As String
      Public Property fldOwnInd() As String
      Public Property fldName() As String
      Public Property fldDescription() As String
      Public Property fldComment() As String
      Public Property fldCountryIsoCd() As String
      Public Property fldState() As String
      Public Property fldPostalCode() As String
      Public Property fldCityName() As String
      Public Property fldPostBox() As String
      Public Property fldAddressLine1() As String
      Public Property fldAddressLine2() As String
      Public Property fldAddressLine3() As String
      ''' <summary>
      ''' fldRELUid sits after the address lines here but right after fldLanguageCd in
      ''' TRELENTERStruct and TRELPRIVAStruct; each struct follows its own FillStruct order, so
      ''' positions are not to be aligned across structs.
      ''' </summary>
      Public Property fldRELUid() As String
      Public Property fldVatCountryCd() As String
      Public Property fldVatNr() As String
      ''' <summary>
      ''' DateTime here and Date in the sibling structs are the same type in Visual Basic, so the
      ''' VAT date needs no conversion between them.
      ''' </summary>
      Public Property fldVatLastValidate() As DateTime
      Public Property fldLegalForm() As String
      Public Property fldIban() As String
      Public Property fldBicSwift() As String
      Public Property fldDomiciliationNr() As String
      ''' <summary>
      ''' fldFlagSet1 is Int16, as in TRELDOCARStruct; TORDPBIPRBase holds its flag set as Int64, so
      ''' moving a value from there to here narrows it.
      ''' </summary>
      Public Property fldFlagSet1() As Int16
      ''' <summary>
      ''' Every struct in this file ends with a String named fldDummy followed by a number; the
      ''' names are kept as they stand, and the number differs between structs.
      ''' </summary>
      Public Property fldDummy198() As String
   End Structure
   ''' <summary>
   ''' Same fields as TRELCOMPAStruct, except that fldFlagSet1 is absent and fldEnterNr is added; it
   ''' ends in fldDummy200 instead of fldDummy198.
   ''' </summary>
   <Serializable()> _
   Public Structure TRELENTERStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldId() As Long
      Public Property fldStateCd() As String
      Public Property fldLanguageCd() As String
      Public Property fldRELUid() As String
      Public Property fldOwnInd() As String
      Public Property fldName() As String
      Public Property fldDescription() As String
      Public Property fldComment() As String
      Public Property fldCountryIsoCd() As String
      Public Property fldState() As String
      Public Property fldPostalCode() As String
      Public Property fldCityName() As String
      Public Property fldPostBox() As String
      Public Property fldAddressLine1() As String
      Public Property fldAddressLine2() As String
      Public Property fldAddressLine3() As String
      Public Property fldVatCountryCd() As String
      Public Property fldVatNr() As String
      Public Property fldVatLastValidate() As Date
      Public Property fldEnterNr() As String
      Public Property fldLegalForm() As String
      Public Property fldIban() As String
      Public Property fldBicSwift() As String
      Public Property fldDomiciliationNr() As String
      Public Property fldDummy200() As String
   End Structure
   ''' <summary>
   ''' Like TRELENTERStruct without fldOwnInd and fldEnterNr; the remaining fields keep the same
   ''' relative order.
   ''' </summary>
   <Serializable()> _
   Public Structure TRELPRIVAStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldId() As Long
      Public Property fldStateCd() As String
      Public Property fldLanguageCd() As String
      Public Property fldRELUid() As String
      Public Property fldName() As String
      Public Property fldDescription() As String
      Public Property fldComment() As String
      Public Property fldCountryIsoCd() As String
      Public Property fldState() As String
      Public Property fldPostalCode() As String
      Public Property fldCityName() As String
      Public Property fldPostBox() As String
      Public Property fldAddressLine1() As String
      Public Property fldAddressLine2() As String
      Public Property fldAddressLine3() As String
      Public Property fldVatCountryCd() As String
      Public Property fldVatNr() As String
      Public Property fldVatLastValidate() As Date
      Public Property fldLegalForm() As String
      Public Property fldIban() As String
      Public Property fldBicSwift() As String
      Public Property fldDomiciliationNr() As String
      Public Property fldDummy200() As String
   End Structure
   ''' <summary>
   ''' Shares the name, text and address fields with the structs above but has no RELUid, VAT or
   ''' bank fields; its three dates are DateTime and read as DateTime.MinValue when never set.
   ''' </summary>
   <Serializable()> _
   Public Structure TRELEMPLOStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldId() As Long
      Public Property fldStateCd() As String
      Public Property fldLanguageCd() As String
      Public Property fldName() As String
      Public Property fldDescription() As String
      Public Property fldComment() As String
      Public Property fldCountryIsoCd() As String
      Public Property fldState() As String
      Public Property fldPostalCode() As String
      Public Property fldCityName() As String
      Public Property fldPostBox() As String
      Public Property fldAddressLine1() As String
      Public Property fldAddressLine2() As String
      Public Property fldAddressLine3() As String
      Public Property fldBirthdayDt() As DateTime
      Public Property fldStartEmploymentDt() As DateTime
      Public Property fldEndDeploymentDt() As DateTime
      Public Property fldDummy200() As String
   End Structure
   ''' <summary>
   ''' The same address layout again, plus fldCostCentre, which is held as text rather than as a
   ''' number.
   ''' </summary>
   <Serializable()> _
   Public Structure TRELDEPARStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldId() As Long
      Public Property fldStateCd() As String
      Public Property fldLanguageCd() As String
      Public Property fldName() As String
      Public Property fldDescription() As String
      Public Property fldComment() As String
      Public Property fldCountryIsoCd() As String
      Public Property fldState() As String
      Public Property fldPostalCode() As String
      Public Property fldCityName() As String
      Public Property fldPostBox() As String
      Public Property fldAddressLine1() As String
      Public Property fldAddressLine2() As String
      Public Property fldAddressLine3() As String
      Public Property fldCostCentre() As String
      Public Property fldDummy200() As String
   End Structure
   ''' <summary>
   ''' fldStateCd is Int16 here but String in the structs above, so code that copies state codes
   ''' between these records must convert them.
   ''' </summary>
   <Serializable()> _
   Public Structure TRELDOCARStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldId() As Long
      Public Property fldDocGUID() As String
      ''' <summary>
      ''' fldPointerTable, fldPointerCd and fldPointerId recur with the same types (String, String,
      ''' Long) in TRELCOREPStruct and TRELCONTAStruct.
      ''' </summary>
      Public Property fldPointerTable() As String
      Public Property fldPointerCd() As String
      Public Property fldPointerId() As Long
      Public Property fldDocType() As Int16
      Public Property fldDocumentKey() As String
      Public Property fldDateTimeDocument() As DateTime
      Public Property fldFileType() As String
      Public Property fldStateCd() As Int16
      Public Property fldDescription() As String
      Public Property fldLanguageCd() As String
      Public Property fldVersion() As Integer
      Public Property fldFlagSet1() As Int16
      Public Property fldDummy200() As String
   End Structure
   ''' <summary>
   ''' There is no fldId: this struct holds only the pointer fields, the representative, three dates
   ''' and the trailing text.
   ''' </summary>
   <Serializable()> _
   Public Structure TRELCOREPStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldPointerTable() As String
      Public Property fldPointerCd() As String
      Public Property fldPointerId() As Long
      Public Property fldRepresentative() As String
      Public Property fldStartDate() As Date
      Public Property fldEndDate() As Date
      Public Property fldLastUpdatedDt() As Date
      Public Property fldDummy100() As String
   End Structure
   ''' <summary>
   ''' Keyed by fldContactId rather than fldId.
   ''' </summary>
   <Serializable()> _
   Public Structure TRELCONTAStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldContactId() As Long
      Public Property fldPointerTable() As String
      Public Property fldPointerCd() As String
      Public Property fldPointerId() As Long
      ''' <summary>
      ''' Integer, the same type as TRELCONTYStruct.fldId, so the two values can be compared
      ''' directly without conversion.
      ''' </summary>
      Public Property fldTbl_CONTY_ID0() As Integer
      Public Property fldValue() As String
      Public Property fldDummy200() As String
   End Structure
   <Serializable()> _
   Public Structure TRELCONTYStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      ''' <summary>
      ''' fldId is Integer here, whereas the other relation structs that have an fldId use Long or
      ''' Int64.
      ''' </summary>
      Public Property fldId() As Integer
      Public Property fldTrCd() As String
      Public Property fldDescription() As String
      Public Property fldReserved() As Short
      Public Property fldSelectable() As Short
      Public Property fldDummy20() As String
   End Structure
   <Serializable()> _
   Public Structure TRELGROUPStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      ''' <summary>
      ''' Int64 is the same type as the Long used for fldId elsewhere.
      ''' </summary>
      Public Property fldId() As Int64
      Public Property fldStateCd() As String
      Public Property fldDescription() As String
      Public Property fldDummy20() As String
   End Structure
   <Serializable()> _
   Public Structure TRELPARAMStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldType() As String
      Public Property fldValue() As String
      Public Property fldDataType() As String
      Public Property fldDummy20() As String
   End Structure
   ''' <summary>
   ''' Three text fields and the trailing text, with no numeric key.
   ''' </summary>
   <Serializable()> _
   Public Structure TRELPDTRAStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldGroup() As String
      Public Property fldCode() As String
      Public Property fldDescription() As String
      Public Property fldDummy20() As String
   End Structure
   <Serializable()> _
   Public Structure TRELPBIPRStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      ''' <summary>
      ''' Int64 and Int16, the same types TORDPBIPRBase uses for its ids and for
      ''' fldSalesGroupSequence.
      ''' </summary>
      Public Property fldRELCompaId() As Int64
      Public Property fldSalesGroupSequence() As Int16
      Public Property fldDummy200() As String
   End Structure
End Namespace
