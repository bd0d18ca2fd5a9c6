' Empty concrete Categ00 record and collection classes, with all behaviour inherited from their
' BASE counterparts.
Namespace EXT

    ' ******************************
    ' Categ00
    ' ******************************

    ' GRD START
    <Serializable()>
    Public Class TRELCateg00CollExt
        Inherits BASE.TRELCATEG00CollBase
    End Class

    Public Class TRELCateg00CollObsExt
        Inherits BASE.TRELCATEG00CollObsBase
    End Class

    <Serializable()>
    Public Class TRELCateg00Ext
        Inherits BASE.TRELCATEG00Base
    End Class
    ' GRD END

End Namespace
