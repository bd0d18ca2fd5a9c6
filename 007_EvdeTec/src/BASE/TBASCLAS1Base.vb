Imports System.Collections.ObjectModel
Imports EvdeTec.EXT
Imports EvdeTec.STRUCT

Namespace BASE

   ''' <summary>
   ''' Classification record CLAS1, in the generated pattern of TBASTREEH01Base: fields as in TBASCLAS1Struct.
   ''' </summary>
   <Serializable()> _
   Public Class TBASCLAS1Base
      Inherits WellaVan.GLBTypeBase

      Private pvId As Integer
      Private pvTrCd As String
      Private pvDescription As String
      Private pvReserved As Short
      Private pvSelectable As Short
      Private pvDummy20 As String
      Public Overridable Property fldId() As Integer
         Get
            Return pvId
         End Get
         Set(ByVal Value As Integer)
            pvId = Value
            Me.NotifyPropertyChanged("fldId")
         End Set
      End Property
      Public Overridable Property fldTrCd() As String
         Get
            Return pvTrCd
         End Get
         Set(ByVal Value As String)
            pvTrCd = Value
            Me.NotifyPropertyChanged("fldTrCd")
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
         Me.fldTrCd = String.Empty
         Me.fldDescription = String.Empty
         Me.fldReserved = 0
         Me.fldSelectable = 0
         Me.fldDummy20 = String.Empty
      End Sub

      Public Overridable Function ShallowClone() As TBASClas1Ext
         Return CType(Me.MemberwiseClone(), TBASClas1Ext)
      End Function

      Public Overridable Function DeepClone() As TBASClas1Ext
         Dim lvCloned As New TBASClas1Ext
         lvCloned.fldId = Me.fldId
         lvCloned.fldTrCd = Me.fldTrCd
         lvCloned.fldDescription = Me.fldDescription
         lvCloned.fldReserved = Me.fldReserved
         lvCloned.fldSelectable = Me.fldSelectable
         lvCloned.fldDummy20 = Me.fldDummy20
         Return lvCloned
      End Function

      Public Overridable Function Serialize() As String
         Dim lvSerialisation As String = String.Empty
         lvSerialisation += Me.fldId.ToString + "|@|"
         lvSerialisation += Me.fldTrCd.ToString + "|@|"
         lvSerialisation += Me.fldDescription.ToString + "|@|"
         lvSerialisation += Me.fldReserved.ToString + "|@|"
         lvSerialisation += Me.fldSelectable.ToString + "|@|"
         lvSerialisation += Me.fldDummy20.ToString + "|@|"
         lvSerialisation = lvSerialisation.Remove(lvSerialisation.Length - 3)
         Return lvSerialisation
      End Function

      Public Overridable Function Deserialize(ByVal pString As String) As TBASClas1Ext
         Dim larDetails() As String = Split(pString, "|@|")
         Me.fldId = CInt(larDetails(0))
         Me.fldTrCd = larDetails(1)
         Me.fldDescription = larDetails(2)
         Me.fldReserved = CShort(larDetails(3))
         Me.fldSelectable = CShort(larDetails(4))
         Me.fldDummy20 = larDetails(5)
         Return CType(Me, TBASClas1Ext)
      End Function

      Public Function FillStruct() As TBASCLAS1Struct
         Dim lvTBASCLAS1Struct As New TBASCLAS1Struct
         lvTBASCLAS1Struct.fldId = Me.fldId
         lvTBASCLAS1Struct.fldTrCd = Me.fldTrCd
         lvTBASCLAS1Struct.fldDescription = Me.fldDescription
         lvTBASCLAS1Struct.fldReserved = Me.fldReserved
         lvTBASCLAS1Struct.fldSelectable = Me.fldSelectable
         lvTBASCLAS1Struct.fldDummy20 = Me.fldDummy20
         Return lvTBASCLAS1Struct
      End Function

      Public Sub FillType(pTBASCLAS1Struct As TBASCLAS1Struct)
         Me.fldId = pTBASCLAS1Struct.fldId
         Me.fldTrCd = pTBASCLAS1Struct.fldTrCd
         Me.fldDescription = pTBASCLAS1Struct.fldDescription
         Me.fldReserved = pTBASCLAS1Struct.fldReserved
         Me.fldSelectable = pTBASCLAS1Struct.fldSelectable
         Me.fldDummy20 = pTBASCLAS1Struct.fldDummy20
      End Sub
   End Class

   <Serializable()> _
   Public Class TBASCLAS1CollBase
      Inherits Collection(Of TBASClas1Ext)

      Public Overridable Function DeepClone() As Collection(Of TBASClas1Ext)
         Dim lvCloned As New TBASClas1CollExt
         For Each itm As TBASClas1Ext In Me
            lvCloned.Add(itm.DeepClone)
         Next
         Return lvCloned
      End Function

      Public Function Serialize() As String
         Dim sglMaster As String = String.Empty
         For Each sglEntry As TBASClas1Ext In Me
            sglMaster += sglEntry.Serialize + "|#|"
         Next
         If sglMaster.Length > 3 Then sglMaster = sglMaster.Remove(sglMaster.Length - 3)
         Return sglMaster
      End Function

      Public Function Deserialize(ByVal pString As String) As TBASClas1CollExt
         For Each lvstrLINEmath As String In Split(pString, "|#|")
            Dim lvCLAS1 As New TBASClas1Ext
            lvCLAS1.Deserialize(lvstrLINEmath)
            Me.Add(lvCLAS1)
         Next
         Return CType(Me, TBASClas1CollExt)
      End Function
   End Class

   <Serializable()> _
   Public Class TBASCLAS1CollObsBase
      Inherits ObservableCollection(Of TBASClas1Ext)

      Public Overridable Function DeepClone() As ObservableCollection(Of TBASClas1Ext)
         Dim lvCloned As New TBASClas1CollObsExt
         For Each itm As TBASClas1Ext In Me
            lvCloned.Add(itm.DeepClone)
         Next
         Return lvCloned
      End Function

      Public Function Serialize() As String
         Dim sglMaster As String = String.Empty
         For Each sglEntry As TBASClas1Ext In Me
            sglMaster += sglEntry.Serialize + "|#|"
         Next
         If sglMaster.Length > 3 Then sglMaster = sglMaster.Remove(sglMaster.Length - 3)
         Return sglMaster
      End Function

      Public Function Deserialize(ByVal pString As String) As TBASClas1CollObsExt
         For Each lvstrLINEmath As String In Split(pString, "|#|")
            Dim lvCLAS1 As New TBASClas1Ext
            lvCLAS1.Deserialize(lvstrLINEmath)
            Me.Add(lvCLAS1)
         Next
         Return CType(Me, TBASClas1CollObsExt)
      End Function
   End Class
End Namespace
