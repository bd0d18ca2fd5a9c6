Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVPRLSTCollExt
''' <para>Table: Pricelist 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVPRLSTCollExt
    Inherits TINVPRLSTCollBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
