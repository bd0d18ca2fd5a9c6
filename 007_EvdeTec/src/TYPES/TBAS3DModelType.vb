Imports System.Collections.ObjectModel
Imports System.Windows.Media
Imports System.Windows.Media.Media3D

Namespace TYPES
''' <summary>
''' Bindable settings for one 3D model: colours, placement, size and nested sub-models. Every setter
''' raises a change notification with the exact property name, even when the value is unchanged.
''' </summary>
Public Class TBAS3DModelType
    Inherits WellaVan.GLBTypeBase

    Private pvActiveColor As Color
    Private pvDefaultColor As Color
    Private pvModel3DCollection As Model3DCollection
    Private pvModelName As String
    Private pvModelType As Short
    Private pvSelectedColor As Color
    ''' <summary>
    ''' Sub-models nest through this collection, so one model can contain further TBAS3DModelType
    ''' items.
    ''' </summary>
    Private pvTBAS3DModelCollObs As TBAS3DModelCollObsType
    Private pvStartPosition As Point3D
    Private pvSize As Point3D
    Private pvNoColorChange As Boolean

    ' Empty constructor....

#Region "Constructor & Destructors"

    ''' <summary>
    ''' Fields keep their defaults here, so ModelName, Model3DCollection and TBAS3DModelCollObs are
    ''' Nothing until set. After Clear they hold empty values instead.
    ''' </summary>
    Public Sub New()

        'do nothing here

    End Sub

#End Region


#Region "Properties"


    ''' <summary>
    ''' The content of a 3D model.
    ''' </summary>
    Public Property Model3DCollection As Model3DCollection
        Get
            Return pvModel3DCollection
        End Get
        Set(ByVal value As Model3DCollection)
            pvModel3DCollection = value
            NotifyPropertyChanged("Model3DCollection")
        End Set
    End Property

    ''' <summary>
    ''' The name of a 3D model.
    ''' </summary>
    Public Property ModelName() As String
        Get
            Return pvModelName
        End Get
        Set(ByVal value As String)
            pvModelName = value
            NotifyPropertyChanged("ModelName")
        End Set
    End Property

    ''' <summary>
    ''' The type of a 3D model.
    ''' </summary>
    Public Property ModelType() As Short
        Get
            Return pvModelType
        End Get
        Set(ByVal value As Short)
            pvModelType = value
            NotifyPropertyChanged("ModelType")
        End Set
    End Property

    ''' <summary>
    ''' The start position of a 3D model.
    ''' </summary>
    Public Property StartPosition As Point3D
        Get
            Return pvStartPosition
        End Get
        Set(ByVal value As Point3D)
            pvStartPosition = value
            NotifyPropertyChanged("StartPosition")
        End Set
    End Property

    ''' <summary>
    ''' The size of a 3D model.
    ''' </summary>
    Public Property Size As Point3D
        Get
            Return pvSize
        End Get
        Set(ByVal value As Point3D)
            pvSize = value
            NotifyPropertyChanged("Size")
        End Set
    End Property

    ''' <summary>
    ''' A collection of subdivision of a 3D model.
    ''' </summary>
    Public Property TBAS3DModelCollObs As TBAS3DModelCollObsType
        Get
            Return pvTBAS3DModelCollObs
        End Get
        Set(ByVal value As TBAS3DModelCollObsType)
            pvTBAS3DModelCollObs = value
            NotifyPropertyChanged("TBAS3DModelCollObs")
        End Set
    End Property

#End Region

    ''' <summary>
    ''' The active color of a 3D model
    ''' </summary>
    Public Property ActiveColor As Color
        Get
            Return pvActiveColor
        End Get
        Set(ByVal value As Color)
            pvActiveColor = value
            NotifyPropertyChanged("ActiveColor")
        End Set
    End Property

    ''' <summary>
    ''' The default color of a 3D model
    ''' </summary>
    Public Property DefaultColor As Color
        Get
            Return pvDefaultColor
        End Get
        Set(ByVal value As Color)
            pvDefaultColor = value
            NotifyPropertyChanged("DefaultColor")
        End Set
    End Property

    ''' <summary>
    ''' The selected color of a 3D model
    ''' </summary>
    Public Property SelectedColor As Color
        Get
            Return pvSelectedColor
        End Get
        Set(ByVal value As Color)
            pvSelectedColor = value
            NotifyPropertyChanged("SelectedColor")
        End Set
    End Property

    ''' <summary>
    ''' Flag indicating no colot change
    ''' </summary>
    Public Property NoColorChange As Boolean
        Get
            Return pvNoColorChange
        End Get
        Set(value As Boolean)
            pvNoColorChange = value
            NotifyPropertyChanged("NoColorChange")
        End Set
    End Property


    ''' <summary>
    ''' Clear this object
    ''' </summary>
    Public Overrides Sub Clear()
        ' Clear goes through the setters, so ten notifications are raised, one per property. New
        ' Color has all channels zero, so every colour becomes fully transparent black.
        ActiveColor = New Color
        DefaultColor = New Color
        ' New instances replace the collections rather than emptying them. Code that holds the old
        ' collections keeps their items.
        Model3DCollection = New Model3DCollection
        SelectedColor = New Color
        ' Position and size both become the origin point (0, 0, 0).
        StartPosition = New Point3D
        Size = New Point3D
        TBAS3DModelCollObs = New TBAS3DModelCollObsType
        ModelName = String.Empty
        ModelType = 0
        NoColorChange = False
    End Sub

End Class

''' <summary>
''' A collection of TBAS3DModelType items.
''' </summary>
<Serializable()> _
Public Class TBAS3DModelCollType
    Inherits Collection(Of TBAS3DModelType)
End Class
''' <summary>
''' A observable collection of TBAS3DModelType items.
''' </summary>
<Serializable()> _
Public Class TBAS3DModelCollObsType
    Inherits ObservableCollection(Of TBAS3DModelType)
End Class

End Namespace
