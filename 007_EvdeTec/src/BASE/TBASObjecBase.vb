' Holds one object record: its id and code, three dimensions, links to a geometry, a material and
' an animation, a fillable flag and a trailing text field. Each setter stores its value and then
' calls the inherited NotifyPropertyChanged with the property's name, so every assignment,
' including those made by Clear, produces one notification. Geometry and material are each held
' twice, as a code and as an Int64 id, and nothing in this class keeps the two in step.
' TBASObjecCollBase is an ordered collection of EXT.TBASObjecExt items and adds only a
' constructor.
Namespace BASE
    Public Class TBASObjecBase
        Inherits WellaVan.GLBTypeBase


#Region "Property Fields Attributes"

        ''' <summary>
        ''' Int64 key of this object record; 0 after construction and after Clear.
        ''' </summary>
        Private pvObjectId As Int64

        Private pvObjectCd As String

        ''' <summary>
        ''' The dimensions are stored as strings, so any text is accepted and a caller that needs
        ''' numbers must parse them itself.
        ''' </summary>
        Private pvDimX As String

        Private pvDimY As String

        Private pvDimZ As String

        Private pvGeometryCd As String

        ''' <summary>
        ''' Pairs with pvGeometryCd; setting one of them never updates the other.
        ''' </summary>
        Private pvGeometryId As Int64

        Private pvMaterialCd As String

        ''' <summary>
        ''' Pairs with pvMaterialCd; as with geometry, the code and the id are set independently.
        ''' </summary>
        Private pvMaterialId As Int64

        ''' <summary>
        ''' False both on a new instance and after Clear.
        ''' </summary>
        Private pvFillable As Boolean

        ''' <summary>
        ''' Only an id is kept for the animation, with no code beside it.
        ''' </summary>
        Private pvAnimationId As Int64

        Private pvDummy200 As String

#End Region

#Region "Public Property"

        ''' <summary>
        ''' fldObjectId attribute
        ''' </summary>
        Public Property fldObjectId() As Int64
            Get
                Return Me.pvObjectId
            End Get
            Set(value As Int64)
                Me.pvObjectId = value
                ' The value is stored before the notification, so a listener reading fldObjectId
                ' gets the new value.
                Me.NotifyPropertyChanged("fldObjectId")
            End Set
        End Property


        ''' <summary>
        ''' fldObjectCd attribute
        ''' </summary>
        Public Property fldObjectCd() As String
            Get
                Return Me.pvObjectCd
            End Get
            Set(value As String)
                Me.pvObjectCd = value
                Me.NotifyPropertyChanged("fldObjectCd")
            End Set
        End Property


        ''' <summary>
        ''' fldDimX attribute
        ''' </summary>
        Public Property fldDimX() As String
            Get
                Return Me.pvDimX
            End Get
            Set(value As String)
                Me.pvDimX = value
                ' Every setter in this class follows the same order: assign the field, then notify
                ' with the property's own name.
                Me.NotifyPropertyChanged("fldDimX")
            End Set
        End Property


        ''' <summary>
        ''' fldDimY attribute
        ''' </summary>
        Public Property fldDimY() As String
            Get
                Return Me.pvDimY
            End Get
            Set(value As String)
                Me.pvDimY = value
                Me.NotifyPropertyChanged("fldDimY")
            End Set
        End Property


        ''' <summary>
        ''' fldDimZ attribute
        ''' </summary>
        Public Property fldDimZ() As String
            Get
                Return Me.pvDimZ
            End Get
            Set(value As String)
                Me.pvDimZ = value
                Me.NotifyPropertyChanged("fldDimZ")
            End Set
        End Property


        ''' <summary>
        ''' fldGeometryCd attribute
        ''' </summary>
        Public Property fldGeometryCd() As String
            Get
                Return Me.pvGeometryCd
            End Get
            Set(value As String)
                Me.pvGeometryCd = value
                Me.NotifyPropertyChanged("fldGeometryCd")
            End Set
        End Property


        ''' <summary>
        ''' fldGeometryId attribute
        ''' </summary>
        Public Property fldGeometryId() As Int64
            Get
                Return Me.pvGeometryId
            End Get
            Set(value As Int64)
                Me.pvGeometryId = value
                Me.NotifyPropertyChanged("fldGeometryId")
            End Set
        End Property


        ''' <summary>
        ''' fldMaterialCd attribute
        ''' </summary>
        Public Property fldMaterialCd() As String
            Get
                Return Me.pvMaterialCd
            End Get
            Set(value As String)
                Me.pvMaterialCd = value
                Me.NotifyPropertyChanged("fldMaterialCd")
            End Set
        End Property


        ''' <summary>
        ''' fldMaterialId attribute
        ''' </summary>
        Public Property fldMaterialId() As Int64
            Get
                Return Me.pvMaterialId
            End Get
            Set(value As Int64)
                Me.pvMaterialId = value
                Me.NotifyPropertyChanged("fldMaterialId")
            End Set
        End Property


        ''' <summary>
        ''' fldFillable attribute
        ''' </summary>
        Public Property fldFillable() As Boolean
            Get
                Return Me.pvFillable
            End Get
            Set(value As Boolean)
                Me.pvFillable = value
                Me.NotifyPropertyChanged("fldFillable")
            End Set
        End Property


        ''' <summary>
        ''' fldAnimationId attribute
        ''' </summary>
        Public Property fldAnimationId() As Int64
            Get
                Return Me.pvAnimationId
            End Get
            Set(value As Int64)
                Me.pvAnimationId = value
                Me.NotifyPropertyChanged("fldAnimationId")
            End Set
        End Property


        ''' <summary>
        ''' fldDummy200 attribute
        ''' </summary>
        Public Property fldDummy200() As String
            Get
                Return Me.pvDummy200
            End Get
            Set(value As String)
                Me.pvDummy200 = value
                Me.NotifyPropertyChanged("fldDummy200")
            End Set
        End Property


#End Region

        Public Overrides Sub Clear()

            ' Runs in declaration order with one notification per property, twelve in all; ids
            ' become 0, text becomes String.Empty and the flag becomes False.
            Me.fldObjectId = 0
            Me.fldObjectCd = String.Empty
            Me.fldDimX = String.Empty
            Me.fldDimY = String.Empty
            Me.fldDimZ = String.Empty
            Me.fldGeometryCd = String.Empty
            Me.fldGeometryId = 0
            Me.fldMaterialCd = String.Empty
            Me.fldMaterialId = 0
            Me.fldFillable = False
            Me.fldAnimationId = 0
            Me.fldDummy200 = String.Empty

        End Sub


    End Class


    Public Class TBASObjecCollBase
        Inherits System.Collections.ObjectModel.Collection(Of EXT.TBASObjecExt)


        ''' <summary>
        ''' Starts empty; items are added through the inherited Collection methods.
        ''' </summary>
        Public Sub New()
            MyBase.New()

        End Sub

    End Class

End Namespace
