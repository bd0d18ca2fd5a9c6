Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVINVHD2CollExt
''' Invoice header table.
''' <para>This file is generated, do not changeor damage manually.
''' </summary>
<Serializable>
Public Class TINVINVHD2CollExt
    Inherits TINVINVHD2CollBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
