' Holds the sequentially laid out record of one entry, like TBASCLAS0Struct, but with a 32-bit
' fldId and an extra fldTrCd code.
Imports System.Runtime.InteropServices

Namespace STRUCT
<StructLayout(LayoutKind.Sequential)>
<Serializable>
Public Structure TBASCLAS1Struct
  Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
  Public Property fldId As Integer
  Public Property fldTrCd As String
  Public Property fldDescription As String
  Public Property fldReserved As Short
  Public Property fldSelectable As Short
  Public Property fldDummy20 As String
End Structure
End Namespace
