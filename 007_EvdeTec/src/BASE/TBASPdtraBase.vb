' Holds one entry made of a group, a code, a description and a trailing text field, with a
' notifying setter on every property and a Clear that empties all four strings through those
' setters. ShallowClone copies the instance field by field through MemberwiseClone.
' TBASPdtraCollBase is an ordered collection of EXT.TBASPdtraExt items.
Namespace BASE
    Public Class TBASPdtraBase
        Inherits WellaVan.GLBTypeBase


#Region "Property Fields Attributes"

        Private pvGroup As String

        Private pvCode As String

        Private pvDescription As String

        Private pvDummy_20 As String

#End Region

#Region "Public Property"

        ''' <summary>
        ''' fldGroup attribute
        ''' </summary>
        Public Property fldGroup() As String
            Get
                Return Me.pvGroup
            End Get
            Set(value As String)
                Me.pvGroup = value
                Me.NotifyPropertyChanged("fldGroup")
            End Set
        End Property


        ''' <summary>
        ''' fldCode attribute
        ''' </summary>
        Public Property fldCode() As String
            Get
                Return Me.pvCode
            End Get
            Set(value As String)
                Me.pvCode = value
                Me.NotifyPropertyChanged("fldCode")
            End Set
        End Property


        ''' <summary>
        ''' fldDescription attribute
        ''' </summary>
        Public Property fldDescription() As String
            Get
                Return Me.pvDescription
            End Get
            Set(value As String)
                Me.pvDescription = value
                Me.NotifyPropertyChanged("fldDescription")
            End Set
        End Property


        ''' <summary>
        ''' fldDummy_20 attribute
        ''' </summary>
        Public Property fldDummy_20() As String
            Get
                Return Me.pvDummy_20
            End Get
            Set(value As String)
                Me.pvDummy_20 = value
                Me.NotifyPropertyChanged("fldDummy_20")
            End Set
        End Property


#End Region

        Public Overrides Sub Clear()

            ' Each reset goes through the setter, so Clear produces four notifications.
            Me.fldGroup = String.Empty
            Me.fldCode = String.Empty
            Me.fldDescription = String.Empty
            Me.fldDummy_20 = String.Empty

        End Sub

        ''' <summary>
        ''' MemberwiseClone returns Object, and the implicit conversion to EXT.TBASPdtraExt succeeds
        ''' only when this instance is a TBASPdtraExt or derives from it; on a plain TBASPdtraBase
        ''' it throws InvalidCastException. Strings are immutable, so assigning a new value on the
        ''' copy leaves the original unchanged.
        ''' </summary>
        Public Overridable Overloads Function ShallowClone() As EXT.TBASPdtraExt
            Return Me.MemberwiseClone()
        End Function

    End Class


    Public Class TBASPdtraCollBase
        Inherits System.Collections.ObjectModel.Collection(Of EXT.TBASPdtraExt)


        Public Sub New()
            MyBase.New()

        End Sub

    End Class

End Namespace
