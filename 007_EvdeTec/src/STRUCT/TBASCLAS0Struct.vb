' Holds the sequentially laid out record of one entry, with a 64-bit fldId, placed after the
' shared return-status structure.
Imports System.Runtime.InteropServices

Namespace STRUCT
''' <summary>
''' With sequential layout, fields keep their declaration order, so TGLBReturn comes before every
''' property's backing field.
''' </summary>
<StructLayout(LayoutKind.Sequential)>
<Serializable>
Public Structure TBASCLAS0Struct
  Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
  Public Property fldId As Long
  Public Property fldDescription As String
  Public Property fldReserved As Short
  Public Property fldSelectable As Short
  Public Property fldDummy20 As String
End Structure
End Namespace
