' Adds customer name, supplier name and category id to the BASE.TORDCUSUPBase record. It also
' exposes two bits of the base fldFlagset1 as Booleans: OrderIfMissing is bit &H1 and UseForPrice
' is bit &H2. Each setter raises a change notification.
Imports CalsaZo00T

Namespace EXT


<Serializable()> _
Public Class TORDCUSUPExt
    Inherits BASE.TORDCUSUPBase
	
	#Region " PRIVATE VARIABLES "
	
	Private pvCustomerName As String
	''' <summary>
	''' Backs SupplierName; the field name differs from the property, but the notification uses the
	''' property name.
	''' </summary>
	Private pvSuppierName As String
    Private pvCategoryId As Long
	
	#End Region

	#Region " PUBLIC PROPERTIES "
	
	Public Property CustomerName() As String
		Get 
			CustomerName = pvCustomerName
		End Get
		Set (ByVal Value As String) 
			pvCustomerName = Value
			NotifyPropertyChanged("CustomerName")
		End Set
	End Property
	
	Public Property SupplierName() As String
		Get 
			SupplierName = pvSuppierName
		End Get
		Set (ByVal Value As String) 
			pvSuppierName = Value
			NotifyPropertyChanged("SupplierName")
		End Set
	End Property

    Public Property CategoryId() As Long
        Get
            CategoryId = pvCategoryId
        End Get
        Set(ByVal Value As Long)
            pvCategoryId = Value
            NotifyPropertyChanged("CategoryId")
        End Set
    End Property

    Public Property OrderIfMissing() As Boolean
        Get
            ' Any nonzero result of the mask means the bit is set.
            If (fldFlagset1 And &H1) > 0 Then
                OrderIfMissing = True
            Else
                OrderIfMissing = False
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Or only sets a bit that is clear, and Xor only clears a bit that is set, so other
            ' bits stay as they are; for example, flags 3 with UseForPrice set to False gives 3
            ' Xor 2 = 1.
            If Value Then
                If (fldFlagset1 And &H1) = 0 Then
                    fldFlagset1 = fldFlagset1 Or &H1
                End If
            Else
                If (fldFlagset1 And &H1) > 0 Then
                    fldFlagset1 = fldFlagset1 Xor &H1
                End If
            End If
            NotifyPropertyChanged("OrderIfMissing")
        End Set
    End Property


    Public Property UseForPrice() As Boolean
        Get
            If (fldFlagset1 And &H2) > 0 Then
                UseForPrice = True
            Else
                UseForPrice = False
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                If (fldFlagset1 And &H2) = 0 Then
                    fldFlagset1 = fldFlagset1 Or &H2
                End If
            Else
                If (fldFlagset1 And &H2) > 0 Then
                    fldFlagset1 = fldFlagset1 Xor &H2
                End If
            End If
            NotifyPropertyChanged("UseForPrice")
        End Set
    End Property


    ''' <summary>
    ''' Resets only the three extension properties after the base; the two flag properties read
    ''' fldFlagset1, which this method leaves to MyBase.Clear.
    ''' </summary>
    Public Overrides Sub Clear()
		MyBase.Clear()    
        CustomerName = String.Empty
        SupplierName = String.Empty
        CategoryId = 0
    End Sub
	
	#End Region
End Class
End Namespace
