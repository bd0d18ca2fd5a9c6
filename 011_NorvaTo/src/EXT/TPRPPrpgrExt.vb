' Extends a property group with view state, a child collection of TPRPPrpprExt items and derived
' flags for binding. IsOrderPropertyGroup and IsTemplate are stored as bits 1 and 2 of
' fldFlagset1, not in fields of their own. Setters for IsChecked, CanAssign and IsAssigned also
' notify the read-only or inverted properties computed from them, so bound views refresh together.
' HasMissingProperties and DeepClone read the child collection, which Clear replaces with a new
' empty one.
Namespace EXT
''' <summary>
''' The MES Layer Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPrpgrExt
  Inherits BASE.TPRPPRPGRBase

#Region " Declarations "
  Private pvIsChecked As Boolean

  Private pvCanAssign As Boolean

  Private pvIsAssigned As Boolean
  Private pvIsExternal As Boolean
  Private pvIsOrderPropertyGroup As Boolean
  Private pvIsTemplate As Boolean
  Private pvTPRPPrpprCollObs As TPRPPrpprCollObsExt
  Private pvExternalDomainUid As String
#End Region

#Region " Public Properties "
    Public Property ExternalDomainUid() As String
        Get
            Return pvExternalDomainUid
        End Get
        Set(ByVal Value As String)
            pvExternalDomainUid = Value
            NotifyPropertyChanged("ExternalDomainUid")
        End Set
    End Property

    Public Overrides Property IsChecked() As Boolean
    Get
      Return pvIsChecked
    End Get
    Set(ByVal Value As Boolean)
      pvIsChecked = Value
      NotifyPropertyChanged("IsChecked")
      ' IsNotChecked has no field of its own, so its notification has to be raised here; setting
      ' IsNotChecked goes through this setter.
      NotifyPropertyChanged("IsNotChecked")
    End Set
  End Property

  Public Property IsNotChecked() As Boolean
    Get
      Return Not IsChecked
    End Get
    Set(ByVal Value As Boolean)
      IsChecked = Not Value
    End Set
  End Property

  Public Property CanAssign() As Boolean
    Get
      Return pvCanAssign
    End Get
    Set(ByVal Value As Boolean)
      pvCanAssign = Value
      NotifyPropertyChanged("CanAssign")
      ' CanEdit and CanNotAssign are computed from CanAssign, so they are notified whenever it
      ' changes.
      NotifyPropertyChanged("CanEdit")
      NotifyPropertyChanged("CanNotAssign")
    End Set
  End Property

  Public Property IsAssigned() As Boolean
    Get
      Return pvIsAssigned
    End Get
    Set(ByVal Value As Boolean)
      pvIsAssigned = Value
      NotifyPropertyChanged("IsAssigned")
      NotifyPropertyChanged("CanEdit")
    End Set
  End Property

  Public Property IsExternal() As Boolean
    Get
      Return pvIsExternal
    End Get
    Set(ByVal Value As Boolean)
      pvIsExternal = Value
      NotifyPropertyChanged("IsExternal")
    End Set
  End Property

  Public Property IsOrderPropertyGroup() As Boolean
    Get
      ' Tests only bit value 1; for example, fldFlagset1 = 3 gives True here, and IsTemplate is
      ' also True.
      If CBool(fldFlagset1 And 1) Then
        Return True
      Else
        Return False
      End If
    End Get
    Set(ByVal pValue As Boolean)
      If pValue Then
        fldFlagset1 = CShort(fldFlagset1 Or 1)
      Else
        ' And Not 1 clears only that bit: 3 And Not 1 gives 2, so the IsTemplate bit is kept; the
        ' result is converted with CShort before it is stored.
        fldFlagset1 = CShort(fldFlagset1 And Not 1)
      End If
      NotifyPropertyChanged("IsOrderPropertyGroup")
    End Set
  End Property

  Public Property IsTemplate() As Boolean
    Get
      If CBool(fldFlagset1 And 2) Then
        Return True
      Else
        Return False
      End If
    End Get
    Set(ByVal pValue As Boolean)
      If pValue Then
        fldFlagset1 = CShort(fldFlagset1 Or 2)
      Else
        fldFlagset1 = CShort(fldFlagset1 And Not 2)
      End If
      NotifyPropertyChanged("IsTemplate")
    End Set
  End Property

  Public Property TPRPPrpprCollObs() As TPRPPrpprCollObsExt
    Get
      Return pvTPRPPrpprCollObs
    End Get
    Set(ByVal Value As TPRPPrpprCollObsExt)
      pvTPRPPrpprCollObs = Value
      NotifyPropertyChanged("TPRPPrpprCollObs")
    End Set
  End Property

  ''' <summary>
  ''' True only when the group is not assigned and CanAssign is False; IsAssigned True or CanAssign
  ''' True each give False.
  ''' </summary>
  Public ReadOnly Property CanEdit() As Boolean
    Get
      If IsAssigned Then
        Return False
      End If
      If Not CanAssign Then
        Return True
      End If
      Return False
    End Get
  End Property

  Public ReadOnly Property CanNotAssign() As Boolean
    Get
      Return Not CanAssign
    End Get
  End Property

  Public ReadOnly Property HasMissingProperties() As Boolean
    Get
      ' Returns True at the first unchecked child; an empty collection gives False, and a
      ' collection of Nothing makes For Each throw NullReferenceException.
      For Each lTPRPPrpprExt As TPRPPrpprExt In TPRPPrpprCollObs
        If Not lTPRPPrpprExt.IsChecked Then
          Return True
        End If
      Next
      Return False
    End Get
  End Property

#End Region

#Region " Public Methods "

  Public Overrides Function DeepClone() As TPRPPrpgrExt
    Dim lTPRPPrpgrExt As New TPRPPrpgrExt
    lTPRPPrpgrExt.fldId = fldId
    lTPRPPrpgrExt.fldName = fldName
    lTPRPPrpgrExt.fldDescription = fldDescription
    lTPRPPrpgrExt.fldStateCd = fldStateCd
    lTPRPPrpgrExt.fldDummy_198 = fldDummy_198
    ' Clones the child collection as well, so the new group gets its own items; copying
    ' fldFlagset1 below carries both the order-group and template bits.
    lTPRPPrpgrExt.TPRPPrpprCollObs = CType(TPRPPrpprCollObs.DeepClone, TPRPPrpprCollObsExt)
    lTPRPPrpgrExt.fldFlagset1 = fldFlagset1
    lTPRPPrpgrExt.IsChecked = IsChecked
    lTPRPPrpgrExt.CanAssign = CanAssign
    lTPRPPrpgrExt.IsExternal = IsExternal
    lTPRPPrpgrExt.ExternalDomainUid = ExternalDomainUid
    Return lTPRPPrpgrExt
  End Function

  Public Overrides Sub Clear()
    MyBase.Clear()
    IsAssigned = False
    ' Gives the group a new empty child collection, so HasMissingProperties returns False after
    ' Clear.
    TPRPPrpprCollObs = New TPRPPrpprCollObsExt
    IsOrderPropertyGroup = False
    IsExternal = False
    ExternalDomainUid = String.Empty
  End Sub

#End Region

End Class
End Namespace
