Imports BrinoDex.BASE

Namespace EXT
    ''' <summary>
    ''' This class extends TORDARCHLBase
    ''' </summary>
    ''' <remarks>
    ''' All buisness relevant functions shall be implemented in this class
    ''' </remarks>
    <Serializable()> _
    Public Class TORDARCHLExt
        Inherits TORDARCHLBase

    End Class
End Namespace
