Imports LyGlobal
Imports BrinoDex.BASE


Namespace EXT

    ''' <summary>
    ''' TORDREPLYCollExt declares no members, so all of its behaviour comes from TORDREPLYCollBase;
    ''' Serializable is repeated here because the attribute is not inherited.
    ''' </summary>
    <Serializable()> _
    Public Class TORDREPLYCollExt
        Inherits TORDREPLYCollBase
    End Class

    ''' <summary>
    ''' The observable collection adds nothing either, and it also restates Serializable.
    ''' </summary>
    <Serializable()> _
    Public Class TORDREPLYCollObsExt
        Inherits TORDREPLYCollObsBase
    End Class

    ''' <summary>
    ''' Adds no members to TORDREPLYBase.
    ''' </summary>
    <Serializable()> _
    Public Class TORDREPLYExt
        Inherits TORDREPLYBase

    End Class

End Namespace
