Imports BrinoDex.EXT
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

Namespace BASE
<Serializable()> _
Public Class TORDPURHDCollBase
 Inherits System.Collections.ObjectModel.Collection(Of TORDPURHDExt)
 Public Sub New()

 End Sub
 ''' <summary>
 ''' Returns a new TORDPURHDCollExt that holds the same item references in the same order. An edit
 ''' to an item shows in both collections, and only adding or removing items stays separate.
 ''' </summary>
 Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of TORDPURHDExt)
  Dim TORDPURHDCollTmp As New TORDPURHDCollExt
  For Each TORDPURHD In Me
   TORDPURHDCollTmp.Add(TORDPURHD)
  Next
  Return TORDPURHDCollTmp
 End Function
 ''' <summary>
 ''' Each item is copied by its own DeepClone, so the new collection keeps the order but shares no
 ''' items with this one.
 ''' </summary>
 Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of TORDPURHDExt)
  Dim TORDPURHDCollTmp As TORDPURHDCollExt
  TORDPURHDCollTmp = New TORDPURHDCollExt

  Dim TORDPURHDTmp As TORDPURHDExt
  For Each TORDPURHD In Me
   TORDPURHDTmp = New TORDPURHDExt
   TORDPURHDTmp = TORDPURHD.DeepClone()
   TORDPURHDCollTmp.Add(TORDPURHDTmp)
  Next
  Return TORDPURHDCollTmp
 End Function
 ''' <summary>
 ''' Items are joined with "|#|" and the last separator is trimmed. Items "A" and "B" build
 ''' "A|#|B|#|", which becomes "A|#|B". An empty collection gives an empty string.
 ''' </summary>
 Public Overridable Function Serialize() As String
  Dim StringPadre As String = String.Empty
  Dim StringData As String = String.Empty

  For Each TORDPURHD In Me
   StringData = TORDPURHD.Serialize
   StringPadre = StringPadre & StringData & "|#|"
  Next
  If StringPadre.Length > 3 Then
   StringPadre = StringPadre.Remove(StringPadre.Length - 3)
  End If
  Return StringPadre
 End Function
 ''' <summary>
 ''' Adds to the items already held instead of replacing them, and a null or empty string adds
 ''' nothing. Each "|#|" piece becomes one new item, filled by its own Deserialize.
 ''' </summary>
 Public Overridable Function Deserialize(pString As String) As TORDPURHDCollExt
  If String.IsNullOrEmpty(pString) Then Return Me
  Dim StringPadre() As String = Split(pString, "|#|")
  Dim TORDPURHD As TORDPURHDExt
  For Each StringData In StringPadre
   TORDPURHD = New TORDPURHDExt
   TORDPURHD.Deserialize(StringData)
   MyBase.Add(TORDPURHD)
  Next
  Return Me
 End Function
 ''' <summary>
 ''' The result is a new object and Me is left unchanged. The cast throws InvalidCastException if
 ''' the bytes hold another type.
 ''' </summary>
 Public Overridable Function FromByteArray(pByteArray As Byte()) As TORDPURHDCollExt
  Dim formatter As New BinaryFormatter
  Dim Result As TORDPURHDCollExt
  Using memStream As New MemoryStream(pByteArray)
   memStream.Position = 0
   Result = CType(formatter.Deserialize(memStream), TORDPURHDCollExt)
  End Using
  Return Result
 End Function
 ''' <summary>
 ''' Writes this collection together with all its items, so every item type must be serializable by
 ''' BinaryFormatter or this call throws.
 ''' </summary>
 Public Overridable Function ToByteArray() As Byte()
  Dim formatter As New BinaryFormatter
  Using memStream As New MemoryStream
   formatter.Serialize(memStream, Me)
   Return memStream.ToArray
  End Using
 End Function
End Class
End Namespace
