' Defines the data behind a floorplan: per-level settings with colors, heights and a shapes
' collection, a type holding only default colors and heights, name-keyed lookup collections for
' diagram shapes, and plain and observable collection wrappers. Each property setter stores its
' value and passes the property name to NotifyPropertyChanged from GLBTypeBase. Clear on the level
' and default types writes the same colors and heights, and the level type also starts an empty
' shapes collection. DeepClone on a level copies each value and rebuilds its shapes through each
' item's own DeepClone, so the copy gets its own collection.
Imports Telerik.Windows.Controls.Diagrams
Imports System.Collections.ObjectModel

Namespace TYPES.FLOORPLAN
#Region "TBASFloorplanLevelCollType.vb"
    ''' <summary>
    ''' Plain Collection of levels. Adding or removing levels raises no CollectionChanged event,
    ''' unlike the observable variant below.
    ''' </summary>
    <Serializable()>
Public Class TBASFloorplanLevelCollType
    Inherits System.Collections.ObjectModel.Collection(Of TBASFloorplanLevelType)

End Class
#End Region

#Region "TBASFloorplanLevelCollObsType.vb"
    ''' <summary>
    ''' ObservableCollection variant of the level list. It raises CollectionChanged on Add, Remove
    ''' and Clear, so bound views follow changes to the list.
    ''' </summary>
    <Serializable()>
Public Class TBASFloorplanLevelCollObsType
    Inherits System.Collections.ObjectModel.ObservableCollection(Of TBASFloorplanLevelType)

End Class
#End Region

#Region "TBASFloorplanLevelType.vb"
    ''' <summary>
    ''' One floorplan level: identity, six display colors, three heights and the shapes on it. The
    ''' XmlElement attributes fix the element names an XmlSerializer uses for the public properties.
    ''' </summary>
    <Serializable()>
Public Class TBASFloorplanLevelType
    Inherits WellaVan.GLBTypeBase

#Region "Private Variables"
    ''' <summary>
    ''' Starts at 0 and is set back to 0 by Clear. The setter does not check for duplicate ids among
    ''' levels.
    ''' </summary>
    Private pvflxLevelId As Integer
    Private pvflxLevelName As String
    ''' <summary>
    ''' System.Windows.Media.Color is a structure, so reading or assigning one copies it. DeepClone
    ''' depends on this to give the clone independent colors.
    ''' </summary>
    Private pvflxColorWall As System.Windows.Media.Color
    Private pvflxColorWindow As System.Windows.Media.Color
    Private pvflxColorGate As System.Windows.Media.Color
    Private pvflxColorFloor As System.Windows.Media.Color
    Private pvflxColorStairs As System.Windows.Media.Color
    Private pvflxColorDoor As System.Windows.Media.Color

    ''' <summary>
    ''' Decimal heights with no range check in the setters; Clear sets wall 4000, door 2000 and
    ''' level 5000.
    ''' </summary>
    Private pvflxHeightWall As Decimal
    Private pvflxHeightDoor As Decimal
    Private pvflxHeightLevel As Decimal
    ''' <summary>
    ''' Holds a reference to the collection. Assigning another object's collection makes both levels
    ''' share the same shapes.
    ''' </summary>
    Private pvflxShapes As TBASFloorplanItemCollObsType
#End Region

