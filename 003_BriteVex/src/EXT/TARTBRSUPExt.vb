' Adds three string properties, Type, BlackboxName and SupplierName, to BASE.TARTBRSUPBase. Each
' setter stores its value and then raises NotifyPropertyChanged with the property's name. Clear
' and DeepClone are overridden to cover the three strings. Clear blanks them before delegating to
' the base, and DeepClone copies them onto the object the base clone returns.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTBRSUPExt
    Inherits BASE.TARTBRSUPBase


    Private pvType As String

    Private pvBlackBoxName As String

    Private pvSupplierName As String

    ''' <summary>
    ''' No explicit MyBase.New call, so VB calls the base parameterless constructor implicitly; the
    ''' three strings stay Nothing until a setter or Clear runs.
    ''' </summary>
    Sub New()

    End Sub


    Public Property Type As String
        Get
            Return pvType
        End Get
        Set(value As String)
            pvType = value
            NotifyPropertyChanged("Type")
        End Set
    End Property

    Public Property BlackboxName As String
        Get
            Return pvBlackBoxName
        End Get
        Set(value As String)
            pvBlackBoxName = value
            NotifyPropertyChanged("BlackboxName")
        End Set
    End Property

    Public Property SupplierName As String
        Get
            Return pvSupplierName
        End Get
        Set(value As String)
            pvSupplierName = value
            NotifyPropertyChanged("SupplierName")
        End Set
    End Property

    Public Overrides Sub Clear()
        ' Blanking goes through the properties, so each reset raises its own change notification
        ' before the base Clear runs.
        Me.Type = String.Empty
        Me.BlackboxName = String.Empty
        Me.SupplierName = String.Empty
        MyBase.Clear()

    End Sub

    Public Overrides Function DeepClone() As TARTBRSUPExt
        Dim lvRet As New TARTBRSUPExt

        lvRet = MyBase.DeepClone()
        ' Copied onto the base clone so the returned object also carries the three extra strings.
        lvRet.Type = Me.Type
        lvRet.BlackboxName = Me.BlackboxName
        lvRet.SupplierName = Me.SupplierName


        Return lvRet

    End Function
End Class
End Namespace
