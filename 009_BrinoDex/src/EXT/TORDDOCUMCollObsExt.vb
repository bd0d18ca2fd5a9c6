' Serializable subclass that adds no members to BASE.TORDDOCUMCollObsBase.
Imports CalsaZo00T

Namespace EXT

<Serializable()> _
Public Class TORDDOCUMCollObsExt
    Inherits BASE.TORDDOCUMCollObsBase

End Class

End Namespace