#Region "Get/Set Properties"
    ''' <summary>
    ''' The element name is a literal, so renaming the property keeps the XML element name. Existing
    ''' XML stays readable only while this string is unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlElement("flxLevelId")>
    Public Property flxLevelId As Integer
        Get
            Return pvflxLevelId
        End Get
        Set(value As Integer)
            pvflxLevelId = value
            ' The name is passed as text, so it must be updated by hand if the property is
            ' renamed.
            NotifyPropertyChanged("flxLevelId")
        End Set
    End Property
    <System.Xml.Serialization.XmlElement("flxLevelName")>
    Public Property flxLevelName As String
        Get
            Return pvflxLevelName
        End Get
        Set(value As String)
            pvflxLevelName = value
            NotifyPropertyChanged("flxLevelName")
        End Set
    End Property
    ''' <summary>
    ''' Serialized as one element holding the TBASFloorplanItemType entries of the observable
    ''' collection.
    ''' </summary>
    <System.Xml.Serialization.XmlElement("flxShapes")>
    Public Property flxShapes As TBASFloorplanItemCollObsType
        Get
            Return pvflxShapes
        End Get
        Set(value As TBASFloorplanItemCollObsType)
            ' Replaces the whole collection reference. Handlers attached to the old collection's
            ' CollectionChanged stay on the old one and do not see the new items.
            pvflxShapes = value
            NotifyPropertyChanged("flxShapes")
        End Set
    End Property

    <System.Xml.Serialization.XmlElement("flxColorWall")>
    Public Property flxColorWall As System.Windows.Media.Color
        Get
            Return pvflxColorWall
        End Get
        Set(value As System.Windows.Media.Color)
            pvflxColorWall = value
            NotifyPropertyChanged("flxColorWall")
        End Set
    End Property
    <System.Xml.Serialization.XmlElement("flxColorWindow")>
    Public Property flxColorWindow As System.Windows.Media.Color
        Get
            Return pvflxColorWindow
        End Get
        Set(value As System.Windows.Media.Color)
            pvflxColorWindow = value
            NotifyPropertyChanged("flxColorWindow")
        End Set
    End Property
    <System.Xml.Serialization.XmlElement("flxColorGate")>
    Public Property flxColorGate As System.Windows.Media.Color
        Get
            Return pvflxColorGate
        End Get
        Set(value As System.Windows.Media.Color)
            pvflxColorGate = value
            NotifyPropertyChanged("flxColorGate")
        End Set
    End Property
    <System.Xml.Serialization.XmlElement("flxColorFloor")>
    Public Property flxColorFloor As System.Windows.Media.Color
        Get
            Return pvflxColorFloor
        End Get
        Set(value As System.Windows.Media.Color)
            pvflxColorFloor = value
            NotifyPropertyChanged("flxColorFloor")
        End Set
    End Property
    <System.Xml.Serialization.XmlElement("flxColorStairs")>
    Public Property flxColorStairs As System.Windows.Media.Color
        Get
            Return pvflxColorStairs
        End Get
        Set(value As System.Windows.Media.Color)
            pvflxColorStairs = value
            NotifyPropertyChanged("flxColorStairs")
        End Set
    End Property
    <System.Xml.Serialization.XmlElement("flxColorDoor")>
    Public Property flxColorDoor As System.Windows.Media.Color
        Get
            Return pvflxColorDoor
        End Get
        Set(value As System.Windows.Media.Color)
            pvflxColorDoor = value
            NotifyPropertyChanged("flxColorDoor")
        End Set
    End Property

    <System.Xml.Serialization.XmlElement("flxHeightWall")>
    Public Property flxHeightWall As Decimal
        Get
            Return pvflxHeightWall
        End Get
        Set(value As Decimal)
            pvflxHeightWall = value
            NotifyPropertyChanged("flxHeightWall")
        End Set
    End Property
    <System.Xml.Serialization.XmlElement("flxHeightDoor")>
    Public Property flxHeightDoor As Decimal
        Get
            Return pvflxHeightDoor
        End Get
        Set(value As Decimal)
            pvflxHeightDoor = value
            NotifyPropertyChanged("flxHeightDoor")
        End Set
    End Property
    <System.Xml.Serialization.XmlElement("flxHeightLevel")>
    Public Property flxHeightLevel As Decimal
        Get
            Return pvflxHeightLevel
        End Get
        Set(value As Decimal)
            pvflxHeightLevel = value
            NotifyPropertyChanged("flxHeightLevel")
        End Set
    End Property

#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Resets the level to fixed defaults through the setters, raising one notification per
    ''' property. For example, after Clear the door (2000) is lower than the wall (4000), which is
    ''' lower than the level (5000).
    ''' </summary>
    Public Overrides Sub Clear()
        flxLevelId = 0
        flxLevelName = String.Empty
        flxHeightDoor = 2000
        flxHeightLevel = 5000
        flxHeightWall = 4000
        ' These six colors and the three heights match TBASFloorplanDefaultType.Clear. Changing
        ' one method does not change the other.
        flxColorFloor = System.Windows.Media.Colors.FloralWhite
        flxColorGate = System.Windows.Media.Colors.SkyBlue
        flxColorWall = System.Windows.Media.Colors.Silver
        flxColorWindow = System.Windows.Media.Colors.Beige
        flxColorStairs = System.Windows.Media.Colors.Silver
        flxColorDoor = System.Windows.Media.Colors.White

        ' Creates a new empty collection rather than emptying the current one. Any other holder of
        ' the old collection keeps its items.
        flxShapes = New TBASFloorplanItemCollObsType
    End Sub

    ''' <summary>
    ''' Assigns no fields itself; the defaults listed in Clear take effect only when Clear runs.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Builds an independent copy. Value-type settings are copied through the setters, and shapes
    ''' are rebuilt one by one so that editing the clone's shape list does not touch the source.
    ''' </summary>
    Public Function DeepClone() As TBASFloorplanLevelType
        ' VB uses the function name as the return variable, so the object built here is what the
        ' caller receives.
        DeepClone = New TBASFloorplanLevelType

        ' Copying goes through the public setters, so the new object raises a notification per
        ' property as it is filled.
        DeepClone.flxLevelId = flxLevelId
        DeepClone.flxLevelName = flxLevelName
        DeepClone.flxColorDoor = flxColorDoor
        DeepClone.flxColorFloor = flxColorFloor
        DeepClone.flxColorGate = flxColorGate
        DeepClone.flxColorStairs = flxColorStairs
        DeepClone.flxColorWall = flxColorWall
        DeepClone.flxColorWindow = flxColorWindow
        DeepClone.flxHeightDoor = flxHeightDoor
        DeepClone.flxHeightLevel = flxHeightLevel
        DeepClone.flxHeightWall = flxHeightWall
        ' The fresh collection is assigned before the loop so that each cloned item has a target
        ' to be added to.
        DeepClone.flxShapes = New TBASFloorplanItemCollObsType

        ' flxShapes must not be Nothing here, because For Each over Nothing throws. The source
        ' order is kept, and each entry is copied by the item type's own DeepClone.
        For Each lcItem In flxShapes
            DeepClone.flxShapes.Add(lcItem.DeepClone)
        Next
    End Function
