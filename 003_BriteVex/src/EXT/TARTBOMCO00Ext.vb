' Extends the generated article BOM component record and its two collection types with state for
' the screen: a nested collection of detail rows, edit and delete permissions, and display text
' for the part name and dimension. Each setter stores its value and then raises a change
' notification through the base class, so bound views refresh. Clear resets the base fields first
' and then the added ones.
Imports System.ComponentModel
Namespace EXT
'''<summary>
''' TARTBomcoCollExt
''' </summary>
Public Class TARTBomcoCollExt
    Inherits BriteVex.BASE.TARTBOMCOCollBase
End Class
''' <summary>
''' Adds no members; BomcoDetails below is typed to this class.
''' </summary>
Public Class TARTBomcoCollObsExt
    Inherits BriteVex.BASE.TARTBOMCOCollObsBase
End Class
''' <summary>
''' TARTBomcoExt
''' ARTICLE BOM COMPONENT Description
''' </summary>
Public Class TARTBomcoExt
    Inherits BriteVex.BASE.TARTBOMCOBase

    Private pvBomcoDetails As TARTBomcoCollObsExt
    Public Property BomcoDetails As TARTBomcoCollObsExt
        Get
            Return Me.pvBomcoDetails
        End Get
        Set(ByVal value As TARTBomcoCollObsExt)
            Me.pvBomcoDetails = value
            MyBase.NotifyPropertyChanged("BomcoDetails")
        End Set
    End Property
    Private pvCanDelete As Boolean
    Public Property CanDelete As Boolean
        Get
            Return Me.pvCanDelete
        End Get
        Set(ByVal value As Boolean)
            Me.pvCanDelete = value
            MyBase.NotifyPropertyChanged("CanDelete")
        End Set
    End Property
    Private pvCanEdit As Boolean
    Public Property CanEdit As Boolean
        Get
            Return Me.pvCanEdit
        End Get
        Set(ByVal value As Boolean)
            Me.pvCanEdit = value
            MyBase.NotifyPropertyChanged("CanEdit")
            ' CanNotEdit has no field of its own and reads pvCanEdit inverted, so every change
            ' here also changes CanNotEdit and its binding must be told.
            MyBase.NotifyPropertyChanged("CanNotEdit")
        End Set
    End Property
    ''' <summary>
    ''' Inverse view of CanEdit backed by the same field: setting CanNotEdit to True stores False in
    ''' pvCanEdit, and both names are notified so either binding stays in step.
    ''' </summary>
    Public Property CanNotEdit As Boolean
        Get
            Return Not Me.pvCanEdit
        End Get
        Set(ByVal value As Boolean)
            Me.pvCanEdit = Not value
            MyBase.NotifyPropertyChanged("CanNotEdit")
            MyBase.NotifyPropertyChanged("CanEdit")
        End Set
    End Property
    Private pvPartDimension As String
    Public Property PartDimension As String
        Get
            Return Me.pvPartDimension
        End Get
        Set(ByVal value As String)
            Me.pvPartDimension = value
            MyBase.NotifyPropertyChanged("PartDimension")
        End Set
    End Property
    Private pvPartName As String
    Public Property PartName As String
        Get
            Return Me.pvPartName
        End Get
        Set(ByVal value As String)
            Me.pvPartName = value
            MyBase.NotifyPropertyChanged("PartName")
        End Set
    End Property
    ''' <summary>
    ''' Resets through the property setters, so each reset raises its notification; BomcoDetails is
    ''' left as it was.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        Me.CanDelete = False
        Me.CanEdit = False
        Me.PartDimension = String.Empty
        Me.PartName = String.Empty
    End Sub
End Class
End Namespace
