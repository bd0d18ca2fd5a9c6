' Adds a Username and a read-only OrderStatus text to the BASE.TORDLINDTBase record. OrderStatus
' is derived from the numeric fldTBL_ORDSTATE, which is overridden so that each write also
' notifies listeners bound to OrderStatus.
Imports CalsaZo00T
Imports ZalneRia01T

Namespace EXT


<Serializable()> _
Public Class TORDLINDTExt
    Inherits BASE.TORDLINDTBase

#Region " PRIVATE VARIABLES "

    Private pvOrderStatus As String
    Private pvUsername As String

#End Region
#Region " PUBLIC PROPERTIES "
    Public Overrides Property fldTBL_ORDSTATE As Long
        Get
            Return MyBase.fldTBL_ORDSTATE
        End Get
        Set(ByVal Value As Long)
            MyBase.fldTBL_ORDSTATE = Value
            ' OrderStatus has no setter of its own, so this is the one place its change is
            ' announced.
            NotifyPropertyChanged("OrderStatus")
        End Set
    End Property

    Public ReadOnly Property OrderStatus() As String
        Get
            ' The state is cast to TORDOrdlineStateEnum, and that value's description is returned.
            OrderStatus = ENUMS.EnumHelper.GetEnumDescription(CType(fldTBL_ORDSTATE, ENUMS.TORDOrdlineStateEnum))
        End Get
    End Property

    Public Property Username() As String
        Get
            Username = pvUsername
        End Get
        Set(ByVal Value As String)
            pvUsername = Value
            NotifyPropertyChanged("Username")
        End Set
    End Property

#End Region
End Class
End Namespace
