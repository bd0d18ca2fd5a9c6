Imports System.Xml.Serialization
Imports System.Windows.Media.Imaging

Namespace YQService

    ''' <summary>
    ''' The XML answer in QueryDataLoginResponse.Body.return. Each command of the request string
    ''' (FindVehicle, ListCategories, ListUnits, ListDetailByUnit, ListImageMapByUnit) answers in
    ''' an element of its name that holds rows.
    ''' </summary>
    <XmlRoot(ElementName:="response")>
    Public Class TResponseType

        ''' <summary>
        ''' Each property maps one command's element directly under the response root. A command
        ''' that the request did not contain has no element, so its property stays Nothing.
        ''' </summary>
        <XmlElement("FindVehicle")>
        Public Property TFindVehicle As TRowListType

        <XmlElement("ListCategories")>
        Public Property TListCategories As TRowListType

        <XmlElement("ListUnits")>
        Public Property TListUnits As TRowListType

        <XmlElement("ListDetailByUnit")>
        Public Property TListDetailsByUnit As TRowListType

        <XmlElement("ListImageMapByUnit")>
        Public Property TListImageMapByUnit As TRowListType

    End Class

    ''' <summary>
    ''' The rows of one command's answer; TRow is the first of them.
    ''' </summary>
    Public Class TRowListType

        ''' <summary>
        ''' With XmlElement on a collection, the row elements sit directly inside the command
        ''' element with no wrapper. The New initializer makes the collection exist before any row
        ''' is read.
        ''' </summary>
        <XmlElement("row")>
        Public Property TRowCollObs As New TRowCollObsType

        <XmlIgnore>
        Public ReadOnly Property TRow As TRowType
            Get
                ' This gives only the first row; the rest are reached through TRowCollObs. It
                ' assumes the command returned at least one row.
                Return TRowCollObs(0)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' One row of a YQService answer: a vehicle, a category, a unit, a detail of a unit or a
    ''' hot spot on the unit's image (X1/Y1 to X2/Y2).
    ''' </summary>
    Public Class TRowType
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Bindings refresh only for properties whose setter raises this event: OEM, Note, both
        ''' child collections, IsSelected and IsHovered. The auto properties raise nothing, so a
        ''' binding does not see later changes to them.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' info must match the property name exactly for a binding to refresh. With no handler
        ''' attached, RaiseEvent does nothing, so the setters also run harmlessly while the XML is
        ''' read.
        ''' </summary>
        Private Sub NotifyPropertyChanged(ByVal info As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
        End Sub

        ''' <summary>
        ''' These are the backing fields of the notifying properties; pvImageAsBitMap caches the
        ''' bitmap built by ImageAsBitMap.
        ''' </summary>
        Private pvIsSelected As Boolean
        Private pvIsHovered As Boolean
        Private pvOEM As String
        Private pvNote As String
        Private pvTRowCollObs As TRowCollObsType
        Private pvTRowCollObsSubCategories As TRowCollObsType
        Private pvImageAsBitMap As BitmapImage

        ''' <summary>
        ''' Every attribute is optional: a row fills only the attributes its command sends, and the
        ''' other strings stay Nothing.
        ''' </summary>
        <XmlAttribute("brand")> Public Property Brand As String
        <XmlAttribute("catalog")> Public Property Catalog As String
        <XmlAttribute("ssd")> Public Property Ssd As String
        <XmlAttribute("vehicleid")> Public Property VehicleId As String
        <XmlAttribute("categoryid")> Public Property CategoryId As String
        <XmlAttribute("parentcategoryid")> Public Property ParentCategoryId As String
        <XmlAttribute("unitid")> Public Property UnitId As String
        <XmlAttribute("code")> Public Property Code As String
        <XmlAttribute("codeonimage")> Public Property CodeOnImage As String
        <XmlAttribute("name")> Public Property Name As String
        <XmlAttribute("imageurl")> Public Property ImageUrl As String
        ''' <summary>
        ''' XmlSerializer reads these as xs:double, so the text needs a decimal point rather than a
        ''' comma whatever the culture. A missing attribute leaves 0.
        ''' </summary>
        <XmlAttribute("x1")> Public Property X1 As Double
        <XmlAttribute("y1")> Public Property Y1 As Double
        <XmlAttribute("x2")> Public Property X2 As Double
        <XmlAttribute("y2")> Public Property Y2 As Double

        ''' <summary>
        ''' Unlike the auto properties, OEM and Note raise PropertyChanged on every set, including
        ''' the one made while the XML is read.
        ''' </summary>
        <XmlAttribute("oem")>
        Public Property OEM As String
            Get
                Return pvOEM
            End Get
            Set(value As String)
                pvOEM = value
                NotifyPropertyChanged("OEM")
            End Set
        End Property

        <XmlAttribute("note")>
        Public Property Note As String
            Get
                Return pvNote
            End Get
            Set(value As String)
                pvNote = value
                NotifyPropertyChanged("Note")
            End Set
        End Property

        ''' <summary>
        ''' Repeated attribute elements of a row land in this collection, again without a wrapper
        ''' element.
        ''' </summary>
        <XmlElement("attribute")>
        Public Property TAttributeCollObs As New TAttributeCollObsType

        ''' <summary>
        ''' These are never read from XML: child rows and subcategories start as Nothing and only
        ''' code can set them. Replacing a whole collection raises PropertyChanged.
        ''' </summary>
        <XmlIgnore>
        Public Property TRowCollObs As TRowCollObsType
            Get
                Return pvTRowCollObs
            End Get
            Set(value As TRowCollObsType)
                pvTRowCollObs = value
                NotifyPropertyChanged("TRowCollObs")
            End Set
        End Property

        <XmlIgnore>
        Public Property TRowCollObsSubCategories As TRowCollObsType
            Get
                Return pvTRowCollObsSubCategories
            End Get
            Set(value As TRowCollObsType)
                pvTRowCollObsSubCategories = value
                NotifyPropertyChanged("TRowCollObsSubCategories")
            End Set
        End Property

        ''' <summary>
        ''' This is screen state kept on the row; XmlIgnore keeps it out of serialization.
        ''' </summary>
        <XmlIgnore>
        Public Property IsSelected As Boolean
            Get
                Return pvIsSelected
            End Get
            Set(value As Boolean)
                pvIsSelected = value
                NotifyPropertyChanged("IsSelected")
            End Set
        End Property

        <XmlIgnore>
        Public Property IsHovered As Boolean
            Get
                Return pvIsHovered
            End Get
            Set(value As Boolean)
                pvIsHovered = value
                NotifyPropertyChanged("IsHovered")
            End Set
        End Property

        ''' <summary>
        ''' The unit's image, loaded once from ImageUrl.
        ''' </summary>
        <XmlIgnore>
        Public ReadOnly Property ImageAsBitMap As BitmapImage
            Get
                ' The image loads on first get. While ImageUrl is blank the getter returns Nothing
                ' and checks again next time; once built, the bitmap is kept even if ImageUrl
                ' changes later.
                If pvImageAsBitMap Is Nothing AndAlso Not String.IsNullOrWhiteSpace(ImageUrl) Then
                    ' New Uri requires an absolute address, so a relative or malformed ImageUrl
                    ' throws UriFormatException from this getter.
                    pvImageAsBitMap = New BitmapImage(New Uri(ImageUrl))
                End If
                Return pvImageAsBitMap
            End Get
        End Property

    End Class

    ''' <summary>
    ''' A key/value attribute of a row (GM_PART_NUMBER, NOTE, PARTSPEC, SIDE...).
    ''' </summary>
    Public Class TAttributeType
        ''' <summary>
        ''' Both stay Nothing when the XML element lacks the attribute.
        ''' </summary>
        <XmlAttribute("key")> Public Property Key As String
        <XmlAttribute("value")> Public Property Value As String
    End Class

    ''' <summary>
    ''' A feature of a catalogue (element of features).
    ''' </summary>
    Public Class TFeatureType
    End Class

End Namespace
