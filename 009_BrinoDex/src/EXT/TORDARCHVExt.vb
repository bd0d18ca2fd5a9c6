Imports BrinoDex.BASE

Namespace EXT
    ''' <summary>
    ''' This class extends TORDARCHVBase
    ''' </summary>
    ''' <remarks>
    ''' All buisness relevant functions shall be implemented in this class
    ''' </remarks>
    <Serializable()> _
    Public Class TORDARCHVExt
        Inherits TORDARCHVBase

    End Class
End Namespace
