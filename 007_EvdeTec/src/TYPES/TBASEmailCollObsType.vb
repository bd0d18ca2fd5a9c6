Imports System.Collections.ObjectModel
Namespace TYPES
Public Class TBASEmailCollObsType
    Inherits ObservableCollection(Of TBASEmailType)

    ''' <summary>
    ''' Splits on ";" when the text has one, otherwise on ",". Entries are not trimmed and empty
    ''' segments are kept, so "a;b;" adds three entries, the last one empty. Every added entry
    ''' starts checked. Nothing throws a NullReferenceException at Contains.
    ''' </summary>
    Sub Initialize(pEmailAddress As String)

        Dim lEmailAddressArray() As String
        If (pEmailAddress.Contains(";")) Then
            lEmailAddressArray = Split(pEmailAddress, ";")
        Else
            lEmailAddressArray = Split(pEmailAddress, ",")
        End If

        Dim lEmail As TBASEmailType

        For Each lString In lEmailAddressArray

            lEmail = New TBASEmailType()
            lEmail.Email = lString
            lEmail.IsChecked = True
            MyBase.Add(lEmail)

        Next

    End Sub
    ''' <summary>
    ''' Each checked address is followed by ";", so two checked entries give "a;b;". The result is
    ''' empty when nothing is checked.
    ''' </summary>
    Public Function CheckedToString() As String
        CheckedToString = String.Empty

        For Each lEmail In Me.Items
            If lEmail.IsChecked Then
                CheckedToString += $"{lEmail.Email};"
            End If
        Next


    End Function
    Public Sub DeselectAll()
        For Each lEmail In Me.Items
            lEmail.IsChecked = False

        Next
    End Sub

    Public Sub SelectAll()
        For Each lEmail In Me.Items
            lEmail.IsChecked = True
        Next
    End Sub

    ''' <summary>
    ''' An empty collection returns False, because the loop never assigns the result. The loop stops
    ''' at the first unchecked entry.
    ''' </summary>
    Public Function IsAllSelected() As Boolean

        For Each lEmail In Me.Items

            If lEmail.IsChecked = False Then
                IsAllSelected = False
                Exit For
            Else
                IsAllSelected = True
            End If

        Next

    End Function

End Class
End Namespace
