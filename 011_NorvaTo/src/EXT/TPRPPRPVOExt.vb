' Extends the base record with DataType and PointerDescription, both raising change notifications.
' DeepClone and Clear are overridden so the two extra fields are copied and reset. The base
' Serialize, Deserialize and Fill methods do not carry these two fields.
Namespace EXT
''' <summary>
''' The MES Layer Class for server side 
''' </summary>
<Serializable()>
Public Class TPRPPRPVOExt
  Inherits BASE.TPRPPRPVOBase

#Region " Declarations "
  Private pvDataType As String
  Private pvPointerDescription As String
  
#End Region

#Region " Public Properties "
    Public Property DataType() As String
        Get
            Return pvDataType
        End Get
        Set(ByVal Value As String)
            pvDataType = Value
            NotifyPropertyChanged("DataType")
        End Set
    End Property

    Public Property PointerDescription() As String
        Get
            Return pvPointerDescription
        End Get
        Set(ByVal Value As String)
            pvPointerDescription = Value
            NotifyPropertyChanged("PointerDescription")
        End Set
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Builds a new instance with all nine values copied, instead of the seven the base version
    ''' copies.
    ''' </summary>
    Public Overrides Function DeepClone() As TPRPPRPVOExt
        Dim lTPRPPRPVOExt As New TPRPPRPVOExt
        lTPRPPRPVOExt.fldPRPPR_ID = fldPRPPR_ID
        lTPRPPRPVOExt.fldSequence = fldSequence
        lTPRPPRPVOExt.fldLanguage = fldLanguage
        lTPRPPRPVOExt.fldDescription = fldDescription
        lTPRPPRPVOExt.fldStatus = fldStatus
        lTPRPPRPVOExt.fldSortOrder = fldSortOrder
        lTPRPPRPVOExt.fldDummy20 = fldDummy20
        lTPRPPRPVOExt.DataType = DataType
        lTPRPPRPVOExt.PointerDescription = PointerDescription
        Return lTPRPPRPVOExt
    End Function

    ''' <summary>
    ''' Base fields are reset first through MyBase.Clear, then the two extra fields become
    ''' String.Empty.
    ''' </summary>
    Public Overrides Sub Clear()
      MyBase.Clear()
    DataType = String.Empty
    PointerDescription = String.Empty
  End Sub

#End Region

End Class
End Namespace
