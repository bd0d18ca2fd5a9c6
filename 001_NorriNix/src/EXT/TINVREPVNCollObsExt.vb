Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVREPVNCollObsExt
''' <para>Table: Repair VNR/VCH 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVREPVNCollObsExt
    Inherits TINVREPVNCollObsBase


#Region "Generated Code: Methods"

#End Region
End Class
End Namespace
