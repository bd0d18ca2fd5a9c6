' Holds one quantity with its expected date and time, and raises change notifications so bound
' views refresh. It converts itself to and from a pipe-separated text. Serialize writes quantity,
' yyyyMMdd date and HHmm time in the invariant culture. Deserialize reads those three tokens back,
' falls back field by field when one fails to parse, and resets through Clear when fewer than
' three tokens arrive or an exception is raised. TETAItemCollType joins several such texts with
' semicolons.
Imports NorvaTo.ENUMS
Imports WellaVan
Imports CalsaZo
Imports System.Globalization

Namespace TYPES
    <Serializable()>
    Public Class TETAItem
        Inherits GLBTypeBase

        Private pvQuantity As Decimal
        Private pvETA_Date As Date
        Private pvETA_Time As Date

        Public Property Quantity As Decimal
            Get
                Return pvQuantity
            End Get
            Set(value As Decimal)
                pvQuantity = value
                NotifyPropertyChanged("Quantity")
            End Set
        End Property

        Public Property ETA_Date As Date
            Get
                Return pvETA_Date
            End Get
            Set(value As Date)
                pvETA_Date = value
                NotifyPropertyChanged("ETA_Date")
                ' DateString is computed from ETA_Date, so bindings to it must also be told to
                ' re-read.
                NotifyPropertyChanged("DateString")
            End Set
        End Property

        Public Property ETA_Time As Date
            Get
                Return pvETA_Time
            End Get
            Set(value As Date)
                pvETA_Time = value
                NotifyPropertyChanged("ETA_Time")
                ' TimeString depends on ETA_Time in the same way.
                NotifyPropertyChanged("TimeString")
            End Set
        End Property

        Public ReadOnly Property DateString As String
            Get
                ' Day first, then month, with both padded to two digits and the year padded to
                ' four, so day 5 of month 3 shows as 05/03/ followed by the year.
                Return String.Format("{0}/{1}/{2}", ETA_Date.Day.ToString.PadLeft(2, "0"), ETA_Date.Month.ToString.PadLeft(2, "0"), ETA_Date.Year.ToString.PadLeft(4, "0"))
            End Get
        End Property

        Public ReadOnly Property TimeString As String
            Get
                ' HH gives a 24-hour clock. After Clear the time is Nothing, which is midnight, so
                ' this shows 00:00.
                Return ETA_Time.ToString("HH:mm")
            End Get
        End Property

        Sub New()
            Clear()
        End Sub

        Public Overrides Sub Clear()
            Quantity = 0
            ETA_Date = Date.Now
            ETA_Time = Nothing
        End Sub

        Public Function Serialize() As String
            Dim vlValue As String

            Try
                ' The invariant culture keeps a period as the decimal mark on any machine, so
                ' quantity 2.5 is written as 2.5. Seconds of the time are dropped.
                vlValue = String.Format("{0}|{1}|{2}", Quantity.ToString("G", CultureInfo.InvariantCulture), ETA_Date.ToString("yyyyMMdd", CultureInfo.InvariantCulture), ETA_Time.ToString("HHmm", CultureInfo.InvariantCulture))
            Catch ex As Exception
                vlValue = String.Empty
            End Try

            Return vlValue
        End Function

        Public Sub Deserialize(ByVal pValue As String)
            Dim vlTokens() As String

            Try
                ' Trimming semicolons lets a single entry that still carries its collection
                ' separator parse. A null input throws and ends in Clear.
                vlTokens = pValue.Trim(";").Split("|")

                If vlTokens.Length > 2 Then
                    ' VB passes the property ByRef through a temporary and writes it back through
                    ' the setter, so notifications still fire.
                    If Decimal.TryParse(vlTokens(0), Globalization.NumberStyles.Float, CultureInfo.InvariantCulture, Quantity) = False Then
                        'For whatever reason if deserialization fails, it will be set to 0, before you can get NULL issues in DB
                        Quantity = 0
                    End If

                    If Date.TryParseExact(vlTokens(1), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, ETA_Date) = False Then
                        ' A bad date becomes Nothing here, unlike Clear, which uses the current
                        ' date.
                        ETA_Date = Nothing
                    End If

                    If Date.TryParseExact(vlTokens(2), "HHmm", CultureInfo.InvariantCulture, DateTimeStyles.None, ETA_Time) = False Then
                        ETA_Time = Nothing
                    End If
                Else
                    Call Clear()
                End If

            Catch ex As Exception
                Call Clear()
            End Try
        End Sub
    End Class
End Namespace
