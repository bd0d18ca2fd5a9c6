Namespace XSD

    ': Cardinalidad: 1


    <Serializable()> _
    Public Class Price

        ': Cardinalidad: 1
        Public Property PriceAmount As PriceAmount
        ': Cardinalidad: 1
        Public Property BaseQuantity As BaseQuantity

    End Class

End Namespace
