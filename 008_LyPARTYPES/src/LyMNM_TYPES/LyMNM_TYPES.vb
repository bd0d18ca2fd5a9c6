Imports System.Collections.ObjectModel

' Module catalogue bases of the older "MNM" style: each module (invoicing, articles, relations,
' orders) registers its parameters, rights and documents under their KeyUid.

Namespace Global.LyMNM_TYPES.ENUMS

    ''' <summary>
    ''' Kind of a catalogue parameter. The modules spell the same kinds in several ways; equal
    ''' values mean the same kind.
    ''' </summary>
    Public Enum TMNMParameterTypeEnum As Short
        ''' <summary>
        ''' Aliases share a value, so comparing N with eMNMNumeric gives True; ToString on a shared
        ''' value returns one of its names, and which one is not fixed, so compare values, not
        ''' names.
        ''' </summary>
        eMNMGeneral = 0
        T = eMNMGeneral
        ltString = eMNMGeneral
        ptString = eMNMGeneral
        eMNMNumeric = 1
        N = eMNMNumeric
        ltNumeric = eMNMNumeric
        ltInteger = eMNMNumeric
        ptInteger = eMNMNumeric
        eMNMBoolean = 2
        L = eMNMBoolean
        ptBoolean = eMNMBoolean
        eMNMList = 3
        E = eMNMList
        ''' <summary>
        ''' ptFolder, 4, has no other name, and eMNMList is spelled only as E.
        ''' </summary>
        ptFolder = 4
    End Enum

End Namespace

Namespace Global.LyMNM_TYPES.TYPES

    ''' <summary>
    ''' Catalogue of info objects keyed by KeyUid. A key already present keeps its first entry and
    ''' gives -1.
    ''' </summary>
    Public MustInherit Class MNMDescriptionBaseType(Of TInfo As New)

        ''' <summary>
        ''' The dictionary is created once per instance and the property cannot be replaced, but its
        ''' entries can still be changed directly through it. Keys use the default string comparer,
        ''' so "abc" and "ABC" are two separate keys.
        ''' </summary>
        Public ReadOnly Property InfoDict As New Dictionary(Of String, TInfo)

        ''' <summary>
        ''' Returns 0 once the entry is stored; a Nothing key makes ContainsKey throw
        ''' ArgumentNullException before anything is added.
        ''' </summary>
        Protected Function AddInfo(ByVal pKeyUid As String, ByVal pInfo As TInfo) As Int16
            If InfoDict.ContainsKey(pKeyUid) Then
                Return -1
            End If
            InfoDict.Add(pKeyUid, pInfo)
            Return 0
        End Function

        ''' <summary>
        ''' Returns the stored instance, or a new, empty one for an unknown key.
        ''' </summary>
        Public Function GetInfo(ByVal pKeyUid As String) As TInfo
            ' The new instance made for an unknown key is not stored, so each such call gives a
            ' fresh object, and changes to it are not kept in InfoDict.
            Dim lInfo As TInfo = Nothing
            If Not InfoDict.TryGetValue(pKeyUid, lInfo) Then
                lInfo = New TInfo
            End If
            Return lInfo
        End Function

    End Class

    ''' <summary>
    ''' Each Add wrapper fixes TInfo and passes AddInfo's result back unchanged, including -1 for a
    ''' duplicate.
    ''' </summary>
    Public Class MNMParameterDescriptionType
        Inherits MNMDescriptionBaseType(Of MNMParameterInfoType)

        Public Function AddParameterInfo(ByVal pKeyUid As String, ByVal pParameterInfo As MNMParameterInfoType) As Int16
            Return AddInfo(pKeyUid, pParameterInfo)
        End Function

    End Class

    Public Class MNMSecurityDescriptionType
        Inherits MNMDescriptionBaseType(Of MNMSecurityInfoType)

        Public Function AddSecurityInfo(ByVal pKeyUid As String, ByVal pSecurityInfo As MNMSecurityInfoType) As Int16
            Return AddInfo(pKeyUid, pSecurityInfo)
        End Function

    End Class

    Public Class MNMDocumentDescriptionType
        Inherits MNMDescriptionBaseType(Of MNMDocumentInfoType)

        Public Function AddDocumentInfo(ByVal pKeyUid As String, ByVal pDocumentInfo As MNMDocumentInfoType) As Int16
            Return AddInfo(pKeyUid, pDocumentInfo)
        End Function

    End Class

    ''' <summary>
    ''' The modules' category catalogues add nothing of their own.
    ''' </summary>
    Public Class MNMCategoryDescriptionType
    End Class

    ''' <summary>
    ''' Text members start as String.Empty, so unset ones read as empty rather than Nothing;
    ''' ParameterType starts at 0, which is eMNMGeneral, and the Booleans start False.
    ''' </summary>
    Public Class MNMParameterInfoType
        Public Property ParameterCd As String = String.Empty
        Public Property ParameterType As ENUMS.TMNMParameterTypeEnum
        Public Property DomainUid As String = String.Empty
        Public Property Title As String = String.Empty
        Public Property Description As String = String.Empty
        Public Property Syntax As String = String.Empty
        Public Property Example As String = String.Empty
        Public Property HelpLocation As String = String.Empty
        Public Property GroupName As String = String.Empty
        Public Property KeyUid As String = String.Empty
        Public Property HasCustomValue As Boolean
        Public Property IsReserved As Boolean
        Public Property IsHidden As Boolean
        Public Property IsEmptyMode As Boolean
        ''' <summary>
        ''' DataType has no initializer and starts at the zero value of GLBDataTypeEnum.
        ''' </summary>
        Public Property DataType As WellaVan.ENUMS.GLBDataTypeEnum
        Public Property Value As String = String.Empty
        Public Property DefaultValue As String = String.Empty
        ''' <summary>
        ''' Each instance gets its own two collections, and the setters allow replacing them.
        ''' </summary>
        Public Property ValidValuesCollObs As New ObservableCollection(Of MNMParameterInfoValidValueType)
        Public Property VariableCollObs As New ObservableCollection(Of MNMParameterInfoVariableType)
    End Class

    ''' <summary>
    ''' Entries of ValidValuesCollObs; all three text members start empty.
    ''' </summary>
    Public Class MNMParameterInfoValidValueType
        Public Property Title As String = String.Empty
        Public Property Description As String = String.Empty
        Public Property Value As String = String.Empty
    End Class

    Public Class MNMParameterInfoVariableType
        Public Property VariableName As String = String.Empty
    End Class

    ''' <summary>
    ''' Text members start as String.Empty, as in MNMParameterInfoType, and RightId starts at 0.
    ''' </summary>
    Public Class MNMSecurityInfoType
        Public Property RightCd As String = String.Empty
        Public Property RightId As Long
        Public Property KeyTitle As String = String.Empty
        Public Property KeyDescription As String = String.Empty
        Public Property KeyUid As String = String.Empty
    End Class

    Public Class MNMDocumentInfoType
        Public Property Id As Integer
        Public Property KeyUid As String = String.Empty
        Public Property Title As String = String.Empty
        Public Property Description As String = String.Empty
        Public Property DocumentTypeCd As String = String.Empty
        ''' <summary>
        ''' Id starts at 0, the two brushes have no initializer and stay Nothing until set, and
        ''' CanDesignDocument starts False.
        ''' </summary>
        Public Property ForegroundColor As System.Windows.Media.Brush
        Public Property BackgroundColor As System.Windows.Media.Brush
        Public Property CanDesignDocument As Boolean
    End Class

End Namespace