#End Region
End Class
#End Region

#Region "TBASFloorplanDefaultType.vb"
''' <summary>
''' Holds the same six colors and three heights as a level, without id, name or shapes. It serves as
''' a stand-alone set of floorplan display defaults.
''' </summary>
<Serializable()>
Public Class TBASFloorplanDefaultType
    Inherits WellaVan.GLBTypeBase
    ''' <summary>
    ''' Color fields are structures, so each is copied on get and set.
    ''' </summary>
    Private pvflxColorWall As System.Windows.Media.Color
    Private pvflxColorWindow As System.Windows.Media.Color
    Private pvflxColorGate As System.Windows.Media.Color
    Private pvflxColorFloor As System.Windows.Media.Color
    Private pvflxColorStairs As System.Windows.Media.Color
    Private pvflxColorDoor As System.Windows.Media.Color
    <System.Xml.Serialization.XmlElement("flxColorWall")>
    Public Property flxColorWall As System.Windows.Media.Color
        Get
            Return pvflxColorWall
        End Get
        Set(value As System.Windows.Media.Color)
            pvflxColorWall = value
            NotifyPropertyChanged("flxColorWall")
        End Set
    End Property
    <System.Xml.Serialization.XmlElement("flxColorWindow")>
    Public Property flxColorWindow As System.Windows.Media.Color
        Get
            Return pvflxColorWindow
        End Get
        Set(value As System.Windows.Media.Color)
            pvflxColorWindow = value
            NotifyPropertyChanged("flxColorWindow")
        End Set
    End Property
    <System.Xml.Serialization.XmlElement("flxColorGate")>
    Public Property flxColorGate As System.Windows.Media.Color
        Get
            Return pvflxColorGate
        End Get
        Set(value As System.Windows.Media.Color)
            pvflxColorGate = value
            NotifyPropertyChanged("flxColorGate")
        End Set
    End Property
    <System.Xml.Serialization.XmlElement("flxColorFloor")>
    Public Property flxColorFloor As System.Windows.Media.Color
        Get
            Return pvflxColorFloor
        End Get
        Set(value As System.Windows.Media.Color)
            pvflxColorFloor = value
            NotifyPropertyChanged("flxColorFloor")
        End Set
    End Property
    <System.Xml.Serialization.XmlElement("flxColorStairs")>
    Public Property flxColorStairs As System.Windows.Media.Color
        Get
            Return pvflxColorStairs
        End Get
        Set(value As System.Windows.Media.Color)
            pvflxColorStairs = value
            NotifyPropertyChanged("flxColorStairs")
        End Set
    End Property
    <System.Xml.Serialization.XmlElement("flxColorDoor")>
    Public Property flxColorDoor As System.Windows.Media.Color
        Get
            Return pvflxColorDoor
        End Get
        Set(value As System.Windows.Media.Color)
            pvflxColorDoor = value
            NotifyPropertyChanged("flxColorDoor")
        End Set
    End Property

    ''' <summary>
    ''' Height fields declared between the properties. Like the level's, they have no range check.
    ''' </summary>
    Private pvflxHeightWall As Decimal
    Private pvflxHeightDoor As Decimal
    Private pvflxHeightLevel As Decimal
    <System.Xml.Serialization.XmlElement("flxHeightWall")>
    Public Property flxHeightWall As Decimal
        Get
            Return pvflxHeightWall
        End Get
        Set(value As Decimal)
            pvflxHeightWall = value
            NotifyPropertyChanged("flxHeightWall")
        End Set
    End Property
    <System.Xml.Serialization.XmlElement("flxHeightDoor")>
    Public Property flxHeightDoor As Decimal
        Get
            Return pvflxHeightDoor
        End Get
        Set(value As Decimal)
            pvflxHeightDoor = value
            NotifyPropertyChanged("flxHeightDoor")
        End Set
    End Property
    <System.Xml.Serialization.XmlElement("flxHeightLevel")>
    Public Property flxHeightLevel As Decimal
        Get
            Return pvflxHeightLevel
        End Get
        Set(value As Decimal)
            pvflxHeightLevel = value
            NotifyPropertyChanged("flxHeightLevel")
        End Set
    End Property

    ''' <summary>
    ''' Sets nothing itself; the values come from Clear or the setters.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Writes the same nine values as TBASFloorplanLevelType.Clear, e.g. wall 4000 and floor
    ''' FloralWhite. No id, name or shape collection is involved.
    ''' </summary>
    Public Overrides Sub Clear()
        flxHeightDoor = 2000
        flxHeightLevel = 5000
        flxHeightWall = 4000
        flxColorFloor = System.Windows.Media.Colors.FloralWhite
        flxColorGate = System.Windows.Media.Colors.SkyBlue
        flxColorWall = System.Windows.Media.Colors.Silver
        flxColorWindow = System.Windows.Media.Colors.Beige
        flxColorStairs = System.Windows.Media.Colors.Silver
        flxColorDoor = System.Windows.Media.Colors.White

    End Sub

    ''' <summary>
    ''' Copies all nine settings into a new object. Since Color and Decimal are value types, the
    ''' copy and the source share nothing.
    ''' </summary>
    Public Function DeepClone() As TBASFloorplanDefaultType
        DeepClone = New TBASFloorplanDefaultType

        DeepClone.flxColorDoor = flxColorDoor
        DeepClone.flxColorFloor = flxColorFloor
        DeepClone.flxColorGate = flxColorGate
        DeepClone.flxColorStairs = flxColorStairs
        DeepClone.flxColorWall = flxColorWall
        DeepClone.flxColorWindow = flxColorWindow
        DeepClone.flxHeightDoor = flxHeightDoor
        DeepClone.flxHeightLevel = flxHeightLevel
        DeepClone.flxHeightWall = flxHeightWall
    End Function
