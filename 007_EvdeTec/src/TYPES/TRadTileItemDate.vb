' Holds a tile that shows two dates, plus a title, description and image, each part with its own
' tooltip, as an object a view can bind to. Each setter raises a change notification for its
' property, and Clear resets every value through the setters.
Imports System.ComponentModel
Imports EvdeTec.ENUMS
Imports WellaVan

Namespace TYPES

    Public Class TRadTileItemDate
        Inherits GLBTypeBase

#Region " Declarations "
        'Fields
        Private pvDescription As String
        Private pvDescriptionTooltip As String
        ''' <summary>
        ''' DateTime is a value type, so both dates already hold DateTime.MinValue before Clear.
        ''' Clear sets the same value, which makes MinValue the empty date for this tile.
        ''' </summary>
        Private pvDate1 As DateTime
        Private pvDate2 As DateTime
        ''' <summary>
        ''' Each date has its own tooltip text.
        ''' </summary>
        Private pvDate1Tooltip As String
        Private pvDate2Tooltip As String
        Private pvImageSource As System.Windows.Media.ImageSource
        Private pvImageTooltip As String
        Private pvTitle As String
        Private pvTitleTooltip As String

#End Region

#Region " Constructors "
        'Constructors

#End Region

#Region " Properties "
        'Properties
        Public Property Date1() As DateTime
            Get
                Return pvDate1
            End Get
            Set(ByVal value As DateTime)
                pvDate1 = value
                ' The setter does not compare values, so assigning the same date again still
                ' notifies bindings.
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property Date2() As DateTime
            Get
                Return pvDate2
            End Get
            Set(ByVal value As DateTime)
                pvDate2 = value
                NotifyPropertyChanged()
            End Set
        End Property

        Public Property Date1Tooltip() As String
            Get
                Return pvDate1Tooltip
            End Get
            Set(ByVal value As String)
                pvDate1Tooltip = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property Date2Tooltip() As String
            Get
                Return pvDate2Tooltip
            End Get
            Set(ByVal value As String)
                pvDate2Tooltip = value
                NotifyPropertyChanged()
            End Set
        End Property
        ''' <summary>
        ''' Overridden so that setting the text stores it in this class's field and raises a change
        ''' notification.
        ''' </summary>
        Public Overrides Property Description() As String
            Get
                Return pvDescription
            End Get
            Set(ByVal value As String)
                pvDescription = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property DescriptionTooltip() As String
            Get
                Return pvDescriptionTooltip
            End Get
            Set(ByVal value As String)
                pvDescriptionTooltip = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property ImageSource() As System.Windows.Media.ImageSource
            Get
                Return pvImageSource
            End Get
            Set(ByVal value As System.Windows.Media.ImageSource)
                pvImageSource = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property ImageTooltip() As String
            Get
                Return pvImageTooltip
            End Get
            Set(ByVal value As String)
                pvImageTooltip = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property Title() As String
            Get
                Return pvTitle
            End Get
            Set(ByVal value As String)
                pvTitle = value
                NotifyPropertyChanged()
            End Set
        End Property
        Public Property TitleTooltip() As String
            Get
                Return pvTitleTooltip
            End Get
            Set(ByVal value As String)
                pvTitleTooltip = value
                NotifyPropertyChanged()
            End Set
        End Property
#End Region

#Region " Overrides "

        'Overrides
        Public Overrides Sub Clear()
            ' No code in this class calls Clear, so until it runs the strings are Nothing. Each
            ' reset goes through a setter, so one call raises ten notifications, one per property.
            Description = String.Empty
            DescriptionTooltip = String.Empty
            Date1 = DateTime.MinValue
            Date2 = DateTime.MinValue
            Date1Tooltip = String.Empty
            Date2Tooltip = String.Empty
            ImageSource = Nothing
            ImageTooltip = String.Empty
            Title = String.Empty
            TitleTooltip = String.Empty
        End Sub
#End Region

    End Class
End Namespace
