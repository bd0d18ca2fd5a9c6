Imports WellaVan

Namespace TYPES
    Public Class TBASScriptParametersType
        Public Property Name As String
        Public Property Value As String

        Public Function Parse(ByRef pParts As String()) As GLBReturnCode
            Dim RC As GLBReturnCode = New GLBReturnCode

            ' pParts needs at least two elements, and a part without "=" splits into one.
            Me.Name = pParts(0)
            Me.Value = pParts(1)

            Return RC
        End Function
    End Class
End Namespace
