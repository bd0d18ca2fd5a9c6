' Holds the sequentially laid out record that links a node's pointer code to the pointer code of
' its parent, after the shared return status.
Imports System.Runtime.InteropServices

Namespace STRUCT
<StructLayout(LayoutKind.Sequential)>
<Serializable>
Public Structure TBASTREEH00Struct
  Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
  Public Property fldParentPointerCd As String
  Public Property fldPointerCd As String
  Public Property fldDummy20 As String
End Structure
End Namespace
