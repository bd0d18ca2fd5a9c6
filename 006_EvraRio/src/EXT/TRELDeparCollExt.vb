Imports LySTD_TYPES.CONST.FLD_PRIM
Imports EvraRio.BASE

Namespace EXT
''' <summary>
''' Table that will be generated (TRELDEPARColl)
''' </summary>
Public Class TRELDeparCollExt
    Inherits TRELDEPARCollBase

End Class
End Namespace
