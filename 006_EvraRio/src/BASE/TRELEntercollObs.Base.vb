#Region " Imports "
Imports System.Collections.ObjectModel
Imports EvraRio.EXT
#End Region
Namespace BASE
''' <summary>
''' Observable set of TRELEnterExt records. Records are joined with "|#|", so no record's text may
''' contain that separator.
''' </summary>
<Serializable()> Public Class TRELENTERCollObsBase
   Inherits ObservableCollection(Of TRELEnterExt)

   ' Shallow copy.
   Public Overridable Function ShallowClone() As ObservableCollection(Of TRELEnterExt)
      ' The clone is a new list holding the same items, so adding or removing through either one
      ' does not change the other.
      Dim pTargetTRELEnterCollObsExt As New TRELEnterCollObsExt() ' Create Object.
      For Each pSourceTRELEnterExt As TRELEnterExt In Me
         pTargetTRELEnterCollObsExt.Add (pSourceTRELEnterExt)
      Next pSourceTRELEnterExt
      Return pTargetTRELEnterCollObsExt
   End Function 'ShallowClone

   ' Deep copy.
   Public Overridable Function DeepClone() As ObservableCollection(Of TRELEnterExt)
      Dim pTargetTRELEnterCollObsExt As New TRELEnterCollObsExt() ' Create Object.
      Dim pTargetTRELEnterExt As TRELEnterExt
      For Each pSourceTRELEnterExt As TRELEnterExt In Me
         pTargetTRELEnterExt = New TRELEnterExt() ' Create Object.
         pTargetTRELEnterExt = pSourceTRELEnterExt.DeepClone()
         pTargetTRELEnterCollObsExt.Add (pTargetTRELEnterExt)
      Next pSourceTRELEnterExt
      Return pTargetTRELEnterCollObsExt
   End Function 'DeepClone

   Public Function Serialize() As String
      Dim pString As String = String.Empty
      Dim psString As String = String.Empty
      For Each pTRELEnterExt As TRELEnterExt In Me
         pString = pTRELEnterExt.Serialize()
         psString &= pString & "|#|"
      Next pTRELEnterExt
      ' Drops the trailing "|#|". An empty collection gives String.Empty.
      If psString.Length > 3 Then psString = psString.Remove (psString.Length - 3)

      Return psString
   End Function

   ''' <summary>
   ''' Appends to any existing items without clearing them. An empty string adds no items, matching
   ''' what Serialize gives for an empty collection.
   ''' </summary>
   Public Function Deserialize (pString As String) As TRELEnterCollObsExt
      If String.IsNullOrEmpty (pString) Then Return Me
      Dim ArrayString() As String = Split (pString, "|#|")
      Dim pTRELEnterExt As TRELEnterExt

      For Each strTRELEnterExt In ArrayString
         pTRELEnterExt = New TRELEnterExt()
         pTRELEnterExt.Deserialize (strTRELEnterExt)
         Me.Add (pTRELEnterExt)
      Next

      Return Me
   End Function

End Class 'TRELENTERCollObsBase
End Namespace 'EvraRio.BASE
