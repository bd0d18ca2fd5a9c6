' Holds one day's cut-off entry: a day label, a delivery time string, a cut-off TimeSpan and a
' numeric day of week. Each setter raises a change notice under its own property name.
Imports WellaVan

Namespace TYPES
Public Class TCutOffDeliveryTimeType
    Inherits GLBTypeBase

    Private pvDay As String
    Property Day() As String
        Get
            Return pvDay
        End Get
        Set(ByVal value As String)
            pvDay = value
            NotifyPropertyChanged("Day")
        End Set
    End Property

    ''' <summary>
    ''' Kept as free text, unlike CutOffTime, so no parsing or checking of the time happens when it
    ''' is set.
    ''' </summary>
    Private pvDeliveryTime As String
    Public Property DeliveryTime() As String
        Get
            Return pvDeliveryTime
        End Get
        Set(ByVal value As String)
            pvDeliveryTime = value
            NotifyPropertyChanged("DeliveryTime")
        End Set
    End Property

    Private pvCutOffTime As TimeSpan
    Public Property CutOffTime() As TimeSpan
        Get
            Return pvCutOffTime
        End Get
        Set(ByVal value As TimeSpan)
            pvCutOffTime = value
            NotifyPropertyChanged("CutOffTime")
        End Set
    End Property
    ''' <summary>
    ''' Stored separately from the Day text and without a range check. Nothing here keeps the number
    ''' and the label in step.
    ''' </summary>
    Private pvDayOfWeek As Int16
    Public Property DayOfWeek() As Int16
        Get
            Return pvDayOfWeek
        End Get
        Set(ByVal value As Int16)
            pvDayOfWeek = value
            NotifyPropertyChanged("DayOfWeek")
        End Set
    End Property
    ''' <summary>
    ''' Clear empties Day and DeliveryTime and zeroes CutOffTime and DayOfWeek.
    ''' </summary>
    Public Overrides Sub Clear()
        Day = String.Empty
        DeliveryTime = String.Empty
        CutOffTime = TimeSpan.Zero
        DayOfWeek = 0
    End Sub
End Class
End Namespace