End Class
#End Region

#Region "TBASFloorplanShapesCollType.vb"
''' <summary>
''' Plain collection of named diagram shapes. Lookups scan it in insertion order and stop at the
''' first entry whose flxName equals the given name.
''' </summary>
<Serializable()>
Public Class TBASFloorplanShapesCollType
    Inherits System.Collections.ObjectModel.Collection(Of TBASFloorplanShapesType)

    ''' <summary>
    ''' Returns True as soon as one entry matches and False for an empty collection or no match.
    ''' With VB string =, Nothing and an empty string compare equal, so a Nothing name matches an
    ''' entry whose flxName is empty or Nothing.
    ''' </summary>
    Public Function HasTWMSFloorplanShapesName(pName As String) As Boolean
        HasTWMSFloorplanShapesName = False

        ' These locals stay inside the function: the catch block fills them, but neither the
        ' return code nor the exception reaches the caller.
        Dim lcReturnCode As New WellaVan.GLBReturnCode
        Dim lcMethod As String = "?.?"
        Dim lcException As New WellaVan.GLBExceptionBase()
        Try
            lcMethod = "1.0"
            For Each lcItem In Me
                ' Uses VB = on strings, so case sensitivity follows the project's Option Compare
                ' setting.
                If lcItem.flxName = pName Then
                    lcMethod = "1.1"
                    HasTWMSFloorplanShapesName = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            ' Exceptions are swallowed here. The function then returns the value already assigned,
            ' which is False unless a match was found first, so a failure looks the same as not
            ' found.
            lcException = New WellaVan.GLBExceptionBase(ex)
            lcReturnCode.ReturnCode = -1
        End Try
    End Function
    ''' <summary>
    ''' Returns the RadDiagramShape of the first entry with the given name, or Nothing when none
    ''' matches. It also returns Nothing when the matching entry holds no shape, for example after
    ''' that entry's Clear.
    ''' </summary>
    Public Function GetShapeForName(pName As String) As Telerik.Windows.Controls.RadDiagramShape
        GetShapeForName = Nothing
        Dim lcReturnCode As New WellaVan.GLBReturnCode
        Dim lcMethod As String = "?.?"
        Dim lcException As New WellaVan.GLBExceptionBase()
        Try
            lcMethod = "1.0"
            For Each lcItem In Me
                If lcItem.flxName = pName Then
                    lcMethod = "1.1"
                    ' Later entries with the same name are never reached, so a duplicate name
                    ' resolves to the earliest one.
                    GetShapeForName = lcItem.flxShape
                    Exit For
                End If
            Next
        Catch ex As Exception
            ' On an exception the result stays Nothing unless a shape was already assigned.
            lcException = New WellaVan.GLBExceptionBase(ex)
            lcReturnCode.ReturnCode = -1
        End Try
    End Function
