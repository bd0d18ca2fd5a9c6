' Serializable subclass that adds no members to BASE.TORDDOCUMBase.
Imports CalsaZo00T

Namespace EXT

<Serializable()> _
Public Class TORDDOCUMExt
    Inherits BASE.TORDDOCUMBase

End Class

End Namespace
