Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVPRCALCollExt
''' <para>Table: Price calculation. 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVPRCALCollExt
    Inherits TINVPRCALCollBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
