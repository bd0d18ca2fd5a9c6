' Empty concrete Ccode00 record and collection classes, with all behaviour inherited from their
' BASE counterparts.
Namespace EXT

    ' ******************************
    ' Ccode00
    ' ******************************

    ' GRD START
    <Serializable()>
    Public Class TRELCcode00CollExt
        Inherits BASE.TRELCCODE00CollBase
    End Class

    <Serializable()>
    Public Class TRELCcode00CollObsExt
        Inherits BASE.TRELCCODE00CollObsBase
    End Class

    Public Class TRELCcode00Ext
        Inherits BASE.TRELCCODE00Base
    End Class
    ' GRD END

End Namespace
