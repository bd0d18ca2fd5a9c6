' Holds one pricelist entry: brand, registration time, endpoint and its id, password, file copy
' settings and version, each raising NotifyPropertyChanged with its name when set. Four properties
' carry XmlIgnore. Of those declared here, XmlSerializer therefore writes and reads only flxBrand,
' flxEndpointId and flxVersion. The rest stay at their defaults after XML deserialization and must
' be filled another way.
Namespace TYPES
    Public Class TINVPricelistType
        Inherits WellaVan.GLBTypeBase

        Private pvflxBrand As String
        Public Property flxBrand() As String
            Get
                Return pvflxBrand
            End Get
            Set(value As String)
                pvflxBrand = value
                NotifyPropertyChanged("flxBrand")
            End Set
        End Property

        Private pvFlxDateTimeReg As Date
        ''' <summary>
        ''' The registration time is left out of XML, so after deserialization it stays
        ''' Date.MinValue until it is set.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()>
        Public Property FlxDateTimeReg() As Date
            Get
                Return pvFlxDateTimeReg
            End Get
            Set(value As Date)
                pvFlxDateTimeReg = value
                NotifyPropertyChanged("FlxDateTimeReg")
            End Set
        End Property

        Private pvflxEndpoint As String
        ''' <summary>
        ''' The endpoint text is left out of XML while flxEndpointId is written, so only the id
        ''' survives an XML round trip.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()>
        Public Property flxEndpoint() As String
            Get
                Return pvflxEndpoint
            End Get
            Set(value As String)
                pvflxEndpoint = value
                NotifyPropertyChanged("flxEndpoint")
            End Set
        End Property

        Private pvflxEndpointId As Long
        Public Property flxEndpointId() As Long
            Get
                Return pvflxEndpointId
            End Get
            Set(value As Long)
                pvflxEndpointId = value
                NotifyPropertyChanged("flxEndpointId")
            End Set
        End Property

        Private pvflxPassWord As String
        ''' <summary>
        ''' Excluded from XML, so XmlSerializer never writes this value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()>
        Public Property flxPassWord() As String
            Get
                Return pvflxPassWord
            End Get
            Set(value As String)
                pvflxPassWord = value
                NotifyPropertyChanged("flxPassWord")
            End Set
        End Property

        Private pvflxTBASFileCopyType As EvdeTec.TYPES.TBASFileCopyType
        <System.Xml.Serialization.XmlIgnore()>
        Public Property flxTBASFileCopyType() As EvdeTec.TYPES.TBASFileCopyType
            Get
                Return pvflxTBASFileCopyType
            End Get
            Set(value As EvdeTec.TYPES.TBASFileCopyType)
                pvflxTBASFileCopyType = value
                NotifyPropertyChanged("flxTBASFileCopyType")
            End Set
        End Property

        Private pvflxVersion As String
        Public Property flxVersion() As String
            Get
                Return pvflxVersion
            End Get
            Set(value As String)
                pvflxVersion = value
                NotifyPropertyChanged("flxVersion")
            End Set
        End Property

        Public Overrides Sub Clear()

            flxBrand = String.Empty
            ' Assigning Nothing to a Date gives Date.MinValue, and assigning it to the Long id
            ' below gives 0.
            FlxDateTimeReg = Nothing
            flxEndpoint = String.Empty
            flxEndpointId = Nothing
            flxPassWord = String.Empty
            ' A new TBASFileCopyType instance is assigned, so the property holds an object after
            ' Clear rather than Nothing.
            flxTBASFileCopyType = New EvdeTec.TYPES.TBASFileCopyType
            flxVersion = String.Empty

        End Sub

    End Class
End Namespace
