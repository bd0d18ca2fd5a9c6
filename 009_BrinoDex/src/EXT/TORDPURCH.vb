' Extends the purchase-line record with display values the base does not store, a view of one flag
' bit, and a computed total, and it lets its observable collection batch change events. Setting
' SupressNotification to True makes the collection drop change events while remembering that one
' occurred, and setting it back to False raises a single Reset in their place. On the record, the
' setters for fldFlagSet1, fldQuantityOrdered and fldNetPrice also notify the derived
' IsKeepOrCancel and TotalCost properties so bound views refresh them. Clear runs the base reset
' and then zeroes or empties every added value.
Imports Lynx_Type_Base
Imports LyPAR_TYPES
Imports BrinoDex.BASE


Namespace EXT

        <Serializable()> _
        Public Class TORDPURCHCollExt
            Inherits TORDPURCHCollBase
        End Class

        <Serializable()> _
        Public Class TORDPURCHCollObsExt
            Inherits TORDPURCHCollObsBase

#Region "Property SupressNotification"

            ''' <summary>
            ''' Set when an event was dropped during suppression; it tells the setter below whether
            ''' a Reset is owed.
            ''' </summary>
            Private pvNotificationSupressed As Boolean = False
            Private pvSupressNotification As Boolean = False
            Public Property SupressNotification() As Boolean
                Get
                    Return pvSupressNotification
                End Get
                Set(ByVal value As Boolean)
                    pvSupressNotification = value
                    ' A Reset is raised only when suppression ends after at least one change was
                    ' dropped. Example: suppress, add three items, unsuppress, and listeners get
                    ' one Reset instead of three Add events. Turning suppression off a second time
                    ' raises nothing, because the marker was cleared.
                    If Not pvSupressNotification AndAlso pvNotificationSupressed Then
                        ' This call goes through the override below and passes on only because
                        ' pvSupressNotification was already set to False above; if that assignment
                        ' came later, this Reset would be dropped too.
                        OnCollectionChanged(New System.Collections.Specialized.NotifyCollectionChangedEventArgs(Collections.Specialized.NotifyCollectionChangedAction.Reset))
                        pvNotificationSupressed = False
                    End If
                End Set
            End Property

