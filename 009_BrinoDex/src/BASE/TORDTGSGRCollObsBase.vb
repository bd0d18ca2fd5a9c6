' Keeps an observable list of TORDTGSGRExt records, copies it, and turns it into one string and
' back. Serialize joins each record's own text with "|#|". Deserialize splits on that marker and
' appends one new record per piece to the items already held.
Imports System.Collections.ObjectModel
Imports BrinoDex.EXT
Namespace BASE
<Serializable()>
Public Class TORDTGSGRCollObsBase
    Inherits ObservableCollection(Of TORDTGSGRExt)

    ''' <summary>
    ''' The copy holds the same record objects, so changing a record shows in both lists.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of TORDTGSGRExt)
        Dim tmpColl As New TORDTGSGRCollObsExt
        For Each tmp As TORDTGSGRExt In Me
            tmpColl.Add(tmp)
        Next
        Return tmpColl
    End Function

    Public Overridable Function DeepClone() As ObservableCollection(Of TORDTGSGRExt)
        Dim tmpColl As New TORDTGSGRCollObsExt
        Dim tmpExt As TORDTGSGRExt
        For Each tmp As TORDTGSGRExt In Me
            tmpExt = New TORDTGSGRExt
            tmpExt = tmp.DeepClone
            tmpColl.Add(tmpExt)
        Next
        Return tmpColl
    End Function

    Public Function Serialize() As String
        Dim tmpStr As String = String.Empty
        Dim tmpStrResult As String = String.Empty
        For Each tord As TORDTGSGRExt In Me
            tmpStr = tord.Serialize()
            tmpStrResult &= tmpStr & "|#|"
        Next
        ' Two records giving "a" and "b" build "a|#|b|#|", which is trimmed to "a|#|b"; an empty
        ' list stays empty text.
        If tmpStrResult.Length > 3 Then
            tmpStrResult = tmpStrResult.Remove(tmpStrResult.Length - 3) 'Remove last Delimiter
        End If
        Serialize = tmpStrResult
    End Function

    Public Function Deserialize(pString As String) As TORDTGSGRCollObsExt
        ' Null or empty input adds nothing and returns the list unchanged.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim arrayData As String()
        arrayData = Split(pString, "|#|")
        Dim tORDTGSGRExt As TORDTGSGRExt
        For Each data As String In arrayData
            tORDTGSGRExt = New TORDTGSGRExt
            tORDTGSGRExt.Deserialize(data)
            Me.Add(tORDTGSGRExt)
        Next
        Return CType(Me, TORDTGSGRCollObsExt)
    End Function

End Class
End Namespace
