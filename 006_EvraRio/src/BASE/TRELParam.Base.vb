' Holds one parameter record of four strings (a type, a value, a data type and a fourth) and
' converts it to and from "|@|"-separated text, the typed TRELPARAMStruct and an untyped
' late-bound object. All writes go through the properties, so every clear, copy, deserialize or
' fill calls NotifyPropertyChanged once per field. Because every field is a string, only CStr
' conversion happens here and no numbers are parsed.
#Region " Imports "
Imports WellaVan
Imports EvraRio.EXT
Imports EvraRio.STRUCT
#End Region

Namespace BASE
<Serializable()> Public Class TRELPARAMBase
      Inherits GLBTypeBase

#Region " Constructors "
      Public Sub New ()
      End Sub
#End Region

#Region " Fields "

      ''' <summary>
      ''' Backing fields. Assign through the properties so that change notification fires.
      ''' </summary>
      Private pvType As String
      Private pvValue As String
      Private pvDataType As String
      Private pvDummy20 As String

#End Region

#Region " Properties "

      Public Overridable Property fldType() As String
         Get
            Return pvType
         End Get
         Set(Value As String)
            pvType = Value
            ' Called on every assignment, even when the value is unchanged.
            Me.NotifyPropertyChanged("fldType")
         End Set
      End Property 'fldType

      Public Overridable Property fldValue() As String
         Get
            Return pvValue
         End Get
         Set(Value As String)
            pvValue = Value
            Me.NotifyPropertyChanged("fldValue")
         End Set
      End Property 'fldValue

      Public Overridable Property fldDataType() As String
         Get
            Return pvDataType
         End Get
         Set(Value As String)
            pvDataType = Value
            Me.NotifyPropertyChanged("fldDataType")
         End Set
      End Property 'fldDataType

      Public Overridable Property fldDummy20() As String
         Get
            Return pvDummy20
         End Get
         Set(Value As String)
            pvDummy20 = Value
            Me.NotifyPropertyChanged("fldDummy20")
         End Set
      End Property 'fldDummy20

#End Region

#Region " Methods "

      ' Clear.
      Public Overrides Sub Clear()
         ' String fields are reset to String.Empty rather than Nothing.
         fldType = String.Empty
         fldValue = String.Empty
         fldDataType = String.Empty
         fldDummy20 = String.Empty
      End Sub 'Clear

      ' Shallow Copy.
      Public Overridable Function ShallowClone() As TRELParamExt
         ' MemberwiseClone keeps the runtime type, so the cast succeeds only for a TRELParamExt or
         ' a type derived from it.
         Return DirectCast (Me.MemberwiseClone(), TRELParamExt)
      End Function 'ShallowClone

      ' Deep copy.
      Public Overridable Function DeepClone() As TRELParamExt
         ' Create Object.
         Dim pTRELParamExt As New TRELParamExt()
         ' Strings are immutable, so sharing the references still gives an independent record.
         ' Only these four properties are copied.
         pTRELParamExt.fldType = fldType
         pTRELParamExt.fldValue = fldValue
         pTRELParamExt.fldDataType = fldDataType
         pTRELParamExt.fldDummy20 = fldDummy20

         Return pTRELParamExt
      End Function 'DeepClone

      ' Serialize Value.
      Public Overridable Function Serialize() As String
         Dim pString As String = String.Empty

         ' A cleared record serializes as "|@||@||@|". Four separators are appended and the last
         ' one is removed below.
         pString &= fldType & "|@|"
         pString &= fldValue & "|@|"
         pString &= fldDataType & "|@|"
         pString &= fldDummy20 & "|@|"

         pString = pString.Remove(pString.Length - 3)

         Return pString
      End Function 'Serialize

      ' Deserialize Value.
      Public Overridable Function Deserialize (pString As String) As TRELParamExt
         Dim ArrayString() As String

         ' Split on Nothing or an empty string yields one empty part, so reading part 1 below
         ' throws IndexOutOfRangeException. Text with fewer than three separators also throws,
         ' after the earlier fields have been overwritten.
         ArrayString = Split (pString, "|@|")

         ' No string may contain "|@|", or "|#|" inside a collection, or the parts shift into the
         ' wrong fields.
         fldType = ArrayString(0)
         fldValue = ArrayString(1)
         fldDataType = ArrayString(2)
         fldDummy20 = ArrayString(3)

         Return Me
      End Function 'Deserialize

      ' FillStruct from Type.
      Public Function FillStruct() As TRELPARAMStruct
         Dim pTRELPARAMStruct As New TRELPARAMStruct()

         pTRELPARAMStruct.fldType = fldType
         pTRELPARAMStruct.fldValue = fldValue
         pTRELPARAMStruct.fldDataType = fldDataType
         pTRELPARAMStruct.fldDummy20 = fldDummy20

         Return pTRELPARAMStruct
      End Function 'FillStruct

      ' FillType from Struct.
      Public Sub FillType (pTRELPARAMStruct As TRELPARAMStruct)
         fldType = pTRELPARAMStruct.fldType
         fldValue = pTRELPARAMStruct.fldValue
         fldDataType = pTRELPARAMStruct.fldDataType
         fldDummy20 = pTRELPARAMStruct.fldDummy20
      End Sub 'FillType

      ' FillStructThrift from Type.
      Public Sub FillStructThrift (ByRef pTRELPARAMStruct As Object)

         ' Late bound: the member names are resolved at run time, and a target lacking any of them
         ' throws.
         pTRELPARAMStruct.fldType = fldType
         pTRELPARAMStruct.fldValue = fldValue
         pTRELPARAMStruct.fldDataType = fldDataType
         pTRELPARAMStruct.fldDummy20 = fldDummy20

      End Sub 'FillStructThrift

      ' FillTypeThrift from Struct.
      Public Sub FillTypeThrift (pTRELPARAMStruct As Object)
         ' CStr accepts any source member value it can convert, so the source need not hold
         ' strings.
         fldType = CStr (pTRELPARAMStruct.fldType)
         fldValue = CStr (pTRELPARAMStruct.fldValue)
         fldDataType = CStr (pTRELPARAMStruct.fldDataType)
         fldDummy20 = CStr (pTRELPARAMStruct.fldDummy20)
      End Sub 'FillTypeThrift

#End Region
End Class 'TRELPARAMBase
End Namespace 'EvraRio.BASE
