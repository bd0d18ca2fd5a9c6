' Declares a record class and two collection classes that add no members to their base types and
' are marked serializable.
Namespace EXT
''' <summary>
''' Extension of WEB
''' 
''' </summary>
    <Serializable()> _
    Public Class TORDWEBHKExt
        Inherits BASE.TORDWEBHKBase


    End Class


    <Serializable()> _
    Public Class TORDWEBHKCollExt
        Inherits BASE.TORDWEBHKCollBase

    End Class

    <Serializable()> _
    Public Class TORDWEBHKCollObsExt
        Inherits BASE.TORDWEBHKCollObsBase
    End Class
End Namespace
