' Adds a UserName string to the BASE.TORDCHANGBase record. The value is held in a private field,
' and every set raises a change notification, even when the value is unchanged.
Imports CalsaZo00T

Namespace EXT

    <Serializable()> _
    Public Class TORDCHANGExt
        Inherits BASE.TORDCHANGBase


        Private pvUserName As String
        Public Property UserName() As String
            Get
                UserName = pvUserName
            End Get
            Set(ByVal Value As String)
                pvUserName = Value
                NotifyPropertyChanged("UserName")
            End Set
        End Property


    End Class
End Namespace
