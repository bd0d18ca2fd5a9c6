Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Runtime.CompilerServices

Namespace Global.LyGLB00T.Utils

''' <summary>
''' Base of the business objects: one record of the table its generated half (M.LG) names, kept by
''' CLASS_DB_MAIN and queried through CLASS_DB.
''' </summary>
Public MustInherit Class A_ADO
    Implements I_B_DO

    Public ReadOnly Property CLASS_DB_MAIN As CLASS_DB_MAIN
    Public ReadOnly Property CLASS_DB As CLASS_DB

    Protected Sub New()
        _CLASS_DB_MAIN = New CLASS_DB_MAIN(Me)
        _CLASS_DB = New CLASS_DB(_CLASS_DB_MAIN)
    End Sub

    ''' <summary>Checks a record before CLASS_DB_MAIN saves it; False keeps it unsaved.</summary>
    Public Overridable Function BEFORE_SAVE() As Boolean Implements I_B_DO.BEFORE_SAVE
        Return True
    End Function

    ''' <summary>Fills a new record (one CLASS_DB_MAIN.Init gets without ID).</summary>
    Public Overridable Function SET_DEFAULT_VALUES() As Boolean
        Return True
    End Function

End Class

''' <summary>
''' A list of the business objects T that the filter set on CLASS_DB selects, for the views.
''' </summary>
Public Class F_ADO(Of T As {A_ADO, New})
    Inherits ObservableCollection(Of T)

    Public ReadOnly Property CLASS_DB As CLASS_DB = New T().CLASS_DB

    Public Function FILL() As Boolean
        Me.Clear()
        For Each lKey In CLASS_DB.SELECT_KEYS()
            Dim lItem As New T
            If Not lItem.CLASS_DB_MAIN.LOAD(lKey) Then Return False
            Me.Add(lItem)
        Next
        Return True
    End Function

End Class

Public Interface I_B_DO
    Function BEFORE_SAVE() As Boolean
End Interface

Public Interface INPC_SUPPORT
    Inherits INotifyPropertyChanged
    Sub Invoke_NPC_CL(pProp As String)
End Interface

Public Interface I_MODULE_FILTER(Of T)
    Function GET_PRIVATE_FILTERS() As Integer?
End Interface

Public Module NPC

    ''' <summary>Raises PropertyChanged of the object for the property named.</summary>
    <Extension>
    Public Sub NPC_CL(pObj As INPC_SUPPORT, pProp As String)
        pObj.Invoke_NPC_CL(pProp)
    End Sub

End Module

End Namespace
