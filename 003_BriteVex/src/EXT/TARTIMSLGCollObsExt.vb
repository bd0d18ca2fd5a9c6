' Serializable subclass of BASE.TARTIMSLGCollObsBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTIMSLGCollObsExt
    Inherits BASE.TARTIMSLGCollObsBase


End Class
End Namespace
