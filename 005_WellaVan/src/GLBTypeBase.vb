' Abstract base for serializable data records that report property changes to bindings. Its
' constructor calls the derived Clear, so each subclass starts in its cleared state. The shared
' IsNew, IsChecked and Description properties notify like any other property.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices

<Serializable()> _
Public MustInherit Class GLBTypeBase : Implements INotifyPropertyChanged


#Region "GLBBase"

    Private pvIsNew As Boolean
    Overridable Property IsNew As Boolean
        Get
            Return pvIsNew
        End Get
        Set(ByVal value As Boolean)
            pvIsNew = value
            NotifyPropertyChanged("IsNew")

        End Set
    End Property

    Private pvIsChecked As Boolean

    Overridable Property IsChecked As Boolean
        Get
            Return pvIsChecked
        End Get
        Set(ByVal value As Boolean)
            pvIsChecked = value
            NotifyPropertyChanged("IsChecked")

        End Set
    End Property

    Private pvDescription As String
    Overridable Property Description As String
        Get
            Return pvDescription
        End Get
        Set(value As String)
            pvDescription = value
            NotifyPropertyChanged("Description")

        End Set
    End Property

    Public Sub New()
        ' Clear is MustOverride, so this runs the derived class's Clear before that class's field
        ' initializers and constructor body, which then overwrite whatever Clear set.
        Constructor(Nothing)
    End Sub

    Protected Sub Constructor(Optional ByRef pException As GLBExceptionBase = Nothing)
        Clear()
    End Sub

    Public MustOverride Sub Clear()
#End Region

#Region "INotifyPropertyChanged"

    ''' <summary>
    ''' NonSerialized keeps subscribers out of the serialized data, so a deserialized object starts
    ''' with no handlers.
    ''' </summary>
    <NonSerialized()>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' When info is omitted, CallerMemberName fills it with the calling member's name. The setters
    ''' here pass the name explicitly.
    ''' </summary>
    Protected Sub NotifyPropertyChanged(<CallerMemberName> Optional ByVal info As String = Nothing)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

#End Region

End Class
