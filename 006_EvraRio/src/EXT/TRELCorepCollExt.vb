Imports LySTD_TYPES.CONST.FLD_PRIM
Imports EvraRio.BASE

Namespace EXT
''' <summary>
''' Table that will be generated (TRELCOREPColl)
''' </summary>
<Serializable()> Public Class TRELCOREPCollExt
    Inherits TRELCOREPCollBase

End Class
End Namespace
