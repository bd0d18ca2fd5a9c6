' Extends generated base entity classes with properties the base lacks, and each setter raises a
' change notification. The document class adds a byte payload and its location. The company class
' stores an IBAN as a two-character country part and an account part, and exposes the joined
' string as fldIban. Each setter announces both the parts and the whole, so bindings on either
' side stay in step. CountryName is derived from the ISO country code, and Clear restores default
' field values after the base reset.
Imports System.Globalization

Namespace EXT
<Serializable()> Public Class TRELDOCARCollExt
  Inherits DaltaDex.BASE.TRELDOCARCollBase

  Public Sub New()
    MyBase.New()
  End Sub
End Class

<Serializable()> Public Class TRELDOCARCollObsExt
  Inherits DaltaDex.BASE.TRELDOCARCollObsBase

  Public Sub New()
    MyBase.New()
  End Sub
End Class

<Serializable()> Public Class TRELDOCARExt
  Inherits DaltaDex.BASE.TRELDOCARBase
#Region "Private Member"
  Private pvDocument As Byte()
  Private pvDocumentLocation As String
#End Region
#Region "Public Methods"
  Public Sub New()
    MyBase.New()
  End Sub
#End Region

#Region "Generator Code"
  Public Property Document() As Byte()
    Get
      Return pvDocument
    End Get
    Set(ByVal value As Byte())
      pvDocument = value
      NotifyPropertyChanged(NameOf(Document))
    End Set
  End Property

  Public Property DocumentLocation() As String
    Get
      Return pvDocumentLocation
    End Get
    Set(ByVal value As String)
      pvDocumentLocation = value
      NotifyPropertyChanged(NameOf(DocumentLocation))
    End Set
  End Property
#End Region
End Class

Public Class TRELCompaExt
  Inherits DaltaDex.BASE.TRELCompaBase

#Region "Private Member"
  Private pvIbanCountry As String
  Private pvIbanAccount As String
  Private pvIsSelected As Boolean
#End Region

#Region "Generator Code"
  Public Property IbanCountry As String
    Get
      Return pvIbanCountry
    End Get
    Set(value As String)
      pvIbanCountry = value
      NotifyPropertyChanged(NameOf(IbanCountry))

      ' Keeps fldIban in step. Its getter rebuilds the value from the two parts, so only the
      ' change has to be announced.
      NotifyPropertyChanged(NameOf(fldIban))
    End Set
  End Property

  Public Property IbanAccount As String
    Get
      Return pvIbanAccount
    End Get
    Set(value As String)
      pvIbanAccount = value
      NotifyPropertyChanged(NameOf(IbanAccount))

      NotifyPropertyChanged(NameOf(fldIban))
    End Set
  End Property

  Public Property IsSelected As Boolean
    Get
      Return pvIsSelected
    End Get
    Set(value As Boolean)
      pvIsSelected = value
      NotifyPropertyChanged(NameOf(IsSelected))
    End Set
  End Property

  ''' <summary>
  ''' Shadows hides the base member of the same name, so code holding the object as the base type
  ''' reads and writes the base value, not this joined one.
  ''' </summary>
  Public Shadows Property fldIban As String
    Get
      Return IbanCountry & IbanAccount
    End Get
    Set(value As String)
      ' Example: "DE1234" splits into country "DE" and account "1234"; an empty or one-character
      ' value, or Nothing, goes into the country part only and leaves the account unchanged.
      If Len(value) >= 2 Then
        pvIbanCountry = value.Substring(0, 2)
        NotifyPropertyChanged(NameOf(IbanCountry))
        pvIbanAccount = value.Substring(2)
        NotifyPropertyChanged(NameOf(IbanAccount))
      Else
        pvIbanCountry = value
        NotifyPropertyChanged(NameOf(IbanCountry))
      End If
      NotifyPropertyChanged(NameOf(fldIban))
    End Set
  End Property

  Public ReadOnly Property CountryName As String
    Get
      Dim mvCountryName As String = String.Empty

      If Not String.IsNullOrWhiteSpace(fldCountryIsoCd) Then
        ' RegionInfo throws ArgumentException for a name it does not recognise, so a non-blank
        ' code must be a valid region or culture name.
        Dim mvRegionInfo As New RegionInfo(fldCountryIsoCd)
        mvCountryName = mvRegionInfo.EnglishName
      End If

      Return mvCountryName
    End Get
  End Property
#End Region

  Public Overrides Sub Clear()
    MyBase.Clear()

    fldStateCd = "ACT"
    fldOwnInd = "0"
    fldCountryIsoCd = String.Empty
    fldLanguageCd = String.Empty
    fldIban = String.Empty
    fldVatCountryCd = String.Empty
    ' Setting fldIban to an empty string only resets the country part, so the account is cleared
    ' here explicitly.
    IbanAccount = String.Empty
    IbanCountry = String.Empty
    IsSelected = False
  End Sub

End Class
End Namespace
