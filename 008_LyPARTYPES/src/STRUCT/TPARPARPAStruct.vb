Imports LyPAR_TYPES.ENUMS
Imports System.ComponentModel

Namespace STRUCT
''' <summary>
''' A structure: an assignment copies every field, but the fldDefaultValue array is shared between
''' the copies.
''' </summary>
<Serializable()>
Public Structure TPARPARPAStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

    'Primary key.
    Public Property fldDomainUid As Guid

    'Hidden Primary key.
    Public Property fldParameterId As Int64

    Public Property fldVariableName As String

    '------------------------------------------------------------------------------------------------
    'Parameter name needs to be unique within group
    Public Property fldName As String

    '------------------------------------------------------------------------------------------------
    'Parameter description
    Public Property fldDescription As String

    '------------------------------------------------------------------------------------------------
    'fldDefaultValue: default value of the parameter
    'This value can only be changed programmatically.
    'fldDataType: contains byte array converter
    Public Property fldDataType As String

    'Following fldDisplayDataType, fldFlagset1, fldGroupId, fldStateCd replace CAS's 
    '  attribute "SubType" and the corresponding flags.
    Public Property fldDisplayDataType As String

    'fldDefaultValue: contains default value of the parameter(in binary)
    Public Property fldDefaultValue As Byte()

    ''' <summary>
    ''' Int16 holds 16 flag bits.
    ''' </summary>
    Public Property fldFlagset1 As Int16

    ''' <summary>
    ''' The group this parameter belongs to. fldSequence orders parameters within it.
    ''' </summary>
    Public Property fldGroupId As Int64

    'fldSequence: column to sort multiple parameter records in the same group on
    Public Property fldSequence As Int64

    '------------------------------------------------------------------------------------------------
    'State : - Mapping to I-SWS states:
    '  released    = Active(0001)
    '  unreleased  = New(0000)
    '  deprecated  = Obsolete(0002)
    '  deleted     = Inactive(0004)
    '------------------------------------------------------------------------------------------------
    'Parameter state
    Public Property fldStateCd As String

    'Reserve-field
    Public Property fldDummy200 As String

End Structure
End Namespace
