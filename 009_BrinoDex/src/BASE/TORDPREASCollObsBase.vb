Imports System.Collections.ObjectModel

Namespace BASE
<Serializable()>
Public Class TORDPREASCollObsBase
    Inherits ObservableCollection(Of EXT.TORDPREASExt)

#Region "Methods"
    ''' <summary>
    ''' Returns a new TORDPREASCollObsExt holding the same item references, so an item changed
    ''' through either collection shows in both.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TORDPREASExt)
        Dim coll = New EXT.TORDPREASCollObsExt()
        For Each rule In Me
            coll.Add(rule)
        Next
        Return coll
    End Function

    ''' <summary>
    ''' Each item is copied by its own DeepClone, so no item is shared; an item that is Nothing
    ''' throws NullReferenceException.
    ''' </summary>
    Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TORDPREASExt)
        Dim coll = New EXT.TORDPREASCollObsExt()
        Dim tmp As EXT.TORDPREASExt

         For Each rule In Me
            tmp = New EXT.TORDPREASExt()
            tmp = rule.DeepClone
            coll.Add(tmp)
        Next

        Return coll
    End Function

    ''' <summary>
    ''' Joins item strings with "|#|": items "a|@|b" and "c|@|d" give "a|@|b|#|c|@|d". Only an empty
    ''' collection skips the truncation, yielding "".
    ''' </summary>
    Public Function Serialize() As String
        Dim pString As String = String.Empty
        Dim pStringser As String = String.Empty
        Dim words As EXT.TORDPREASExt
        For Each words In Me
            pStringser = words.Serialize
            pString &= pStringser & "|#|"
        Next

        ' Truncate last delimiter
        If pString.Length > 3 Then
            pString = pString.Remove(pString.Length - 3)
        End If

        Return pString
    End Function

    ''' <summary>
    ''' Appends parsed items after existing ones; each Add raises CollectionChanged, one event per
    ''' item. Null or empty input adds nothing.
    ''' </summary>
    Public Function Deserialize(pString As String) As EXT.TORDPREASCollObsExt
        If String.IsNullOrEmpty(pString) Then
            Return Me
        End If
        Dim Stringer() As String = Split(pString, "|#|")
        Dim pWord As String
        Dim word As EXT.TORDPREASExt

        For Each pWord In Stringer
            word = New EXT.TORDPREASExt()
            word.Deserialize(pWord)
            Add(word)
        Next

        Return Me
    End Function
#End Region

End Class

End Namespace
