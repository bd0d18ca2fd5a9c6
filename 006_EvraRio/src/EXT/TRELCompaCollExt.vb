' Empty concrete Compa collection and observable-collection classes, inheriting all their
' behaviour from BASE.
Namespace EXT

    ' ******************************
    ' COMPA
    ' ******************************

    ' GRD START
    <Serializable()>
    Public Class TRELCompaCollExt
        Inherits BASE.TRELCOMPACollBase
    End Class

    <Serializable()>
    Public Class TRELCompaCollObsExt
        Inherits BASE.TRELCOMPACollObsBase
    End Class
    ' GRD END

End Namespace
