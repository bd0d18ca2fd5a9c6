' Adds a notifying SupplierName string to BASE.TARTIMRLGBase. Clear runs the base Clear and then
' empties the name through its setter, which raises the change notification.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTIMRLGExt
    Inherits BASE.TARTIMRLGBase

#Region "Properties"
    Private pvSupplierName As String
    Public Property SupplierName As String
        Get
            Return pvSupplierName
        End Get
        Set(value As String)
            pvSupplierName = value
            NotifyPropertyChanged("SupplierName")
        End Set
    End Property
#End Region
    Public Overrides Sub Clear()
        MyBase.Clear()

        SupplierName = String.Empty

    End Sub


End Class
End Namespace
