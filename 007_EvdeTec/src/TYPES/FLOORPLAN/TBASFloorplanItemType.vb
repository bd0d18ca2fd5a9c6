' Holds one floor-plan shape as XML-serializable values: a type name, a whole-number position,
' width, depth, rotation angle and an identifying GUID. Every setter raises a change notice
' through the inherited NotifyPropertyChanged. ConvertRaddiagramToFloorplanItem fills the values
' from a Telerik diagram shape, DeepClone copies them into a new instance, and Clear resets them.
' The GUID reaches XML only through its string form, flxIdentification.
Imports System.Xml.Serialization
Imports WellaVan
Imports Telerik.Windows.Controls
Imports Telerik.Windows.Controls.Diagrams


Namespace TYPES.FLOORPLAN
<Serializable>
Public Class TBASFloorplanItemType
    Inherits GLBTypeBase


    Private pvflxShapeType As String
    <XmlElement("flxShapeType")>
    Public Property flxShapeType As String
        Get
            Return pvflxShapeType
        End Get

        Set(value As String)

            pvflxShapeType = value
            NotifyPropertyChanged("flxShapeType")

        End Set
    End Property

    Private pvflxPositionX As Integer
    <XmlElement("flxPositionX")>
    Public Property flxPositionX As Integer
        Get
            Return pvflxPositionX
        End Get

        Set(value As Integer)

            pvflxPositionX = value
            NotifyPropertyChanged("flxPositionX")

        End Set
    End Property

    Private pvflxPositionY As Integer
    <XmlElement("flxPositionY")>
    Public Property flxPositionY As Integer
        Get
            Return pvflxPositionY
        End Get

        Set(value As Integer)

            pvflxPositionY = value
            NotifyPropertyChanged("flxPositionY")

        End Set
    End Property

    Private pvflxWidth As Double
    <XmlElement("flxWidth")>
    Public Property flxWidth As Double
        Get
            Return pvflxWidth
        End Get

        Set(value As Double)

            pvflxWidth = value
            NotifyPropertyChanged("flxWidth")

        End Set
    End Property
    ''' <summary>
    ''' Backs flxDepth. The conversion below fills it from the diagram shape's Height, and its XML
    ''' element is named flxDepth.
    ''' </summary>
    Private pvflxHeight As Double
    <XmlElement("flxDepth")>
    Public Property flxDepth As Double
        Get
            Return pvflxHeight
        End Get

        Set(value As Double)

            pvflxHeight = value
            NotifyPropertyChanged("flxDepth")

        End Set
    End Property

    Private pvflxRotationAngle As Double
    <XmlElement("flxRotationAngle")>
    Public Property flxRotationAngle As Double
        Get
            Return pvflxRotationAngle
        End Get

        Set(value As Double)

            pvflxRotationAngle = value
            NotifyPropertyChanged("flxRotationAngle")

        End Set
    End Property

    ''' <summary>
    ''' Kept out of XML. The GUID is written as text under the element flxIdentificationGuid through
    ''' flxIdentification below.
    ''' </summary>
    Private pvflxIdentificationGuid As Guid
    <XmlIgnore>
    Public Property flxIdentificationGuid As Guid
        Get
            Return pvflxIdentificationGuid
        End Get

        Set(value As Guid)

            pvflxIdentificationGuid = value
            NotifyPropertyChanged("flxIdentificationGuid")
            ' This notice is raised as well because flxIdentification is computed from this value,
            ' so bindings to the text form also refresh.
            NotifyPropertyChanged("flxIdentification")

        End Set
    End Property

    ''' <summary>
    ''' The getter writes the braced form from ToString("B"). The setter parses with New Guid, which
    ''' throws on Nothing and on text that is not a GUID, so a malformed element makes
    ''' deserialization throw.
    ''' </summary>
    <XmlElement("flxIdentificationGuid")>
    Public Property flxIdentification As String
        Get
            Return flxIdentificationGuid.ToString("B")
        End Get

        Set(value As String)

            flxIdentificationGuid = New Guid(value)

        End Set
    End Property


    ''' <summary>
    ''' Resets to empty text, zero sizes and Guid.Empty. The constructor does not call it, so a new
    ''' instance starts with flxShapeType set to Nothing.
    ''' </summary>
    Public Overrides Sub Clear()

        flxShapeType = String.Empty
        flxPositionX = 0
        flxPositionY = 0
        flxWidth = 0R
        flxDepth = 0R
        flxRotationAngle = 0R
        flxIdentificationGuid = Guid.Empty

    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Copies geometry from the shape. On any exception the error goes to pException and ReturnCode
    ''' becomes -1, while values assigned before the failure stay set.
    ''' </summary>
    Public Function ConvertRaddiagramToFloorplanItem(pRadDiagramShape As RadDiagramShape, ByRef pException As GLBExceptionBase) As GLBReturnCode

        ConvertRaddiagramToFloorplanItem = New GLBReturnCode
        Dim PROC_STEP As String = "?.?"

        Try

            PROC_STEP = "1.2"

            flxDepth = pRadDiagramShape.Height

            ' Position components are Double and are narrowed to Integer by rounding halves to
            ' even. For example, 12.5 gives 12 and 13.5 gives 14. A value outside Integer range
            ' throws into the Catch.
            flxPositionX = pRadDiagramShape.Position.X
            flxPositionY = pRadDiagramShape.Position.Y
            flxRotationAngle = pRadDiagramShape.RotationAngle
            ' The shape's Name is stored as the shape type.
            flxShapeType = pRadDiagramShape.Name

            flxWidth = pRadDiagramShape.Width


            ' A Tag that is Nothing or cannot be parsed as a GUID leaves flxIdentificationGuid at
            ' its previous value rather than clearing it.
            Dim lNewGuid As Guid
            If pRadDiagramShape.Tag IsNot Nothing Then
                If Guid.TryParse(pRadDiagramShape.Tag.ToString(), lNewGuid) Then
                    flxIdentificationGuid = lNewGuid
                End If
            End If


        Catch ex As Exception
            pException = New GLBExceptionBase(ex)
            ConvertRaddiagramToFloorplanItem.ReturnCode = -1
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Copies all seven values into a new instance. Every field is a string or a value type, so the
    ''' copy shares no mutable state with the original.
    ''' </summary>
    Function DeepClone() As TBASFloorplanItemType

        DeepClone = New TBASFloorplanItemType
        DeepClone.flxDepth = flxDepth

        DeepClone.flxPositionX = flxPositionX
        DeepClone.flxPositionY = flxPositionY
        DeepClone.flxRotationAngle = flxRotationAngle
        DeepClone.flxShapeType = flxShapeType
        DeepClone.flxWidth = flxWidth
        DeepClone.flxIdentificationGuid = flxIdentificationGuid

    End Function

End Class
End Namespace
