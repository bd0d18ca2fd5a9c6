Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVLOGACCollExt
''' <para>Table: Log data table 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVLOGACCollExt
    Inherits TINVLOGACCollBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
