Imports WellaVan.STRUCT

Namespace STRUCT.TYPES

    ''' <summary>
    ''' This represents a TRELEndpointStruct struct.
    ''' </summary>
    Public Structure TRELEndpointCollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing in a new instance; check before iterating the endpoints.
        ''' </summary>
        Public TRELEndpointColl() As TRELEndpointStruct
    End Structure

    ''' <summary>
    ''' This represents a TRELEndpointStruct struct.
    ''' </summary>
    <Serializable()> Public Structure TRELEndpointStruct
        ''' <summary>
        ''' Each endpoint carries its own TGLBReturn, besides the one on the collection.
        ''' </summary>
        Public Endpoint As String
        Public TGLBReturn As TGLBReturnStruct
    End Structure
End Namespace
