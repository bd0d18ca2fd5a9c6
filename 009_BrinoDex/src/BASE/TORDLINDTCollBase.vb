Option Strict Off
Option Explicit On

Imports System.Collections.ObjectModel

Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Namespace BASE

''' <summary>
''' Collezzione di TORDLINDT
''' TORDLINDT Type Collection
''' </summary>
<Serializable()> _
Public Class TORDLINDTCollBase
    Inherits Collection(Of EXT.TORDLINDTExt)

    ''' <summary>
    ''' Builds a TORDLINDTCollExt that holds the same element references in the same order. A change
    ''' made to an element through either collection is therefore seen by both. Callers that need
    ''' the Ext collection must cast, because the declared return type is the base Collection.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of EXT.TORDLINDTExt)
        Dim vCollNew As New EXT.TORDLINDTCollExt
        For Each vObjOld As EXT.TORDLINDTExt In Me
            vCollNew.Add(vObjOld)
        Next
        Return vCollNew
    End Function

    Public Overridable Function DeepClone() As Collection(Of EXT.TORDLINDTExt)
        Dim vCollNew As New EXT.TORDLINDTCollExt
        Dim vObjNew As EXT.TORDLINDTExt
        For Each vObjOld As EXT.TORDLINDTExt In Me
            vObjNew = New EXT.TORDLINDTExt
            ' Each element is copied by its own DeepClone, so that method decides how deep the
            ' copy goes. The new collection keeps the source order.
            vObjNew = vObjOld.DeepClone()
            vCollNew.Add(vObjNew)
        Next
        Return vCollNew
    End Function


    ''' <summary>
    ''' Joins each element's Serialize output with the record separator "|#|" in collection order,
    ''' then drops the trailing separator. For elements giving "a" and "b", the total "a|#|b|#|"
    ''' becomes "a|#|b". An empty collection gives an empty string.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim pString As String = String.Empty
        Dim pStringTotal As String = String.Empty
        For Each pObj As EXT.TORDLINDTExt In Me
            pString = pObj.Serialize()
            pStringTotal = pStringTotal & pString & "|#|"
        Next
        ' The trim runs only when the text is longer than the separator itself. A single element
        ' that serializes to an empty string therefore leaves "|#|" as the result.
        If pStringTotal.Length > 3 Then
            pStringTotal = pStringTotal.Remove(pStringTotal.Length - 3)
        End If
        Return pStringTotal
    End Function

    ''' <summary>
    ''' Parses a string from Serialize and appends the elements to whatever the collection already
    ''' holds, so an exact copy needs an empty collection to start from. Me is returned converted to
    ''' the Ext type, which fails at run time if the instance is not a TORDLINDTCollExt.
    ''' </summary>
    Public Overridable Function Deserialize(pString As String) As EXT.TORDLINDTCollExt
        Dim Temp() As String
        If pString = String.Empty Then Return Me
        ' Element text must not contain "|#|". The split has no escaping and would cut such an
        ' element into several.
        Temp = Strings.Split(pString, "|#|")
        For Each pSubString As String In Temp
            Dim vObj As New EXT.TORDLINDTExt
            vObj.Deserialize(pSubString)
            Me.Add(vObj)
        Next
        Return Me
    End Function

#Region "XML"
    ''' <summary>
    ''' Deserializzazione della classe: Da ByteArray a Classe TORDLINDT
    ''' </summary>
    ''' <param name="pByteArray"></param>
    ''' <returns>Collezione di oggetti TORDLINDT</returns>
    ''' <remarks></remarks>
    Public Overridable Function FromByteArray(pByteArray() As Byte) As EXT.TORDLINDTCollExt
        ' Reads nothing from Me and returns a new collection rebuilt from a BinaryFormatter
        ' stream. The DirectCast throws if the stream holds any other type.
        Dim mObjForm As EXT.TORDLINDTCollExt
        Dim BF As BinaryFormatter = New BinaryFormatter
        Using MS As MemoryStream = New MemoryStream(pByteArray)
            MS.Position = 0
            mObjForm = DirectCast(BF.Deserialize(MS), EXT.TORDLINDTCollExt)
        End Using
        Return mObjForm
    End Function

    ''' <summary>
    ''' Serializzazione della Classe TORDLINDT: da Classe TORDLINDT a ByteArray
    ''' </summary>
    ''' <returns>Collezione di oggetti TORDLINDT serializzata</returns>
    ''' <remarks></remarks>
    Public Overridable Function ToByteArray() As Byte()
        Dim mByteArray() As Byte
        Dim BF As BinaryFormatter = New BinaryFormatter
        Using MS As MemoryStream = New MemoryStream
            ' Writes the whole collection together with its elements, so every element type must
            ' be serializable. The resulting bytes are what FromByteArray reads back.
            BF.Serialize(MS, Me)
            ' metti lo stream in blob
            mByteArray = MS.ToArray()
        End Using
        Return mByteArray
    End Function

