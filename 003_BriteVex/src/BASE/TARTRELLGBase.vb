' Holds one record of eight fields and converts it to and from delimited text, a struct, and a
' late-bound object whose members carry the same names. Each setter stores its value and then
' reports the property name through the base class. Clear, DeepClone, Deserialize, FillType and
' FillTypeThrift all assign through the setters, so each raises one notification per field. Only
' single-record conversions are defined here. The date field's text form depends on the current
' culture.
Imports WellaVan
Imports BriteVex.EXT
Imports BriteVex.STRUCT

Namespace BASE
<Serializable()> _
Public Class TARTRELLGBase
    Inherits GLBTypeBase

    Private pvRELUid As String
    Private pvPointerTable As String
    Private pvPointerCd As String
    Private pvPointerId As Long
    Private pvArticleName As String
    Private pvRegistrationDt As Date
    Private pvSource As Integer
    Private pvDummy16 As String

    ''' <summary>
    ''' The setter does no validation and no equality test, so assigning the same value still
    ''' notifies. The seven properties below follow the same pattern.
    ''' </summary>
    Public Overridable Property fldRELUid() As String
        Get
            Return pvRELUid
        End Get
        Set(ByVal value As String)
            pvRELUid = value
            MyBase.NotifyPropertyChanged("fldRELUid")
        End Set
    End Property

    Public Overridable Property fldPointerTable() As String
        Get
            Return pvPointerTable
        End Get
        Set(ByVal value As String)
            pvPointerTable = value
            MyBase.NotifyPropertyChanged("fldPointerTable")
        End Set
    End Property

    Public Overridable Property fldPointerCd() As String
        Get
            Return pvPointerCd
        End Get
        Set(ByVal value As String)
            pvPointerCd = value
            MyBase.NotifyPropertyChanged("fldPointerCd")
        End Set
    End Property

    Public Overridable Property fldPointerId() As Long
        Get
            Return pvPointerId
        End Get
        Set(ByVal value As Long)
            pvPointerId = value
            MyBase.NotifyPropertyChanged("fldPointerId")
        End Set
    End Property

    Public Overridable Property fldArticleName() As String
        Get
            Return pvArticleName
        End Get
        Set(ByVal value As String)
            pvArticleName = value
            MyBase.NotifyPropertyChanged("fldArticleName")
        End Set
    End Property

    Public Overridable Property fldRegistrationDt() As Date
        Get
            Return pvRegistrationDt
        End Get
        Set(ByVal value As Date)
            pvRegistrationDt = value
            MyBase.NotifyPropertyChanged("fldRegistrationDt")
        End Set
    End Property

    Public Overridable Property fldSource() As Integer
        Get
            Return pvSource
        End Get
        Set(ByVal value As Integer)
            pvSource = value
            MyBase.NotifyPropertyChanged("fldSource")
        End Set
    End Property

    Public Overridable Property fldDummy16() As String
        Get
            Return pvDummy16
        End Get
        Set(ByVal value As String)
            pvDummy16 = value
            MyBase.NotifyPropertyChanged("fldDummy16")
        End Set
    End Property

    Public Overrides Sub Clear()
        fldRELUid = String.Empty
        fldPointerTable = String.Empty
        fldPointerCd = String.Empty
        fldPointerId = 0
        fldArticleName = String.Empty
        ' Nothing assigned to a Date gives its default, DateTime.MinValue. A cleared record
        ' therefore serializes that value as text rather than leaving the field empty.
        fldRegistrationDt = Nothing
        fldSource = 0
        fldDummy16 = String.Empty
    End Sub

    ''' <summary>
    ''' DirectCast throws InvalidCastException unless this instance is a TARTRELLGExt.
    ''' MemberwiseClone raises no notification.
    ''' </summary>
    Public Overridable Function ShallowClone() As TARTRELLGExt
        Return DirectCast(Me.MemberwiseClone(), TARTRELLGExt)
    End Function

    Public Overridable Function DeepClone() As TARTRELLGExt
        ' Copies the eight fields through the new object's setters. They are strings and value
        ' types, so the clone shares nothing changeable with this record.
        Dim cloned As New TARTRELLGExt

        cloned.fldRELUid = fldRELUid
        cloned.fldPointerTable = fldPointerTable
        cloned.fldPointerCd = fldPointerCd
        cloned.fldPointerId = fldPointerId
        cloned.fldArticleName = fldArticleName
        cloned.fldRegistrationDt = fldRegistrationDt
        cloned.fldSource = fldSource
        cloned.fldDummy16 = fldDummy16
        Return cloned
    End Function

    ''' <summary>
    ''' Writes eight fields joined by "|@|" in the order Deserialize reads them, by index 0 to 7.
    ''' A string field that is Nothing is written as empty text, and no value may contain "|@|".
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim xmlStr As String = String.Empty
        xmlStr &= fldRELUid & "|@|"
        xmlStr &= fldPointerTable & "|@|"
        xmlStr &= fldPointerCd & "|@|"
        xmlStr &= fldPointerId.ToString & "|@|"
        xmlStr &= fldArticleName & "|@|"
        ' Date.ToString uses the current culture's general format, which stops at whole seconds. A
        ' time of 10:15:30.750 is written as 10:15:30, so the milliseconds are lost on the round
        ' trip.
        xmlStr &= fldRegistrationDt.ToString & "|@|"
        xmlStr &= fldSource.ToString & "|@|"
        xmlStr &= fldDummy16 & "|@|"
        xmlStr = xmlStr.Remove(xmlStr.Length - 3)
        Return xmlStr
    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As TARTRELLGExt
        Dim aFld() As String

        ' Text from Serialize splits into exactly eight pieces. With fewer pieces,
        ' IndexOutOfRangeException is thrown after the earlier fields have already been assigned.
        aFld = Split(pString, "|@|")
        fldRELUid = aFld(0)
        fldPointerTable = aFld(1)
        fldPointerCd = aFld(2)
        fldPointerId = CType(aFld(3), Long)
        fldArticleName = aFld(4)
        ' The text is parsed with the current culture. Text written under a different culture may
        ' fail to convert, or may be read with day and month swapped.
        fldRegistrationDt = CType(aFld(5), Date)
        fldSource = CType(aFld(6), Integer)
        fldDummy16 = aFld(7)
        ' This instance is filled in place and returned.
        Return CType(Me, EXT.TARTRELLGExt)
     End Function

    Public Function FillStruct() As TARTRELLGStruct
        Dim aTARTRELLGStruct As New TARTRELLGStruct
        aTARTRELLGStruct.fldRELUid = fldRELUid
        aTARTRELLGStruct.fldPointerTable = fldPointerTable
        aTARTRELLGStruct.fldPointerCd = fldPointerCd
        aTARTRELLGStruct.fldPointerId = fldPointerId
        aTARTRELLGStruct.fldArticleName = fldArticleName
        aTARTRELLGStruct.fldRegistrationDt = fldRegistrationDt
        aTARTRELLGStruct.fldSource = fldSource
        aTARTRELLGStruct.fldDummy16 = fldDummy16
        Return aTARTRELLGStruct
    End Function

    Public Sub FillType(ByVal pTARTRELLGStruct As TARTRELLGStruct)
        fldRELUid = pTARTRELLGStruct.fldRELUid
        fldPointerTable = pTARTRELLGStruct.fldPointerTable
        fldPointerCd = pTARTRELLGStruct.fldPointerCd
        fldPointerId = pTARTRELLGStruct.fldPointerId
        fldArticleName = pTARTRELLGStruct.fldArticleName
        fldRegistrationDt = pTARTRELLGStruct.fldRegistrationDt
        fldSource = pTARTRELLGStruct.fldSource
        fldDummy16 = pTARTRELLGStruct.fldDummy16
    End Sub

    ''' <summary>
    ''' Member assignments are late-bound by name, so a target without one of these members throws
    ''' MissingMemberException. ByRef passes back to the caller's variable whatever the parameter
    ''' holds after the call.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTARTRELLGStruct As Object)
        pTARTRELLGStruct.fldRELUid = fldRELUid
        pTARTRELLGStruct.fldPointerTable = fldPointerTable
        pTARTRELLGStruct.fldPointerCd = fldPointerCd
        pTARTRELLGStruct.fldPointerId = fldPointerId
        pTARTRELLGStruct.fldArticleName = fldArticleName
        pTARTRELLGStruct.fldRegistrationDt = fldRegistrationDt
        pTARTRELLGStruct.fldSource = fldSource
        pTARTRELLGStruct.fldDummy16 = fldDummy16
    End Sub

    ''' <summary>
    ''' Each late-bound read is converted to the property's type at run time, the date included. A
    ''' value that cannot convert throws InvalidCastException.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTARTRELLGStruct As Object)
        fldRELUid = pTARTRELLGStruct.fldRELUid
        fldPointerTable = pTARTRELLGStruct.fldPointerTable
        fldPointerCd = pTARTRELLGStruct.fldPointerCd
        fldPointerId = pTARTRELLGStruct.fldPointerId
        fldArticleName = pTARTRELLGStruct.fldArticleName
        fldRegistrationDt = pTARTRELLGStruct.fldRegistrationDt
        fldSource = pTARTRELLGStruct.fldSource
        fldDummy16 = pTARTRELLGStruct.fldDummy16
    End Sub

End Class
End Namespace
