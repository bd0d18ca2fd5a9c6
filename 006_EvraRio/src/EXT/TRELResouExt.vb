' Adds two parent-relation values, a table name and an Int64 id, and each one announces its own
' changes. Clear resets both values along with the state code.
Imports WellaVan


Namespace EXT
<System.Serializable()> Public Class TRELResouExt : Inherits BASE.TRELRESOUBase

    Private pvParentRelationPointerTable As String
    Public Property ParentRelationPointerTable As String
        Get
            Return pvParentRelationPointerTable
        End Get
        Set(value As String)
            pvParentRelationPointerTable = value
            MyBase.NotifyPropertyChanged("ParentRelationPointerTable")
        End Set
    End Property

    Private pvParentRelationPointerId As Int64
    Public Property ParentRelationPointerId As Int64
        Get
            Return pvParentRelationPointerId
        End Get
        Set(value As Int64)
            pvParentRelationPointerId = value
            MyBase.NotifyPropertyChanged("ParentRelationPointerId")
        End Set
    End Property

    ''' <summary>
    ''' After the base reset, the state code becomes "ACT", the id becomes 0 and the table becomes
    ''' an empty string, so a cleared record carries no parent-relation values.
    ''' </summary>
    Public Overrides Sub Clear()
        Dim vException As GLBExceptionBase = Nothing
        MyBase.Clear()
        Me.fldStateCd = "ACT"

        Me.ParentRelationPointerId = 0
        Me.ParentRelationPointerTable = String.Empty


    End Sub
End Class
End Namespace
