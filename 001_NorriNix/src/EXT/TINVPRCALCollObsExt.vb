Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVPRCALCollObsExt
''' <para>Table: Price calculation. 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVPRCALCollObsExt
    Inherits TINVPRCALCollObsBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
