' Abstract base holding a client id, a processing mode, an endpoint collection and a domain record
' for derived classes. Each derived class must implement Constructor to set itself up from a
' GLBThriftEndpointCollType and report a GLBReturnCode.
Imports MibeVan.BASE
Imports WellaVan
Imports WellaVan.ENUMS
Imports WellaVan.TYPES

Namespace CORE

Public MustInherit Class GLBSLECore
    Inherits GLBCore
    Implements IDisposable

    ''' <summary>
    ''' Constructor is an ordinary method, not a New; nothing here calls it, so it has to be invoked
    ''' after the object is created.
    ''' </summary>
    Public MustOverride Function Constructor(ByVal pGLBThriftEndpointCollType As GLBThriftEndpointCollType, ByRef pException As GLBExceptionBase) As GLBReturnCode

    Private pvClientId As Byte()
    ''' <summary>
    ''' Starts as Nothing, and no code in this class assigns it.
    ''' </summary>
    Protected Property TGLBDomai As GLBDomai = Nothing

    Private pvProcessingMode As GLBProcessingModeEnum
    Public Property ClientId As Byte()
        Get
            Return pvClientId
        End Get
        Set(value As Byte())
            pvClientId = value
        End Set
    End Property

    Public Property ProcessingMode As GLBProcessingModeEnum
        Get
            Return pvProcessingMode
        End Get
        Set(value As GLBProcessingModeEnum)
            pvProcessingMode = value
        End Set
    End Property

    Private pvThriftEndpointColl As GLBThriftEndpointCollType
    Public Property ThriftEndpointColl As GLBThriftEndpointCollType
        Get
            Return pvThriftEndpointColl
        End Get
        Set(value As GLBThriftEndpointCollType)
            pvThriftEndpointColl = value
        End Set
    End Property

    ''' <summary>
    ''' Overridable; the base body frees nothing.
    ''' </summary>
    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Dim lException As GLBExceptionBase = Nothing
    End Sub


End Class
End Namespace
