' Extends TRELDEPARBase with four properties for IBAN country, IBAN account, a selection flag and
' a country name. Each one raises a change notification whenever it is set. Clear resets the base
' first and then resets these four properties plus three base fields. A cleared record therefore
' starts in state "ACT" with empty country and language codes.
Imports LyLTR_TYPES.LTR
Imports LyMNM_TYPES
Imports EvraRio.BASE
Namespace EXT
Public Class TRELDeparExt
    Inherits TRELDEPARBase

    Public Property IbanCountry As String
        Get
            Return pvIbanCountry
        End Get
        Set(value As String)
            pvIbanCountry = value
            NotifyPropertyChanged("IbanCountry")
        End Set
    End Property

    Public Property IbanAccount As String
        Get
            Return pvIbanAccount
        End Get
        Set(value As String)
            pvIbanAccount = value
            NotifyPropertyChanged("IbanAccount")
        End Set
    End Property

    Public Property IsSelected As Boolean
        Get
            Return pvIsSelected
        End Get
        Set(value As Boolean)
            pvIsSelected = value
            NotifyPropertyChanged("IsSelected")
        End Set
    End Property

    Public Property CountryName As String
        Get
            Return pvCountryName
        End Get
        Set(value As String)
            pvCountryName = value
            NotifyPropertyChanged("CountryName")
        End Set
    End Property

    Dim pvIbanCountry As String
    Dim pvIbanAccount As String
    Dim pvIsSelected As Boolean
    Dim pvCountryName As String


    ''' <summary>
    ''' The extra properties are reset through their setters, so each one also raises a change
    ''' notification.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        ' Set after MyBase.Clear, so this value replaces whatever the base reset assigned.
        fldStateCd = "ACT"
        fldCountryIsoCd = String.Empty
        fldLanguageCd = String.Empty
        IbanAccount = String.Empty
        IbanCountry = String.Empty
        IsSelected = False
        CountryName = String.Empty
    End Sub

End Class
End Namespace
