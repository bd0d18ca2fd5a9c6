Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVRELCPCollExt
''' <para>Table: Relation CatalogId price . 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVRELCPCollExt
    Inherits TINVRELCPCollBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
