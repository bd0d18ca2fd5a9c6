Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVPriceCollObsExt
''' <para>Table: Pricelist table. 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVPriceCollObsExt
    Inherits TINVPRICECollObsBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
