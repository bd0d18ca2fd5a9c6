' Holds one material record as five fields, each exposed through a property whose setter stores
' the value and then calls the inherited NotifyPropertyChanged with that property's own name.
' Clear resets every field through those same setters, so one reset produces five notifications.
' TBASMaterCollBase is an ordered collection of EXT.TBASMaterExt items and adds nothing beyond its
' constructor.
Namespace BASE
    Public Class TBASMaterBase
        Inherits WellaVan.GLBTypeBase


#Region "Property Fields Attributes"

    ''' <summary>
    ''' Int64 key of the record; it is 0 both on a new instance and after Clear.
    ''' </summary>
    Private pvMaterialId As Int64

    Private pvMaterialCd As String

    ''' <summary>
    ''' Colour and transparency are free text, so nothing here checks their format or range.
    ''' </summary>
    Private pvColor As String

    Private pvTransparency As String

    Private pvDummy200 As String

#End Region

#Region "Public Property"

    ''' <summary>
    ''' fldMaterialId attribute
    ''' </summary>
    Public Property fldMaterialId() As Int64
        Get
            Return Me.pvMaterialId
        End Get
        Set(value As Int64)
            Me.pvMaterialId = value
            ' The notification comes after the assignment, so a handler that reads fldMaterialId
            ' already sees the new value.
            Me.NotifyPropertyChanged("fldMaterialId")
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
    ''' fldColor attribute
    ''' </summary>
    Public Property fldColor() As String
        Get
            Return Me.pvColor
        End Get
        Set(value As String)
            Me.pvColor = value
            Me.NotifyPropertyChanged("fldColor")
        End Set
    End Property


    ''' <summary>
    ''' fldTransparency attribute
    ''' </summary>
    Public Property fldTransparency() As String
        Get
            Return Me.pvTransparency
        End Get
        Set(value As String)
            Me.pvTransparency = value
            Me.NotifyPropertyChanged("fldTransparency")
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

            ' A new instance holds Nothing in its String fields, while Clear writes String.Empty,
            ' so a cleared object and a fresh one differ for code that tests for Nothing.
            Me.fldMaterialId = 0
            Me.fldMaterialCd = String.Empty
            Me.fldColor = String.Empty
            Me.fldTransparency = String.Empty
            Me.fldDummy200 = String.Empty

        End Sub


    End Class


    Public Class TBASMaterCollBase
        Inherits System.Collections.ObjectModel.Collection(Of EXT.TBASMaterExt)


        Public Sub New()
            MyBase.New()

        End Sub

    End Class

End Namespace
