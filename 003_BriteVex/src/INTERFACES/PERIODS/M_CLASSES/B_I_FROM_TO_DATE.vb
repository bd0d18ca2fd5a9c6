' Holds an optional FROM_DATE/TO_DATE pair that raises PropertyChanged on every change and refuses
' to save a reversed range. Each setter stores its field, then calls NPC_CL with the matching N_
' name constant. Invoke_NPC_CL raises the event for a given property name.
Imports LyGLB00T.Errors
Imports LyGLB00T.Scopes
Imports LyGLB00T.Utils

Namespace INTERFACES.PERIODS.M_CLASSES
Public Class B_I_FROM_TO_DATE
    Implements I_B_DO, INPC_SUPPORT


    Public Event PropertyChanged(sender As Object, e As ComponentModel.PropertyChangedEventArgs) Implements ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Private, yet callable through the INPC_SUPPORT interface it implements.
    ''' </summary>
    Private Sub Invoke_NPC_CL(pProp As String) Implements INPC_SUPPORT.Invoke_NPC_CL
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(pProp))
    End Sub

    '#PROPERTY FROM_DATE#
    Public Property FROM_DATE() As Date?
        Get
            Return _FROM_DATE
        End Get
        Set(ByVal Value As Date?)
            ' The field is written before notifying, so listeners that read FROM_DATE see the new
            ' value.
            _FROM_DATE = Value : NPC_CL(N_FROM_DATE)
        End Set
    End Property
    Dim _FROM_DATE As Date?
    Public Const N_FROM_DATE = "FROM_DATE"

    '#PROPERTY TO_DATE#
    Public Property TO_DATE() As Date?
        Get
            Return _TO_DATE
        End Get
        Set(ByVal Value As Date?)
            _TO_DATE = Value : NPC_CL(N_TO_DATE)
        End Set
    End Property
    Dim _TO_DATE As Date?
    Public Const N_TO_DATE = "TO_DATE"


#Region "    BEFORE SAVE?  "
    '------------------------------------------------------------------------------------------------------------
    Public Overridable Function BEFORE_SAVE() As Boolean Implements I_B_DO.BEFORE_SAVE
        '.....................................................................................v.................................v....
        ' TASK : BEFORE_SAVE FOR COMMON I-CLASSES
        ' IN   : -
        ' OUT  : -
        '____________________________________________________________________________________________________________________________

        If Not Me.FROM_DATE Is Nothing Then
            If Not Me.TO_DATE Is Nothing Then
                ' With both ends set, day 10 as FROM and day 1 as TO fails and returns
                ' REPORT_ERROR's result for INVALID_INPUT. Equal dates pass.
                If Me.FROM_DATE > Me.TO_DATE Then Return REPORT_ERROR("INVALID_INPUT", True)
            End If
        End If

        ' Also reached when either bound is Nothing, so open-ended ranges pass.
        Return True

    End Function
#End Region

End Class
End Namespace
