Imports System.Runtime.InteropServices
Imports WellaVan.STRUCT

Namespace STRUCT.TYPES
''' <summary>
''' Copying this structure copies the PartData array reference, not its bytes, so copies share one
''' buffer. With 1,000,000-byte parts except the last, a 2,500,000-byte file needs 3 parts.
''' </summary>
<StructLayout(LayoutKind.Sequential)>
<Serializable>
Public Structure TFileCopyStruct
  Public TGLBReturn As TGLBReturnStruct
  ''' <summary>
  ''' The full path of file to be copied
  ''' </summary>
  Public Property FilePath As String

  ''' <summary>
  ''' The byte part of files.
  ''' </summary>
  Public Property PartIdx As Long

  ''' <summary>
  ''' The total parts
  ''' </summary>
  Public Property TotalParts As Long

  ''' <summary>
  ''' The total size of file.
  ''' </summary>
  Public Property TotalSize As Long
  ''' <summary>
  ''' The part size of file.
  ''' </summary>
  Public Property PartSize As Long

  ''' <summary>
  ''' The part data (byte form)  
  ''' </summary>
  Public Property PartData As Byte()
End Structure 'TFileCopyStruct
End Namespace
