Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

Namespace BASE
<Serializable()>
Public Class TORDPUINVCollBase
    Inherits ObjectModel.Collection(Of EXT.TORDPUINVExt)

#Region "Methods"
    ''' <summary>
    ''' Returns a new TORDPUINVCollExt holding the same item references, so an item changed through
    ''' either collection shows in both.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EXT.TORDPUINVExt)
        Dim coll = New EXT.TORDPUINVCollExt()
        For Each rule In Me
            coll.Add(rule)
        Next
        Return coll
    End Function

    ''' <summary>
    ''' Each item is copied by its own DeepClone, so no item is shared; an item that is Nothing
    ''' throws NullReferenceException.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.Collection(Of EXT.TORDPUINVExt)
        Dim coll = New EXT.TORDPUINVCollExt()
        Dim tmp As EXT.TORDPUINVExt

         For Each rule In Me
            tmp = New EXT.TORDPUINVExt()
            tmp = rule.DeepClone
            coll.Add(tmp)
        Next

        Return coll
    End Function

    ''' <summary>
    ''' Joins item strings with "|#|": items "a|@|b" and "c|@|d" give "a|@|b|#|c|@|d". Only an empty
    ''' collection skips the truncation, since one item's text already holds twelve delimiters.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim pString As String = String.Empty
        Dim pStringser As String = String.Empty
        Dim words As EXT.TORDPUINVExt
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
    ''' Appends parsed items after existing ones instead of replacing them; null or empty input adds
    ''' nothing, so an empty collection round-trips through "".
    ''' </summary>
    Public Overridable Function Deserialize(pString As String) As EXT.TORDPUINVCollExt
        If String.IsNullOrEmpty(pString) Then
            Return Me
        End If
        Dim Stringer() As String = Split(pString, "|#|")
        Dim pWord As String
        Dim word As EXT.TORDPUINVExt

        For Each pWord In Stringer
            word = New EXT.TORDPUINVExt()
            word.Deserialize(pWord)
            Add(word)
        Next

        Return Me
    End Function

      ''' <summary>
      ''' Ignores this instance and returns a new collection from the bytes; if they hold another
      ''' type, CType throws InvalidCastException.
      ''' </summary>
      Public Overridable Function FromByteArray(pByteArray As Byte()) As EXT.TORDPUINVCollExt
        Dim formatter As BinaryFormatter = New BinaryFormatter()

        Using stream As MemoryStream = New MemoryStream(pByteArray)
            stream.Position = 0
            Return CType(formatter.Deserialize(stream), EXT.TORDPUINVCollExt)
        End Using
    End Function

    ''' <summary>
    ''' Writes the collection with all its items, each without fldDUMMY_150, which
    ''' OnDeserializedMethod later sets to String.Empty.
    ''' </summary>
    Public Overridable Function ToByteArray() As Byte()
        Dim formatter As BinaryFormatter = New BinaryFormatter()

        Using stream As MemoryStream = New MemoryStream()
            formatter.Serialize(stream, Me)

            Return stream.ToArray()
        End Using
    End Function
#End Region

End Class

End Namespace
