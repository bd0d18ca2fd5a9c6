Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVREPVNCollExt
''' <para>Table: Repair VNR/VCH 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVREPVNCollExt
    Inherits TINVREPVNCollBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
