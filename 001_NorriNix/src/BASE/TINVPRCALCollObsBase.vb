' Gives an observable list of TINVPRCALExt records a copy and a text form. ShallowClone and
' DeepClone each build a new TINVPRCALCollObsExt. Serialize joins the items' own texts with "|#|".
' Deserialize splits on that marker and feeds each piece to a fresh item's Deserialize, so the
' item format must never contain "|#|".
Imports WellaVan

Namespace BASE
#Region "Type"
<Serializable()> _
Public Class TINVPRCALCollObsBase
    Inherits ObjectModel.ObservableCollection(Of EXT.TINVPRCALExt)

    ''' <summary>
    ''' The copy is a new list holding the same items, so adding or removing items through one does
    ''' not show in the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TINVPRCALExt)
        Dim fTINVPRCALCollExt As New EXT.TINVPRCALCollObsExt
        For Each fTINVPRCALExtCurrent As EXT.TINVPRCALExt In Me
            fTINVPRCALCollExt.Add(fTINVPRCALExtCurrent)
        Next
        Return fTINVPRCALCollExt
    End Function

    ''' <summary>
    ''' Items in the copy come from each record's DeepClone rather than being added as they are.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TINVPRCALExt)
        Dim fTINVPRCALCollExt As New EXT.TINVPRCALCollObsExt
        Dim fTINVPRCALExt As EXT.TINVPRCALExt
        For Each fTINVPRCALExtCurrent As EXT.TINVPRCALExt In Me
            fTINVPRCALExt = New EXT.TINVPRCALExt
            fTINVPRCALExt = fTINVPRCALExtCurrent.DeepClone
            fTINVPRCALCollExt.Add(fTINVPRCALExt)
        Next
        Return fTINVPRCALCollExt
    End Function

    Public Function Serialize() As String
        Dim fCurrentEntityString As String = String.Empty
        Dim fEntityString As String = String.Empty
        For Each fTINVPRCALExt As EXT.TINVPRCALExt In Me
            fCurrentEntityString = fTINVPRCALExt.Serialize
            fEntityString = fEntityString & fCurrentEntityString & "|#|"
        Next
        ' Cuts only the trailing separator: items "a" and "b" give "a|#|b|#|", trimmed to "a|#|b",
        ' and an empty list stays empty text.
        If fEntityString.Length > 3 Then fEntityString = fEntityString.Remove(fEntityString.Length - 3)
        Return fEntityString
    End Function

    Public Function Deserialize(ByVal pString As String) As EXT.TINVPRCALCollObsExt
        ' An empty string, the text of an empty collection, adds no records.
        If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TINVPRCALCollObsExt)
        Dim fTINVPRCALs As String() = Split(pString, "|#|")
        For Each fTINVPRCALCurrent As String In fTINVPRCALs
            Dim fTINVPRCALExt As New EXT.TINVPRCALExt
            fTINVPRCALExt.Deserialize(fTINVPRCALCurrent)
            ' The observable base raises CollectionChanged once for each record added here.
            MyBase.Add(fTINVPRCALExt)
        Next
        ' The cast works only when this instance is a TINVPRCALCollObsExt at run time; otherwise
        ' it throws InvalidCastException.
        Return DirectCast(Me, EXT.TINVPRCALCollObsExt)
    End Function

End Class
#End Region
End Namespace
