Imports LyPAR_TYPES.ENUMS
Imports System.ComponentModel

Namespace STRUCT
''' <summary>
''' Obsolete with error set to False, so existing uses compile with a warning only.
''' </summary>
<Serializable()>
<Obsolete("A newer version V1 of this STRUCT is available.", False)>
Public Structure TPARPARGRStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

    'Primary key.
    Public Property fldDomainUid As Guid

    Public Property fldGroupId As Int64

    '------------------------------------------------------------------------------------------------
    'Group name needs to be unique
    Public Property fldName As String

    '------------------------------------------------------------------------------------------------
    'Group description
    Public Property fldDescription As String

    '------------------------------------------------------------------------------------------------
    'Group state
    'Changing the state of a group will not be cascaded to the parameters in the group.
    Public Property fldStateCd As String

    'Following two fields (fldFlagset1, fldDummy_200) replaced CAS's flags (independent
    '  of Long Value) and Dummy fields.
    Public Property fldFlagset1 As Int16

    '------------------------------------------------------------------------------------------------

    'Reserve-field
    Public Property fldDummy_200 As String

End Structure
End Namespace
