Imports BrinoDex.BASE
Namespace EXT
    ''' <summary>
    ''' This class extends TORDTGSGRBase
    ''' </summary>
    ''' <remarks>
    ''' All buisness relevant functions shall be implemented in this class
    ''' </remarks>
    <Serializable()> _
    Public Class TORDTGSGRExt
        Inherits TORDTGSGRBase

        Private pvRelationName As String
        Public Property RelationName() As String
            Get
                Return Me.pvRelationName
            End Get
            Set(ByVal value As String)
                Me.pvRelationName = value
                NotifyPropertyChanged("RelationName")
            End Set
        End Property

        Sub New()

        End Sub
        ''' <summary>
        ''' Resets the base fields through MyBase.Clear and then resets RelationName.
        ''' </summary>
        Public Overrides Sub Clear()
            MyBase.Clear()
            Me.RelationName = String.Empty
        End Sub

        ''' <returns>Returns a new instance of TORDTGSGRExt which is a deep copy of this instance</returns>
        Public Overrides Function DeepClone() As TORDTGSGRExt
            Dim myDeepCloneTORDTGSGRExt As New TORDTGSGRExt
            myDeepCloneTORDTGSGRExt = MyBase.DeepClone

            ' RelationName is set after the base copy. The result depends on the base DeepClone
            ' returning a TORDTGSGRExt, or the assignment fails.
            myDeepCloneTORDTGSGRExt.RelationName = Me.RelationName

            Return myDeepCloneTORDTGSGRExt
        End Function

    End Class
End Namespace
