' Address record whose setters each store the value and then call the inherited
' NotifyPropertyChanged with the property's own name, so bound views can refresh. The constructor
' runs the overridden Clear, so a new instance starts with empty strings and a zero Number rather
' than Nothing in its fields.
Imports LyBAS01T

Public Class TAddressType : Inherits TBaseType

    Private pvName As String
    Public Property Name() As String
        Get
            Return pvName
        End Get
        Set(ByVal value As String)
            ' No comparison with the old value is made, so assigning the same value again still
            ' raises a notification.
            pvName = value
            NotifyPropertyChanged("Name")
        End Set
    End Property

    Private pvCountry As String
    Public Property Country() As String
        Get
            Return pvCountry
        End Get
        Set(ByVal value As String)
            pvCountry = value
            NotifyPropertyChanged("Country")
        End Set
    End Property

    Private pvTown As String
    Public Property Town() As String
        Get
            Return pvTown
        End Get
        Set(ByVal value As String)
            pvTown = value
            NotifyPropertyChanged("Town")
        End Set
    End Property

    Private pvPostalCode As String
    Public Property PostalCode() As String
        Get
            Return pvPostalCode
        End Get
        Set(ByVal value As String)
            pvPostalCode = value
            NotifyPropertyChanged("PostalCode")
        End Set
    End Property

    Private pvStreetName As String
    Public Property StreetName() As String
        Get
            Return pvStreetName
        End Get
        Set(ByVal value As String)
            pvStreetName = value
            NotifyPropertyChanged("StreetName")
        End Set
    End Property

    ''' <summary>
    ''' Short limits Number to whole values from -32768 to 32767; non-numeric text cannot be stored
    ''' in it.
    ''' </summary>
    Private pvNumber As Short
    Public Property Number() As Short
        Get
            Return pvNumber
        End Get
        Set(ByVal value As Short)
            pvNumber = value
            NotifyPropertyChanged("Number")
        End Set
    End Property

    Private pvBoxNumber As String
    Public Property BoxNumber() As String
        Get
            Return pvBoxNumber
        End Get
        Set(ByVal value As String)
            pvBoxNumber = value
            NotifyPropertyChanged("BoxNumber")
        End Set
    End Property

    ''' <summary>
    ''' Calling Clear here means every string field reads "" from the start, so consumers need not
    ''' handle Nothing on a fresh instance.
    ''' </summary>
    Public Sub New()
        Clear()
    End Sub

    ''' <summary>
    ''' Each assignment goes through its setter, so one Clear raises a PropertyChanged per reset
    ''' field. Name is reset here as well.
    ''' </summary>
    Public Overrides Sub Clear()
        Name = ""
        Country = ""
        Town = ""
        PostalCode = ""
        StreetName = ""
        Number = 0
        BoxNumber = ""
    End Sub

End Class
