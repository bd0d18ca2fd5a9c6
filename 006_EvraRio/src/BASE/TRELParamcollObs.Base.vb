#Region " Imports "
Imports System.Collections.ObjectModel
Imports EvraRio.EXT
#End Region

Namespace BASE
''' <summary>
''' Observable set of TRELParamExt. Records are joined with "|#|", and each record keeps its own
''' "|@|" field separators.
''' </summary>
<Serializable()> Public Class TRELPARAMCollObsBase
      Inherits ObservableCollection(Of TRELParamExt)

#Region " Constructors "
   Public Sub New ()
   End Sub 'New
#End Region

#Region " Methods "
   ' Shallow copy.
   Public Overridable Function ShallowClone() As ObservableCollection(Of TRELParamExt)
      ' The clone is a new list holding the same records, so adding or removing through either
      ' one does not show in the other.
      Dim pTargetTRELParamCollObsExt As New TRELParamCollObsExt()  ' Create Object.
      For Each pSourceTRELParamExt As TRELParamExt In Me
         pTargetTRELParamCollObsExt.Add (pSourceTRELParamExt)
      Next pSourceTRELParamExt
      Return pTargetTRELParamCollObsExt
   End Function 'ShallowClone

   ' Deep copy.
   Public Overridable Function DeepClone() As ObservableCollection(Of TRELParamExt)
      Dim pTargetTRELParamCollObsExt As New TRELParamCollObsExt()  ' Create Object.
      Dim pTargetTRELParamExt As TRELParamExt
      For Each pSourceTRELParamExt As TRELParamExt In Me
         pTargetTRELParamExt = New TRELParamExt() ' Create Object.
         ' Each record is copied through its own DeepClone, so source and target share no records.
         pTargetTRELParamExt = pSourceTRELParamExt.DeepClone()
         pTargetTRELParamCollObsExt.Add (pTargetTRELParamExt)
      Next pSourceTRELParamExt

      Return pTargetTRELParamCollObsExt
   End Function 'DeepClone

   Public Function Serialize() As String
      Dim pString As String = String.Empty
      Dim psString As String = String.Empty
      For Each pParamExt As TRELParamExt In Me
         pString = pParamExt.Serialize()
         psString &= pString & "|#|"
      Next pParamExt
      ' Drops the trailing "|#|". An empty collection gives String.Empty.
      If psString.Length > 3 Then psString = psString.Remove (psString.Length - 3)

      Return psString
   End Function

   ''' <summary>
   ''' Appends without clearing, and each Add raises CollectionChanged. String.Empty, as Serialize
   ''' gives for an empty collection, adds no items.
   ''' </summary>
   Public Function Deserialize (pString As String) As TRELParamCollObsExt
      If String.IsNullOrEmpty (pString) Then Return Me
      Dim ArrayString() As String = Split (pString, "|#|")
      Dim pTRELParamExt As TRELParamExt

      For Each strTRELParamExt In ArrayString
         pTRELParamExt = New TRELParamExt()
         pTRELParamExt.Deserialize (strTRELParamExt)
         Me.Add (pTRELParamExt)
      Next

      Return Me
   End Function

#End Region
End Class 'TRELPARAMCollObsBase
End Namespace 'EvraRio.BASE
