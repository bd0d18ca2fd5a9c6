Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVPRCALExt
''' <para>Table: Price calculation. 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVPRCALExt
    Inherits TINVPRCALBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