#End Region

End Class
''' <summary>
''' Collezzione Osservabile Di TORDLINDT
''' TORDLINDT Observable Type Collection
''' </summary>
<Serializable()> _
Public Class TORDLINDTCollObsBase
    Inherits ObservableCollection(Of EXT.TORDLINDTExt)

    Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TORDLINDTExt)
        Dim vCollNew As New EXT.TORDLINDTCollObsExt
        For Each vObjOld As EXT.TORDLINDTExt In Me
            vCollNew.Add(vObjOld)
        Next
        Return vCollNew
    End Function

    Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TORDLINDTExt)
        Dim vCollNew As New EXT.TORDLINDTCollObsExt
        Dim vObjNew As EXT.TORDLINDTExt
        For Each vObjOld As EXT.TORDLINDTExt In Me
            vObjNew = New EXT.TORDLINDTExt
            vObjNew = vObjOld.DeepClone()
            vCollNew.Add(vObjNew)
        Next
        Return vCollNew
    End Function

    Public Overridable Function Serialize() As String
        Dim pString As String = String.Empty
        Dim pStringTotal As String = String.Empty
        For Each pObj As EXT.TORDLINDTExt In Me
            pString = pObj.Serialize()
            pStringTotal = pStringTotal & pString & "|#|"
        Next
        If pStringTotal.Length > 3 Then
            pStringTotal = pStringTotal.Remove(pStringTotal.Length - 3)
        End If
        Return pStringTotal
    End Function

    Public Overridable Function Deserialize(pString As String) As EXT.TORDLINDTCollObsExt
        Dim Temp() As String
        If pString = String.Empty Then Return Me
        Temp = Strings.Split(pString, "|#|")
        For Each pSubString As String In Temp
            Dim vObj As New EXT.TORDLINDTExt
            vObj.Deserialize(pSubString)
            ' Each Add on the observable collection raises CollectionChanged, so listeners get one
            ' notification per parsed element.
            Me.Add(vObj)
        Next
        Return Me
    End Function

#Region "XML"
    ''' <summary>
    ''' Deserializzazione della classe: Da ByteArray a Classe TORDLINDT
    ''' </summary>
    ''' <param name="pByteArray"></param>
    ''' <returns>Collezione di oggetti TORDLINDT</returns>
    ''' <remarks></remarks>
    Public Overridable Function FromByteArray(pByteArray() As Byte) As EXT.TORDLINDTCollObsExt
        Dim mObjForm As EXT.TORDLINDTCollObsExt
        Dim BF As BinaryFormatter = New BinaryFormatter
        Using MS As MemoryStream = New MemoryStream(pByteArray)
            MS.Position = 0
            mObjForm = DirectCast(BF.Deserialize(MS), EXT.TORDLINDTCollObsExt)
        End Using
        Return mObjForm
    End Function

    ''' <summary>
    ''' Serializzazione della Classe TORDLINDT: da Classe TORDLINDT a ByteArray
    ''' </summary>
    ''' <returns>Collezione di oggetti TORDLINDT serializzati</returns>
    ''' <remarks></remarks>
    Public Overridable Function ToByteArray() As Byte()
        Dim mByteArray() As Byte
        Dim BF As BinaryFormatter = New BinaryFormatter
        Using MS As MemoryStream = New MemoryStream
            BF.Serialize(MS, Me)
            ' metti lo stream in blob
            mByteArray = MS.ToArray()
        End Using
        Return mByteArray
    End Function

#End Region

End Class
End Namespace
