' Holds one record of an Int64 identifier, an Int16 sequence number and a string, and moves it
' between "|@|"-separated text, the typed TRELPBIPRStruct and an untyped late-bound object. Every
' write goes through the properties, so Clear, DeepClone, Deserialize and the fill methods each
' call NotifyPropertyChanged once per field. The collection classes join Serialize output with
' "|#|".
#Region " Imports "
Imports WellaVan
Imports EvraRio.EXT
Imports EvraRio.STRUCT
#End Region

Namespace BASE
<Serializable()> Public Class TRELPBIPRBase
      Inherits GLBTypeBase

#Region " Constructors "
      Public Sub New ()
      End Sub
#End Region

#Region " Fields "

      ''' <summary>
      ''' Backing fields. Assign through the properties so that change notification fires.
      ''' </summary>
      Private pvRELCompaId As Int64
      Private pvSalesGroupSequence As Int16
      Private pvDummy200 As String

#End Region

#Region " Properties "

      Public Overridable Property fldRELCompaId() As Int64
         Get
            Return pvRELCompaId
         End Get
         Set(Value As Int64)
            pvRELCompaId = Value
            ' Called on every assignment, even when the value is unchanged.
            Me.NotifyPropertyChanged("fldRELCompaId")
         End Set
      End Property 'fldRELCompaId

      Public Overridable Property fldSalesGroupSequence() As Int16
         Get
            Return pvSalesGroupSequence
         End Get
         Set(Value As Int16)
            pvSalesGroupSequence = Value
            Me.NotifyPropertyChanged("fldSalesGroupSequence")
         End Set
      End Property 'fldSalesGroupSequence

      Public Overridable Property fldDummy200() As String
         Get
            Return pvDummy200
         End Get
         Set(Value As String)
            pvDummy200 = Value
            Me.NotifyPropertyChanged("fldDummy200")
         End Set
      End Property 'fldDummy200

#End Region

#Region " Methods "

      ' Clear.
      Public Overrides Sub Clear()
         ' Both numbers reset to 0, so a cleared record serializes as "0|@|0|@|".
         fldRELCompaId = 0
         fldSalesGroupSequence = 0
         ' Reset to String.Empty rather than Nothing.
         fldDummy200 = String.Empty
      End Sub 'Clear

      ' Shallow Copy.
      Public Overridable Function ShallowClone() As TRELPBIPRExt
         ' The cast succeeds only when this object is a TRELPBIPRExt or derives from one, because
         ' MemberwiseClone keeps the runtime type.
         Return DirectCast (Me.MemberwiseClone(), TRELPBIPRExt)
      End Function 'ShallowClone

      ' Deep copy.
      Public Overridable Function DeepClone() As TRELPBIPRExt
         ' Create Object.
         Dim pTRELPBIPRExt As New TRELPBIPRExt()
         ' Copies only these three properties into a new TRELPBIPRExt, whatever the runtime type
         ' of this object.
         pTRELPBIPRExt.fldRELCompaId = fldRELCompaId
         pTRELPBIPRExt.fldSalesGroupSequence = fldSalesGroupSequence
         pTRELPBIPRExt.fldDummy200 = fldDummy200

         Return pTRELPBIPRExt
      End Function 'DeepClone

      ' Serialize Value.
      Public Overridable Function Serialize() As String
         Dim pString As String = String.Empty

         ' For example, 12, 3 and "ab" build "12|@|3|@|ab|@|". The trailing separator is then
         ' removed, leaving "12|@|3|@|ab".
         pString &= fldRELCompaId.ToString() & "|@|"
         pString &= fldSalesGroupSequence.ToString() & "|@|"
         pString &= fldDummy200 & "|@|"

         pString = pString.Remove(pString.Length - 3)

         Return pString
      End Function 'Serialize

      ' Deserialize Value.
      Public Overridable Function Deserialize (pString As String) As TRELPBIPRExt
         Dim ArrayString() As String

         ArrayString = Split (pString, "|@|")

         ' Needs at least three parts, and the string field must not contain "|@|". CLng and
         ' CShort throw on non-numeric text. CShort also throws outside -32768 to 32767, so
         ' "40000" fails with OverflowException.
         fldRELCompaId = CLng (ArrayString(0))
         fldSalesGroupSequence = CShort (ArrayString(1))
         fldDummy200 = ArrayString(2)

         Return Me
      End Function 'Deserialize

      ' FillStruct from Type.
      Public Function FillStruct() As TRELPBIPRStruct
         Dim pTRELPBIPRStruct As New TRELPBIPRStruct()

         pTRELPBIPRStruct.fldRELCompaId = fldRELCompaId
         pTRELPBIPRStruct.fldSalesGroupSequence = fldSalesGroupSequence
         pTRELPBIPRStruct.fldDummy200 = fldDummy200

         Return pTRELPBIPRStruct
      End Function 'FillStruct

      ' FillType from Struct.
      Public Sub FillType (pTRELPBIPRStruct As TRELPBIPRStruct)
         fldRELCompaId = pTRELPBIPRStruct.fldRELCompaId
         fldSalesGroupSequence = pTRELPBIPRStruct.fldSalesGroupSequence
         fldDummy200 = pTRELPBIPRStruct.fldDummy200
      End Sub 'FillType

      ' FillStructThrift from Type.
      Public Sub FillStructThrift (ByRef pTRELPBIPRStruct As Object)

         ' Late bound by member name at run time. A target without matching settable members
         ' throws.
         pTRELPBIPRStruct.fldRELCompaId = fldRELCompaId
         pTRELPBIPRStruct.fldSalesGroupSequence = fldSalesGroupSequence
         pTRELPBIPRStruct.fldDummy200 = fldDummy200

      End Sub 'FillStructThrift

      ' FillTypeThrift from Struct.
      Public Sub FillTypeThrift (pTRELPBIPRStruct As Object)
         fldRELCompaId = CLng (pTRELPBIPRStruct.fldRELCompaId)
         ' CShort throws OverflowException when the source value lies outside the Int16 range.
         fldSalesGroupSequence = CShort (pTRELPBIPRStruct.fldSalesGroupSequence)
         fldDummy200 = CStr (pTRELPBIPRStruct.fldDummy200)
      End Sub 'FillTypeThrift

#End Region
End Class 'TRELPBIPRBase
End Namespace 'EvraRio.BASE
