Imports WellaVan.STRUCT

Namespace STRUCT.TYPES

    ''' <summary>
    ''' This represents a [DeviceStruct] struct.
    ''' </summary>
    <Serializable()> Public Structure DeviceStruct

        ''' <summary>
        ''' TGLBReturn
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' RelationId
        ''' </summary>
        Public RelationId As Long

        ''' <summary>
        ''' ScannerRightFile
        ''' </summary>
        Public ScannerRightFile As String

        ''' <summary>
        ''' UsePrinter
        ''' </summary>
        Public UsePrinter As Boolean

        ''' <summary>
        ''' UserId
        ''' </summary>
        Public UserId As Long

        ''' <summary>
        ''' UserName
        ''' </summary>
        Public UserName As String

    End Structure
End Namespace
