' Adds a LastUsername value to the purchase-header record, kept outside the base fields and
' emptied by Clear; the two collection classes only inherit their base behaviour.
Imports LyGlobal
Imports BrinoDex.BASE


Namespace EXT

        <Serializable()> _
        Public Class TORDPURHDCollExt
            Inherits TORDPURHDCollBase
        End Class

        <Serializable()> _
        Public Class TORDPURHDCollObsExt
            Inherits TORDPURHDCollObsBase
        End Class

#Region "class TORDPURHDExtended"

        <Serializable()> _
        Public Class TORDPURHDExt
            Inherits TORDPURHDBase

            Private pvLastUsername As String
            ''' <summary>
            ''' Its setter raises a LastUsername change notification for bound views.
            ''' </summary>
            Public Property LastUsername As String
                Get
                    Return pvLastUsername
                End Get
                Set(value As String)
                    pvLastUsername = value
                    NotifyPropertyChanged("LastUsername")
                End Set
            End Property

            ''' <summary>
            ''' Base fields are reset first; then LastUsername becomes an empty string rather than
            ''' Nothing.
            ''' </summary>
            Public Overrides Sub Clear()
                MyBase.Clear()
                LastUsername = String.Empty
            End Sub
        End Class

#End Region

End Namespace
