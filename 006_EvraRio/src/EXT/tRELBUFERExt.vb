' Empty concrete BUFER record, collection and observable-collection classes, with all behaviour
' inherited from their BASE classes.
Namespace EXT

    ' ******************************
    ' BUFER
    ' ******************************

    ' GRD START
    <Serializable()>
    Public Class TRELBUFERCollExt
        Inherits BASE.TRELBUFERCollBase
    End Class

    <Serializable()>
    Public Class TRELBUFERCollObsExt
        Inherits BASE.TRELBUFERCollObsBase
    End Class

    <Serializable()>
    Public Class TRELBUFERExt
        Inherits BASE.TRELBUFERBase

    End Class

End Namespace
