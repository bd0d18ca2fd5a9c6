Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVPriceCollExt
''' <para>Table: Pricelist table. 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVPriceCollExt
    Inherits TINVPRICECollBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
