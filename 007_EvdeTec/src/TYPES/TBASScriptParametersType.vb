Imports WellaVan

Namespace TYPES
    Public Class TBASScriptParametersType
        Public Property Name As String
        Public Property Value As String

        Public Function Parse(ByRef pParts As String()) As GLBReturnCode
            Dim RC As GLBReturnCode = New GLBReturnCode

            ' A part without "=" splits into one element and gets an empty value.
            Me.Name = pParts(0)
            Me.Value = If(pParts.Length > 1, pParts(1), String.Empty)

            Return RC
        End Function
    End Class
End Namespace
