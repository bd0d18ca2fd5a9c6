' Adds IbanCountry, IbanAccount, IsSelected and CountryName to the base record, and each setter
' raises a change notice under its own name. Clear resets the base first and then puts these
' fields and some inherited codes back to defaults.
Namespace EXT
Public Class TRELEmploExt : Inherits BASE.TRELEMPLOBase
    Private pvIbanCountry As String
    Public Property IbanCountry As String
        Get
            Return pvIbanCountry
        End Get
        Set(value As String)
            pvIbanCountry = value
            MyBase.NotifyPropertyChanged("IbanCountry")
        End Set
    End Property

    Private pvIbanAccount As String
    Public Property IbanAccount As String
        Get
            Return pvIbanAccount
        End Get
        Set(value As String)
            pvIbanAccount = value
            MyBase.NotifyPropertyChanged("IbanAccount")
        End Set
    End Property

    Private pvIsSelected As Boolean
    Public Property IsSelected As Boolean
        Get
            Return pvIsSelected
        End Get
        Set(value As Boolean)
            pvIsSelected = value
            MyBase.NotifyPropertyChanged("IsSelected")
        End Set
    End Property

    Private pvCountryName As String
    Public Property CountryName As String
        Get
            Return pvCountryName
        End Get
        Set(value As String)
            pvCountryName = value
            MyBase.NotifyPropertyChanged("CountryName")
        End Set
    End Property

    ''' <summary>
    ''' The base reset runs first, so the defaults set afterwards override anything it assigns. The
    ''' state code becomes "ACT", and each string field becomes empty rather than Nothing. Here the
    ''' two Iban parts are stored and cleared independently of each other.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        Me.fldStateCd = "ACT"
        Me.fldCountryIsoCd = String.Empty
        Me.fldLanguageCd = String.Empty
        Me.IbanAccount = String.Empty
        Me.IbanCountry = String.Empty
        Me.IsSelected = False
        Me.CountryName = String.Empty
    End Sub
End Class
End Namespace
