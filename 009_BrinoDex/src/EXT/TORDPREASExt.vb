Imports BrinoDex.BASE

Namespace EXT
    ''' <summary>
    ''' This class extends TORDPREASBase
    ''' </summary>
    ''' <remarks>
    ''' All buisness relevant functions shall be implemented in this class
    ''' </remarks>
    <Serializable()> _
    Public Class TORDPREASExt
        Inherits TORDPREASBase

        Private pvSupplierName As String

        Public Property SupplierName() As String
            Get
                Return Me.pvSupplierName
            End Get
            Set(ByVal value As String)
                Me.pvSupplierName = value
                NotifyPropertyChanged("SupplierName")
            End Set
        End Property


        ''' <summary>
        ''' SupplierName is reset first, then the base fields. The MyBase call must stay so that
        ''' base state is cleared too.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.SupplierName = String.Empty
            MyBase.Clear()
        End Sub

    End Class
End Namespace
