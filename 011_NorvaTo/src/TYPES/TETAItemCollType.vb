' Keeps an observable list of TETAItem and packs it into one string. Serialize appends each item's
' own pipe text followed by a semicolon. Deserialize empties the list, splits on semicolons,
' parses each non-empty piece into a new item, then announces a new Overview. Any exception is
' swallowed: Serialize then returns an empty string, while Deserialize keeps the items added so
' far.
Imports System.ComponentModel
Namespace TYPES
    <Serializable>
    Public Class TETAItemCollType
        Inherits ObjectModel.ObservableCollection(Of TETAItem)

#Region " Methods "
        Public Function Serialize() As String
            Dim vlTETAItem As TETAItem
            Dim vlValue As String
            Dim vlEn As IEnumerator(Of TETAItem)

            Try
                vlValue = String.Empty
                vlEn = Me.GetEnumerator

                While vlEn.MoveNext
                    vlTETAItem = vlEn.Current

                    ' Every item, including the last, is followed by a semicolon, so two items
                    ' give a|b|c;d|e|f; with a trailing separator.
                    vlValue &= vlTETAItem.Serialize & ";"
                End While

            Catch ex As Exception
                vlValue = String.Empty
            End Try

            Return vlValue
        End Function

        Public Sub Deserialize(ByVal pValue As String)
            Try
                ' Clearing first makes the call replace the contents rather than append to them.
                Call Me.Clear()

                Dim vlTETAItems() As String
                Dim vlTETAItem As New TETAItem

                vlTETAItems = pValue.Split(";")

                For Each vlValue As String In vlTETAItems
                    ' The trailing separator leaves an empty last piece, which this skips.
                    If vlValue <> String.Empty Then
                        vlTETAItem = New TETAItem
                        vlTETAItem.Deserialize(vlValue)

                        Add(vlTETAItem)
                    End If
                Next

                ' The count changed, so the Overview text bound to it must be refreshed.
                NotifyPropertyChanged("Overview")
            Catch ex As Exception

            End Try
        End Sub
#End Region

        Public Property Overview As String
            Get
                ' Fills the count into a format string from the resources.
                Return String.Format(My.Resources.Resources._0_items, Me.Count.ToString)
            End Get

            Set(value As String)
                ' The value is ignored. Assigning anything only makes bound views re-read the
                ' count text.
                NotifyPropertyChanged("Overview")
            End Set
        End Property

#Region " Implements INotifyPropertyChanged "
        Private Sub NotifyPropertyChanged(ByVal name As String)
            OnPropertyChanged(New PropertyChangedEventArgs(name))
        End Sub
#End Region

    End Class
End Namespace
