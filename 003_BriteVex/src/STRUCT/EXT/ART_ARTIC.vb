' Declares serializable value-type records for article data, each pairing a TGLBReturn field of
' type TGLBReturnStruct with plain properties and holding no behaviour. TARTVALIDStructExt in
' STRUCT.EXT nests a whole TARTVALIDStruct beside two name strings, while the STRUCT types hold
' flat fields. TARTARTICStruct is marked obsolete in favour of TARTARTICStruct_V1, which repeats
' its properties and adds two dates. Being structures, they are copied on assignment and ByVal
' passing, and a default instance holds Nothing strings, zero numbers and DateTime.MinValue dates.
Imports WellaVan.STRUCT

Namespace STRUCT.EXT
    <Serializable>
    Public Structure TARTVALIDStructExt
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' The nested TARTVALIDStruct is a value field, so edits made on a copy of this structure
        ''' never reach the caller's instance.
        ''' </summary>
        Public TARTVALIDStruct As TARTVALIDStruct

        ''' <summary>
        ''' Auto-properties on a Serializable type are serialized through hidden backing fields
        ''' named after the property, so renaming a property changes the serialized shape.
        ''' </summary>
        Public Property OriginalArticleName As String
        Public Property ReplaArticleName As String
    End Structure
End Namespace

Namespace STRUCT
    <Serializable>
    Public Structure TARTALTERStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldOriginalId As Int64
        Public Property fldAlterId As Int64
        Public Property fldEncryptedId As Int64
        ''' <summary>
        ''' An unset fldInsertDate equals DateTime.MinValue, not Nothing, so a missing date must be
        ''' detected by comparing with that value.
        ''' </summary>
        Public Property fldInsertDate As DateTime
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTALTRIStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldARTName As String
        Public Property fldId As Int64
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTANALYStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldLastArticleName As String
        Public Property fldCreatedDT As DateTime
        Public Property fldAverage As Decimal
        Public Property fldDeviation As Decimal
        Public Property fldMinimum As Decimal
        Public Property fldUserId As Int64
        Public Property fldOrderCount As Integer
        Public Property fldDummy16 As String
    End Structure

    <Serializable>
    <Obsolete("A newer version V1 of this STRUCT is available.")>
    Public Structure TARTARTICStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldId As Int64
        Public Property fldName As String
        Public Property fldDescription1 As String
        Public Property fldDescription2 As String
        Public Property fldDescription3 As String
        Public Property fldStateCd As String
        Public Property fldDimCd As String
        Public Property fldBarcode As String
        Public Property fldFlagSet1 As Int16
        Public Property fldFlagSet2 As Int16
        Public Property fldFlagSet3 As Int16
        Public Property fldFlagSet4 As Int16
        Public Property fldFlagSet5 As Int16
        Public Property fldGroupId As Int64
        Public Property fldDummy192 As String
    End Structure

    <Serializable>
    Public Structure TARTARTICStruct_V1
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldId As Int64
        Public Property fldName As String
        Public Property fldDescription1 As String
        Public Property fldDescription2 As String
        Public Property fldDescription3 As String
        Public Property fldStateCd As String
        Public Property fldDimCd As String
        Public Property fldBarcode As String
        Public Property fldFlagSet1 As Int16
        Public Property fldFlagSet2 As Int16
        Public Property fldFlagSet3 As Int16
        Public Property fldFlagSet4 As Int16
        Public Property fldFlagSet5 As Int16
        Public Property fldGroupId As Int64
        ''' <summary>
        ''' fldCreationDate and fldLastUsedDate are what V1 adds over TARTARTICStruct, and its
        ''' trailing dummy string is fldDummy184 instead of fldDummy192.
        ''' </summary>
        Public Property fldCreationDate As DateTime
        Public Property fldLastUsedDate As DateTime
        Public Property fldDummy184 As String
    End Structure

    <Serializable>
    Public Structure TARTARTIHStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldParentPointerTable As String
        Public Property fldParentPointerCd As String
        Public Property fldPointerTable As String
        Public Property fldPointerCd As String
        Public Property fldDummy20 As String
    End Structure

    <Serializable>
    Public Structure TARTARTIT00Struct
        Public TGLBReturn As TGLBReturnStruct
        Public Property fldId As Int64
        ''' <summary>
        ''' fldParentId and fldPointerId default to zero, so a default instance reads as pointing to
        ''' id zero; nothing here marks them unset.
        ''' </summary>
        Public Property fldParentId As Int64
        Public Property fldPointerTable As String
        Public Property fldPointerCd As String
        Public Property fldPointerId As Int64
        Public Property fldSortNr As Int64
        Public Property fldDisplay1 As String
        Public Property fldDisplay2 As String
        Public Property fldDisplay3 As String
        Public Property fldDisplay4 As String
        Public Property fldDisplay5 As String
        Public Property fldSystemIndicator As String
        Public Property fldDummy20 As String
    End Structure
End Namespace
