' Declares serializable record structures that hold data as public properties. Each record in the
' STRUCT namespace also carries a TGLBReturn field of the WellaVan.STRUCT.TGLBReturnStruct type,
' while the record in TYPES has only properties. Because these are structures, assigning one
' copies all of its members. Byte() members still refer to the same array, so changing the array's
' contents through a copy also changes the original.
Imports EvraRio.STRUCT.TYPES
Namespace STRUCT
   <Serializable()> _
   Public Structure TRELPRPPRStruct
      ''' <summary>
      ''' Binary serialization, enabled by the attribute above, stores this public field together
      ''' with the hidden backing fields of the auto-implemented properties. Renaming a property
      ''' renames its backing field, so data that was already serialized will no longer map onto it.
      ''' </summary>
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldId() As Long
      Public Property fldName() As String
      Public Property fldDescription1() As String
      Public Property fldDataType() As String
      Public Property fldDefaultInd() As String
      ''' <summary>
      ''' In a new instance this is Nothing rather than an empty array, so check for Nothing before
      ''' reading its Length.
      ''' </summary>
      Public Property fldDefaultValue() As Byte()
      Public Property fldIsMandatory() As String
      Public Property fldImageUrl() As String
      Public Property fldDummy200() As String
   End Structure
   <Serializable()> _
   Public Structure TRELPRPVAStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldPRPPR_ID() As Long
      Public Property fldPointerTable() As String
      Public Property fldPointerCd() As String
      Public Property fldPointerId() As Long
      ''' <summary>
      ''' Both byte array members, this one and fldLongValue, are Nothing until they are assigned.
      ''' </summary>
      Public Property fldValue() As Byte()
      Public Property fldLongValue() As Byte()
      Public Property fldDummy200() As String
   End Structure
   <Serializable()> _
   Public Structure TRELRELAHStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldParentPointerTable() As String
      Public Property fldParentPointerCd() As String
      Public Property fldPointerTable() As String
      Public Property fldPointerCd() As String
      Public Property fldDummy20() As String
   End Structure
   <Serializable()> _
   Public Structure TRELRELAT00Struct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldId() As Long
      Public Property fldParentId() As Long
      Public Property fldPointerTable() As String
      Public Property fldPointerCd() As String
      Public Property fldPointerId() As Long
      Public Property fldSortNr() As Long
      Public Property fldDisplay1() As String
      Public Property fldDisplay2() As String
      Public Property fldDisplay3() As String
      Public Property fldDisplay4() As String
      Public Property fldDisplay5() As String
      Public Property fldSystemIndicator() As String
      Public Property fldDummy20() As String
   End Structure
   <Serializable()> _
   Public Structure TRELRESGRStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldId() As Long
      Public Property fldStateCd() As String
      Public Property fldDescription() As String
      Public Property fldDummy20() As String
   End Structure
   <Serializable()> _
   Public Structure TRELRESOUStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldId() As Long
      Public Property fldStateCd() As String
      Public Property fldName() As String
      Public Property fldDescription() As String
      Public Property fldDummy200() As String
   End Structure
   <Serializable()> _
   Public Structure TRELSTATSStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldRelPointerTable() As String
      Public Property fldRelPointerCd() As String
      Public Property fldRelPointerId() As Long
      Public Property fldPeriod() As String
      ''' <summary>
      ''' Int32 is the same type as the Integer used for Status in TRELSearchMinimalStruct.
      ''' </summary>
      Public Property fldType() As Int32
      ''' <summary>
      ''' Decimal stores base-ten values exactly, so adding 0.1 and 0.2 here gives exactly 0.3, with
      ''' no binary floating-point rounding.
      ''' </summary>
      Public Property fldValue() As Decimal
      Public Property fldFlagSet1() As Long
      Public Property fldDummy50() As String
   End Structure
   <Serializable()> _
   Public Structure TRELVATCOStruct
      Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
      Public Property fldVatCode() As String
      ''' <summary>
      ''' fldVAT is also Decimal, so a rate such as 21.5 is stored exactly.
      ''' </summary>
      Public Property fldVAT() As Decimal
      Public Property fldDummy20() As String
   End Structure
End Namespace

Namespace STRUCT.TYPES
   ''' <summary>
   ''' Unlike the records in EvraRio.STRUCT, this one has no TGLBReturn field.
   ''' </summary>
   <Serializable()>
   Public Structure TRELSearchMinimalStruct
      ''' <summary>
      ''' These members repeat the pointer table, code, id and first display member of
      ''' TRELRELAT00Struct without the fld prefix, so copying between the two structures has to map
      ''' each member by hand.
      ''' </summary>
      Public Property PointerTable() As String
      Public Property PointerCd() As String
      Public Property PointerId() As Long
      Public Property Display1() As String
      ''' <summary>
      ''' Status defaults to 0 in a new instance.
      ''' </summary>
      Public Property Status() As Integer
   End Structure
End Namespace
