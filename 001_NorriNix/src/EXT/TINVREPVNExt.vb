Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVREPVNExt
''' <para>Table: Repair VNR/VCH 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVREPVNExt
    Inherits TINVREPVNBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
