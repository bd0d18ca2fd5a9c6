#Region " Imports "
Imports System.Collections.ObjectModel
Imports EvraRio.EXT
#End Region

Namespace BASE
''' <summary>
''' Typed set of TRELGroupExt. Records are joined with "|#|", and each record keeps its own "|@|"
''' field separators.
''' </summary>
<Serializable()> Public Class TRELGROUPCollBase
   Inherits Collection(Of TRELGroupExt)

#Region " Constructors "
   Public Sub New ()
   End Sub 'New
#End Region

#Region " Methods "
   ' Shallow copy.
   Public Overridable Function ShallowClone() As Collection(Of TRELGroupExt)
      ' The clone is a new list holding the same records, so adding or removing through either
      ' one does not show in the other.
      Dim pTargetTRELGroupCollExt As New TRELGroupCollExt()  ' Create Object.
      For Each pSourceTRELGroupExt As TRELGroupExt In Me
         pTargetTRELGroupCollExt.Add (pSourceTRELGroupExt)
      Next pSourceTRELGroupExt
      Return pTargetTRELGroupCollExt
   End Function 'ShallowClone

   ' Deep copy.
   Public Overridable Function DeepClone() As Collection(Of TRELGroupExt)
      Dim pTargetTRELGroupCollExt As New TRELGroupCollExt()  ' Create Object.
      Dim pTargetTRELGroupExt As TRELGroupExt
      For Each pSourceTRELGroupExt As TRELGroupExt In Me
         pTargetTRELGroupExt = New TRELGroupExt() ' Create Object.
         ' Each record is copied through its own DeepClone, so source and target share no records.
         pTargetTRELGroupExt = pSourceTRELGroupExt.DeepClone()
         pTargetTRELGroupCollExt.Add (pTargetTRELGroupExt)
      Next pSourceTRELGroupExt

      Return pTargetTRELGroupCollExt
   End Function 'DeepClone

   Public Function Serialize() As String
      Dim pString As String = String.Empty
      Dim psString As String = String.Empty
      For Each pGroupExt As TRELGroupExt In Me
         pString = pGroupExt.Serialize()
         psString &= pString & "|#|"
      Next pGroupExt
      ' Drops the trailing "|#|". An empty collection gives String.Empty.
      If psString.Length > 3 Then psString = psString.Remove (psString.Length - 3)

      Return psString
   End Function

   ''' <summary>
   ''' Appends without clearing. String.Empty, as Serialize gives for an empty collection, adds no
   ''' items.
   ''' </summary>
   Public Function Deserialize (pString As String) As TRELGroupCollExt
      If String.IsNullOrEmpty (pString) Then Return Me
      Dim ArrayString() As String = Split (pString, "|#|")
      Dim pTRELGroupExt As TRELGroupExt

      For Each strTRELGroupExt In ArrayString
         pTRELGroupExt = New TRELGroupExt()
         pTRELGroupExt.Deserialize (strTRELGroupExt)
         Me.Add (pTRELGroupExt)
      Next

      Return Me
   End Function

#End Region
End Class 'TRELGROUPCollBase
End Namespace 'EvraRio.BASE