End Class
#End Region

#Region "TBASFloorplanShapesCollObsType.vb"
''' <summary>
''' Observable variant with the same two lookups. Add and Remove raise CollectionChanged, while the
''' lookups only read the list.
''' </summary>
<Serializable()>
Public Class TBASFloorplanShapesCollObsType
    Inherits System.Collections.ObjectModel.ObservableCollection(Of TBASFloorplanShapesType)

    ''' <summary>
    ''' Same scan as the plain collection: first match wins, and an empty list or no match gives
    ''' False.
    ''' </summary>
    Public Function HasTWMSFloorplanShapesName(pName As String) As Boolean
        HasTWMSFloorplanShapesName = False

        Dim lcReturnCode As New WellaVan.GLBReturnCode
        Dim lcMethod As String = "?.?"
        Dim lcException As New WellaVan.GLBExceptionBase()
        Try
            lcMethod = "1.0"
            ' If the collection is changed during the scan, the enumerator throws
            ' InvalidOperationException. The catch below swallows it and the result stays False.
            For Each lcItem In Me
                If lcItem.flxName = pName Then
                    lcMethod = "1.1"
                    HasTWMSFloorplanShapesName = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            lcException = New WellaVan.GLBExceptionBase(ex)
            lcReturnCode.ReturnCode = -1
        End Try
    End Function
    ''' <summary>
    ''' Returns the first matching entry's flxShape, or Nothing when there is no match, no shape or
    ''' an error.
    ''' </summary>
    Public Function GetShapeForName(pName As String) As Telerik.Windows.Controls.RadDiagramShape
        GetShapeForName = Nothing
        Dim lcReturnCode As New WellaVan.GLBReturnCode
        Dim lcMethod As String = "?.?"
        Dim lcException As New WellaVan.GLBExceptionBase()
        Try
            lcMethod = "1.0"
            For Each lcItem In Me
                If lcItem.flxName = pName Then
                    lcMethod = "1.1"
                    GetShapeForName = lcItem.flxShape
                    Exit For
                End If
            Next
        Catch ex As Exception
            lcException = New WellaVan.GLBExceptionBase(ex)
            lcReturnCode.ReturnCode = -1
        End Try
    End Function
