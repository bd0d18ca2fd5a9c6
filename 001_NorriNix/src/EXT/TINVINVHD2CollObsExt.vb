Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVINVHD2CollObsExt
''' Invoice header table.
''' <para>This file is generated, do not changeor damage manually.
''' </summary>
<Serializable>
Public Class TINVINVHD2CollObsExt
    Inherits TINVINVHD2CollObsBase


#Region "Generated Code: Methods"
#End Region
End Class
End Namespace
