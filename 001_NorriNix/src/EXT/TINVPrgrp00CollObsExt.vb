Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVPrgrp00CollObsExt
''' <para>Table: Price group. 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVPrgrp00CollObsExt
    Inherits TINVPRGRP00CollObsBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
