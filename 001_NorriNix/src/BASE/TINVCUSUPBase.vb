Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports System.Runtime.Serialization
Imports NorriNix.STRUCT
Imports System.IO
Imports NorriNix.EXT

Namespace BASE

    <Serializable()> _
    Public Class TINVCUSUPBase
        Inherits WellaVan.GLBTypeBase


        Private pvPointerTable As String
        Private pvPointerCd As String
        Private pvPointerId As Int64
        Private pvBrand As String
        Private pvSupplierPointerTable As String
        Private pvSupplierPointerCd As String
        Private pvSupplierPointerId As Int64
        Private pvFlagset1 As Int16

        ''' <summary>
        ''' Marked NonSerialized, so BinaryFormatter leaves this field out. After a binary round
        ''' trip it comes back as Nothing until OnDeserializedMethod resets it.
        ''' </summary>
        <NonSerialized()> Private pvDummy18 As String

#Region "Properties"
        ''' <summary>
        ''' Each setter calls NotifyPropertyChanged with no equality check, so assigning an
        ''' unchanged value still notifies. Clear, DeepClone and Deserialize therefore raise one
        ''' notification per field.
        ''' </summary>
        Public Overridable Property fldPointerTable() As String
            Get
                Return pvPointerTable
            End Get
            Set(ByVal value As String)
                pvPointerTable = value
                Me.NotifyPropertyChanged("fldPointerTable")
            End Set
        End Property
        Public Overridable Property fldPointerCd() As String
            Get
                Return pvPointerCd
            End Get
            Set(ByVal value As String)
                pvPointerCd = value
                Me.NotifyPropertyChanged("fldPointerCd")
            End Set
        End Property
        Public Overridable Property fldPointerId() As Int64
            Get
                Return pvPointerId
            End Get
            Set(ByVal value As Int64)
                pvPointerId = value
                Me.NotifyPropertyChanged("fldPointerId")
            End Set
        End Property
        Public Overridable Property fldBrand() As String
            Get
                Return pvBrand
            End Get
            Set(ByVal value As String)
                pvBrand = value
                Me.NotifyPropertyChanged("fldBrand")
            End Set
        End Property
        Public Overridable Property fldSupplierPointerTable() As String
            Get
                Return pvSupplierPointerTable
            End Get
            Set(ByVal value As String)
                pvSupplierPointerTable = value
                Me.NotifyPropertyChanged("fldSupplierPointerTable")
            End Set
        End Property
        Public Overridable Property fldSupplierPointerCd() As String
            Get
                Return pvSupplierPointerCd
            End Get
            Set(ByVal value As String)
                pvSupplierPointerCd = value
                Me.NotifyPropertyChanged("fldSupplierPointerCd")
            End Set
        End Property
        Public Overridable Property fldSupplierPointerId() As Int64
            Get
                Return pvSupplierPointerId
            End Get
            Set(ByVal value As Int64)
                pvSupplierPointerId = value
                Me.NotifyPropertyChanged("fldSupplierPointerId")
            End Set
        End Property
        Public Overridable Property fldFlagset1() As Int16
            Get
                Return pvFlagset1
            End Get
            Set(ByVal value As Int16)
                pvFlagset1 = value
                Me.NotifyPropertyChanged("fldFlagset1")
            End Set
        End Property
        Public Overridable Property fldDummy18() As String
            Get
                Return pvDummy18
            End Get
            Set(ByVal value As String)
                pvDummy18 = value
                Me.NotifyPropertyChanged("fldDummy18")
            End Set
        End Property

#End Region ' Properties


        ''' <summary>
        ''' Resets through the properties rather than the backing fields, so every field raises a
        ''' change notification. Strings become empty rather than Nothing, and the numbers become 0.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.fldPointerTable = String.Empty
            Me.fldPointerCd = String.Empty
            Me.fldPointerId = 0
            Me.fldBrand = String.Empty
            Me.fldSupplierPointerTable = String.Empty
            Me.fldSupplierPointerCd = String.Empty
            Me.fldSupplierPointerId = 0
            Me.fldFlagset1 = 0
            Me.fldDummy18 = String.Empty
        End Sub


        Public Overridable Function ShallowClone() As TINVCUSUPExt
            ' MemberwiseClone copies every field, including pvDummy18. The cast needs the run-time
            ' type to be TINVCUSUPExt, otherwise an InvalidCastException is raised.
            Return CType(MemberwiseClone(), TINVCUSUPExt)
        End Function


        Public Overridable Function DeepClone() As TINVCUSUPExt
            ' Builds a fresh TINVCUSUPExt and copies the nine properties through their setters.
            ' This works whatever the run-time type of this object is, but fields declared only in
            ' a subclass are not copied.
            Dim _ReturnObject As New TINVCUSUPExt

            _ReturnObject.fldPointerTable = fldPointerTable
            _ReturnObject.fldPointerCd = fldPointerCd
            _ReturnObject.fldPointerId = fldPointerId
            _ReturnObject.fldBrand = fldBrand
            _ReturnObject.fldSupplierPointerTable = fldSupplierPointerTable
            _ReturnObject.fldSupplierPointerCd = fldSupplierPointerCd
            _ReturnObject.fldSupplierPointerId = fldSupplierPointerId
            _ReturnObject.fldFlagset1 = fldFlagset1
            _ReturnObject.fldDummy18 = fldDummy18
            Return _ReturnObject

        End Function


        Public Overridable Function Serialize() As String
            Dim _ReturnValue As String = String.Empty

            ' The field order here must match the indexes read in Deserialize. Take table "T",
            ' code "C", id 5, empty strings and zero numbers. The nine segments give
            ' "T|@|C|@|5|@||@||@||@|0|@|0|@||@|", and the trim leaves
            ' "T|@|C|@|5|@||@||@||@|0|@|0|@|". A value containing "|@|" or "|#|" would shift every
            ' later field on reading.
            _ReturnValue &= Me.fldPointerTable + "|@|"
            _ReturnValue &= Me.fldPointerCd + "|@|"
            _ReturnValue &= Me.fldPointerId.ToString + "|@|"
            _ReturnValue &= Me.fldBrand + "|@|"
            _ReturnValue &= Me.fldSupplierPointerTable + "|@|"
            _ReturnValue &= Me.fldSupplierPointerCd + "|@|"
            _ReturnValue &= Me.fldSupplierPointerId.ToString + "|@|"
            _ReturnValue &= Me.fldFlagset1.ToString + "|@|"
            _ReturnValue &= Me.fldDummy18 + "|@|"


            ' Remove last | element as this is the separator separating each field
            _ReturnValue = _ReturnValue.Remove(_ReturnValue.Length - 3)
            Return _ReturnValue

        End Function


        Public Overridable Function Deserialize(ByVal pString As String) As TINVCUSUPExt
            Dim _ElementTable() As String

            ' Split returns one more element than the number of separators, which is nine for
            ' output of Serialize. Fewer than nine raises IndexOutOfRangeException, and extra
            ' elements are ignored.
            _ElementTable = Split(pString, "|@|")
            ' Deserialize fields
            Me.fldPointerTable = _ElementTable(0)
            Me.fldPointerCd = _ElementTable(1)
            ' The text is converted to Int64 implicitly. Empty or non-numeric text raises
            ' InvalidCastException.
            Me.fldPointerId = _ElementTable(2)
            Me.fldBrand = _ElementTable(3)
            Me.fldSupplierPointerTable = _ElementTable(4)
            Me.fldSupplierPointerCd = _ElementTable(5)
            Me.fldSupplierPointerId = _ElementTable(6)
            ' The implicit conversion to Int16 accepts only -32768 to 32767. A value such as
            ' "40000" raises OverflowException.
            Me.fldFlagset1 = _ElementTable(7)
            Me.fldDummy18 = _ElementTable(8)


            ' The fields are filled in place and the same instance is returned, so the cast needs
            ' its run-time type to be TINVCUSUPExt.
            Return CType(Me, TINVCUSUPExt)

        End Function

        <OnDeserialized()>
        Sub OnDeserializedMethod(ByVal context As StreamingContext)
            ' Runs after BinaryFormatter rebuilds the object. Because pvDummy18 is not serialized
            ' it arrives as Nothing, and this brings it back to the empty string that Clear would
            ' give.
            If fldDummy18 Is Nothing Then fldDummy18 = String.Empty
        End Sub

        Public Overridable Function FromByteArray(pByteArray As Byte()) As TINVCUSUPExt
            ' Never reads or changes this instance; the result is a separate object rebuilt from
            ' the bytes. The bytes must hold a TINVCUSUPExt, or the cast fails.
            Dim bf As New BinaryFormatter
            Dim _ReturnObject As TINVCUSUPExt
            Using ms As New MemoryStream(pByteArray)
                ms.Position = 0
                _ReturnObject = CType(bf.Deserialize(ms), TINVCUSUPExt)
            End Using
            Return _ReturnObject
        End Function

        Public Function ToByteArray() As Byte()
            Dim _ReturnValue As Byte()
            Dim _bf As New BinaryFormatter
            Using _ms As New MemoryStream
                ' Writes the whole object through BinaryFormatter, leaving out pvDummy18. A round
                ' trip through FromByteArray therefore returns fldDummy18 as an empty string,
                ' whatever it held before.
                _bf.Serialize(_ms, Me)
                _ReturnValue = _ms.ToArray()
            End Using
            Return _ReturnValue
        End Function

    End Class
End Namespace
