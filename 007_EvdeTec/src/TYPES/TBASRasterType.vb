' Describes a raster entry as two WPF points, an offset from a start point and a size, each
' raising a change notice when set. Clear sets both to (0,0), which is also the value a new
' instance already has, since Point is a value type.
Imports WellaVan
Imports System.Xml.Serialization

Namespace TYPES
Public Class TBASRasterType
    Inherits GLBTypeBase


    Public Sub New()

    End Sub

    Private pvOffsetComparedToStartPoint As System.Windows.Point
    Public Property OffsetComparedToStartPoint As System.Windows.Point
        Get
            Return pvOffsetComparedToStartPoint
        End Get

        Set(value As System.Windows.Point)

            pvOffsetComparedToStartPoint = value
            NotifyPropertyChanged("OffsetComparedToStartPoint")

        End Set
    End Property

    Private pvSize As System.Windows.Point
    Public Property Size As System.Windows.Point
        Get
            Return pvSize
        End Get

        Set(value As System.Windows.Point)

            pvSize = value
            NotifyPropertyChanged("Size")

        End Set
    End Property

    Public Overrides Sub Clear()

        OffsetComparedToStartPoint = New System.Windows.Point
        Size = New System.Windows.Point

    End Sub

End Class
End Namespace