End Class
#End Region

#Region "TBASFloorplanShapesType.vb"

''' <summary>
''' Pairs a name with a live RadDiagramShape and a selectable flag. The collections above search
''' only flxName.
''' </summary>
Public Class TBASFloorplanShapesType
    Inherits WellaVan.GLBTypeBase
    Private pvflxName As String
    ''' <summary>
    ''' Holds the shape by reference, so this entry and the diagram work on the same shape object.
    ''' </summary>
    Private pvflxShape As Telerik.Windows.Controls.RadDiagramShape
    ''' <summary>
    ''' Reset to False by Clear; nothing in this class reads it.
    ''' </summary>
    Private pvflxCanSelect As Boolean

    Public Property flxName As String
        Get
            Return pvflxName
        End Get
        Set(value As String)
            pvflxName = value
            NotifyPropertyChanged("flxName")
        End Set
    End Property
    Public Property flxShape As Telerik.Windows.Controls.RadDiagramShape
        Get
            Return pvflxShape
        End Get
        Set(value As Telerik.Windows.Controls.RadDiagramShape)
            pvflxShape = value
            NotifyPropertyChanged("flxShape")
        End Set
    End Property
    Public Property flxCanSelect As Boolean
        Get
            Return pvflxCanSelect
        End Get
        Set(value As Boolean)
            pvflxCanSelect = value
            NotifyPropertyChanged("flxCanSelect")
        End Set
    End Property
    ''' <summary>
    ''' After Clear the entry has an empty name and no shape. A lookup for an empty name can
    ''' therefore find it and return Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
        flxName = String.Empty
        flxShape = Nothing
        flxCanSelect = False
    End Sub
    Public Sub New()
    End Sub

End Class
#End Region

#Region "TBASFloorplanItemType.vb"
''' <summary>
''' Plain collection of floorplan items; the item type supplies the DeepClone used when a level is
''' cloned.
''' </summary>
<Serializable()>
Public Class TBASFloorplanItemCollType
    Inherits System.Collections.ObjectModel.Collection(Of TBASFloorplanItemType)

End Class
''' <summary>
''' Observable list used as the type of a level's flxShapes. Clear and DeepClone each create a new
''' instance of it.
''' </summary>
<Serializable()>
Public Class TBASFloorplanItemCollObsType
    Inherits System.Collections.ObjectModel.ObservableCollection(Of TBASFloorplanItemType)

End Class

#End Region

End Namespace
