Imports WellaVan.STRUCT

Namespace STRUCT.TYPES

    ''' <summary>
    ''' This represents a TRELToken struct.
    ''' </summary>
    <Serializable()>
    Public Structure TRELTokenStruct

        ''' <summary>
        ''' Resulting Email belonging to token.
        ''' </summary>
        Public EmailAddress As String

        ''' <summary>
        ''' Resulting Token.
        ''' </summary>
        Public Token As String

        ''' <summary>
        ''' Resulting valid until date.
        ''' </summary>
        Public TokenValidUntil As Date

        ''' <summary>
        ''' TGLBReturn
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct

    End Structure
End Namespace
