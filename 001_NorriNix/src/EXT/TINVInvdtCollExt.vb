Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVInvdtCollExt
''' <para>Table: Invoice detail 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVInvdtCollExt
    Inherits TINVINVDTCollBase

#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
