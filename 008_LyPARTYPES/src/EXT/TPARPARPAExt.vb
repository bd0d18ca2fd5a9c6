Imports MibeVan.COMMON.GLBConvert
Imports LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum
Imports LyPAR_TYPES.TYPES.ADMINISTRATION
Imports LyPAR_TYPES.TYPES

Namespace EXT
<Serializable> _
Public Class TPARPARPAExt
    Inherits LyPAR_TYPES.BASE.TPARPARPABase

#Region "Fields/Properties and typed Notifications"

    Public Property flxTPARPARVACollobs As TPARPARVACollObsExt
        Get
            Return pvflxTPARPARVACollObs
        End Get
        Set(value As TPARPARVACollObsExt)
            pvflxTPARPARVACollObs = value
            ' The string passed matches the property name exactly, including its lowercase "obs",
            ' so bindings on this property see the change. The notification fires on every
            ' assignment, even when the value is unchanged, and it does not fire for edits made
            ' inside the collection.
            NotifyPropertyChanged("flxTPARPARVACollobs")
        End Set
    End Property
    Private pvflxTPARPARVACollObs As TPARPARVACollObsExt


    ''' <summary>
    ''' Only a caller changes this. No property of this class sets it.
    ''' </summary>
    Public Property flxIsDirty As Boolean
        Get
            Return pvflxIsDirty
        End Get
        Set(value As Boolean)
            pvflxIsDirty = value
            NotifyPropertyChanged("flxIsDirty")
        End Set
    End Property
    Private pvflxIsDirty As Boolean

    ''' <summary>
    ''' Clear resets this to String.Empty rather than Nothing, so after Clear a reader gets an empty
    ''' string.
    ''' </summary>
    Public Property flxDirtyMessage As String
        Get
            Return pvflxDirtyMessage
        End Get
        Set(value As String)
            pvflxDirtyMessage = value
            NotifyPropertyChanged("flxDirtyMessage")
        End Set
    End Property
    Private pvflxDirtyMessage As String

    ''' <summary>
    ''' Stored as given. DeepClone copies only the reference, so a clone and its original share a
    ''' mutable default object.
    ''' </summary>
    Public Property flxDefaultValueObject As Object
        Get
            Return pvflxDefaultValueObject
        End Get
        Set(value As Object)
            pvflxDefaultValueObject = value

            NotifyPropertyChanged("flxDefaultValueObject")
        End Set
    End Property
    Private pvflxDefaultValueObject As Object

    ''' <summary>
    ''' A plain flag that DeepClone copies by value and Clear resets to False.
    ''' </summary>
    Public Property flxHasVariable As Boolean
        Get
            Return pvflxHasVariable
        End Get
        Set(value As Boolean)
            pvflxHasVariable = value
            NotifyPropertyChanged("flxHasVariable")
        End Set
    End Property
    Private pvflxHasVariable As Boolean

    ''' <summary>
    ''' Like flxTPARPARVACollobs, this collection is deep-copied by DeepClone rather than shared
    ''' between a clone and its original.
    ''' </summary>
    Public Property flxTPARParameterOptionCollObs() As TPARParameterOptionCollObsType
        Get
            Return pvflxTPARParameterOptionCollObs
        End Get
        Set(value As TPARParameterOptionCollObsType)
            pvflxTPARParameterOptionCollObs = value
            NotifyPropertyChanged("flxTPARParameterOptionCollObs")
        End Set
    End Property
    Private pvflxTPARParameterOptionCollObs As TPARParameterOptionCollObsType

    Public Property flxExtraInformation() As String
        Get
            Return pvflxExtraInformation
        End Get
        Set(value As String)
            pvflxExtraInformation = value
            NotifyPropertyChanged("flxExtraInformation")
        End Set
    End Property
    Private pvflxExtraInformation As String

#End Region

    ''' <summary>
    ''' flxTPARPARVACollobs and flxTPARParameterOptionCollObs must not be Nothing. Every setter used
    ''' here raises PropertyChanged on the clone.
    ''' </summary>
    Public Overrides Function DeepClone() As TPARPARPAExt
        Dim _clone As New TPARPARPAExt
        ' The instance created on the line above is replaced here. The inherited values come from
        ' the base clone, which must be a TPARPARPAExt instance for this assignment to hold.
        _clone = MyBase.DeepClone()
        _clone.flxDirtyMessage = Me.flxDirtyMessage
        _clone.flxIsDirty = Me.flxIsDirty
        _clone.flxDefaultValueObject = Me.flxDefaultValueObject
        _clone.flxHasVariable = Me.flxHasVariable
        ' Calling DeepClone on each collection gives the clone its own copies, so editing the
        ' clone's collections leaves the original's untouched.
        _clone.flxTPARPARVACollobs = Me.flxTPARPARVACollobs.DeepClone
        _clone.flxTPARParameterOptionCollObs = Me.flxTPARParameterOptionCollObs.DeepClone
        _clone.flxExtraInformation = Me.flxExtraInformation

        Return _clone
    End Function

    ''' <summary>
    ''' Both collections are replaced with empty ones, not Nothing, so DeepClone works right after
    ''' Clear.
    ''' </summary>
    Public Overrides Sub Clear()
        ' The base fields are reset first, then this class's own fields. Each assignment raises
        ' its own PropertyChanged notification.
        MyBase.Clear()

        flxDirtyMessage = String.Empty
        flxIsDirty = False
        flxTPARPARVACollobs = New TPARPARVACollObsExt

        ' The two string properties become String.Empty, but the default object is cleared to
        ' Nothing.
        flxDefaultValueObject = Nothing
        flxHasVariable = False
        flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        flxExtraInformation = String.Empty

    End Sub

End Class

''' <summary>
''' Adds no members. Its constructor only forwards to the base collection type.
''' </summary>
<Serializable> _
Public Class TPARPARPACollExt
    Inherits LyPAR_TYPES.BASE.TPARPARPACollBase

    Public Sub New()
        MyBase.New()
    End Sub
End Class
''' <summary>
''' Built the same way as TPARPARPACollExt, but on the observable collection base.
''' </summary>
<Serializable> _
Public Class TPARPARPACollObsExt
    Inherits LyPAR_TYPES.BASE.TPARPARPACollObsBase

    Public Sub New()
        MyBase.New()
    End Sub
End Class

End Namespace
