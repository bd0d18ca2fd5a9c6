' Holds a party's name, postal address, language code, description, comment and cost centre as a
' bindable, XML-serializable object. Every property is a String, and each setter stores into its
' backing field and then raises a change notification named after the property. Clear resets all
' thirteen strings to String.Empty through those setters, so one reset produces thirteen
' notifications. The XmlElement attributes fix each element name, so the XML shape stays the same
' if a property is renamed.
Namespace TYPES
    Public Class TORDRelationType
        Inherits WellaVan.GLBTypeBase
        <Xml.Serialization.XmlElement("Name")>
        Public Property Name As String
            Get
                Return pvName
            End Get
            Set(value As String)
                pvName = value
                NotifyPropertyChanged("Name")
            End Set
        End Property
        ''' <summary>
        ''' CountryIsoCd and LanguageCd are stored as given, with no check on length, case or
        ''' validity. Callers must supply proper codes.
        ''' </summary>
        <Xml.Serialization.XmlElement("CountryIsoCd")>
        Public Property CountryIsoCd As String
            Get
                Return pvCountryIsoCd
            End Get
            Set(value As String)
                pvCountryIsoCd = value
                NotifyPropertyChanged("CountryIsoCd")
            End Set
        End Property
        <Xml.Serialization.XmlElement("State")>
        Public Property State As String
            Get
                Return pvState
            End Get
            Set(value As String)
                pvState = value
                NotifyPropertyChanged("State")
            End Set
        End Property
        <Xml.Serialization.XmlElement("PostalCode")>
        Public Property PostalCode As String
            Get
                Return pvPostalCode
            End Get
            Set(value As String)
                pvPostalCode = value
                NotifyPropertyChanged("PostalCode")
            End Set
        End Property
        <Xml.Serialization.XmlElement("CityName")>
        Public Property CityName As String
            Get
                Return pvCityName
            End Get
            Set(value As String)
                pvCityName = value
                NotifyPropertyChanged("CityName")
            End Set
        End Property
        ''' <summary>
        ''' PostBox and the three address lines are separate values. Nothing here requires any of
        ''' them to be filled or joins them into one printable address.
        ''' </summary>
        <Xml.Serialization.XmlElement("PostBox")>
        Public Property PostBox As String
            Get
                Return pvPostBox
            End Get
            Set(value As String)
                pvPostBox = value
                NotifyPropertyChanged("PostBox")
            End Set
        End Property
        <Xml.Serialization.XmlElement("AddressLine1")>
        Public Property AddressLine1 As String
            Get
                Return pvAddressLine1
            End Get
            Set(value As String)
                pvAddressLine1 = value
                NotifyPropertyChanged("AddressLine1")
            End Set
        End Property
        <Xml.Serialization.XmlElement("AddressLine2")>
        Public Property AddressLine2 As String
            Get
                Return pvAddressLine2
            End Get
            Set(value As String)
                pvAddressLine2 = value
                NotifyPropertyChanged("AddressLine2")
            End Set
        End Property
        <Xml.Serialization.XmlElement("AddressLine3")>
        Public Property AddressLine3 As String
            Get
                Return pvAddressLine3
            End Get
            Set(value As String)
                pvAddressLine3 = value
                NotifyPropertyChanged("AddressLine3")
            End Set
        End Property
        <Xml.Serialization.XmlElement("LanguageCd")>
        Public Property LanguageCd As String
            Get
                Return pvLanguageCd
            End Get
            Set(value As String)
                pvLanguageCd = value
                NotifyPropertyChanged("LanguageCd")
            End Set
        End Property
        ''' <summary>
        ''' Beware! One time the Description was already used by the implementation of Persistable in LyGLB01T
        ''' </summary>
        <Xml.Serialization.XmlElement("fldDescription")>
        Public Property fldDescription As String
            Get
                Return pvDescription
            End Get
            Set(value As String)
                ' The backing field is named pvDescription, while the property, the notification
                ' string and the XML element all use fldDescription. Bindings and XML readers must
                ' use fldDescription, since this class has no Description member.
                pvDescription = value
                NotifyPropertyChanged("fldDescription")
            End Set
        End Property
        <Xml.Serialization.XmlElement("Comment")>
        Public Property Comment As String
            Get
                Return pvComment
            End Get
            Set(value As String)
                pvComment = value
                NotifyPropertyChanged("Comment")
            End Set
        End Property
        <Xml.Serialization.XmlElement("CostCentre")>
        Public Property CostCentre As String
            Get
                Return pvCostCentre
            End Get
            Set(value As String)
                pvCostCentre = value
                NotifyPropertyChanged("CostCentre")
            End Set
        End Property

        ''' <summary>
        ''' These private fields are not serialized. Only the public properties above appear in the
        ''' XML.
        ''' </summary>
        Private pvName As String
        Private pvCountryIsoCd As String
        Private pvState As String
        Private pvPostalCode As String
        Private pvCityName As String
        Private pvPostBox As String
        Private pvAddressLine1 As String
        Private pvAddressLine2 As String
        Private pvAddressLine3 As String
        Private pvLanguageCd As String
        Private pvDescription As String
        Private pvComment As String
        Private pvCostCentre As String

        ''' <summary>
        ''' Strings are set to String.Empty rather than Nothing, so after Clear XmlSerializer writes
        ''' every element, empty, instead of omitting null ones.
        ''' </summary>
        Public Overrides Sub Clear()
            Name = String.Empty
            CountryIsoCd = String.Empty
            State = String.Empty
            PostalCode = String.Empty
            CityName = String.Empty
            PostBox = String.Empty
            AddressLine1 = String.Empty
            AddressLine2 = String.Empty
            AddressLine3 = String.Empty
            LanguageCd = String.Empty
            fldDescription = String.Empty
            Comment = String.Empty
            CostCentre = String.Empty
        End Sub
    End Class
End Namespace
