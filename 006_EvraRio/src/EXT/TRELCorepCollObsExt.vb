' Marked serializable; it adds no members, so all behaviour comes from TRELCOREPCollObsBase.
Imports LySTD_TYPES.CONST.FLD_PRIM
Imports EvraRio.BASE

Namespace EXT
<Serializable()> Public Class TRELCOREPCollObsExt
    Inherits TRELCOREPCollObsBase

End Class
End Namespace
