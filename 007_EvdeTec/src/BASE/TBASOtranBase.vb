' Holds one transformation record that ties a position and a rotation, each given as X, Y and Z
' text, to an object named by both an Int64 id and a code. Every setter stores its value and then
' calls the inherited NotifyPropertyChanged with its property name. Clear resets all ten fields
' through those setters, so listeners are told of each reset separately. TBASOtranCollBase is an
' ordered collection of EXT.TBASOtranExt items with only a constructor.
Namespace BASE
    Public Class TBASOtranBase
        Inherits WellaVan.GLBTypeBase


#Region "Property Fields Attributes"

        ''' <summary>
        ''' Key of the transformation itself, separate from pvObjectId, which names the object it
        ''' applies to.
        ''' </summary>
        Private pvTransformationId As Int64

        ''' <summary>
        ''' The object link is kept both as this id and as the code in pvObjectCd; the class does
        ''' not keep them consistent.
        ''' </summary>
        Private pvObjectId As Int64

        Private pvObjectCd As String

        ''' <summary>
        ''' Position and rotation parts are strings, so no numeric range or unit is enforced here.
        ''' </summary>
        Private pvPosX As String

        Private pvPosY As String

        Private pvPosZ As String

        Private pvRotX As String

        Private pvRotY As String

        Private pvRotZ As String

        Private pvDummy200 As String

#End Region

#Region "Public Property"

        ''' <summary>
        ''' fldTransformationId attribute
        ''' </summary>
        Public Property fldTransformationId() As Int64
            Get
                Return Me.pvTransformationId
            End Get
            Set(value As Int64)
                Me.pvTransformationId = value
                ' Assignment comes first, then the notification carrying the property name.
                Me.NotifyPropertyChanged("fldTransformationId")
            End Set
        End Property


        ''' <summary>
        ''' fldObjectId attribute
        ''' </summary>
        Public Property fldObjectId() As Int64
            Get
                Return Me.pvObjectId
            End Get
            Set(value As Int64)
                Me.pvObjectId = value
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
        ''' fldPosX attribute
        ''' </summary>
        Public Property fldPosX() As String
            Get
                Return Me.pvPosX
            End Get
            Set(value As String)
                Me.pvPosX = value
                Me.NotifyPropertyChanged("fldPosX")
            End Set
        End Property


        ''' <summary>
        ''' fldPosY attribute
        ''' </summary>
        Public Property fldPosY() As String
            Get
                Return Me.pvPosY
            End Get
            Set(value As String)
                Me.pvPosY = value
                Me.NotifyPropertyChanged("fldPosY")
            End Set
        End Property


        ''' <summary>
        ''' fldPosZ attribute
        ''' </summary>
        Public Property fldPosZ() As String
            Get
                Return Me.pvPosZ
            End Get
            Set(value As String)
                Me.pvPosZ = value
                Me.NotifyPropertyChanged("fldPosZ")
            End Set
        End Property


        ''' <summary>
        ''' fldRotX attribute
        ''' </summary>
        Public Property fldRotX() As String
            Get
                Return Me.pvRotX
            End Get
            Set(value As String)
                Me.pvRotX = value
                Me.NotifyPropertyChanged("fldRotX")
            End Set
        End Property


        ''' <summary>
        ''' fldRotY attribute
        ''' </summary>
        Public Property fldRotY() As String
            Get
                Return Me.pvRotY
            End Get
            Set(value As String)
                Me.pvRotY = value
                Me.NotifyPropertyChanged("fldRotY")
            End Set
        End Property


        ''' <summary>
        ''' fldRotZ attribute
        ''' </summary>
        Public Property fldRotZ() As String
            Get
                Return Me.pvRotZ
            End Get
            Set(value As String)
                Me.pvRotZ = value
                Me.NotifyPropertyChanged("fldRotZ")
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

            ' Ten resets in declaration order, each giving its own notification; ids go to 0 and
            ' every text field to String.Empty.
            Me.fldTransformationId = 0
            Me.fldObjectId = 0
            Me.fldObjectCd = String.Empty
            Me.fldPosX = String.Empty
            Me.fldPosY = String.Empty
            Me.fldPosZ = String.Empty
            Me.fldRotX = String.Empty
            Me.fldRotY = String.Empty
            Me.fldRotZ = String.Empty
            Me.fldDummy200 = String.Empty

        End Sub


    End Class


    Public Class TBASOtranCollBase
        Inherits System.Collections.ObjectModel.Collection(Of EXT.TBASOtranExt)


        ''' <summary>
        ''' Starts empty; items come in through the inherited Collection methods.
        ''' </summary>
        Public Sub New()
            MyBase.New()

        End Sub

    End Class

End Namespace
