' Holds a general tile with a title, description, image and indicator, each with its own tooltip,
' as an object a view can bind to. The indicator is free text, so a tile can show any short value.
' Every setter raises a change notification, and Clear resets all eight values through them.
Imports System.ComponentModel
Imports EvdeTec.ENUMS
Imports WellaVan

Namespace TYPES

    Public Class TRadTileItemDefault
        Inherits GLBTypeBase

#Region " Declarations "
        'Fields
        Private pvDescription As String
        Private pvDescriptionTooltip As String
        ''' <summary>
        ''' Text rather than the Boolean of the check tile; Clear sets it to an empty string.
        ''' </summary>
        Private pvIndicator As String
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
        Public Property Indicator() As String
            Get
                Return pvIndicator
            End Get
            Set(ByVal value As String)
                pvIndicator = value
                ' The setter does not compare values, so assigning the same text still notifies
                ' bindings.
                NotifyPropertyChanged()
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
            ' No constructor calls Clear, so a fresh tile holds Nothing in every field until it is
            ' called. Afterwards the strings are empty and the image is Nothing, and each setter
            ' has raised its notification.
            Description = String.Empty
            DescriptionTooltip = String.Empty
            Indicator = String.Empty
            IndicatorTooltip = String.Empty
            ImageSource = Nothing
            ImageTooltip = String.Empty
            Title = String.Empty
            TitleTooltip = String.Empty
        End Sub

#End Region

    End Class

End Namespace
