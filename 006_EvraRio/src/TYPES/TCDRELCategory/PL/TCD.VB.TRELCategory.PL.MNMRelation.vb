' Empty class in this namespace; its category constants region declares nothing.
Namespace TYPES.TCDRELCategory.PL
Public Class MNMRelation

#Region " Category Constants "

#End Region

End Class
End Namespace
