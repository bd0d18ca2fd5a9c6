Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports NorriNix.STRUCT
Imports NorriNix.EXT

Namespace BASE

    <Serializable()> _
    Public Class TINVEXCHRBase
        Inherits WellaVan.GLBTypeBase


        Private pvCurrency1 As String
        Private pvCurrency2 As String
        Private pvExchangeRate As Decimal
        Private pvStartDateTime As Date

        ''' <summary>
        ''' Unlike the NonSerialized dummy field in the other item type, this one is included by
        ''' BinaryFormatter and has no OnDeserialized reset.
        ''' </summary>
        Private pvDummy20 As String

#Region "Properties"
        Public Overridable Property fldCurrency1() As String
            Get
                Return pvCurrency1
            End Get
            Set(ByVal value As String)
                pvCurrency1 = value
                Me.NotifyPropertyChanged("fldCurrency1")
            End Set
        End Property
        Public Overridable Property fldCurrency2() As String
            Get
                Return pvCurrency2
            End Get
            Set(ByVal value As String)
                pvCurrency2 = value
                Me.NotifyPropertyChanged("fldCurrency2")
            End Set
        End Property
        Public Overridable Property fldExchangeRate() As Decimal
            Get
                Return pvExchangeRate
            End Get
            Set(ByVal value As Decimal)
                pvExchangeRate = value
                Me.NotifyPropertyChanged("fldExchangeRate")
            End Set
        End Property
        Public Overridable Property fldStartDateTime() As Date
            Get
                Return pvStartDateTime
            End Get
            Set(ByVal value As Date)
                pvStartDateTime = value
                Me.NotifyPropertyChanged("fldStartDateTime")
            End Set
        End Property
        Public Overridable Property fldDummy20() As String
            Get
                Return pvDummy20
            End Get
            Set(ByVal value As String)
                pvDummy20 = value
                Me.NotifyPropertyChanged("fldDummy20")
            End Set
        End Property

#End Region ' Properties


        Public Overrides Sub Clear()
            Me.fldCurrency1 = String.Empty
            Me.fldCurrency2 = String.Empty
            Me.fldExchangeRate = 0
            ' Assigning Nothing to a Date gives its default value, 1/1/0001 at midnight, not an
            ' empty value.
            Me.fldStartDateTime = Nothing
            Me.fldDummy20 = String.Empty
        End Sub


        Public Overridable Function ShallowClone() As TINVEXCHRExt
            Return CType(MemberwiseClone(), TINVEXCHRExt)
        End Function


        Public Overridable Function DeepClone() As TINVEXCHRExt
            Dim _ReturnObject As New TINVEXCHRExt

            _ReturnObject.fldCurrency1 = fldCurrency1
            _ReturnObject.fldCurrency2 = fldCurrency2
            _ReturnObject.fldExchangeRate = fldExchangeRate
            _ReturnObject.fldStartDateTime = fldStartDateTime
            _ReturnObject.fldDummy20 = fldDummy20
            Return _ReturnObject

        End Function


        Public Overridable Function Serialize() As String
            Dim _ReturnValue As String = String.Empty

            _ReturnValue &= Me.fldCurrency1 + "|@|"
            _ReturnValue &= Me.fldCurrency2 + "|@|"
            ' Decimal and Date ToString use the current culture. Under a culture with a decimal
            ' comma, 1.5 is written "1,5". Deserialize converts back with the culture in force at
            ' that time, so a string read under another culture may fail or give different values.
            _ReturnValue &= Me.fldExchangeRate.ToString + "|@|"
            _ReturnValue &= Me.fldStartDateTime.ToString + "|@|"
            _ReturnValue &= Me.fldDummy20 + "|@|"

            ' Remove last | element as this is the separator separating each field
            _ReturnValue = _ReturnValue.Remove(_ReturnValue.Length - 3)
            Return _ReturnValue

        End Function


        Public Overridable Function Deserialize(ByVal pString As String) As TINVEXCHRExt
            Dim _ElementTable() As String

            ' At least five elements are needed, or an IndexOutOfRangeException is raised.
            _ElementTable = Split(pString, "|@|")
            ' Deserialize fields
            Me.fldCurrency1 = _ElementTable(0)
            Me.fldCurrency2 = _ElementTable(1)
            ' The text is converted to Decimal implicitly. An empty or non-numeric element raises
            ' InvalidCastException.
            Me.fldExchangeRate = _ElementTable(2)
            ' The text is converted to Date implicitly, and the written form includes the time of
            ' day. Text that is not a date raises InvalidCastException.
            Me.fldStartDateTime = _ElementTable(3)
            Me.fldDummy20 = _ElementTable(4)


            Return CType(Me, TINVEXCHRExt)

        End Function


        Public Function FillStruct() As TINVEXCHRStruct
            Dim _ReturnValue As New TINVEXCHRStruct

            ' Copies the five properties into a new struct. FillType reads the same five back, so
            ' FillType(FillStruct()) reproduces every value.
            _ReturnValue.fldCurrency1 = Me.fldCurrency1
            _ReturnValue.fldCurrency2 = Me.fldCurrency2
            _ReturnValue.fldExchangeRate = Me.fldExchangeRate
            _ReturnValue.fldStartDateTime = Me.fldStartDateTime
            _ReturnValue.fldDummy20 = Me.fldDummy20

            Return _ReturnValue
        End Function


        Public Sub FillType(pTINVEXCHRStruct As TINVEXCHRStruct)

            Me.fldCurrency1 = pTINVEXCHRStruct.fldCurrency1
            Me.fldCurrency2 = pTINVEXCHRStruct.fldCurrency2
            Me.fldExchangeRate = pTINVEXCHRStruct.fldExchangeRate
            Me.fldStartDateTime = pTINVEXCHRStruct.fldStartDateTime
            Me.fldDummy20 = pTINVEXCHRStruct.fldDummy20
        End Sub

        Public Sub FillStructThrift(ByRef pTINVEXCHRStruct As Object)

            ' pTINVEXCHRStruct is typed Object, so these assignments are late-bound: each member
            ' is found by name at run time. Any object exposing five writable members with these
            ' names works, and a missing member fails only when the line runs.
            pTINVEXCHRStruct.fldCurrency1 = Me.fldCurrency1
            pTINVEXCHRStruct.fldCurrency2 = Me.fldCurrency2
            pTINVEXCHRStruct.fldExchangeRate = Me.fldExchangeRate
            pTINVEXCHRStruct.fldStartDateTime = Me.fldStartDateTime
            pTINVEXCHRStruct.fldDummy20 = Me.fldDummy20

        End Sub

        Public Sub FillTypeThrift(pTINVEXCHRStruct As Object)

            ' Late-bound reads: each value is found by name at run time and converted to the
            ' property's type on assignment, so an incompatible value fails here at run time.
            Me.fldCurrency1 = pTINVEXCHRStruct.fldCurrency1
            Me.fldCurrency2 = pTINVEXCHRStruct.fldCurrency2
            Me.fldExchangeRate = pTINVEXCHRStruct.fldExchangeRate
            Me.fldStartDateTime = pTINVEXCHRStruct.fldStartDateTime
            Me.fldDummy20 = pTINVEXCHRStruct.fldDummy20
        End Sub

    End Class
End Namespace
