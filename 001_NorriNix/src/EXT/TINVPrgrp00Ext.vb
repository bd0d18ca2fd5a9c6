Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVPrgrp00Ext
''' <para>Table: Price group. 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVPrgrp00Ext
    Inherits TINVPRGRP00Base


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
