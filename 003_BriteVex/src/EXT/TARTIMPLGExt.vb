' Adds two Boolean flags, IsPurchase and IsSales, and a SupplierName string to BASE.TARTIMPLGBase.
' Each setter raises NotifyPropertyChanged under the property's own name. Clear calls the base
' Clear first and then resets the flags to False and the name to empty through the setters, so
' each reset is announced to any bound listener.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTIMPLGExt
    Inherits BASE.TARTIMPLGBase

#Region "Properties"
    Private pvIsPurchase As Boolean
    Private pvIsSales As Boolean

    Private pvSupplierName As String

    Public Property IsPurchase As Boolean
        Get
            Return pvIsPurchase
        End Get
        Set(value As Boolean)
            pvIsPurchase = value
            NotifyPropertyChanged("IsPurchase")
        End Set
    End Property
    Public Property IsSales As Boolean
        Get
            Return pvIsSales
        End Get
        Set(value As Boolean)
            pvIsSales = value
            NotifyPropertyChanged("IsSales")
        End Set
    End Property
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

        ' The two flags are stored separately, and nothing here stops both from being True at
        ' once.
        IsPurchase = False
        IsSales = False
        SupplierName = String.Empty

    End Sub


End Class
End Namespace
