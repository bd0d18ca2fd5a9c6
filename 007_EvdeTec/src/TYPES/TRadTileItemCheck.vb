' Holds the texts, tooltips, image and true/false indicator of a tile that shows a checked state,
' as an object a view can bind to. Every setter raises a change notification for its property, and
' Clear resets all eight values through those setters.
Imports System.ComponentModel
Imports EvdeTec.ENUMS
Imports WellaVan

Namespace TYPES

    Public Class TRadTileItemCheck
        Inherits GLBTypeBase

#Region " Declarations "
        'Fields
        Private pvDescription As String
        ''' <summary>
        ''' Each visible part of the tile has a matching tooltip text.
        ''' </summary>
        Private pvDescriptionTooltip As String
        ''' <summary>
        ''' A Boolean here, while the default tile keeps its indicator as text.
        ''' </summary>
        Private pvIndicator As Boolean
        Private pvIndicatorTooltip As String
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
        Public Property Indicator() As Boolean
            Get
                Return pvIndicator
            End Get
            Set(ByVal value As Boolean)
                pvIndicator = value
                NotifyPropertyChanged()
                ' Also raises a change under the name IndicatorString, so anything bound to that
                ' name re-reads it each time the flag is set.
                NotifyPropertyChanged("IndicatorString")
            End Set
        End Property
        Public Property IndicatorTooltip() As String
            Get
                Return pvIndicatorTooltip
            End Get
            Set(ByVal value As String)
                pvIndicatorTooltip = value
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
            ' No constructor calls this, so a new instance holds Nothing strings and False until
            ' Clear runs. Because Clear uses the setters, each field raises its change
            ' notification, and setting Indicator raises IndicatorString as well.
            Description = String.Empty
            DescriptionTooltip = String.Empty
            Indicator = False
            IndicatorTooltip = String.Empty
            ImageSource = Nothing
            ImageTooltip = String.Empty
            Title = String.Empty
            TitleTooltip = String.Empty
        End Sub
#End Region

    End Class

End Namespace
