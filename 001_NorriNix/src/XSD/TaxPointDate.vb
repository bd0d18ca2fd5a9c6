Namespace XSD

    ': Cardinalidad: formato aaaa-mm-dd
    <Serializable()> _
    Public Class TaxPointDate

    End Class

End Namespace
