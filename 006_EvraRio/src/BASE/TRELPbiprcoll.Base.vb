#Region " Imports "
Imports System.Collections.ObjectModel
Imports EvraRio.EXT
#End Region

Namespace BASE
''' <summary>
''' Typed set of TRELPBIPRExt. Records are joined with "|#|", and each record keeps its own "|@|"
''' field separators.
''' </summary>
<Serializable()> Public Class TRELPBIPRCollBase
   Inherits Collection(Of TRELPBIPRExt)

#Region " Constructors "
   Public Sub New ()
   End Sub 'New
#End Region

#Region " Methods "
   ' Shallow copy.
   Public Overridable Function ShallowClone() As Collection(Of TRELPBIPRExt)
      ' The clone is a new list holding the same records, so adding or removing through either
      ' one does not show in the other.
      Dim pTargetTRELPBIPRCollExt As New TRELPBIPRCollExt()  ' Create Object.
      For Each pSourceTRELPBIPRExt As TRELPBIPRExt In Me
         pTargetTRELPBIPRCollExt.Add (pSourceTRELPBIPRExt)
      Next pSourceTRELPBIPRExt
      Return pTargetTRELPBIPRCollExt
   End Function 'ShallowClone

   ' Deep copy.
   Public Overridable Function DeepClone() As Collection(Of TRELPBIPRExt)
      Dim pTargetTRELPBIPRCollExt As New TRELPBIPRCollExt()  ' Create Object.
      Dim pTargetTRELPBIPRExt As TRELPBIPRExt
      For Each pSourceTRELPBIPRExt As TRELPBIPRExt In Me
         pTargetTRELPBIPRExt = New TRELPBIPRExt() ' Create Object.
         ' Each record is copied through its own DeepClone, so source and target share no records.
         pTargetTRELPBIPRExt = pSourceTRELPBIPRExt.DeepClone()
         pTargetTRELPBIPRCollExt.Add (pTargetTRELPBIPRExt)
      Next pSourceTRELPBIPRExt

      Return pTargetTRELPBIPRCollExt
   End Function 'DeepClone

   Public Function Serialize() As String
      Dim pString As String = String.Empty
      Dim psString As String = String.Empty
      For Each pTRELPBIPRExt As TRELPBIPRExt In Me
         pString = pTRELPBIPRExt.Serialize()
         psString &= pString & "|#|"
      Next pTRELPBIPRExt
      ' Drops the trailing "|#|". An empty collection gives String.Empty.
      If psString.Length > 3 Then psString = psString.Remove (psString.Length - 3)

      Return psString
   End Function

   ''' <summary>
   ''' Appends without clearing. String.Empty, as Serialize gives for an empty collection, adds no
   ''' items.
   ''' </summary>
   Public Function Deserialize (pString As String) As TRELPBIPRCollExt
      If String.IsNullOrEmpty (pString) Then Return Me
      Dim ArrayString() As String = Split (pString, "|#|")
      Dim pTRELPBIPRExt As TRELPBIPRExt

      For Each strTRELPBIPRExt In ArrayString
         pTRELPBIPRExt = New TRELPBIPRExt()
         pTRELPBIPRExt.Deserialize (strTRELPBIPRExt)
         Me.Add (pTRELPBIPRExt)
      Next

      Return Me
   End Function

#End Region
End Class 'TRELPBIPRCollBase
End Namespace 'EvraRio.BASE
