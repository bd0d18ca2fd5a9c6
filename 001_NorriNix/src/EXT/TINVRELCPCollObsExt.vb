Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVRELCPCollObsExt
''' <para>Table: Relation CatalogId price . 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVRELCPCollObsExt
    Inherits TINVRELCPCollObsBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
