Imports BrinoDex.EXT

Namespace BASE
<Serializable()> _
Public Class TORDPURLGCollBase
 Inherits System.Collections.ObjectModel.Collection(Of TORDPURLGExt)
	Public Sub New()

 End Sub
 ''' <summary>
 ''' The copy holds the same TORDPURLGExt references as this collection, so editing an item through
 ''' either one changes both.
 ''' </summary>
 Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of TORDPURLGExt)
  Dim TORDPURLGCollTmp As New TORDPURLGCollExt
  For Each TORDPURLG In Me
   TORDPURLGCollTmp.Add(TORDPURLG)
  Next
  Return TORDPURLGCollTmp
 End Function
 ''' <summary>
 ''' Each item goes through its own DeepClone, so the copy and the original share no items.
 ''' </summary>
 Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of TORDPURLGExt)
  Dim TORDPURLGCollTmp As TORDPURLGCollExt
  TORDPURLGCollTmp = New TORDPURLGCollExt

  Dim TORDPURLGTmp As TORDPURLGExt
  For Each TORDPURLG In Me
   TORDPURLGTmp = New TORDPURLGExt
   TORDPURLGTmp = TORDPURLG.DeepClone()
   TORDPURLGCollTmp.Add(TORDPURLGTmp)
  Next
  Return TORDPURLGCollTmp
 End Function
 'SERIALIZEDESERIALIZE
 Public Function Serialize() As String
  ' Item strings are joined with "|#|", while each item's fields are split by "|@|", so the two
  ' separators must never collide. Two items give "A|#|B" after the trailing separator is trimmed.
  Dim StringPadre As String = String.Empty
  Dim StringData As String = String.Empty

  For Each TORDPURLG In Me
   StringData = TORDPURLG.Serialize
   StringPadre = StringPadre & StringData & "|#|"
  Next
  If StringPadre.Length > 3 Then
   StringPadre = StringPadre.Remove(StringPadre.Length - 3)
  End If
  Return StringPadre
 End Function
 Public Function Deserialize(pString As String) As TORDPURLGCollExt
  ' A null or empty string leaves the collection unchanged. Otherwise new items are appended after
  ' any that are already held.
  If String.IsNullOrEmpty(pString) Then Return Me
  Dim StringPadre() As String = Split(pString, "|#|")
  Dim TORDPURLG As TORDPURLGExt
  For Each StringData In StringPadre
   TORDPURLG = New TORDPURLGExt
   TORDPURLG.Deserialize(StringData)
   MyBase.Add(TORDPURLG)
  Next
  Return Me

 End Function
End Class
End Namespace
