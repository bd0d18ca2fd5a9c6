Imports System.Collections.ObjectModel
Imports EvdeTec.EXT
Imports EvdeTec.STRUCT

Namespace BASE

   ''' <summary>
   ''' Classification record CLAS0, in the generated pattern of TBASTREEH01Base: fields as in TBASCLAS0Struct.
   ''' </summary>
   <Serializable()> _
   Public Class TBASCLAS0Base
      Inherits WellaVan.GLBTypeBase

      Private pvId As Long
      Private pvDescription As String
      Private pvReserved As Short
      Private pvSelectable As Short
      Private pvDummy20 As String
      Public Overridable Property fldId() As Long
         Get
            Return pvId
         End Get
         Set(ByVal Value As Long)
            pvId = Value
            Me.NotifyPropertyChanged("fldId")
         End Set
      End Property
      Public Overridable Property fldDescription() As String
         Get
            Return pvDescription
         End Get
         Set(ByVal Value As String)
            pvDescription = Value
            Me.NotifyPropertyChanged("fldDescription")
         End Set
      End Property
      Public Overridable Property fldReserved() As Short
         Get
            Return pvReserved
         End Get
         Set(ByVal Value As Short)
            pvReserved = Value
            Me.NotifyPropertyChanged("fldReserved")
         End Set
      End Property
      Public Overridable Property fldSelectable() As Short
         Get
            Return pvSelectable
         End Get
         Set(ByVal Value As Short)
            pvSelectable = Value
            Me.NotifyPropertyChanged("fldSelectable")
         End Set
      End Property
      Public Overridable Property fldDummy20() As String
         Get
            Return pvDummy20
         End Get
         Set(ByVal Value As String)
            pvDummy20 = Value
            Me.NotifyPropertyChanged("fldDummy20")
         End Set
      End Property

      Public Overrides Sub Clear()
         Me.fldId = 0
         Me.fldDescription = String.Empty
         Me.fldReserved = 0
         Me.fldSelectable = 0
         Me.fldDummy20 = String.Empty
      End Sub

      Public Overridable Function ShallowClone() As TBASClas0Ext
         Return CType(Me.MemberwiseClone(), TBASClas0Ext)
      End Function

      Public Overridable Function DeepClone() As TBASClas0Ext
         Dim lvCloned As New TBASClas0Ext
         lvCloned.fldId = Me.fldId
         lvCloned.fldDescription = Me.fldDescription
         lvCloned.fldReserved = Me.fldReserved
         lvCloned.fldSelectable = Me.fldSelectable
         lvCloned.fldDummy20 = Me.fldDummy20
         Return lvCloned
      End Function

      Public Overridable Function Serialize() As String
         Dim lvSerialisation As String = String.Empty
         lvSerialisation += Me.fldId.ToString + "|@|"
         lvSerialisation += Me.fldDescription.ToString + "|@|"
         lvSerialisation += Me.fldReserved.ToString + "|@|"
         lvSerialisation += Me.fldSelectable.ToString + "|@|"
         lvSerialisation += Me.fldDummy20.ToString + "|@|"
         lvSerialisation = lvSerialisation.Remove(lvSerialisation.Length - 3)
         Return lvSerialisation
      End Function

      Public Overridable Function Deserialize(ByVal pString As String) As TBASClas0Ext
         Dim larDetails() As String = Split(pString, "|@|")
         Me.fldId = CLng(larDetails(0))
         Me.fldDescription = larDetails(1)
         Me.fldReserved = CShort(larDetails(2))
         Me.fldSelectable = CShort(larDetails(3))
         Me.fldDummy20 = larDetails(4)
         Return CType(Me, TBASClas0Ext)
      End Function

      Public Function FillStruct() As TBASCLAS0Struct
         Dim lvTBASCLAS0Struct As New TBASCLAS0Struct
         lvTBASCLAS0Struct.fldId = Me.fldId
         lvTBASCLAS0Struct.fldDescription = Me.fldDescription
         lvTBASCLAS0Struct.fldReserved = Me.fldReserved
         lvTBASCLAS0Struct.fldSelectable = Me.fldSelectable
         lvTBASCLAS0Struct.fldDummy20 = Me.fldDummy20
         Return lvTBASCLAS0Struct
      End Function

      Public Sub FillType(pTBASCLAS0Struct As TBASCLAS0Struct)
         Me.fldId = pTBASCLAS0Struct.fldId
         Me.fldDescription = pTBASCLAS0Struct.fldDescription
         Me.fldReserved = pTBASCLAS0Struct.fldReserved
         Me.fldSelectable = pTBASCLAS0Struct.fldSelectable
         Me.fldDummy20 = pTBASCLAS0Struct.fldDummy20
      End Sub
   End Class

   <Serializable()> _
   Public Class TBASCLAS0CollBase
      Inherits Collection(Of TBASClas0Ext)

      Public Overridable Function DeepClone() As Collection(Of TBASClas0Ext)
         Dim lvCloned As New TBASClas0CollExt
         For Each itm As TBASClas0Ext In Me
            lvCloned.Add(itm.DeepClone)
         Next
         Return lvCloned
      End Function

      Public Function Serialize() As String
         Dim sglMaster As String = String.Empty
         For Each sglEntry As TBASClas0Ext In Me
            sglMaster += sglEntry.Serialize + "|#|"
         Next
         If sglMaster.Length > 3 Then sglMaster = sglMaster.Remove(sglMaster.Length - 3)
         Return sglMaster
      End Function

      Public Function Deserialize(ByVal pString As String) As TBASClas0CollExt
         For Each lvstrLINEmath As String In Split(pString, "|#|")
            Dim lvCLAS0 As New TBASClas0Ext
            lvCLAS0.Deserialize(lvstrLINEmath)
            Me.Add(lvCLAS0)
         Next
         Return CType(Me, TBASClas0CollExt)
      End Function
   End Class

   <Serializable()> _
   Public Class TBASCLAS0CollObsBase
      Inherits ObservableCollection(Of TBASClas0Ext)

      Public Overridable Function DeepClone() As ObservableCollection(Of TBASClas0Ext)
         Dim lvCloned As New TBASClas0CollObsExt
         For Each itm As TBASClas0Ext In Me
            lvCloned.Add(itm.DeepClone)
         Next
         Return lvCloned
      End Function

      Public Function Serialize() As String
         Dim sglMaster As String = String.Empty
         For Each sglEntry As TBASClas0Ext In Me
            sglMaster += sglEntry.Serialize + "|#|"
         Next
         If sglMaster.Length > 3 Then sglMaster = sglMaster.Remove(sglMaster.Length - 3)
         Return sglMaster
      End Function

      Public Function Deserialize(ByVal pString As String) As TBASClas0CollObsExt
         For Each lvstrLINEmath As String In Split(pString, "|#|")
            Dim lvCLAS0 As New TBASClas0Ext
            lvCLAS0.Deserialize(lvstrLINEmath)
            Me.Add(lvCLAS0)
         Next
         Return CType(Me, TBASClas0CollObsExt)
      End Function
   End Class
End Namespace