#End Region

            ''' <summary>
            ''' Every collection-change event passes through here. While suppression is on, an event
            ''' is only recorded, not queued, so listeners cannot tell which items changed and must
            ''' reread the whole collection when the Reset arrives.
            ''' </summary>
            Protected Overrides Sub OnCollectionChanged(ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
                If SupressNotification Then
                    pvNotificationSupressed = True
                Else
                    MyBase.OnCollectionChanged(e)
                End If
            End Sub
        End Class

#Region "class TORDPURCHExtended"

        <Serializable()> _
        Public Class TORDPURCHExt
            Inherits TORDPURCHBase

            ''' <summary>
            ''' Casts the numeric fldState to TORDPURCHStatusEnum and returns that member's
            ''' description text. No setter in this class raises a notification for Status.
            ''' </summary>
            Public ReadOnly Property Status() As String
                Get
                    Return ENUMS.EnumHelper.GetEnumDescription(CType(fldState, ENUMS.TORDPURCHStatusEnum))
                End Get
            End Property

            ''' <summary>
            '''     Will set bit (bits are zero based) when set to true. When set to False it resets the bit.
            ''' </summary>
            ''' <value><c>true</c> if [is keep or cancel]; otherwise, <c>false</c>.</value>
            Public Property IsKeepOrCancel() As Boolean
                Get
                    ' Reads bit 1 (mask &H2). Example: fldFlagSet1 = 6 (binary 110) gives True,
                    ' and 5 (binary 101) gives False.
                    If (fldFlagSet1 And &H2) > 0 Then Return True Else Return False
                End Get
                Set(ByVal value As Boolean)
                    If value Then
                        ' Sets bit 1 and keeps the other bits. Because the write goes through the
                        ' overridden fldFlagSet1, IsKeepOrCancel is notified twice for each set.
                        fldFlagSet1 = fldFlagSet1 Or &H2
                    Else
                        ' Not &H2L is a 64-bit mask with only bit 1 clear, so the other 63 bits
                        ' survive. Example: 6 becomes 4.
                        fldFlagSet1 = fldFlagSet1 And Not &H2L
                    End If
                    NotifyPropertyChanged("IsKeepOrCancel")
                End Set
            End Property

            ''' <summary>
            ''' Overridden so that any direct write to the whole flag word also refreshes bindings
            ''' on IsKeepOrCancel, which is derived from it.
            ''' </summary>
            Public Overrides Property fldFlagSet1() As Int64
                Get
                    Return MyBase.fldFlagSet1
                End Get
                Set(ByVal value As Int64)
                    MyBase.fldFlagSet1 = value
                    NotifyPropertyChanged("IsKeepOrCancel")
                End Set
            End Property

            ''' <summary>
            ''' This value and the ones below live only in private fields of this class, not in the
            ''' base record; each setter raises a notification under its own property name.
            ''' </summary>
            Private pvSupplierName As String
            Public Property SupplierName() As String
                Get
                    Return pvSupplierName
                End Get
                Set(ByVal value As String)
                    pvSupplierName = value
                    NotifyPropertyChanged("SupplierName")
                End Set
            End Property

            Private pvTransferToSupplierName As String
            Public Property TransferToSupplierName As String
                Get
                    Return pvTransferToSupplierName
                End Get
                Set(value As String)
                    pvTransferToSupplierName = value
                    NotifyPropertyChanged("TransferToSupplierName")
                End Set
            End Property

            Private pvQuantityAssignedToCustomer As Decimal

            Public Property QuantityAssignedToCustomer As Decimal
                Get
                    Return pvQuantityAssignedToCustomer
                End Get
                Set(value As Decimal)
                    pvQuantityAssignedToCustomer = value
                    NotifyPropertyChanged("QuantityAssignedToCustomer")
                End Set
            End Property

            Private pvQuantityExpected As Decimal

            Public Property QuantityExpected() As Decimal
                Get
                    Return pvQuantityExpected
                End Get
                Set(ByVal value As Decimal)
                    pvQuantityExpected = value
                    NotifyPropertyChanged("QuantityExpected")
                End Set
            End Property

            ''' <summary>
            ''' Computed on every read and never stored. Example: 4 ordered at a net price of 2.50
            ''' gives 10.00.
            ''' </summary>
            Public ReadOnly Property TotalCost() As Decimal
                Get
                    Return fldQuantityOrdered * fldNetPrice
                End Get
            End Property

            ''' <summary>
            ''' Overridden only so bindings learn that TotalCost changed; the value itself is still
            ''' stored in the base.
            ''' </summary>
            Public Overrides Property fldQuantityOrdered() As Decimal
                Get
                    Return MyBase.fldQuantityOrdered
                End Get
                Set(value As Decimal)
                    MyBase.fldQuantityOrdered = value
                    NotifyPropertyChanged("TotalCost")
                End Set
            End Property

            ''' <summary>
            ''' Same reason as fldQuantityOrdered, since a price change also alters TotalCost.
            ''' </summary>
            Public Overrides Property fldNetPrice() As Decimal
                Get
                    Return MyBase.fldNetPrice
                End Get
                Set(value As Decimal)
                    MyBase.fldNetPrice = value
                    NotifyPropertyChanged("TotalCost")
                End Set
            End Property

            Private pvTotalWeight As Decimal
            Public Property TotalWeight() As Decimal
                Get
                    Return pvTotalWeight
                End Get
                Set(ByVal value As Decimal)
                    pvTotalWeight = value
                    NotifyPropertyChanged("TotalWeight")
                End Set
            End Property

            Private pvTotalVolume As Decimal
            Public Property TotalVolume() As Decimal
                Get
                    Return pvTotalVolume
                End Get
                Set(ByVal value As Decimal)
                    pvTotalVolume = value
                    NotifyPropertyChanged("TotalVolume")
                End Set
            End Property

            Private pvFromSupplierName As String
            Public Property FromSupplierName As String
                Get
                    Return pvFromSupplierName
                End Get
                Set(value As String)
                    pvFromSupplierName = value
                    NotifyPropertyChanged("FromSupplierName")
                End Set
            End Property

            Private pvToSupplierName As String
            Public Property ToSupplierName As String
                Get
                    Return pvToSupplierName
                End Get
                Set(value As String)
                    pvToSupplierName = value
                    NotifyPropertyChanged("ToSupplierName")
                End Set
            End Property

            Private pvToOrderId As Int64
            Public Property ToOrderId As Int64
                Get
                    Return pvToOrderId
                End Get
                Set(value As Int64)
                    pvToOrderId = value
                    NotifyPropertyChanged("ToOrderId")
                End Set
            End Property

            Private pvToOrderLine As Int32
            Public Property ToOrderLine As Int32
                Get
                    Return pvToOrderLine
                End Get
                Set(value As Int32)
                    pvToOrderLine = value
                    NotifyPropertyChanged("ToOrderLine")
                End Set
            End Property

            ''' <summary>
            ''' Runs the base reset first and then resets the added values, so each assignment
            ''' raises its own notification. Setting IsKeepOrCancel to False clears only bit 1, and
            ''' the later fldFlagSet1 = 0 clears the whole word.
            ''' </summary>
            Public Overrides Sub Clear()
                MyBase.Clear()
                SupplierName = String.Empty
                QuantityAssignedToCustomer = 0
                IsKeepOrCancel = False
                fldFlagSet1 = 0
                QuantityAssignedToCustomer = 0
                QuantityExpected = 0
                TotalVolume = 0
                TotalWeight = 0
                FromSupplierName = String.Empty
                ToSupplierName = String.Empty
                TransferToSupplierName = String.Empty
                ToOrderId = 0
                ToOrderLine = 0
            End Sub
        End Class

#End Region

End Namespace
