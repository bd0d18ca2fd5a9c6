' Describes a group with a brand, a top relation given by id, code, table and name, and a member
' list of BrinoDex.EXT.TORDSUPGRCollObsExt, together with plain and observable collection classes
' of the group type. Each setter stores into a private auto-implemented property and then raises a
' notification. AmountOfMembers reads the member list's Count, so GroupMembers must have been
' assigned, as Clear does, before that count is read.
Namespace TYPES
    Public Class TORDSUPGRCollType
        Inherits System.Collections.ObjectModel.Collection(Of TORDSUPGRType)
    End Class
    Public Class TORDSUPGRCollObsType
        Inherits System.Collections.ObjectModel.ObservableCollection(Of TORDSUPGRType)
    End Class
    Public Class TORDSUPGRType
        Inherits WellaVan.GLBTypeBase

        Public Property Brand As String
            Get
                Return pvBrand
            End Get
            Set(value As String)
                pvBrand = value
                NotifyPropertyChanged("Brand")
            End Set
        End Property
        Public Property TopRelationId As Long
            Get
                Return pvTopRelationId
            End Get
            Set(value As Long)
                pvTopRelationId = value
                NotifyPropertyChanged("TopRelationId")
            End Set
        End Property
        Public Property TopRelationCd As String
            Get
                Return pvTopRelationCd
            End Get
            Set(value As String)
                pvTopRelationCd = value
                NotifyPropertyChanged("TopRelationCd")
            End Set
        End Property
        Public Property TopRelationTable As String
            Get
                Return pvTopRelationTable
            End Get
            Set(value As String)
                pvTopRelationTable = value
                NotifyPropertyChanged("TopRelationTable")
            End Set
        End Property
        Public Property TopRelationName As String
            Get
                Return pvTopRelationName
            End Get
            Set(value As String)
                pvTopRelationName = value
                NotifyPropertyChanged("TopRelationName")
            End Set
        End Property

        Public Property GroupMembers As BrinoDex.EXT.TORDSUPGRCollObsExt
            Get
                Return pvGroupMembers
            End Get
            Set(value As BrinoDex.EXT.TORDSUPGRCollObsExt)
                pvGroupMembers = value
                NotifyPropertyChanged("GroupMembers")
            End Set
        End Property

        ''' <summary>
        ''' Count is an Integer widened to Decimal, so three members give 3D. If GroupMembers is
        ''' Nothing, this throws a NullReferenceException. No notification is raised for
        ''' AmountOfMembers when members change or when GroupMembers is replaced, so bindings to it
        ''' do not refresh on their own.
        ''' </summary>
        Public ReadOnly Property AmountOfMembers As Decimal
            Get
                Return GroupMembers.Count
            End Get
        End Property


        ''' <summary>
        ''' Backing storage here uses private auto-implemented properties instead of fields. Being
        ''' private, they are ignored by XmlSerializer.
        ''' </summary>
        Private Property pvBrand As String
        Private Property pvTopRelationId As Long
        Private Property pvTopRelationCd As String
        Private Property pvTopRelationTable As String
        Private Property pvTopRelationName As String
        Private Property pvGroupMembers As BrinoDex.EXT.TORDSUPGRCollObsExt

        Public Overrides Sub Clear()
            ' The member list is created first, so after Clear AmountOfMembers returns 0 instead
            ' of throwing. Replacing the instance leaves handlers attached to the old list, so
            ' they must be re-attached to the new one.
            GroupMembers = New BrinoDex.EXT.TORDSUPGRCollObsExt
            TopRelationCd = String.Empty
            TopRelationId = 0
            TopRelationName = String.Empty
            TopRelationTable = String.Empty
            Brand = String.Empty
        End Sub
    End Class
End Namespace
