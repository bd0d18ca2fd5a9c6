' Models a license template as bindable objects. A TRELLicenseTemplateType holds a header, an
' observable collection of content lines and an observable collection of variables, and
' TRELLicenseTemplateCollObsType holds several templates. Most setters store the value and then
' call NotifyPropertyChanged with the property name as a literal string. Clear resets each object,
' and on the template it is also what creates the header and both collections.
Imports WellaVan

Namespace TYPES
    ''' <summary>
    ''' Variable entries use auto-properties, so a change to Name, Value or DataType raises no
    ''' NotifyPropertyChanged from this class, unlike the other types here.
    ''' </summary>
    Public Class TRELLicenseTemplateVariableType
        Inherits GLBTypeBase

        Public Property Name As String
        ''' <summary>
        ''' Overrides the base Description, so reads and writes go to this auto-property's own
        ''' storage.
        ''' </summary>
        Public Overrides Property Description As String
        Public Property Value As String
        Public Property DataType As String

        Public Overrides Sub Clear()

        End Sub
    End Class

    Public Class TRELLicenseTemplateContentLineType
        Inherits GLBTypeBase

        Private pvLine As String
        Public Property Line As String
            Get
                Return pvLine
            End Get
            Set(value As String)
                pvLine = value
                ' The string must match the property name; renaming Line without changing it would
                ' leave bindings unrefreshed.
                NotifyPropertyChanged("Line")
            End Set
        End Property

        Public Overrides Sub Clear()
            ' Goes through the setter, so clearing also raises the Line notification.
            Line = String.Empty
        End Sub
    End Class

    Public Class TRELLicenseTemplateHeaderType
        Inherits GLBTypeBase

        Private pvFileName As String
        Public Property FileName As String
            Get
                Return pvFileName
            End Get
            Set(value As String)
                pvFileName = value
                NotifyPropertyChanged("FileName")
            End Set
        End Property

        Private pvVersion As String
        Public Property Version As String
            Get
                Return pvVersion
            End Get
            Set(value As String)
                pvVersion = value
                NotifyPropertyChanged("Version")
            End Set
        End Property

        Private pvInteractive As Boolean
        Public Property Interactive As Boolean
            Get
                Return pvInteractive
            End Get
            Set(value As Boolean)
                pvInteractive = value
                NotifyPropertyChanged("Interactive")
            End Set
        End Property

        Public Sub New()
            ' Calling Clear here gives Version and Description an empty string and Interactive a
            ' value of False from the start.
            Clear()
        End Sub

        ''' <summary>
        ''' FileName is not reset here, so it keeps its value across Clear; Description is inherited
        ''' from the base type.
        ''' </summary>
        Public Overrides Sub Clear()
            Version = String.Empty
            Description = String.Empty
            Interactive = False
        End Sub

    End Class

    Public Class TRELLicenseTemplateType
        Inherits GLBTypeBase

        Private pvTRELLicenseTemplateHeader As TRELLicenseTemplateHeaderType
        Public Property TRELLicenseTemplateHeader As TRELLicenseTemplateHeaderType
            Get
                Return pvTRELLicenseTemplateHeader
            End Get
            Set(value As TRELLicenseTemplateHeaderType)
                pvTRELLicenseTemplateHeader = value
                NotifyPropertyChanged("TRELLicenseTemplateHeader")
            End Set
        End Property

        Private pvTRELLicenseTemplateContentCollObs As TRELLicenseTemplateContentCollObsType
        Public Property TRELLicenseTemplateContentCollObs As TRELLicenseTemplateContentCollObsType
            Get
                Return pvTRELLicenseTemplateContentCollObs
            End Get
            Set(value As TRELLicenseTemplateContentCollObsType)
                pvTRELLicenseTemplateContentCollObs = value
                NotifyPropertyChanged("TRELLicenseTemplateContentCollObs")
            End Set
        End Property

        Private pvTRELLicenseTemplateVariableCollObs As TRELLicenseTemplateVariableCollObsType
        Public Property TRELLicenseTemplateVariableCollObs As TRELLicenseTemplateVariableCollObsType
            Get
                Return pvTRELLicenseTemplateVariableCollObs
            End Get
            Set(value As TRELLicenseTemplateVariableCollObsType)
                pvTRELLicenseTemplateVariableCollObs = value
                NotifyPropertyChanged("TRELLicenseTemplateVariableCollObs")
            End Set
        End Property

        Public Overrides Sub Clear()
            ' The header is set through its field, so no TRELLicenseTemplateHeader notification
            ' fires, while both collections go through their setters and do notify. A new header
            ' runs its own Clear, so it starts with an empty Version and Description.
            pvTRELLicenseTemplateHeader = New TRELLicenseTemplateHeaderType
            TRELLicenseTemplateContentCollObs = New TRELLicenseTemplateContentCollObsType
            TRELLicenseTemplateVariableCollObs = New TRELLicenseTemplateVariableCollObsType
        End Sub
    End Class

    ''' <summary>
    ''' Has a parameterless constructor only, so unlike TRELRelationInfoCollObsType it cannot be
    ''' seeded from an existing sequence; lines are added afterwards.
    ''' </summary>
    Public Class TRELLicenseTemplateContentCollObsType
        Inherits ObjectModel.ObservableCollection(Of TRELLicenseTemplateContentLineType)

        Public Sub New()
            MyBase.New
        End Sub
    End Class

    Public Class TRELLicenseTemplateVariableCollObsType
        Inherits ObjectModel.ObservableCollection(Of TRELLicenseTemplateVariableType)

        Public Sub New()
            MyBase.New
        End Sub
    End Class

    ''' <summary>
    ''' A collection of whole templates; ObservableCollection raises its change events on each add,
    ''' remove or replace.
    ''' </summary>
    Public Class TRELLicenseTemplateCollObsType
        Inherits ObjectModel.ObservableCollection(Of TRELLicenseTemplateType)

        Public Sub New()
            MyBase.New
        End Sub
    End Class

End Namespace
