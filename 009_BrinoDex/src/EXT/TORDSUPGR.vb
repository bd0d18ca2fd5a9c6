' Gives the TORDSUPGR record a RelationName display value held outside the base fields, while its
' two collection classes add nothing to their bases.
Imports LyGlobal
Imports BrinoDex.BASE


Namespace EXT

    <Serializable()> _
    Public Class TORDSUPGRCollExt
        Inherits TORDSUPGRCollBase
    End Class

    <Serializable()> _
    Public Class TORDSUPGRCollObsExt
        Inherits TORDSUPGRCollObsBase
    End Class

    <Serializable()> _
    Public Class TORDSUPGRExt
        Inherits TORDSUPGRBase

        Private pvRelationName As String

        ''' <summary>
        ''' Each assignment raises a RelationName change notification.
        ''' </summary>
        Public Property RelationName() As String
            Get
                Return pvRelationName
            End Get
            Set(ByVal value As String)
                pvRelationName = value
                NotifyPropertyChanged("RelationName")
            End Set
        End Property

        ''' <summary>
        ''' Base fields are reset first; then RelationName becomes an empty string rather than
        ''' Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            MyBase.Clear()
            RelationName = String.Empty
        End Sub

    End Class

End Namespace
