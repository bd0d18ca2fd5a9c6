Imports LySTD_TYPES.CONST.FLD_PRIM
Imports EvraRio.BASE

Namespace EXT
''' <summary>
''' Table that will be generated (TRELCONTYColl)
''' </summary>
Public Class TRELContyCollExt
    Inherits TRELCONTYCollBase

End Class
End Namespace
