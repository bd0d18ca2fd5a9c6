''' <summary>
''' Holds one code record made of four strings: group, code, description and fldDummy_20. Each
''' setter stores its value and then passes its own property name to NotifyPropertyChanged,
''' inherited from GLBTypeBase. Clear overrides the base method and resets the values through those
''' setters, so a reset notifies once per property. CodeColl is a plain Collection(Of Code) with no
''' members of its own.
''' </summary>
Public Class Code
    Inherits WellaVan.GLBTypeBase

#Region "Private Vars"
    'Note: Numeric = Integer, the others are Strings
    Private pvfldGroup As String
    Private pvfldCode As String
    Private pvfldDescription As String
    Private pvfldDummy_20 As String
#End Region

#Region "Public Get/Set"
    Public Property fldGroup() As String
        Get
            Return pvfldGroup
        End Get
        Set(value As String)
            pvfldGroup = value
            NotifyPropertyChanged("fldGroup")
        End Set
    End Property
    Public Property fldCode() As String
        Get
            Return pvfldCode
        End Get
        Set(value As String)
            pvfldCode = value
            NotifyPropertyChanged("fldCode")
        End Set
    End Property
    Public Property fldDescription() As String
        Get
            Return pvfldDescription
        End Get
        Set(value As String)
            pvfldDescription = value
            NotifyPropertyChanged("fldDescription")
        End Set
    End Property
    Public Property fldDummy_20() As String
        Get
            Return pvfldDummy_20
        End Get
        Set(value As String)
            pvfldDummy_20 = value
            NotifyPropertyChanged("fldDummy_20")
        End Set
    End Property
#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Assigns through the properties rather than the private fields, so four notifications are
    ''' raised. After Clear each value is String.Empty, not Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
        fldGroup = String.Empty
        fldCode = String.Empty
        fldDescription = String.Empty
        fldDummy_20 = String.Empty
    End Sub

#End Region
End Class

''' <summary>
''' Adds nothing to Collection(Of Code), so adding or removing records raises no change events.
''' </summary>
Public Class CodeColl
    Inherits System.Collections.ObjectModel.Collection(Of Code)
End Class
