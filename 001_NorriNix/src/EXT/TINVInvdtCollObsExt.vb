Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVInvdtCollObsExt
''' <para>Table: Invoice detail 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVInvdtCollObsExt
    Inherits TINVINVDTCollObsBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
