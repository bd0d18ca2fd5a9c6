Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVInvhdCollExt
''' Invoice header table.
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVInvhdCollExt
    Inherits TINVINVHDCollBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
