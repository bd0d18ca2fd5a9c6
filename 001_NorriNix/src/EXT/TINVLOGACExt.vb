Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVLOGACExt
''' <para>Table: Log data table 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVLOGACExt
    Inherits TINVLOGACBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
