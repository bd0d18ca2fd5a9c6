' Carries the purchase-side quantities, a flag set and the expected arrival date of an order line
' as a bindable object. Each setter stores the value and then raises a change notification named
' after the property. Clear resets every member through those setters.
Namespace TYPES
    ''' <summary>
    ''' All quantities which make this type interesting. 
    ''' ETA to say when the articles will arrive.
    ''' </summary>
    Public Class TORDPURCHINfoType
        Inherits WellaVan.GLBTypeBase

        ''' <summary>
        ''' No member has an XmlElement attribute, so any XML form uses the property names directly,
        ''' and renaming a property changes that form.
        ''' </summary>
        Public Property QuantityOrdered As Decimal
            Get
                Return pvQuantityOrdered
            End Get
            Set(value As Decimal)
                pvQuantityOrdered = value
                NotifyPropertyChanged("QuantityOrdered")
            End Set
        End Property
        Public Property QuantityDelivered As Decimal
            Get
                Return pvQuantityDelivered
            End Get
            Set(value As Decimal)
                pvQuantityDelivered = value
                NotifyPropertyChanged("QuantityDelivered")
            End Set
        End Property
        ''' <summary>
        ''' QuantityToCancel and QuantityCancelled are stored independently. Nothing here moves an
        ''' amount from one to the other or checks either against QuantityOrdered.
        ''' </summary>
        Public Property QuantityToCancel As Decimal
            Get
                Return pvQuantityToCancel
            End Get
            Set(value As Decimal)
                pvQuantityToCancel = value
                NotifyPropertyChanged("QuantityToCancel")
            End Set
        End Property
        Public Property QuantityCancelled As Decimal
            Get
                Return pvQuantityCancelled
            End Get
            Set(value As Decimal)
                pvQuantityCancelled = value
                NotifyPropertyChanged("QuantityCancelled")
            End Set
        End Property
        ''' <summary>
        ''' Flagset1 is Long here but Int16 as FlagSet1 on TORDOrderDetailType, so values moved to
        ''' that side must fit 16 bits.
        ''' </summary>
        Public Property Flagset1 As Long
            Get
                Return pvFlagset1
            End Get
            Set(value As Long)
                pvFlagset1 = value
                NotifyPropertyChanged("Flagset1")
            End Set
        End Property
        Public Property ETA As Date
            Get
                Return pvETA
            End Get
            Set(value As Date)
                pvETA = value
                NotifyPropertyChanged("ETA")
            End Set
        End Property

        Private pvQuantityOrdered As Decimal
        Private pvQuantityDelivered As Decimal
        Private pvQuantityToCancel As Decimal
        Private pvQuantityCancelled As Decimal

        Private pvFlagset1 As Long
        Private pvETA As Date

        Public Overrides Sub Clear()
            QuantityOrdered = 0
            QuantityDelivered = 0
            QuantityToCancel = 0
            QuantityCancelled = 0
            Flagset1 = 0
            ' Assigning Nothing to a Date gives its default, Date.MinValue, not a null. Code
            ' testing for an unset ETA must compare against that value.
            ETA = Nothing
        End Sub
    End Class
End Namespace
