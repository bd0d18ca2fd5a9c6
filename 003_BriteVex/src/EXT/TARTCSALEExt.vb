' Adds two observable collections to BASE.TARTCSALEBase: one holding Int64 values and one holding
' Decimal values. Each collection has a property that raises NotifyPropertyChanged when its
' reference is replaced. The constructor leaves both collections Nothing. Clear runs the base
' reset and then gives each property a fresh, empty collection.
Imports System.Collections.ObjectModel
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTCSALEExt
    Inherits BASE.TARTCSALEBase

    Private pvflxOrderCollObs As ObservableCollection(Of Int64)
    Private pvflxNetPriceCollObs As ObservableCollection(Of Decimal)

    Sub New()
        MyBase.New()

    End Sub

    Public Property flxOrderCollObs As ObservableCollection(Of Int64)
        Get
            Return pvflxOrderCollObs
        End Get
        Set(value As ObservableCollection(Of Int64))
            pvflxOrderCollObs = value
            NotifyPropertyChanged("flxOrderCollObs")
        End Set
    End Property
    Public Property flxNetPriceCollObs As ObservableCollection(Of Decimal)
        Get
            Return pvflxNetPriceCollObs
        End Get
        Set(value As ObservableCollection(Of Decimal))
            pvflxNetPriceCollObs = value
            NotifyPropertyChanged("flxNetPriceCollObs")
        End Set
    End Property

    Public Overrides Sub Clear()
        MyBase.Clear()
        ' Assigning new instances rather than emptying the old ones raises property-change
        ' notifications, and any reference to an old collection held elsewhere keeps its items.
        flxOrderCollObs = New ObservableCollection(Of Long)
        flxNetPriceCollObs = New ObservableCollection(Of Decimal)

    End Sub
End Class
End Namespace
