' Marked serializable; it adds no members, so all behaviour comes from TRELCONTACollObsBase.
Imports LySTD_TYPES.DB.CONST.FIELDS
Imports LySTD_TYPES.STD
Imports EvraRio.BASE

Namespace EXT
<Serializable()> Public Class TRELContaCollObsExt
    Inherits TRELCONTACollObsBase
End Class
End Namespace
