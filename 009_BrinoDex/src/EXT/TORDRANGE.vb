' Extends the TORDRANGE record with a Type string held in a private field, while both collection
' classes inherit all of their behaviour unchanged.
Imports LyGlobal
Imports BrinoDex.BASE


Namespace EXT

        <Serializable()> _
        Public Class TORDRANGECollExt
            Inherits TORDRANGECollBase
        End Class

        <Serializable()> _
        Public Class TORDRANGECollObsExt
            Inherits TORDRANGECollObsBase
        End Class

#Region "class TORDRANGEExtended"

        <Serializable()> _
        Public Class TORDRANGEExt
            Inherits TORDRANGEBase

            Private pvType As String

            ''' <summary>
            ''' Its setter raises a notification named Type. This class has no Clear override, so
            ''' clearing the record leaves this value as it was.
            ''' </summary>
            Public Property Type() As String
                Get
                    Return pvType
                End Get
                Set(ByVal value As String)
                    pvType = value
                    NotifyPropertyChanged("Type")
                End Set
            End Property
        End Class

#End Region

End Namespace
