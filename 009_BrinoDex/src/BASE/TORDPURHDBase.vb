Option Explicit On
Option Strict On

Imports WellaVan.TYP00X
Imports WellaVan.TYP_00X

Namespace BASE

    ''' <summary>
    ''' Holds one purchase-order header with the same pattern as the line type: Overridable
    ''' properties that notify on every set, Clear, two kinds of clone, "|@|" text round trip and
    ''' BinaryFormatter bytes. ShallowClone and Deserialize cast Me to BrinoDex.EXT.TORDPURHDExt, so
    ''' they need an instance of that subtype.
    ''' </summary>
    <Serializable> Public Class TORDPURHDBase
        Inherits WellaVan.GLBTypeBase

        Private pvPurchOrderCategoryId As Long
        Private pvPurchOrderId As Long
        Private pvState As Short
        Private pvSupplPointerTable As String
        Private pvSupplPointerCd As String
        Private pvSupplPointerId As Long
        Private pvCreationDateTime As Date
        Private pvLastUserId As Long
        Private pvTag As String
        Private pvRemark As String
        ''' <summary>
        ''' BinaryFormatter skips this field, so it is Nothing right after a binary read until
        ''' OnDeserializedMethod sets it to String.Empty. The text format still writes it as piece
        ''' 10.
        ''' </summary>
        <NonSerialized>
        Private pvDUMMY_200 As String

        ''' <summary>
        ''' Each setter stores the value, then calls NotifyPropertyChanged with the property's name
        ''' as a literal. There is no equality check, so an unchanged value still notifies.
        ''' </summary>
        Public Overridable Property fldPurchOrderCategoryId As Long
            Get
                Return Me.pvPurchOrderCategoryId
            End Get
            Set
                Me.pvPurchOrderCategoryId = Value
                NotifyPropertyChanged("fldPurchOrderCategoryId")
            End Set
        End Property

        Public Overridable Property fldPurchOrderId As Long
            Get
                Return Me.pvPurchOrderId
            End Get
            Set
                Me.pvPurchOrderId = Value
                NotifyPropertyChanged("fldPurchOrderId")
            End Set
        End Property

        Public Overridable Property fldState As Short
            Get
                Return Me.pvState
            End Get
            Set
                Me.pvState = Value
                NotifyPropertyChanged("fldState")
            End Set
        End Property

        Public Overridable Property fldSupplPointerTable As String
            Get
                Return Me.pvSupplPointerTable
            End Get
            Set
                Me.pvSupplPointerTable = Value
                NotifyPropertyChanged("fldSupplPointerTable")
            End Set
        End Property

        Public Overridable Property fldSupplPointerCd As String
            Get
                Return Me.pvSupplPointerCd
            End Get
            Set
                Me.pvSupplPointerCd = Value
                NotifyPropertyChanged("fldSupplPointerCd")
            End Set
        End Property

        Public Overridable Property fldSupplPointerId As Long
            Get
                Return Me.pvSupplPointerId
            End Get
            Set
                Me.pvSupplPointerId = Value
                NotifyPropertyChanged("fldSupplPointerId")
            End Set
        End Property

        Public Overridable Property fldCreationDateTime As Date
            Get
                Return Me.pvCreationDateTime
            End Get
            Set
                Me.pvCreationDateTime = Value
                NotifyPropertyChanged("fldCreationDateTime")
            End Set
        End Property

        Public Overridable Property fldLastUserId As Long
            Get
                Return Me.pvLastUserId
            End Get
            Set
                Me.pvLastUserId = Value
                NotifyPropertyChanged("fldLastUserId")
            End Set
        End Property

        Public Overridable Property fldTag As String
            Get
                Return Me.pvTag
            End Get
            Set
                Me.pvTag = Value
                NotifyPropertyChanged("fldTag")
            End Set
        End Property

        Public Overridable Property fldRemark As String
            Get
                Return Me.pvRemark
            End Get
            Set
                Me.pvRemark = Value
                NotifyPropertyChanged("fldRemark")
            End Set
        End Property

        Public Overridable Property fldDUMMY_200 As String
            Get
                Return Me.pvDUMMY_200
            End Get
            Set
                Me.pvDUMMY_200 = Value
                NotifyPropertyChanged("fldDUMMY_200")
            End Set
        End Property

        ''' <summary>
        ''' Nothing gives 0 for the numeric fields and Date.MinValue for fldCreationDateTime.
        ''' Strings become String.Empty rather than Nothing. Each assignment raises its own
        ''' notification.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.fldPurchOrderCategoryId = Nothing
            Me.fldPurchOrderId = Nothing
            Me.fldState = Nothing
            Me.fldSupplPointerTable = String.Empty
            Me.fldSupplPointerCd = String.Empty
            Me.fldSupplPointerId = Nothing
            Me.fldCreationDateTime = Nothing
            Me.fldLastUserId = Nothing
            Me.fldTag = String.Empty
            Me.fldRemark = String.Empty
            Me.fldDUMMY_200 = String.Empty
        End Sub

        ''' <summary>
        ''' Create a shallow copy of current TORDPURHDExt
        ''' </summary>
        Public Overridable Function ShallowClone() As BrinoDex.EXT.TORDPURHDExt
            ' Copies every field of the runtime object, including subtype and GLBTypeBase fields.
            ' The cast throws InvalidCastException unless Me is a TORDPURHDExt or derives from it.
            Return CType(Me.MemberwiseClone, BrinoDex.EXT.TORDPURHDExt)
        End Function

        ''' <summary>
        ''' Create a deep copy of current TORDPURHDExt
        ''' </summary>
        Public Overridable Function DeepClone() As BrinoDex.EXT.TORDPURHDExt
            ' Only the 11 values declared here are copied, through the properties of a fresh
            ' TORDPURHDExt. Other state is whatever a new instance starts with.
            Dim NewTTYP_00X As New BrinoDex.EXT.TORDPURHDExt

            NewTTYP_00X.fldPurchOrderCategoryId = Me.fldPurchOrderCategoryId
            NewTTYP_00X.fldPurchOrderId = Me.fldPurchOrderId
            NewTTYP_00X.fldState = Me.fldState
            NewTTYP_00X.fldSupplPointerTable = Me.fldSupplPointerTable
            NewTTYP_00X.fldSupplPointerCd = Me.fldSupplPointerCd
            NewTTYP_00X.fldSupplPointerId = Me.fldSupplPointerId
            NewTTYP_00X.fldCreationDateTime = Me.fldCreationDateTime
            NewTTYP_00X.fldLastUserId = Me.fldLastUserId
            NewTTYP_00X.fldTag = Me.fldTag
            NewTTYP_00X.fldRemark = Me.fldRemark
            NewTTYP_00X.fldDUMMY_200 = Me.fldDUMMY_200

            Return NewTTYP_00X
        End Function

        ''' <summary>
        ''' The order below defines indices 0 to 10 in Deserialize. For example, category 3, order
        ''' 1001, state 0 … DUMMY_200 "x" produce "3|@|1001|@|0|@|…|@|x". Numbers and the date use
        ''' the current culture through ToString, and text containing "|@|" would shift later fields
        ''' on reading.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim pvSerializedString As String = String.Empty

            'serialize the result
            pvSerializedString = pvSerializedString & Me.fldPurchOrderCategoryId.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldPurchOrderId.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldState.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldSupplPointerTable & "|@|"
            pvSerializedString = pvSerializedString & Me.fldSupplPointerCd & "|@|"
            pvSerializedString = pvSerializedString & Me.fldSupplPointerId.ToString & "|@|"
            ' Date.ToString keeps whole seconds only, so any fraction of a second is lost in the
            ' round trip.
            pvSerializedString = pvSerializedString & Me.fldCreationDateTime.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldLastUserId.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldTag & "|@|"
            pvSerializedString = pvSerializedString & Me.fldRemark & "|@|"
            pvSerializedString = pvSerializedString & Me.fldDUMMY_200 & "|@|"

            'Remove "|@|"-symbol at the end
            pvSerializedString = pvSerializedString.Remove(pvSerializedString.Length - 3)

            Return pvSerializedString

        End Function

        ''' <summary>
        ''' Overwrites this instance in place. Fewer than 11 pieces throws IndexOutOfRangeException,
        ''' and an unconvertible piece throws from CType. Either way, fields set before the failure
        ''' keep their new values. Extra pieces are ignored.
        ''' </summary>
        Public Overridable Function Deserialize(pString As String) As BrinoDex.EXT.TORDPURHDExt
            Dim pArray() As String

            'deserialize pString to the variable pArray
            pArray = Split(pString, "|@|")

            'deserialize pArray to this object
            Me.fldPurchOrderCategoryId = CType(pArray(0), Long)
            Me.fldPurchOrderId = CType(pArray(1), Long)
            Me.fldState = CType(pArray(2), Short)
            Me.fldSupplPointerTable = pArray(3)
            Me.fldSupplPointerCd = pArray(4)
            Me.fldSupplPointerId = CType(pArray(5), Long)
            Me.fldCreationDateTime = CType(pArray(6), Date)
            Me.fldLastUserId = CType(pArray(7), Long)
            Me.fldTag = pArray(8)
            Me.fldRemark = pArray(9)
            Me.fldDUMMY_200 = pArray(10)
            ' Returns this same object, not a copy.
            Return CType(Me, BrinoDex.EXT.TORDPURHDExt)

        End Function

        ''' <summary>
        ''' BinaryFormatter calls this after rebuilding an object. It replaces the Nothing in the
        ''' NonSerialized field with String.Empty and notifies through the property.
        ''' </summary>
        <System.Runtime.Serialization.OnDeserialized>
        Public Sub OnDeserializedMethod(context As System.Runtime.Serialization.StreamingContext)
            If fldDUMMY_200 Is Nothing Then
                Me.fldDUMMY_200 = String.Empty
            End If
        End Sub

        ''' <summary>
        ''' Leaves Me untouched and returns a new header rebuilt from the bytes. A different stored
        ''' type makes the cast throw, and malformed bytes make BinaryFormatter throw.
        ''' </summary>
        Public Overridable Function FromByteArray(pByteArray As Byte()) As BrinoDex.EXT.TORDPURHDExt
            Dim BinaryRead As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Dim pTYPE_00X As BrinoDex.EXT.TORDPURHDExt = Nothing
            Using ms = New System.IO.MemoryStream(pByteArray)
                ms.Position = 0
                pTYPE_00X = CType(BinaryRead.Deserialize(ms), BrinoDex.EXT.TORDPURHDExt)
            End Using

            Return pTYPE_00X
        End Function

        ''' <summary>
        ''' Writes Me and all serializable referenced objects except the NonSerialized field.
        ''' ToArray copies the bytes out before the stream is disposed. This method is not
        ''' Overridable.
        ''' </summary>
        Public Function ToByteArray() As Byte()
            Dim bytes As Byte()
            Dim BinaryWrite As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Using ms = New System.IO.MemoryStream()
                BinaryWrite.Serialize(ms, Me)
                bytes = ms.ToArray()
            End Using
            Return bytes
        End Function

    End Class

End Namespace
