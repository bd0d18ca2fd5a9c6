' Holds one record with an id, sequence, language, description, status, sort order and a spare
' text field, and raises change notifications as values are set. It converts the record to and
' from a "|@|"-delimited string, a STRUCT.TPRPPRPVOStruct and a late-bound object, and can clone
' it. The clone and Deserialize methods return TPRPPRPVOExt, so they expect the instance to be
' that subclass at run time.
Namespace BASE
''' <summary>
''' The MES Layer Class for server side
''' </summary>
<Serializable()>
Public Class TPRPPRPVOBase
  Inherits WellaVan.GLBTypeBase

#Region " Declarations "
  Private pvPRPPR_ID As Long
  Private pvSequence As Short
  Private pvLanguage As String
  Private pvDescription As String
  Private pvStatus As Short
  Private pvSortOrder As Short
  Private pvDummy20 As String
#End Region

#Region " Public Properties "
  ''' <summary>
  ''' Each setter stores the value and then raises NotifyPropertyChanged with the property's own
  ''' name, even when the value has not changed.
  ''' </summary>
  Public Overridable Property fldPRPPR_ID() As Long
    Get
      Return pvPRPPR_ID
    End Get
    Set(ByVal Value As Long)
      pvPRPPR_ID = Value
      NotifyPropertyChanged("fldPRPPR_ID")
    End Set
  End Property

  Public Overridable Property fldSequence() As Short
    Get
      Return pvSequence
    End Get
    Set(ByVal Value As Short)
      pvSequence = Value
      NotifyPropertyChanged("fldSequence")
    End Set
  End Property

  Public Overridable Property fldLanguage() As String
    Get
      Return pvLanguage
    End Get
    Set(ByVal Value As String)
      pvLanguage = Value
      NotifyPropertyChanged("fldLanguage")
    End Set
  End Property

  Public Overridable Property fldDescription() As String
    Get
      Return pvDescription
    End Get
    Set(ByVal Value As String)
      pvDescription = Value
      NotifyPropertyChanged("fldDescription")
    End Set
  End Property

  Public Overridable Property fldStatus() As Short
    Get
      Return pvStatus
    End Get
    Set(ByVal Value As Short)
      pvStatus = Value
      NotifyPropertyChanged("fldStatus")
    End Set
  End Property

  Public Overridable Property fldSortOrder() As Short
    Get
      Return pvSortOrder
    End Get
    Set(ByVal Value As Short)
      pvSortOrder = Value
      NotifyPropertyChanged("fldSortOrder")
    End Set
  End Property

  Public Overridable Property fldDummy20() As String
    Get
      Return pvDummy20
    End Get
    Set(ByVal Value As String)
      pvDummy20 = Value
      NotifyPropertyChanged("fldDummy20")
    End Set
  End Property

#End Region

#Region " Public Methods "

  ''' <summary>
  ''' Resets through the setters, so each of the seven fields raises a notification; text fields
  ''' become String.Empty, not Nothing.
  ''' </summary>
  Public Overrides Sub Clear()
        fldPRPPR_ID = 0
        fldSequence = 0
        fldLanguage = String.Empty
        fldDescription = String.Empty
        fldStatus = 0
        fldSortOrder = 0
        fldDummy20 = String.Empty
    End Sub

  ' Shallow Copy: Adresses to referenced objects will be copied
  Public Overridable Function ShallowClone() As EXT.TPRPPRPVOExt
    ' MemberwiseClone copies field by field, so the clone shares referenced objects; CType throws
    ' InvalidCastException unless the instance is a TPRPPRPVOExt.
    Return CType(MemberwiseClone(), EXT.TPRPPRPVOExt)
  End Function

  ' Deep Copy: The whole objectgraph will be copied as a clone
  Public Overridable Function DeepClone() As EXT.TPRPPRPVOExt
    ' Copies the seven base fields into a new TPRPPRPVOExt; TPRPPRPVOExt overrides this to copy
    ' its own fields too.
    Dim lTPRPPrpVO As New EXT.TPRPPRPVOExt
    lTPRPPrpVO.fldPRPPR_ID = fldPRPPR_ID
    lTPRPPrpVO.fldSequence = fldSequence
    lTPRPPrpVO.fldLanguage = fldLanguage
    lTPRPPrpVO.fldDescription = fldDescription
    lTPRPPrpVO.fldStatus = fldStatus
    lTPRPPrpVO.fldSortOrder = fldSortOrder
    lTPRPPrpVO.fldDummy20 = fldDummy20
    Return lTPRPPrpVO
  End Function

  ''' <summary>
  ''' Serialize the object into a string
  ''' </summary>
  Public Overridable Function Serialize() As String
    Dim lString As String = String.Empty
    lString = lString & fldPRPPR_ID.ToString & "|@|"
    lString = lString & fldSequence.ToString & "|@|"
    ' A string field that is Nothing is written as empty text.
    lString = lString & fldLanguage & "|@|"
    lString = lString & fldDescription & "|@|"
    lString = lString & fldStatus.ToString & "|@|"
    lString = lString & fldSortOrder.ToString & "|@|"
    lString = lString & fldDummy20 & "|@|"
    ' Each field is followed by the separator, so dropping the last three characters removes only
    ' the final one; ID 5, Sequence 1, Language "EN", Description "Red", Status 0, SortOrder 2 and
    ' an empty Dummy20 give "5|@|1|@|EN|@|Red|@|0|@|2|@|".
    lString = lString.Remove(lString.Length - 3)
    Return lString
  End Function

  ''' <summary>
  ''' Deserialize a string back to the object
  ''' </summary>
  Public Overridable Function Deserialize(ByVal pString As String) As EXT.TPRPPRPVOExt
    ' Parts are read in the order Serialize writes them; fewer than seven parts raise
    ' IndexOutOfRangeException, and non-numeric text or a number outside the Short range makes
    ' CLng or CShort throw.
    Dim lstringColl() As String = Split(pString, "|@|")
    fldPRPPR_ID = CLng(lstringColl(0))
    fldSequence = CShort(lstringColl(1))
    fldLanguage = CStr(lstringColl(2))
    fldDescription = CStr(lstringColl(3))
    fldStatus = CShort(lstringColl(4))
    fldSortOrder = CShort(lstringColl(5))
    fldDummy20 = CStr(lstringColl(6))
    Return CType(Me, EXT.TPRPPRPVOExt)
  End Function

  ' helper method for converting a Class to a Structure
  Public Function FillStruct() As STRUCT.TPRPPRPVOStruct
    Dim lTPRPPRPVOStruct As New STRUCT.TPRPPRPVOStruct
    With lTPRPPRPVOStruct
    .fldPRPPR_ID = fldPRPPR_ID
      .fldSequence = fldSequence
      .fldLanguage = fldLanguage
      .fldDescription = fldDescription
      .fldStatus = fldStatus
      .fldSortOrder = fldSortOrder
      .fldDummy20 = fldDummy20
    End With
    Return lTPRPPRPVOStruct
  End Function

  ' helper method for Converting a Structure to a Class
  Public Sub FillType(ByVal pTPRPPRPVOStruct As STRUCT.TPRPPRPVOStruct)
    With pTPRPPRPVOStruct
    fldPRPPR_ID = .fldPRPPR_ID
      fldSequence = .fldSequence
      fldLanguage = .fldLanguage
      fldDescription = .fldDescription
      fldStatus = .fldStatus
      fldSortOrder = .fldSortOrder
      fldDummy20 = .fldDummy20
    End With
  End Sub

  ' helper method for converting a Class to a Thrift Structure
  Public Sub FillStructThrift(ByRef pTPRPPRPVOStruct As Object)
    ' The parameter is typed Object, so each member is resolved by late binding at run time; the
    ' target needs members with these exact names, or MissingMemberException is raised.
    pTPRPPRPVOStruct.fldPRPPR_ID = fldPRPPR_ID
    pTPRPPRPVOStruct.fldSequence = fldSequence
    pTPRPPRPVOStruct.fldLanguage = fldLanguage
    pTPRPPRPVOStruct.fldDescription = fldDescription
    pTPRPPRPVOStruct.fldStatus = fldStatus
    pTPRPPRPVOStruct.fldSortOrder = fldSortOrder
    pTPRPPRPVOStruct.fldDummy20 = fldDummy20
  End Sub

  ' helper method for Converting a Thrift Structure to a Class
  Public Sub FillTypeThrift(ByVal pTPRPPRPVOStruct As Object)
    ' Reads the same seven members by late binding and assigns them through the setters, raising a
    ' notification for each.
    fldPRPPR_ID = pTPRPPRPVOStruct.fldPRPPR_ID
    fldSequence = pTPRPPRPVOStruct.fldSequence
    fldLanguage = pTPRPPRPVOStruct.fldLanguage
    fldDescription = pTPRPPRPVOStruct.fldDescription
    fldStatus = pTPRPPRPVOStruct.fldStatus
    fldSortOrder = pTPRPPRPVOStruct.fldSortOrder
    fldDummy20 = pTPRPPRPVOStruct.fldDummy20
  End Sub

#End Region

End Class
End Namespace
