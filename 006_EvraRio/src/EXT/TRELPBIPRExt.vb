' Empty concrete PBIPR record and collection classes. VB names ignore case, so BASE code that
' names Ext.* resolves to these classes.
Namespace EXT

    ' ******************************
    ' PBIPR
    ' ******************************

    ' GRD START
    <Serializable()>
    Public Class TRELPBIPRCollExt
        Inherits BASE.TRELPBIPRCollBase
    End Class

    <Serializable()>
    Public Class TRELPBIPRCollObsExt
        Inherits BASE.TRELPBIPRCollObsBase
    End Class

    <Serializable()>
    Public Class TRELPBIPRExt
        Inherits BASE.TRELPBIPRBase
    End Class
    ' GRD END

End Namespace
