Imports System.Collections.ObjectModel
Imports LyPAR_TYPES.STRUCT
Imports LyPAR_TYPES.EXT

Namespace BASE

#Region "LyAuditingParam Base Type"

''' <summary>
''' Plain name/value parameter record: the fields of PARParam, with the text form, clone and
''' struct methods of the other PAR records.
''' </summary>
<Serializable()> _
Public Class TPARPARAMBase
    Inherits PARParam

    Public Overridable Function ShallowClone() As TPARPARAMExt

        Return MemberwiseClone()

    End Function

    Public Overridable Function DeepClone() As TPARPARAMExt

        Dim aRes As New TPARPARAMExt

        aRes.FillType(FillStruct())

        Return aRes

    End Function

    ''' <summary>
    ''' Four fields joined by "|@|", in the order Deserialize reads them.
    ''' </summary>
    Public Overridable Function Serialize() As String

        Return String.Join("|@|", fldType, fldValue, fldDataType, fldDummy20)

    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As TPARPARAMExt

        Dim aCol As String()
        aCol = Split(pString, "|@|")

        Me.fldType = aCol(0)
        Me.fldValue = aCol(1)
        Me.fldDataType = aCol(2)
        Me.fldDummy20 = aCol(3)

        Return Me

    End Function

    Public Function FillStruct() As TPARPARAMStruct

        Dim aRes As New TPARPARAMStruct

        aRes.fldType = Me.fldType
        aRes.fldValue = Me.fldValue
        aRes.fldDataType = Me.fldDataType
        aRes.fldDummy20 = Me.fldDummy20

        Return aRes

    End Function

    Public Sub FillType(ByVal pTPARPARAMStruct As TPARPARAMStruct)

        Me.fldType = pTPARPARAMStruct.fldType
        Me.fldValue = pTPARPARAMStruct.fldValue
        Me.fldDataType = pTPARPARAMStruct.fldDataType
        Me.fldDummy20 = pTPARPARAMStruct.fldDummy20

    End Sub

End Class

<Serializable()> _
Public Class TPARPARAMCollBase
    Inherits Collection(Of TPARPARAMExt)

End Class

<Serializable()> _
Public Class TPARPARAMCollObsBase
    Inherits ObservableCollection(Of TPARPARAMExt)

End Class

#End Region

End Namespace
