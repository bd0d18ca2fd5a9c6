' Event arguments that hold three collections of the same type, an exception and a return code.
' The constructor calls Clear, so no property starts as Nothing.
Imports BriteVex.EXT
Imports WellaVan

Namespace TYPES
    Public Class TRequestCheckImportEOLEventArgsType
        Inherits EventArgs
        Public Property TARTEOLIFCollObsImport As TARTEOLIFCollObsExt
        Public Property TARTEOLIFCollObsAccepted As TARTEOLIFCollObsExt
        Public Property TARTEOLIFCollObsError As TARTEOLIFCollObsExt
        Public Property [Exception] As GLBExceptionBase
        Public Property GLBReturnCode As GLBReturnCode
        Public Sub New()
            Clear()
        End Sub
        ''' <summary>
        ''' Assigns a new empty instance to every property instead of emptying the existing objects,
        ''' so objects handed out earlier are left as they were.
        ''' </summary>
        Public Sub Clear()
            TARTEOLIFCollObsAccepted = New TARTEOLIFCollObsExt
            TARTEOLIFCollObsError = New TARTEOLIFCollObsExt
            TARTEOLIFCollObsImport = New TARTEOLIFCollObsExt
            [Exception] = New GLBExceptionBase
            GLBReturnCode = New GLBReturnCode
        End Sub


    End Class
End Namespace
