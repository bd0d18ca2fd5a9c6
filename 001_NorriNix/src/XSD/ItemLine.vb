Namespace XSD

    ': Cardinalidad: 1
    <Serializable()> _
    Public Class ItemLine
        ': Cardinalidad: 1
        Public Property Description As Description
        ': Cardinalidad: 0..n

    End Class
End Namespace
