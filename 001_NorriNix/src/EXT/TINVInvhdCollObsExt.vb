Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVInvhdCollObsExt
''' Invoice header table.
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVInvhdCollObsExt
    Inherits TINVINVHDCollObsBase

#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
