Namespace STRUCT
    ''' <summary>
    ''' Serializable fields include the compiler-generated backing fields of auto-properties.
    ''' Renaming a property changes the serialized field name, so data written before the rename
    ''' will not match.
    ''' </summary>
    <Serializable()>
    Public Structure TPRPPRPPRStruct_V1
        ''' <summary>
        ''' A public field rather than an auto-property, so it is serialized under its own name and
        ''' not through a generated backing field; every structure in this file carries one.
        ''' </summary>
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        ''' <summary>
        ''' In a default instance the Long and Short properties start at 0 and the String properties
        ''' at Nothing, so code reading fldName or fldDescription must allow Nothing unless
        ''' something has filled them.
        ''' </summary>
        Public Property fldId As Long
        Public Property fldName As String
        Public Property fldDescription As String
        Public Property fldDataType As String
        ''' <summary>
        ''' Kept as String rather than Boolean, as fldIsMandatory is, so any text can be stored and
        ''' callers must compare strings instead of testing a flag.
        ''' </summary>
        Public Property fldDefaultInd As String
        ''' <summary>
        ''' Byte arrays are references, so copying this structure shares the same array between the
        ''' copies.
        ''' </summary>
        Public Property fldDefaultValue As Byte()
        Public Property fldIsMandatory As String
        Public Property fldImageUrl As String
        Public Property fldFlagset1 As Short
        Public Property fldGroupId As Long
        Public Property fldSequence As Long
        Public Property fldCategoryId As Long
        Public Property fldDummy174 As String
    End Structure

    ''' <summary>
    ''' Being a structure, an assignment or a ByVal argument copies every value, so changes made to
    ''' a copy do not reach the original.
    ''' </summary>
    <Serializable()>
    Public Structure TPRPPRPVOStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public Property fldPRPPR_ID As Long
        Public Property fldSequence As Short
        Public Property fldLanguage As String
        Public Property fldDescription As String
        Public Property fldStatus As Short
        Public Property fldSortOrder As Short
        Public Property fldDummy20 As String
    End Structure


End Namespace

Namespace STRUCT.TYPES
    <Serializable()>
    Public Structure TPRPPropertyByPropertyIdStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property flxId As Long
        Public Property flxValue As String

    End Structure

    <Serializable()>
    Public Structure TPRPPropertyByPropertyIdCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        ''' <summary>
        ''' Stays Nothing unless the Boolean constructor runs. Array elements are variables, so
        ''' setting a property on an element by index changes the stored item in place.
        ''' </summary>
        Public TPRPPropertyByPropertyIdStructColl() As TPRPPropertyByPropertyIdStruct

        ''' <summary>
        ''' Structures cannot declare a parameterless constructor, so the flag only selects this
        ''' overload. True and False both give an empty array. A default instance leaves the array
        ''' Nothing.
        ''' </summary>
        Public Sub New(ByVal pInitialize As Boolean)
            ' A zero-length array lets callers read Length as 0 or run For Each over no items
            ' without first checking for Nothing.
            TPRPPropertyByPropertyIdStructColl = New TPRPPropertyByPropertyIdStruct() {}
        End Sub
    End Structure

End Namespace

Namespace STRUCT
    <Serializable()>
    Public Structure TPRPPRPASStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public Property fldPointerTable As String
        Public Property fldPointerCd As String
        ''' <summary>
        ''' fldPointerId and fldPRPGR_ID are Long, so an unset value reads as 0, and the structure
        ''' alone cannot tell an unset value from a stored 0.
        ''' </summary>
        Public Property fldPointerId As Long
        Public Property fldPRPGR_ID As Long
        Public Property fldDummy200 As String
    End Structure

    <Serializable()>
    Public Structure TPRPPRPGRStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public Property fldId As Long
        Public Property fldName As String
        Public Property fldDescription As String
        Public Property fldStateCd As String
        Public Property fldFlagset1 As Short
        ''' <summary>
        ''' Serialized names follow property names, so fldDummy_198 here and fldDummy20 elsewhere
        ''' are separate members, and renaming either breaks older data as described for the first
        ''' structure.
        ''' </summary>
        Public Property fldDummy_198 As String

    End Structure

    <Serializable()>
    Public Structure TPRPPRPIHStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public Property fldParentPointerTable As String
        Public Property fldParentPointerCd As String
        Public Property fldPointerTable As String
        Public Property fldPointerCd As String
        Public Property fldDummy20 As String
    End Structure

    ''' <summary>
    ''' Each assignment or ByVal pass copies TGLBReturn and all thirteen property values.
    ''' </summary>
    <Serializable()>
    Public Structure TPRPPRPIT00Struct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public Property fldId As Long
        Public Property fldParentId As Long
        Public Property fldPointerTable As String
        Public Property fldPointerCd As String
        Public Property fldPointerId As Long
        Public Property fldSortNr As Long
        ''' <summary>
        ''' The five display strings are independent properties. Nothing here links them, and each
        ''' one is Nothing until it is set.
        ''' </summary>
        Public Property fldDisplay1 As String
        Public Property fldDisplay2 As String
        Public Property fldDisplay3 As String
        Public Property fldDisplay4 As String
        Public Property fldDisplay5 As String
        Public Property fldSystemIndicator As String
        Public Property fldDummy20 As String
    End Structure

End Namespace
