Option Explicit On
Imports WellaVan


Namespace TYPES

    ''' <summary>
    ''' Each public property wraps a private backing property of the same name with a pv prefix. The
    ''' setter stores the value first and then calls NotifyPropertyChanged, so a handler that reads
    ''' the property back sees the new value. No setter compares old and new values, so assigning
    ''' the same value notifies again. No setter validates either: Nothing, empty strings and
    ''' negative amounts are stored as given.
    ''' </summary>
    Public Class TAPINVExportClientInfoType
        Inherits GLBTypeBase


        ''' <summary>
        ''' The backing properties are private auto-properties. Code in this class that assigns them
        ''' directly changes the value without any notification.
        ''' </summary>
        Private Property pvId As Long
        ''' <summary>
        ''' Until a setter or Clear assigns them, these backing members hold the language defaults:
        ''' 0 for the Long and Decimal members, False for the Booleans and Nothing for the Strings.
        ''' A freshly constructed instance therefore reads Nothing from Name, AddressLine1 and the
        ''' other string properties, and False from every flag.
        ''' </summary>
        Private Property pvName As String
        Private Property pvRelUid As String
        ''' <summary>
        ''' The declaration order here differs from the order of the public properties and from the
        ''' order in Clear; pvAddressLine3, for instance, sits after pvCityName. Nothing in this
        ''' class reads these members by position, so the order has no effect on how the class
        ''' behaves.
        ''' </summary>
        Private Property pvAddressLine1 As String
        Private Property pvAddressLine2 As String
        Private Property pvPostalCode As String
        Private Property pvCityName As String
        Private Property pvAddressLine3 As String
        Private Property pvCountryCd As String
        Private Property pvBriljantNr As String
        Private Property pvShipmentRegion As String
        Private Property pvValuta As String
        Private Property pvElectronicInvoice As Boolean
        Private Property pvElectronicInvoiceEmail As String
        Private Property pvElectronicOrderEmail As String
        Private Property pvInternalOrderEmail As String
        Private Property pvVATCode As String
        Private Property pvVATType As String
        Private Property pvInvoicePerOrder As Boolean
        Private Property pvInvoicePerColli As Boolean
        Private Property pvInvoiceCollection As Boolean
        Private Property pvInvoicePeriod As String
        Private Property pvPaymentCondition As String
        ''' <summary>
        ''' pvMinRevenuePerDay and pvTransportCost are the only Decimal members, and the only other
        ''' numeric members are pvId and pvCategoryId, both Long. Every remaining member is a String
        ''' or a Boolean.
        ''' </summary>
        Private Property pvMinRevenuePerDay As Decimal
        Private Property pvTransportCost As Decimal
        Private Property pvPickUp As Boolean
        Private Property pvOrderCollection As Boolean
        Private Property pvBackOrdersWithInvoice As Boolean
        Private Property pvCategoryId As Long
        ''' <summary>
        ''' The three Correct flags line up by name with pvElectronicInvoiceEmail,
        ''' pvElectronicOrderEmail and pvInternalOrderEmail. Clear resets them in a later, separate
        ''' run from those strings, so the pairing is a naming convention that the code does not
        ''' enforce.
        ''' </summary>
        Private Property pvInvoiceEmailCorrect As Boolean
        Private Property pvOrderEmailCorrect As Boolean
        Private Property pvInternalOrderEmailCorrect As Boolean

        Private Property pvEnableInformex As Boolean

        Private Property pvCanOrder As Boolean
        Private Property pvOriginTable As String


        ''' <summary>
        ''' pvCustREPRESENTATIVE is the one String in this block, and every member from
        ''' pvREPRESENTATIVE down to pvAPF_CUSTOMER is a Boolean. Eleven prefixes each carry
        ''' SUPPLIER, DELIVERY and CUSTOMER variants, which makes thirty-three flags, and the single
        ''' pvFENVODOR_COMPANY brings the total to thirty-four.
        ''' </summary>
        Private Property pvCustREPRESENTATIVE As String
        Private Property pvREPRESENTATIVE As Boolean
        Private Property pvSELTELIN_SUPPLIER As Boolean
        Private Property pvSELTELIN_DELIVERY As Boolean
        Private Property pvSELTELIN_CUSTOMER As Boolean
        Private Property pvNL_SUPPLIER As Boolean
        Private Property pvNL_DELIVERY As Boolean
        Private Property pvNL_CUSTOMER As Boolean
        Private Property pvFENVODOR_COMPANY As Boolean
        Private Property pvDE_SUPPLIER As Boolean
        Private Property pvDE_DELIVERY As Boolean
        Private Property pvDE_CUSTOMER As Boolean
        Private Property pvFR_SUPPLIER As Boolean
        Private Property pvFR_DELIVERY As Boolean
        Private Property pvFR_CUSTOMER As Boolean
        Private Property pvUK_SUPPLIER As Boolean
        Private Property pvUK_DELIVERY As Boolean
        Private Property pvUK_CUSTOMER As Boolean
        Private Property pvCAR_SUPPLIER As Boolean
        Private Property pvCAR_DELIVERY As Boolean
        Private Property pvCAR_CUSTOMER As Boolean
        Private Property pvBEBILDELER_SUPPLIER As Boolean
        Private Property pvBEBILDELER_DELIVERY As Boolean
        Private Property pvBEBILDELER_CUSTOMER As Boolean
        Private Property pvES_SUPPLIER As Boolean
        Private Property pvES_DELIVERY As Boolean
        Private Property pvES_CUSTOMER As Boolean
        Private Property pvSL_SUPPLIER As Boolean
        Private Property pvSL_DELIVERY As Boolean
        Private Property pvSL_CUSTOMER As Boolean
        Private Property pvCV_SUPPLIER As Boolean
        Private Property pvCV_DELIVERY As Boolean
        Private Property pvCV_CUSTOMER As Boolean
        Private Property pvAPF_SUPPLIER As Boolean
        Private Property pvAPF_DELIVERY As Boolean
        Private Property pvAPF_CUSTOMER As Boolean
        ''' <summary>
        ''' From pvComment to pvIBAN, every member is a String except pvElectronicDeliveryNote. None
        ''' of them has a length limit of its own, so a long comment or warning text is kept whole.
        ''' </summary>
        Private Property pvComment As String
        Private Property pvState As String
        Private Property pvOrderWarning As String
        Private Property pvElectronicDeliveryNote As Boolean
        Private Property pvElectronicDeliveryNoteEmail As String
        Private Property pvVATCountry As String
        Private Property pvVATNr As String
        Private Property pvIBAN As String


        ''' <summary>
        ''' Id is a Long, so an Integer assigned to it widens without loss. A new instance and a
        ''' cleared one both hold 0. Reading 0 therefore cannot tell a record that was never filled
        ''' from one that was cleared.
        ''' </summary>
        Public Property Id As Long
            Get
                Return pvId
            End Get
            Set(value As Long)
                pvId = value
                ' The name passed here is a string literal. If the property is renamed and the
                ' literal is not, listeners bound by name stop receiving its changes.
                Me.NotifyPropertyChanged("Id")
            End Set
        End Property

        ''' <summary>
        ''' Name is assigned near the end of Clear, after almost every other property. During a
        ''' Clear, a handler that reacts to an earlier notification still reads the old name. Only
        ''' the RelUid, EnableInformex and CanOrder notifications come after it.
        ''' </summary>
        Public Property Name As String
            Get
                ' The getter hands back the stored string itself. .NET strings are immutable, so a
                ' caller cannot change the stored name through the returned value; changing it and
                ' raising a notification both go through the setter.
                Return pvName
            End Get
            Set(value As String)
                pvName = value
                Me.NotifyPropertyChanged("Name")
            End Set
        End Property

        ''' <summary>
        ''' Stored as a String with no format or uniqueness check. Two instances may hold the same
        ''' RelUid, and nothing here compares it with Id.
        ''' </summary>
        Public Property RelUid As String
            Get
                Return pvRelUid
            End Get
            Set(value As String)
                pvRelUid = value
                Me.NotifyPropertyChanged("RelUid")
            End Set
        End Property

        ''' <summary>
        ''' Held as a String, not a number, so leading zeros and letters survive unchanged: '01234'
        ''' stays '01234', where a numeric type would give 1234. No trimming or casing is applied
        ''' either.
        ''' </summary>
        Public Property PostalCode As String
            Get
                Return pvPostalCode
            End Get
            Set(value As String)
                pvPostalCode = value
                Me.NotifyPropertyChanged("PostalCode")
            End Set
        End Property

        Public Property CityName As String
            Get
                Return pvCityName
            End Get
            Set(value As String)
                pvCityName = value
                Me.NotifyPropertyChanged("CityName")
            End Set
        End Property

        ''' <summary>
        ''' The three address lines are independent. Nothing shifts AddressLine2 up when
        ''' AddressLine1 is empty, so a record may have a blank first line and a filled second or
        ''' third line.
        ''' </summary>
        Public Property AddressLine1 As String
            Get
                Return pvAddressLine1
            End Get
            Set(value As String)
                pvAddressLine1 = value
                Me.NotifyPropertyChanged("AddressLine1")
            End Set
        End Property

        Public Property AddressLine2 As String
            Get
                Return pvAddressLine2
            End Get
            Set(value As String)
                pvAddressLine2 = value
                Me.NotifyPropertyChanged("AddressLine2")
            End Set
        End Property

        Public Property AddressLine3 As String
            Get
                Return pvAddressLine3
            End Get
            Set(value As String)
                pvAddressLine3 = value
                Me.NotifyPropertyChanged("AddressLine3")
            End Set
        End Property

        ''' <summary>
        ''' CountryCd and VATCountry are separate values, and neither is derived from the other.
        ''' </summary>
        Public Property CountryCd As String
            Get
                Return pvCountryCd
            End Get
            Set(value As String)
                ' No trimming or case folding is applied, so 'ab' and 'AB' are stored as two
                ' different values. Any comparison made on this property sees them as different
                ' unless that comparison ignores case itself.
                pvCountryCd = value
                Me.NotifyPropertyChanged("CountryCd")
            End Set
        End Property

        ''' <summary>
        ''' Kept as a String despite the Nr ending, so no parsing happens: '007' keeps its leading
        ''' zeros, and a value containing letters is stored without error.
        ''' </summary>
        Public Property BriljantNr As String
            Get
                Return pvBriljantNr
            End Get
            Set(value As String)
                pvBriljantNr = value
                Me.NotifyPropertyChanged("BriljantNr")
            End Set
        End Property

        ''' <summary>
        ''' Free text with no list of allowed values; any string, Nothing included, is stored and
        ''' notified.
        ''' </summary>
        Public Property ShipmentRegion As String
            Get
                Return pvShipmentRegion
            End Get
            Set(value As String)
                pvShipmentRegion = value
                Me.NotifyPropertyChanged("ShipmentRegion")
            End Set
        End Property

        ''' <summary>
        ''' Stored as given, with no check against any list. It is a String kept apart from the
        ''' Decimal amounts MinRevenuePerDay and TransportCost, which carry no unit of their own.
        ''' </summary>
        Public Property Valuta As String
            Get
                Return pvValuta
            End Get
            Set(value As String)
                pvValuta = value
                Me.NotifyPropertyChanged("Valuta")
            End Set
        End Property

        ''' <summary>
        ''' Setting this to True does not require ElectronicInvoiceEmail to hold anything, and the
        ''' setter does not check it.
        ''' </summary>
        Public Property ElectronicInvoice As Boolean
            Get
                Return pvElectronicInvoice
            End Get
            Set(value As Boolean)
                pvElectronicInvoice = value
                Me.NotifyPropertyChanged("ElectronicInvoice")
            End Set
        End Property

        ''' <summary>
        ''' No address format check is made, so a value with surrounding spaces, several addresses
        ''' or no at-sign is stored exactly as given. Clear resets it on the line after
        ''' ElectronicInvoice.
        ''' </summary>
        Public Property ElectronicInvoiceEmail As String
            Get
                Return pvElectronicInvoiceEmail
            End Get
            Set(value As String)
                pvElectronicInvoiceEmail = value
                Me.NotifyPropertyChanged("ElectronicInvoiceEmail")
            End Set
        End Property

        Public Property ElectronicOrderEmail As String
            Get
                Return pvElectronicOrderEmail
            End Get
            Set(value As String)
                pvElectronicOrderEmail = value
                Me.NotifyPropertyChanged("ElectronicOrderEmail")
            End Set
        End Property

        Public Property InternalOrderEmail As String
            Get
                Return pvInternalOrderEmail
            End Get
            Set(value As String)
                pvInternalOrderEmail = value
                Me.NotifyPropertyChanged("InternalOrderEmail")
            End Set
        End Property

        ''' <summary>
        ''' VATCode and VATType are two free strings. Nothing ties them to each other or to
        ''' VATCountry and VATNr, so changing one leaves the others as they were, and any
        ''' combination can be stored.
        ''' </summary>
        Public Property VATCode As String
            Get
                Return pvVATCode
            End Get
            Set(value As String)
                pvVATCode = value
                Me.NotifyPropertyChanged("VATCode")
            End Set
        End Property

        Public Property VATType As String
            Get
                Return pvVATType
            End Get
            Set(value As String)
                pvVATType = value
                Me.NotifyPropertyChanged("VATType")
            End Set
        End Property

        ''' <summary>
        ''' InvoicePerOrder, InvoicePerColli and InvoiceCollection are three separate Booleans with
        ''' no exclusion between them. All three can be True at once, or all False, and setting one
        ''' does not clear the others.
        ''' </summary>
        Public Property InvoicePerOrder As Boolean
            Get
                Return pvInvoicePerOrder
            End Get
            Set(value As Boolean)
                pvInvoicePerOrder = value
                Me.NotifyPropertyChanged("InvoicePerOrder")
            End Set
        End Property

        ''' <summary>
        ''' versturen per colli
        ''' </summary>
        Public Property InvoicePerColli As Boolean
            Get
                Return pvInvoicePerColli
            End Get
            Set(value As Boolean)
                pvInvoicePerColli = value
                Me.NotifyPropertyChanged("InvoicePerColli")
            End Set
        End Property

        Public Property InvoiceCollection As Boolean
            Get
                Return pvInvoiceCollection
            End Get
            Set(value As Boolean)
                pvInvoiceCollection = value
                Me.NotifyPropertyChanged("InvoiceCollection")
            End Set
        End Property

        ''' <summary>
        ''' A String rather than a date, number or enum, so the text is not parsed and any value is
        ''' accepted, '' or Nothing included. Code that acts on the period has to interpret the text
        ''' itself.
        ''' </summary>
        Public Property InvoicePeriod As String
            Get
                Return pvInvoicePeriod
            End Get
            Set(value As String)
                pvInvoicePeriod = value
                Me.NotifyPropertyChanged("InvoicePeriod")
            End Set
        End Property

        ''' <summary>
        ''' Also free text, with no link to InvoicePeriod; the two are stored and notified one at a
        ''' time.
        ''' </summary>
        Public Property PaymentCondition As String
            Get
                Return pvPaymentCondition
            End Get
            Set(value As String)
                pvPaymentCondition = value
                Me.NotifyPropertyChanged("PaymentCondition")
            End Set
        End Property

        ''' <summary>
        ''' There is no range check, so zero or negative amounts are stored unchanged. Decimal keeps
        ''' amounts exact, so 0.1 + 0.2 gives 0.3, where Double gives 0.30000000000000004.
        ''' </summary>
        Public Property MinRevenuePerDay As Decimal
            Get
                Return pvMinRevenuePerDay
            End Get
            Set(value As Decimal)
                pvMinRevenuePerDay = value
                Me.NotifyPropertyChanged("MinRevenuePerDay")
            End Set
        End Property

        ''' <summary>
        ''' Like MinRevenuePerDay, there is no range check, and Decimal keeps the amount exact.
        ''' </summary>
        Public Property TransportCost As Decimal
            Get
                Return pvTransportCost
            End Get
            Set(value As Decimal)
                pvTransportCost = value
                Me.NotifyPropertyChanged("TransportCost")
            End Set
        End Property

        ''' <summary>
        ''' PickUp does not zero TransportCost. A record can hold PickUp True and a TransportCost of
        ''' 12.50 at the same time, and code that totals costs has to decide for itself which one
        ''' wins.
        ''' </summary>
        Public Property PickUp As Boolean
            Get
                Return pvPickUp
            End Get
            Set(value As Boolean)
                pvPickUp = value
                Me.NotifyPropertyChanged("PickUp")
            End Set
        End Property

        ''' <summary>
        ''' OrderCollection and InvoiceCollection are separate flags. Setting one does not change
        ''' the other, and Clear resets them at different points in its run.
        ''' </summary>
        Public Property OrderCollection As Boolean
            Get
                Return pvOrderCollection
            End Get
            Set(value As Boolean)
                pvOrderCollection = value
                Me.NotifyPropertyChanged("OrderCollection")
            End Set
        End Property

        ''' <summary>
        ''' Independent of ElectronicInvoice and of the three invoice-mode flags, so it can be True
        ''' while no invoice flag is set. Clear resets it fourth, right after the three address
        ''' lines.
        ''' </summary>
        Public Property BackOrdersWithInvoice As Boolean
            Get
                Return pvBackOrdersWithInvoice
            End Get
            Set(value As Boolean)
                pvBackOrdersWithInvoice = value
                Me.NotifyPropertyChanged("BackOrdersWithInvoice")
            End Set
        End Property

        ''' <summary>
        ''' Long, set to 0 by Clear.
        ''' </summary>
        Public Property CategoryId As Long
            Get
                ' As with Id, 0 is both the starting value and the cleared value. A category
                ' actually numbered 0 therefore cannot be told apart from no category by this
                ' property alone.
                Return pvCategoryId
            End Get
            Set(value As Long)
                pvCategoryId = value
                Me.NotifyPropertyChanged("CategoryId")
            End Set
        End Property

        ''' <summary>
        ''' This flag is stored on its own and is not derived from ElectronicInvoiceEmail. Changing
        ''' the address leaves the flag as it was, and the two can disagree.
        ''' </summary>
        Public Property InvoiceEmailCorrect As Boolean
            Get
                Return pvInvoiceEmailCorrect
            End Get
            Set(value As Boolean)
                pvInvoiceEmailCorrect = value
                Me.NotifyPropertyChanged("InvoiceEmailCorrect")
            End Set
        End Property

        ''' <summary>
        ''' Independent of ElectronicOrderEmail. Setting the address does not update this flag.
        ''' </summary>
        Public Property OrderEmailCorrect As Boolean
            Get
                Return pvOrderEmailCorrect
            End Get
            Set(value As Boolean)
                pvOrderEmailCorrect = value
                Me.NotifyPropertyChanged("OrderEmailCorrect")
            End Set
        End Property

        ''' <summary>
        ''' Independent of InternalOrderEmail. Setting the address does not update this flag.
        ''' </summary>
        Public Property InternalOrderEmailCorrect As Boolean
            Get
                Return pvInternalOrderEmailCorrect
            End Get
            Set(value As Boolean)
                pvInternalOrderEmailCorrect = value
                Me.NotifyPropertyChanged("InternalOrderEmailCorrect")
            End Set
        End Property

        ''' <summary>
        ''' A separate Boolean tied to no other member here. Clear resets it second to last, just
        ''' before CanOrder.
        ''' </summary>
        Public Property EnableInformex As Boolean
            Get
                Return pvEnableInformex
            End Get
            Set(value As Boolean)
                pvEnableInformex = value
                Me.NotifyPropertyChanged("EnableInformex")
            End Set
        End Property

        ''' <summary>
        ''' CanOrder is the last property Clear assigns, so during a Clear its notification comes
        ''' after all the others, and a handler for it sees every other property already reset. It
        ''' is not linked to OrderWarning, so a record can hold CanOrder True together with a
        ''' warning text.
        ''' </summary>
        Public Property CanOrder As Boolean
            Get
                Return pvCanOrder
            End Get
            Set(value As Boolean)
                pvCanOrder = value
                Me.NotifyPropertyChanged("CanOrder")
            End Set
        End Property

        ''' <summary>
        ''' REPRESENTATIVE and CustREPRESENTATIVE are set separately. A True flag does not require
        ''' the string to be filled, and the string does not change the flag.
        ''' </summary>
        Public Property REPRESENTATIVE As Boolean
            Get
                Return pvREPRESENTATIVE
            End Get
            Set(value As Boolean)
                pvREPRESENTATIVE = value
                Me.NotifyPropertyChanged("REPRESENTATIVE")
            End Set
        End Property

        ''' <summary>
        ''' Stored as given. Clear empties it one line before REPRESENTATIVE, so during a Clear a
        ''' handler for the REPRESENTATIVE notification already reads '' here.
        ''' </summary>
        Public Property CustREPRESENTATIVE As String
            Get
                Return pvCustREPRESENTATIVE
            End Get
            Set(value As String)
                pvCustREPRESENTATIVE = value
                Me.NotifyPropertyChanged("CustREPRESENTATIVE")
            End Set
        End Property


        ''' <summary>
        ''' Each company or country has three independent flags: supplier, delivery and customer.
        ''' Nothing here keeps them consistent, so any combination, including all True or all False,
        ''' can be stored.
        ''' </summary>
        Public Property SELTELIN_SUPPLIER As Boolean
            Get
                Return pvSELTELIN_SUPPLIER
            End Get
            Set(value As Boolean)
                pvSELTELIN_SUPPLIER = value
                Me.NotifyPropertyChanged("SELTELIN_SUPPLIER")
            End Set
        End Property

        Public Property SELTELIN_DELIVERY As Boolean
            Get
                Return pvSELTELIN_DELIVERY
            End Get
            Set(value As Boolean)
                pvSELTELIN_DELIVERY = value
                Me.NotifyPropertyChanged("SELTELIN_DELIVERY")
            End Set
        End Property

        Public Property SELTELIN_CUSTOMER As Boolean
            Get
                Return pvSELTELIN_CUSTOMER
            End Get
            Set(value As Boolean)
                pvSELTELIN_CUSTOMER = value
                Me.NotifyPropertyChanged("SELTELIN_CUSTOMER")
            End Set
        End Property

        ''' <summary>
        ''' Each flag stores and notifies on its own. Switching a group from one role to another,
        ''' for example from NL_SUPPLIER True to NL_CUSTOMER True, takes two assignments and raises
        ''' two notifications. Between them, a handler sees both flags True or both False, depending
        ''' on which assignment runs first.
        ''' </summary>
        Public Property NL_SUPPLIER As Boolean
            Get
                Return pvNL_SUPPLIER
            End Get
            Set(value As Boolean)
                pvNL_SUPPLIER = value
                Me.NotifyPropertyChanged("NL_SUPPLIER")
            End Set
        End Property

        Public Property NL_DELIVERY As Boolean
            Get
                Return pvNL_DELIVERY
            End Get
            Set(value As Boolean)
                pvNL_DELIVERY = value
                Me.NotifyPropertyChanged("NL_DELIVERY")
            End Set
        End Property

        Public Property NL_CUSTOMER As Boolean
            Get
                Return pvNL_CUSTOMER
            End Get
            Set(value As Boolean)
                pvNL_CUSTOMER = value
                Me.NotifyPropertyChanged("NL_CUSTOMER")
            End Set
        End Property

        ''' <summary>
        ''' This flag has no supplier, delivery or customer split, unlike the groups around it.
        ''' </summary>
        Public Property FENVODOR_COMPANY As Boolean
            Get
                Return pvFENVODOR_COMPANY
            End Get
            Set(value As Boolean)
                pvFENVODOR_COMPANY = value
                Me.NotifyPropertyChanged("FENVODOR_COMPANY")
            End Set
        End Property

        ''' <summary>
        ''' Each of a group's three setters notifies with its own name. A listener that cares about
        ''' a whole group has to watch all three names, for example DE_SUPPLIER, DE_DELIVERY and
        ''' DE_CUSTOMER.
        ''' </summary>
        Public Property DE_SUPPLIER As Boolean
            Get
                Return pvDE_SUPPLIER
            End Get
            Set(value As Boolean)
                pvDE_SUPPLIER = value
                Me.NotifyPropertyChanged("DE_SUPPLIER")
            End Set
        End Property

        Public Property DE_DELIVERY As Boolean
            Get
                Return pvDE_DELIVERY
            End Get
            Set(value As Boolean)
                pvDE_DELIVERY = value
                Me.NotifyPropertyChanged("DE_DELIVERY")
            End Set
        End Property

        Public Property DE_CUSTOMER As Boolean
            Get
                Return pvDE_CUSTOMER
            End Get
            Set(value As Boolean)
                pvDE_CUSTOMER = value
                Me.NotifyPropertyChanged("DE_CUSTOMER")
            End Set
        End Property

        Public Property FR_SUPPLIER As Boolean
            Get
                Return pvFR_SUPPLIER
            End Get
            Set(value As Boolean)
                pvFR_SUPPLIER = value
                Me.NotifyPropertyChanged("FR_SUPPLIER")
            End Set
        End Property

        Public Property FR_DELIVERY As Boolean
            Get
                Return pvFR_DELIVERY
            End Get
            Set(value As Boolean)
                pvFR_DELIVERY = value
                Me.NotifyPropertyChanged("FR_DELIVERY")
            End Set
        End Property

        Public Property FR_CUSTOMER As Boolean
            Get
                Return pvFR_CUSTOMER
            End Get
            Set(value As Boolean)
                pvFR_CUSTOMER = value
                Me.NotifyPropertyChanged("FR_CUSTOMER")
            End Set
        End Property

        Public Property UK_SUPPLIER As Boolean
            Get
                Return pvUK_SUPPLIER
            End Get
            Set(value As Boolean)
                pvUK_SUPPLIER = value
                Me.NotifyPropertyChanged("UK_SUPPLIER")
            End Set
        End Property

        Public Property UK_DELIVERY As Boolean
            Get
                Return pvUK_DELIVERY
            End Get
            Set(value As Boolean)
                pvUK_DELIVERY = value
                Me.NotifyPropertyChanged("UK_DELIVERY")
            End Set
        End Property

        Public Property UK_CUSTOMER As Boolean
            Get
                Return pvUK_CUSTOMER
            End Get
            Set(value As Boolean)
                pvUK_CUSTOMER = value
                Me.NotifyPropertyChanged("UK_CUSTOMER")
            End Set
        End Property

        Public Property CAR_SUPPLIER As Boolean
            Get
                Return pvCAR_SUPPLIER
            End Get
            Set(value As Boolean)
                pvCAR_SUPPLIER = value
                Me.NotifyPropertyChanged("CAR_SUPPLIER")
            End Set
        End Property

        Public Property CAR_DELIVERY As Boolean
            Get
                Return pvCAR_DELIVERY
            End Get
            Set(value As Boolean)
                pvCAR_DELIVERY = value
                Me.NotifyPropertyChanged("CAR_DELIVERY")
            End Set
        End Property

        Public Property CAR_CUSTOMER As Boolean
            Get
                Return pvCAR_CUSTOMER
            End Get
            Set(value As Boolean)
                pvCAR_CUSTOMER = value
                Me.NotifyPropertyChanged("CAR_CUSTOMER")
            End Set
        End Property

        Public Property BEBILDELER_SUPPLIER As Boolean
            Get
                Return pvBEBILDELER_SUPPLIER
            End Get
            Set(value As Boolean)
                pvBEBILDELER_SUPPLIER = value
                Me.NotifyPropertyChanged("BEBILDELER_SUPPLIER")
            End Set
        End Property

        Public Property BEBILDELER_DELIVERY As Boolean
            Get
                Return pvBEBILDELER_DELIVERY
            End Get
            Set(value As Boolean)
                pvBEBILDELER_DELIVERY = value
                Me.NotifyPropertyChanged("BEBILDELER_DELIVERY")
            End Set
        End Property

        Public Property BEBILDELER_CUSTOMER As Boolean
            Get
                Return pvBEBILDELER_CUSTOMER
            End Get
            Set(value As Boolean)
                pvBEBILDELER_CUSTOMER = value
                Me.NotifyPropertyChanged("BEBILDELER_CUSTOMER")
            End Set
        End Property


        Public Property ES_SUPPLIER As Boolean
            Get
                Return pvES_SUPPLIER
            End Get
            Set(value As Boolean)
                pvES_SUPPLIER = value
                Me.NotifyPropertyChanged("ES_SUPPLIER")
            End Set
        End Property

        Public Property ES_DELIVERY As Boolean
            Get
                Return pvES_DELIVERY
            End Get
            Set(value As Boolean)
                pvES_DELIVERY = value
                Me.NotifyPropertyChanged("ES_DELIVERY")
            End Set
        End Property

        Public Property ES_CUSTOMER As Boolean
            Get
                Return pvES_CUSTOMER
            End Get
            Set(value As Boolean)
                pvES_CUSTOMER = value
                Me.NotifyPropertyChanged("ES_CUSTOMER")
            End Set
        End Property


        Public Property SL_SUPPLIER As Boolean
            Get
                Return pvSL_SUPPLIER
            End Get
            Set(value As Boolean)
                pvSL_SUPPLIER = value
                Me.NotifyPropertyChanged("SL_SUPPLIER")
            End Set
        End Property

        Public Property SL_DELIVERY As Boolean
            Get
                Return pvSL_DELIVERY
            End Get
            Set(value As Boolean)
                pvSL_DELIVERY = value
                Me.NotifyPropertyChanged("SL_DELIVERY")
            End Set
        End Property

        Public Property SL_CUSTOMER As Boolean
            Get
                Return pvSL_CUSTOMER
            End Get
            Set(value As Boolean)
                pvSL_CUSTOMER = value
                Me.NotifyPropertyChanged("SL_CUSTOMER")
            End Set
        End Property

        Public Property CV_SUPPLIER As Boolean
            Get
                Return pvCV_SUPPLIER
            End Get
            Set(value As Boolean)
                pvCV_SUPPLIER = value
                Me.NotifyPropertyChanged("CV_SUPPLIER")
            End Set
        End Property

        Public Property CV_DELIVERY As Boolean
            Get
                Return pvCV_DELIVERY
            End Get
            Set(value As Boolean)
                pvCV_DELIVERY = value
                Me.NotifyPropertyChanged("CV_DELIVERY")
            End Set
        End Property

        Public Property CV_CUSTOMER As Boolean
            Get
                Return pvCV_CUSTOMER
            End Get
            Set(value As Boolean)
                pvCV_CUSTOMER = value
                Me.NotifyPropertyChanged("CV_CUSTOMER")
            End Set
        End Property

        Public Property APF_SUPPLIER As Boolean
            Get
                Return pvAPF_SUPPLIER
            End Get
            Set(value As Boolean)
                pvAPF_SUPPLIER = value
                Me.NotifyPropertyChanged("APF_SUPPLIER")
            End Set
        End Property

        Public Property APF_DELIVERY As Boolean
            Get
                Return pvAPF_DELIVERY
            End Get
            Set(value As Boolean)
                pvAPF_DELIVERY = value
                Me.NotifyPropertyChanged("APF_DELIVERY")
            End Set
        End Property

        Public Property APF_CUSTOMER As Boolean
            Get
                Return pvAPF_CUSTOMER
            End Get
            Set(value As Boolean)
                pvAPF_CUSTOMER = value
                Me.NotifyPropertyChanged("APF_CUSTOMER")
            End Set
        End Property

        ''' <summary>
        ''' A String stored without any check against real table names. Clear sets it to '' as the
        ''' first assignment after the flags.
        ''' </summary>
        Public Property OriginTable As String
            Get
                Return pvOriginTable
            End Get
            Set(value As String)
                pvOriginTable = value
                Me.NotifyPropertyChanged("OriginTable")
            End Set
        End Property

        Public Property Comment As String
            Get
                Return pvComment
            End Get
            Set(value As String)
                pvComment = value
                Me.NotifyPropertyChanged("Comment")
            End Set
        End Property

        ''' <summary>
        ''' A String, not an enum, so no fixed set of states is enforced. Any text is accepted, ''
        ''' or Nothing included, and a change of State triggers nothing here beyond the usual
        ''' notification.
        ''' </summary>
        Public Property State As String
            Get
                Return pvState
            End Get
            Set(value As String)
                pvState = value
                Me.NotifyPropertyChanged("State")
            End Set
        End Property

        ''' <summary>
        ''' Kept apart from CanOrder: setting a warning does not set CanOrder to False, and emptying
        ''' it does not set CanOrder to True.
        ''' </summary>
        Public Property OrderWarning As String
            Get
                Return pvOrderWarning
            End Get
            Set(value As String)
                pvOrderWarning = value
                Me.NotifyPropertyChanged("OrderWarning")
            End Set
        End Property

        ''' <summary>
        ''' Like ElectronicInvoice, this can be True while ElectronicDeliveryNoteEmail is empty or
        ''' Nothing.
        ''' </summary>
        Public Property ElectronicDeliveryNote As Boolean
            Get
                Return pvElectronicDeliveryNote
            End Get
            Set(value As Boolean)
                pvElectronicDeliveryNote = value
                Me.NotifyPropertyChanged("ElectronicDeliveryNote")
            End Set
        End Property

        ''' <summary>
        ''' No address check, as with the other email strings. Clear empties it on the line after
        ''' ElectronicDeliveryNote.
        ''' </summary>
        Public Property ElectronicDeliveryNoteEmail As String
            Get
                Return pvElectronicDeliveryNoteEmail
            End Get
            Set(value As String)
                pvElectronicDeliveryNoteEmail = value
                Me.NotifyPropertyChanged("ElectronicDeliveryNoteEmail")
            End Set
        End Property

        Public Property VATCountry As String
            Get
                Return pvVATCountry
            End Get
            Set(value As String)
                pvVATCountry = value
                Me.NotifyPropertyChanged("VATCountry")
            End Set
        End Property

        ''' <summary>
        ''' Stored exactly as given, with no format check. Spaces, case and any country prefix are
        ''' kept.
        ''' </summary>
        Public Property VATNr As String
            Get
                Return pvVATNr
            End Get
            Set(value As String)
                pvVATNr = value
                Me.NotifyPropertyChanged("VATNr")
            End Set
        End Property

        ''' <summary>
        ''' Stored exactly as given, with no check digit or length validation. Grouping spaces are
        ''' kept.
        ''' </summary>
        Public Property IBAN As String
            Get
                Return pvIBAN
            End Get
            Set(value As String)
                pvIBAN = value
                Me.NotifyPropertyChanged("IBAN")
            End Set
        End Property



        ''' <summary>
        ''' Resets the record through the public setters rather than the backing fields, so each
        ''' property listed here raises its own change notification, one after another in this
        ''' order. Strings are set to String.Empty, not Nothing. A cleared record therefore reads ""
        ''' where a newly constructed one still holds Nothing, and callers that test for Nothing
        ''' will see the two differently.
        ''' </summary>
        Public Overrides Sub Clear()
            ' Listeners react while the record is only partly cleared. When AddressLine1 notifies,
            ' AddressLine2, Name and all properties assigned below it still hold their old values,
            ' so a handler that reads across properties in the middle of a Clear can see a mix of
            ' old and cleared data.
            AddressLine1 = String.Empty
            AddressLine2 = String.Empty
            AddressLine3 = String.Empty
            BackOrdersWithInvoice = False
            BriljantNr = String.Empty
            CityName = String.Empty
            CountryCd = String.Empty
            ' ElectronicInvoice notifies here while ElectronicInvoiceEmail, reset on the next
            ' line, still holds the old address. InvoiceEmailCorrect, reset much further down,
            ' still holds its old flag at this point too.
            ElectronicInvoice = False
            ElectronicInvoiceEmail = String.Empty
            ElectronicOrderEmail = String.Empty
            ' Id is set to 0, the same value a new instance holds.
            Id = 0
            InternalOrderEmail = String.Empty
            InvoiceCollection = False
            InvoicePerColli = False
            InvoicePeriod = String.Empty
            InvoicePerOrder = False
            ' Decimal.Zero is also the default of a new Decimal, so the two amounts read the same
            ' before and after Clear. Only the notifications raised here differ.
            MinRevenuePerDay = Decimal.Zero
            OrderCollection = False
            PaymentCondition = String.Empty
            PickUp = False
            PostalCode = String.Empty
            ShipmentRegion = String.Empty
            TransportCost = Decimal.Zero
            Valuta = String.Empty
            VATCode = String.Empty
            VATType = String.Empty
            ' The lines above run in case-insensitive alphabetical order, from AddressLine1 to
            ' VATType. From CategoryId on, the order follows no such rule. A new property can go
            ' anywhere in this method, but where it goes decides what state its handler sees.
            CategoryId = 0
            InvoiceEmailCorrect = False
            OrderEmailCorrect = False
            InternalOrderEmailCorrect = False

            ' The representative fields and the per-company flags below are reset one by one. A
            ' new flag needs its own backing property, public property and reset line here, or its
            ' value is kept through Clear.
            CustREPRESENTATIVE = String.Empty
            REPRESENTATIVE = False
            ' The flags are reset in the same group order as they are declared, from SELTELIN
            ' through APF. Each group takes three lines, except FENVODOR_COMPANY, which takes one.
            SELTELIN_SUPPLIER = False
            SELTELIN_DELIVERY = False
            SELTELIN_CUSTOMER = False
            NL_SUPPLIER = False
            NL_DELIVERY = False
            NL_CUSTOMER = False
            FENVODOR_COMPANY = False
            DE_SUPPLIER = False
            DE_DELIVERY = False
            DE_CUSTOMER = False
            FR_SUPPLIER = False
            FR_DELIVERY = False
            FR_CUSTOMER = False
            UK_SUPPLIER = False
            UK_DELIVERY = False
            UK_CUSTOMER = False
            CAR_SUPPLIER = False
            CAR_DELIVERY = False
            CAR_CUSTOMER = False
            BEBILDELER_SUPPLIER = False
            BEBILDELER_DELIVERY = False
            BEBILDELER_CUSTOMER = False
            ES_SUPPLIER = False
            ES_DELIVERY = False
            ES_CUSTOMER = False
            SL_SUPPLIER = False
            SL_DELIVERY = False
            SL_CUSTOMER = False
            CV_SUPPLIER = False
            CV_DELIVERY = False
            CV_CUSTOMER = False
            APF_SUPPLIER = False
            APF_DELIVERY = False
            APF_CUSTOMER = False

            ' If a notification raises an exception that NotifyPropertyChanged lets through, Clear
            ' stops at that line and the assignments after it never run. A failure on any flag
            ' above would leave OriginTable through CanOrder with their old values.
            OriginTable = String.Empty
            Comment = String.Empty
            State = String.Empty
            OrderWarning = String.Empty
            ' ElectronicDeliveryNote notifies here while ElectronicDeliveryNoteEmail, reset on the
            ' next line, still holds the old address.
            ElectronicDeliveryNote = False
            ElectronicDeliveryNoteEmail = String.Empty
            ' VATCountry is cleared here, long after CountryCd near the top of the method. Between
            ' those two notifications, the record shows an empty CountryCd next to the old
            ' VATCountry.
            VATCountry = String.Empty
            VATNr = String.Empty
            IBAN = String.Empty
            Name = String.Empty
            RelUid = String.Empty
            EnableInformex = False
            CanOrder = False
        End Sub
    End Class

End Namespace
