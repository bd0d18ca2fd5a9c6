' Gives the TORDPURLG record a RelationName display value held outside the base fields; its two
' collection classes add nothing to their bases.
Imports LyGlobal
Imports BrinoDex.BASE

Namespace EXT

    <Serializable()> _
    Public Class TORDPURLGCollExt
        Inherits TORDPURLGCollBase
    End Class

    <Serializable()> _
    Public Class TORDPURLGCollObsExt
        Inherits TORDPURLGCollObsBase
    End Class

    <Serializable()> _
    Public Class TORDPURLGExt
        Inherits TORDPURLGBase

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
