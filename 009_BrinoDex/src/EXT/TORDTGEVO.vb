' Declares serializable collection, observable-collection and record types for TORDTGEVO, none of
' which adds anything to its base class.
Imports LyGlobal
Imports BrinoDex.BASE


Namespace EXT

        <Serializable()> _
        Public Class TORDTGEVOCollExt
            Inherits TORDTGEVOCollBase
        End Class

        <Serializable()> _
        Public Class TORDTGEVOCollObsExt
            Inherits TORDTGEVOCollObsBase
        End Class

        <Serializable()> _
        Public Class TORDTGEVOExt
            Inherits TORDTGEVOBase

        End Class

    End Namespace
