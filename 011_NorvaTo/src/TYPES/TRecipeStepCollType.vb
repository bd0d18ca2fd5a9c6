' Keeps an observable list of TRecipeStep and packs it into one string. Each step's pipe text is
' followed by a semicolon. Deserialize empties the list, splits on semicolons, skips empty pieces
' and adds a parsed step for each of the others. Exceptions are swallowed: Serialize then returns
' an empty string, and Deserialize keeps the steps added so far. Overview gives the count through
' a resource format string.
Imports System.ComponentModel
Namespace TYPES
    <Serializable>
    Public Class TRecipeStepCollType
        Inherits ObjectModel.ObservableCollection(Of TRecipeStep)

#Region " Methods "
        Public Function Serialize() As String
            Dim vlRecipeStep As TRecipeStep
            Dim vlValue As String
            Dim vlEn As IEnumerator(Of TRecipeStep)

            Try
                vlValue = String.Empty
                vlEn = Me.GetEnumerator

                While vlEn.MoveNext
                    vlRecipeStep = vlEn.Current

                    ' Even the last step gets a semicolon, so two steps end with a trailing
                    ' separator.
                    vlValue &= vlRecipeStep.Serialize & ";"
                End While

            Catch ex As Exception
                vlValue = String.Empty
            End Try

            Return vlValue
        End Function

        Public Sub Deserialize(ByVal pValue As String)
            Try
                ' Clearing first makes the call replace the steps rather than append.
                Call Me.Clear()

                Dim vlRecipeSteps() As String
                Dim vlRecipeStep As New TRecipeStep

                vlRecipeSteps = pValue.Split(";")

                For Each vlValue As String In vlRecipeSteps
                    ' Skips the empty piece left by the trailing separator.
                    If vlValue <> String.Empty Then
                        vlRecipeStep = New TRecipeStep
                        vlRecipeStep.Deserialize(vlValue)

                        Add(vlRecipeStep)
                    End If
                Next

            Catch ex As Exception

            End Try
        End Sub
#End Region

        Public Property Overview As String
            Get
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
