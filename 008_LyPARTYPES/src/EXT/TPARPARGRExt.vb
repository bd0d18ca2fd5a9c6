' Group item that adds to its base a checked state with a derived inverse, an observable
' collection of the group's parameters, a short domain text and a state name. DeepClone and Clear
' extend the base versions so these extra members are copied or reset too. The two collection
' classes only forward construction to their bases.
Imports MibeVan.COMMON.GLBConvert
Imports System.ComponentModel
Imports LyPAR_TYPES.ENUMS
Imports LyPAR_TYPES.TYPES.ADMINISTRATION


Namespace EXT
<Serializable> _
Public Class TPARPARGRExt
    Inherits LyPAR_TYPES.BASE.TPARPARGRBase

#Region "Fields/Properties and typed Notifications"
    Private pvIsChecked As Boolean

    Public Overrides Property IsChecked() As Boolean
        Get
            Return pvIsChecked
        End Get
        Set(value As Boolean)
            ' Both names are raised so that anything bound to the inverse also refreshes.
            pvIsChecked = value
            NotifyPropertyChanged("IsChecked")
            NotifyPropertyChanged("IsNotChecked")
        End Set
    End Property

    Public Property IsNotChecked() As Boolean
        Get
            ' Nothing is stored for the inverse; setting it goes through IsChecked, so both
            ' notifications fire.
            Return Not IsChecked
        End Get
        Set(value As Boolean)
            IsChecked = Not value
        End Set
    End Property

#End Region
    Public Property TPARPARPACollObs As TPARPARPACollObsExt
        Get
            Return Me.pvTPARPARPACollObs
        End Get
        Set(value As TPARPARPACollObsExt)
            pvTPARPARPACollObs = value
            NotifyPropertyChanged("TPARPARPACollObs")
        End Set
    End Property
    Private pvTPARPARPACollObs As TPARPARPACollObsExt

    Public Property flxDomainShort As String
        Get
            Return pvflxDomainShort
        End Get
        Set(value As String)
            pvflxDomainShort = value
            NotifyPropertyChanged("flxDomainShort")
        End Set
    End Property
    Private pvflxDomainShort As String

    Public ReadOnly Property flxStateString() As String
        Get
            Dim _flxStateString As String = String.Empty

            ' Gives the enum member name for the state code, or its number text when no member
            ' matches.
            _flxStateString = CType(fldStateCd, TPARStateEnum).ToString

            Return _flxStateString
        End Get
       
    End Property

    Public Overrides Function DeepClone() As TPARPARGRExt
        Dim _clone As New TPARPARGRExt
        ' Replaces the new instance with the base clone, so the base must return a TPARPARGRExt;
        ' the parameter collection must be set, and its deep copy keeps edits on the clone out of
        ' the original.
        _clone = MyBase.DeepClone()
        _clone.TPARPARPACollObs = TPARPARPACollObs.DeepClone
        _clone.flxDomainShort = flxDomainShort 
        Return _clone
    End Function

    Public Overrides Sub Clear()
        MyBase.Clear()
        ' A new empty collection is assigned rather than clearing the old one, so holders of the
        ' old collection keep its items.
        TPARPARPACollObs = New TPARPARPACollObsExt
        flxDomainShort = String.Empty
    End Sub

End Class

<Serializable> _
Public Class TPARPARGRCollExt
    Inherits LyPAR_TYPES.BASE.TPARPARGRCollBase

    Public Sub New()
        MyBase.New()
    End Sub

End Class
<Serializable> _
Public Class TPARPARGRCollObsExt
    Inherits LyPAR_TYPES.BASE.TPARPARGRCollObsBase

    Public Sub New()
        MyBase.New()

    End Sub
End Class

End Namespace
