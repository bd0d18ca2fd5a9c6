Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVPrgrp00CollExt
''' <para>Table: Price group. 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVPrgrp00CollExt
    Inherits TINVPRGRP00CollBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
