' Keeps a joined fldIban value in step with its two parts, IbanCountry and IbanAccount. Reading
' fldIban concatenates the parts, and writing it splits the string. Writing either part
' re-announces fldIban, so views bound to either form stay current. Clear restores defaults after
' the base reset.
Imports WellaVan

Namespace EXT
Public Class TRELEnterExt : Inherits BASE.TRELENTERBase
    ''' <summary>
    ''' This override has no storage of its own and is always rebuilt from the two part fields.
    ''' </summary>
    Public Overrides Property fldIban As String
        Get
            Return IbanCountry + IbanAccount
        End Get
        Set(value As String)
            ' A value of two or more characters is split after the second character. For example,
            ' "XX1234" gives IbanCountry "XX" and IbanAccount "1234". A shorter value, or Nothing
            ' (Len returns 0), replaces only the country part. The account part then keeps its
            ' earlier value and reappears in the next read.
            If Len(value) >= 2 Then
                ' Backing fields are written directly, so the part setters are not run from here.
                pvIbanCountry = value.Substring(0, 2)
                MyBase.NotifyPropertyChanged("IbanCountry")
                pvIbanAccount = value.Substring(2)
                MyBase.NotifyPropertyChanged("IbanAccount")
            Else
                pvIbanCountry = value
                MyBase.NotifyPropertyChanged("IbanCountry")
            End If

            MyBase.NotifyPropertyChanged("fldIban")
        End Set
    End Property

    Private pvIbanCountry As String
    Public Property IbanCountry As String
        Get
            Return pvIbanCountry
        End Get
        Set(value As String)
            pvIbanCountry = value
            MyBase.NotifyPropertyChanged("IbanCountry")
            ' The joined value is read from both parts, so only the change is announced here.
            MyBase.NotifyPropertyChanged("fldIban")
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
            MyBase.NotifyPropertyChanged("fldIban")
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
    ''' Setting fldIban to empty clears only the country part, so IbanAccount must also be set to
    ''' empty afterwards. fldOwnInd is reset to "0".
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        Me.fldStateCd = "ACT"
        Me.fldOwnInd = "0"
        Me.fldCountryIsoCd = String.Empty
        Me.fldLanguageCd = String.Empty
        Me.fldIban = String.Empty
        Me.fldVatCountryCd = String.Empty
        Me.IbanAccount = String.Empty
        Me.IbanCountry = String.Empty
        Me.IsSelected = False
        Me.CountryName = String.Empty
    End Sub
End Class
End Namespace
