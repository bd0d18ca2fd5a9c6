Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVLOGACCollObsExt
''' <para>Table: Log data table 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVLOGACCollObsExt
    Inherits TINVLOGACCollObsBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
