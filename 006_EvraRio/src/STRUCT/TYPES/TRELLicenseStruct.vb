Imports WellaVan.STRUCT

Namespace STRUCT.TYPES

    ''' <summary>
    ''' This represents a [TRELLicenseStruct] type struct.
    ''' </summary>
    <Serializable()> Public Structure TRELLicenseStruct

        ''' <summary>
        ''' TGLBReturn
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' Licensedata
        ''' </summary>
        Public Licensedata() As Byte

    End Structure
End Namespace
