#Region "Imports extensions ------------------------------------------------------------------------------------------"

Imports System.Collections.ObjectModel


#End Region


#Region " PARPARAMType --------------------------------------------------------------------------------------------"

''' <summary>
''' String-based parameter record with change notification for bound views.
''' </summary>
Public Class PARParam
    Inherits WellaVan.GLBTypeBase
#Region " Properties "

    ''' <summary>
    ''' Backing fields start as String.Empty rather than Nothing, so callers and bound views reading
    ''' a property get an empty string until a value is assigned.
    ''' </summary>
    Private pvfldType As String = String.Empty
    Private pvfldValue As String = String.Empty
    Private pvfldDataType As String = String.Empty
    Private pvfldDummy20 As String = String.Empty
    Private pvParamDomainUid As String = String.Empty
    ''' <summary>
    ''' Nothing in this class sets this flag, and the other setters leave it alone, so marking a
    ''' parameter as changed must happen from outside.
    ''' </summary>
    Private pvParamChanged As Boolean

#Region " Properties with Notify "
    Public Property fldType() As String
        Get
            Return pvfldType
        End Get
        Set(ByVal value As String)
            pvfldType = value
            ' The notification comes after the assignment, so a handler reading fldType sees the
            ' new value. It fires even when the new value equals the old one.
            NotifyPropertyChanged("fldType")
        End Set
    End Property

    Public Property fldValue() As String
        Get
            Return pvfldValue
        End Get
        Set(ByVal value As String)
            pvfldValue = value
            ' The name is a string literal, so renaming the property without changing this string
            ' would leave bound views waiting for a name that is never raised.
            NotifyPropertyChanged("fldValue")
        End Set
    End Property
    Public Property fldDataType() As String
        Get
            Return pvfldDataType
        End Get
        Set(ByVal value As String)
            pvfldDataType = value
            NotifyPropertyChanged("fldDataType")
        End Set
    End Property
    Public Property fldDummy20() As String
        Get
            Return pvfldDummy20
        End Get
        Set(ByVal value As String)
            pvfldDummy20 = value
            NotifyPropertyChanged("fldDummy20")
        End Set
    End Property

    Public Property ParamDomainUid() As String
        Get
            Return pvParamDomainUid
        End Get
        Set(ByVal value As String)
            pvParamDomainUid = value
            NotifyPropertyChanged("ParamDomainUid")
        End Set
    End Property

    Public Property ParamChanged() As Boolean
        Get
            Return pvParamChanged
        End Get
        Set(ByVal value As Boolean)
            pvParamChanged = value
            ' The flag raises its own notification like the data fields, so views can react to the
            ' change marker itself.
            NotifyPropertyChanged("ParamChanged")
        End Set
    End Property
#End Region

#End Region
#Region " Constructors "

    ''' <summary>
    ''' Fields start as empty strings through their initializers. ParamChanged starts False.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
#End Region
#Region " Methods "

    ''' <summary>
    ''' Resets only the four fld* strings. ParamDomainUid and ParamChanged keep their values.
    ''' Each assignment raises its own notification.
    ''' </summary>
    Public Overrides Sub Clear()
        ' Listeners get four separate notifications in this order, with fldType emptied first and
        ' fldDummy20 last.
        fldType = String.Empty
        fldValue = String.Empty
        fldDataType = String.Empty
        fldDummy20 = String.Empty
    End Sub

#End Region
End Class

#End Region
#Region " PARPARAMTypeColl ----------------------------------------------------------------------------------------"

''' <summary>
''' Plain collection, so adding or removing items raises no notifications.
''' </summary>
Public Class PARParamColl
    Inherits Collection(Of PARParam)

End Class

#End Region
