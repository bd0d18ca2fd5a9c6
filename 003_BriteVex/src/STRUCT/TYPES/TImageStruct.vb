' Pairs a RequestUri string with raw image bytes in Image and a TGLBReturnStruct value; Image is
' Nothing until it is assigned.
Imports BriteVex.TYPES
Imports WellaVan.STRUCT

Namespace STRUCT.TYPES
#Disable Warning IDE1006 ' Benennungsstile: Fehlendes Suffix.

    <Serializable>
    Public Structure TImageStruct
        Public TGLBReturnStruct As TGLBReturnStruct
        Public RequestUri As String
        Public Image() As Byte
    End Structure
End Namespace
#Enable Warning IDE1006 ' Benennungsstile: Fehlendes Suffix.
