' Extends TRELCONTYBase with an overridable Translation text property. Its setter raises a change
' notification on every assignment, even if the value is unchanged.
Imports LyLTR_TYPES.LTR
Imports EvraRio.BASE
Namespace EXT
Public Class TRELContyExt
    Inherits TRELCONTYBase

    Public Overridable Property Translation As String
        Get
            Return pvTranslation
        End Get
        Set(value As String)
            pvTranslation = value
            NotifyPropertyChanged("Translation")
        End Set
    End Property
    Dim pvTranslation As String

End Class
End Namespace
