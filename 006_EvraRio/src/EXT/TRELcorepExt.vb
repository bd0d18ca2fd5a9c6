' Marked serializable; it adds no members, so all behaviour comes from TRELCOREPBase.
Imports LyLTR_TYPES.LTR
Imports EvraRio.BASE
Namespace EXT
<Serializable()> Public Class TRELCOREPExt
    Inherits TRELCOREPBase

End Class
End Namespace
