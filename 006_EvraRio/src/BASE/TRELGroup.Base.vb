' Holds one group record (an Int64 identifier, a state code, a description and a fourth string)
' and converts it to and from "|@|"-separated text, the typed TRELGROUPStruct and an untyped
' late-bound object. Every write goes through the properties, so Clear, DeepClone, Deserialize and
' the fill methods each call NotifyPropertyChanged once per field. The collection classes join the
' output of Serialize with "|#|" and feed each piece back through Deserialize.
#Region " Imports "
Imports WellaVan
Imports EvraRio.EXT
Imports EvraRio.STRUCT
#End Region

Namespace BASE
<Serializable()> Public Class TRELGROUPBase
      Inherits GLBTypeBase

#Region " Constructors "
      Public Sub New ()
      End Sub
#End Region

#Region " Fields "

      ''' <summary>
      ''' Backing fields. Assign through the properties instead, because only the setters call
      ''' NotifyPropertyChanged.
      ''' </summary>
      Private pvId As Int64
      Private pvStateCd As String
      Private pvDescription As String
      Private pvDummy20 As String

#End Region

#Region " Properties "

      Public Overridable Property fldId() As Int64
         Get
            Return pvId
         End Get
         Set(Value As Int64)
            pvId = Value
            ' Called on every assignment, with no check that the value actually changed.
            Me.NotifyPropertyChanged("fldId")
         End Set
      End Property 'fldId

      Public Overridable Property fldStateCd() As String
         Get
            Return pvStateCd
         End Get
         Set(Value As String)
            pvStateCd = Value
            Me.NotifyPropertyChanged("fldStateCd")
         End Set
      End Property 'fldStateCd

      Public Overridable Property fldDescription() As String
         Get
            Return pvDescription
         End Get
         Set(Value As String)
            pvDescription = Value
            Me.NotifyPropertyChanged("fldDescription")
         End Set
      End Property 'fldDescription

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
         fldId = 0
         fldStateCd = String.Empty
         fldDescription = String.Empty
         fldDummy20 = String.Empty
      End Sub 'Clear

      ' Shallow Copy.
      Public Overridable Function ShallowClone() As TRELGroupExt
         ' MemberwiseClone keeps the runtime type, so the cast succeeds only when this object is a
         ' TRELGroupExt or derives from one.
         Return DirectCast (Me.MemberwiseClone(), TRELGroupExt)
      End Function 'ShallowClone

      ' Deep copy.
      Public Overridable Function DeepClone() As TRELGroupExt
         ' Create Object.
         Dim pTRELGroupExt As New TRELGroupExt()
         ' Copies only these four properties, and the result is always a plain TRELGroupExt,
         ' whatever the runtime type of this object.
         pTRELGroupExt.fldId = fldId
         pTRELGroupExt.fldStateCd = fldStateCd
         pTRELGroupExt.fldDescription = fldDescription
         pTRELGroupExt.fldDummy20 = fldDummy20

         Return pTRELGroupExt
      End Function 'DeepClone

      ' Serialize Value.
      Public Overridable Function Serialize() As String
         Dim pString As String = String.Empty

         ' Each field is followed by "|@|" and the last separator is cut off below. For example,
         ' 5, "A", "x" and "" give "5|@|A|@|x|@|". A Nothing string joins as empty and comes back
         ' as String.Empty.
         pString &= fldId.ToString() & "|@|"
         pString &= fldStateCd & "|@|"
         pString &= fldDescription & "|@|"
         pString &= fldDummy20 & "|@|"

         pString = pString.Remove(pString.Length - 3)

         Return pString
      End Function 'Serialize

      ' Deserialize Value.
      Public Overridable Function Deserialize (pString As String) As TRELGroupExt
         Dim ArrayString() As String

         ' The round trip holds only when no string contains "|@|", or "|#|" inside a collection.
         ' Parts beyond the fourth are ignored.
         ArrayString = Split (pString, "|@|")

         ' CLng throws on non-numeric text. Fewer than four parts throw IndexOutOfRangeException
         ' after the earlier fields have already been overwritten.
         fldId = CLng (ArrayString(0))
         fldStateCd = ArrayString(1)
         fldDescription = ArrayString(2)
         fldDummy20 = ArrayString(3)

         Return Me
      End Function 'Deserialize

      ' FillStruct from Type.
      Public Function FillStruct() As TRELGROUPStruct
         Dim pTRELGROUPStruct As New TRELGROUPStruct()

         pTRELGROUPStruct.fldId = fldId
         pTRELGROUPStruct.fldStateCd = fldStateCd
         pTRELGROUPStruct.fldDescription = fldDescription
         pTRELGROUPStruct.fldDummy20 = fldDummy20

         Return pTRELGROUPStruct
      End Function 'FillStruct

      ' FillType from Struct.
      Public Sub FillType (pTRELGROUPStruct As TRELGROUPStruct)
         fldId = pTRELGROUPStruct.fldId
         fldStateCd = pTRELGROUPStruct.fldStateCd
         fldDescription = pTRELGROUPStruct.fldDescription
         fldDummy20 = pTRELGROUPStruct.fldDummy20
      End Sub 'FillType

      ' FillStructThrift from Type.
      Public Sub FillStructThrift (ByRef pTRELGROUPStruct As Object)

         ' Late bound: the members are looked up by name at run time, so the target must have
         ' settable members with these names or the call throws.
         pTRELGROUPStruct.fldId = fldId
         pTRELGROUPStruct.fldStateCd = fldStateCd
         pTRELGROUPStruct.fldDescription = fldDescription
         pTRELGROUPStruct.fldDummy20 = fldDummy20

      End Sub 'FillStructThrift

      ' FillTypeThrift from Struct.
      Public Sub FillTypeThrift (pTRELGROUPStruct As Object)
         ' CLng and CStr convert whatever types the source members hold into this record's Int64
         ' and String fields.
         fldId = CLng (pTRELGROUPStruct.fldId)
         fldStateCd = CStr (pTRELGROUPStruct.fldStateCd)
         fldDescription = CStr (pTRELGROUPStruct.fldDescription)
         fldDummy20 = CStr (pTRELGROUPStruct.fldDummy20)
      End Sub 'FillTypeThrift

#End Region
End Class 'TRELGROUPBase
End Namespace 'EvraRio.BASE
