' Extends TRELCONTABase with two properties that raise a change notification on every assignment:
' a linked TRELContyExt object and a free-text type description. Assigning a non-null TRELConty
' also copies its fldId into fldTbl_CONTY_ID0, so the key field follows the linked object.
Imports LySTD_TYPES.STD
Imports EvraRio.BASE

Namespace EXT
Public Class TRELContaExt
    Inherits TRELCONTABase
    Public Property TRELConty As TRELContyExt
        Get
            Return pvTRELConty
        End Get
        Set(value As TRELContyExt)
            pvTRELConty = value
            ' When the value is Nothing, the object reference is cleared but fldTbl_CONTY_ID0
            ' keeps its previous value.
            If value IsNot Nothing Then fldTbl_CONTY_ID0 = value.fldId
            NotifyPropertyChanged("TRELConty")
        End Set
    End Property

    Public Property TypeDescription As String
        Get
            Return pvTypeDescription
        End Get
        Set(value As String)
            pvTypeDescription = value
            NotifyPropertyChanged("TypeDescription")
        End Set
    End Property

    Dim pvTypeDescription As String
    Dim pvTRELConty As TRELContyExt
End Class
End Namespace
