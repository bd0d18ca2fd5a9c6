' Holds ten order-line fields as one bindable record, where each setter stores the value and
' raises NotifyPropertyChanged from GLBTypeBase. Serialize joins the fields in declared order with
' "|@|" and Deserialize reads them back by position, so both must keep the same order and count.
' FillStruct and FillType copy the same fields to and from the typed struct, and the Thrift pair
' does so through late binding on Object. Adding a field means changing Clear, DeepClone,
' Serialize, Deserialize and all four fill methods together.
Imports WellaVan

Namespace BASE
	<Serializable()> _
	Public Class TORDSAPULBase
		Inherits WellaVan.GLBTypeBase
		
		#Region " Variables "
		
		''' <summary>
		''' Int16, so Deserialize fails on text outside -32768 to 32767, while the id fields are
		''' Int64 and the line fields Integer.
		''' </summary>
		Private pvState As Int16
		Private pvOrderCategoryId As Int64
		Private pvOrderId As Int64
		Private pvOrderLine As Integer
		Private pvPurchOrderCategoryId As Int64
		Private pvPurchOrderId As Int64
		Private pvPurchOrderLine As Integer
		Private pvQuantityOrdered As Decimal
		Private pvQuantityCancelled As Decimal
		''' <summary>
		''' The only reference-type field; Clear sets it to String.Empty rather than Nothing.
		''' </summary>
		Private pvDUMMY_200 As String
		#End Region
		
		#Region " Constructor "
		
		Public Sub New()
			MyBase.New()
		End Sub
		
		#End Region
		
		#Region " Properties "
		
		''' <summary>
		''' Every setter raises its own property name on each assignment, even when the value does
		''' not change, so listeners see every write, including those made by Clear, DeepClone and
		''' the fill methods.
		''' </summary>
		Public Overridable Property fldState() As Int16
			Get
				fldState = pvState
			End Get
			Set(value As Int16)
				pvState = value
				NotifyPropertyChanged("fldState")
			End Set
		End Property
		
		Public Overridable Property fldOrderCategoryId() As Int64
			Get
				fldOrderCategoryId = pvOrderCategoryId
			End Get
			Set(value As Int64)
				pvOrderCategoryId = value
				NotifyPropertyChanged("fldOrderCategoryId")
			End Set
		End Property
		
		Public Overridable Property fldOrderId() As Int64
			Get
				fldOrderId = pvOrderId
			End Get
			Set(value As Int64)
				pvOrderId = value
				NotifyPropertyChanged("fldOrderId")
			End Set
		End Property
		
		Public Overridable Property fldOrderLine() As Integer
			Get
				fldOrderLine = pvOrderLine
			End Get
			Set(value As Integer)
				pvOrderLine = value
				NotifyPropertyChanged("fldOrderLine")
			End Set
		End Property
		
		Public Overridable Property fldPurchOrderCategoryId() As Int64
			Get
				fldPurchOrderCategoryId = pvPurchOrderCategoryId
			End Get
			Set(value As Int64)
				pvPurchOrderCategoryId = value
				NotifyPropertyChanged("fldPurchOrderCategoryId")
			End Set
		End Property
		
		Public Overridable Property fldPurchOrderId() As Int64
			Get
				fldPurchOrderId = pvPurchOrderId
			End Get
			Set(value As Int64)
				pvPurchOrderId = value
				NotifyPropertyChanged("fldPurchOrderId")
			End Set
		End Property
		
		Public Overridable Property fldPurchOrderLine() As Integer
			Get
				fldPurchOrderLine = pvPurchOrderLine
			End Get
			Set(value As Integer)
				pvPurchOrderLine = value
				NotifyPropertyChanged("fldPurchOrderLine")
			End Set
		End Property
		
		Public Overridable Property fldQuantityOrdered() As Decimal
			Get
				fldQuantityOrdered = pvQuantityOrdered
			End Get
			Set(value As Decimal)
				pvQuantityOrdered = value
				NotifyPropertyChanged("fldQuantityOrdered")
			End Set
		End Property
		
		Public Overridable Property fldQuantityCancelled() As Decimal
			Get
				fldQuantityCancelled = pvQuantityCancelled
			End Get
			Set(value As Decimal)
				pvQuantityCancelled = value
				NotifyPropertyChanged("fldQuantityCancelled")
			End Set
		End Property
		
		Public Overridable Property fldDUMMY_200() As String
			Get
				fldDUMMY_200 = pvDUMMY_200
			End Get
			Set(value As String)
				pvDUMMY_200 = value
				NotifyPropertyChanged("fldDUMMY_200")
			End Set
		End Property
		
		#End Region
		
		#Region " Functions "
		
		''' <summary>
		''' Clears the values in this class.
		''' </summary>
		Public Overrides Sub Clear()
			
			' Assigning Nothing to a value type gives its default, so every numeric field becomes
			' 0, and each line goes through the setter, raising ten notifications in all.
			fldState = Nothing
			fldOrderCategoryId = Nothing
			fldOrderId = Nothing
			fldOrderLine = Nothing
			fldPurchOrderCategoryId = Nothing
			fldPurchOrderId = Nothing
			fldPurchOrderLine = Nothing
			fldQuantityOrdered = Nothing
			fldQuantityCancelled = Nothing
			fldDUMMY_200 = String.Empty
			
		End Sub
		
		''' <summary>
		''' This will make a shallow copy. i.e. it will create a new object, but will not
		''' duplicate object references. The new object can change values without these
		''' changing the original object.
		''' </summary>
		Public Overridable Function ShallowClone() As BrinoDex.EXT.TORDSAPULExt

			' DirectCast throws InvalidCastException unless this instance is really a TORDSAPULExt
			' or derived from it; the string field is shared, but strings are immutable.
			Return DirectCast(Me.MemberwiseClone(), BrinoDex.EXT.TORDSAPULExt)

		End Function
		
		''' <summary>
		''' Deep clone will create a new object and copy all references and so if
		''' references are changed in the original object they will not change in the
		''' cloned object.
		''' </summary>
		Public Overridable Function DeepClone() As BrinoDex.EXT.TORDSAPULExt
			
			' Built through the Ext constructor and the Overridable setters, so any override in a
			' derived class runs while copying.
			Dim lClone As New BrinoDex.EXT.TORDSAPULExt()
			
			lClone.fldState = fldState
			lClone.fldOrderCategoryId = fldOrderCategoryId
			lClone.fldOrderId = fldOrderId
			lClone.fldOrderLine = fldOrderLine
			lClone.fldPurchOrderCategoryId = fldPurchOrderCategoryId
			lClone.fldPurchOrderId = fldPurchOrderId
			lClone.fldPurchOrderLine = fldPurchOrderLine
			lClone.fldQuantityOrdered = fldQuantityOrdered
			lClone.fldQuantityCancelled = fldQuantityCancelled
			lClone.fldDUMMY_200 = fldDUMMY_200
			
			Return lClone
			
		End Function
		
		''' <summary>
		''' Serializes the values in this class.
		''' </summary>
		Public Overridable Function Serialize() As String

			Dim lString As String

			lString = String.Empty
			lString += fldState.ToString() + "|@|"
			lString += fldOrderCategoryId.ToString() + "|@|"
			lString += fldOrderId.ToString() + "|@|"
			lString += fldOrderLine.ToString() + "|@|"
			lString += fldPurchOrderCategoryId.ToString() + "|@|"
			lString += fldPurchOrderId.ToString() + "|@|"
			lString += fldPurchOrderLine.ToString() + "|@|"
			lString += fldQuantityOrdered.ToString() + "|@|"
			lString += fldQuantityCancelled.ToString() + "|@|"
			' A Nothing fldDUMMY_200 is written as empty text. As the last field, an empty value
			' leaves the text ending in "|@|", which still splits into ten pieces.
			lString += fldDUMMY_200 + "|@|"
			' Drops only the final separator; at least nine separators remain, so the text is
			' never too short for Remove.
			lString = lString.Remove(lString.Length - 3)
			Return lString

		End Function

		''' <summary>
		''' Deserializes the string into the values in this class.
		''' </summary>
		Public Overridable Function Deserialize(ByVal pString As String) As BrinoDex.EXT.TORDSAPULExt

			Dim lArray As String()
			' Split with no limit returns every piece, so text containing "|@|" inside
			' fldDUMMY_200 shifts nothing before it but adds pieces that are ignored; fewer than
			' ten pieces throws IndexOutOfRangeException after the earlier fields are already set.
			lArray = Split(pString, "|@|")
			' Each assignment converts text to the property type at run time; empty or non-numeric
			' text throws InvalidCastException and leaves the object partly filled.
			fldState = lArray(0)
			fldOrderCategoryId = lArray(1)
			fldOrderId = lArray(2)
			fldOrderLine = lArray(3)
			fldPurchOrderCategoryId = lArray(4)
			fldPurchOrderId = lArray(5)
			fldPurchOrderLine = lArray(6)
			fldQuantityOrdered = lArray(7)
			fldQuantityCancelled = lArray(8)
			' Empty text comes back as an empty string, not Nothing.
			fldDUMMY_200 = lArray(9)
			Return Me

		End Function
		
		''' <summary>
		''' Fills the struct from the current object
		''' </summary>
		Public Function FillStruct() As BrinoDex.STRUCT.TORDSAPULStruct
			
			' A new struct is filled on each call, so changing it later does not touch this
			' object.
			Dim lStruct As New BrinoDex.STRUCT.TORDSAPULStruct
			lStruct.fldState = fldState
			lStruct.fldOrderCategoryId = fldOrderCategoryId
			lStruct.fldOrderId = fldOrderId
			lStruct.fldOrderLine = fldOrderLine
			lStruct.fldPurchOrderCategoryId = fldPurchOrderCategoryId
			lStruct.fldPurchOrderId = fldPurchOrderId
			lStruct.fldPurchOrderLine = fldPurchOrderLine
			lStruct.fldQuantityOrdered = fldQuantityOrdered
			lStruct.fldQuantityCancelled = fldQuantityCancelled
			lStruct.fldDUMMY_200 = fldDUMMY_200
			
			Return lStruct
			
		End Function
		
		''' <summary>
		''' Fills the type from a struct
		''' </summary>
		Public Sub FillType(ByVal pTORDSAPULStruct As BrinoDex.STRUCT.TORDSAPULStruct)
			
			' Overwrites every field with the struct's values and raises a notification for each.
			fldState = pTORDSAPULStruct.fldState
			fldOrderCategoryId = pTORDSAPULStruct.fldOrderCategoryId
			fldOrderId = pTORDSAPULStruct.fldOrderId
			fldOrderLine = pTORDSAPULStruct.fldOrderLine
			fldPurchOrderCategoryId = pTORDSAPULStruct.fldPurchOrderCategoryId
			fldPurchOrderId = pTORDSAPULStruct.fldPurchOrderId
			fldPurchOrderLine = pTORDSAPULStruct.fldPurchOrderLine
			fldQuantityOrdered = pTORDSAPULStruct.fldQuantityOrdered
			fldQuantityCancelled = pTORDSAPULStruct.fldQuantityCancelled
			fldDUMMY_200 = pTORDSAPULStruct.fldDUMMY_200
			
		End Sub
		
		''' <summary>
		''' Fills the struct from the current object
		''' </summary>
		Public Sub FillStructThrift(ByRef pTORDSAPULStruct As Object)
			
			' The parameter is typed Object, so each member is found by name at run time; the
			' target must expose these exact field names or a MissingMemberException is thrown
			' part way through.
			pTORDSAPULStruct.fldState = fldState
			pTORDSAPULStruct.fldOrderCategoryId = fldOrderCategoryId
			pTORDSAPULStruct.fldOrderId = fldOrderId
			pTORDSAPULStruct.fldOrderLine = fldOrderLine
			pTORDSAPULStruct.fldPurchOrderCategoryId = fldPurchOrderCategoryId
			pTORDSAPULStruct.fldPurchOrderId = fldPurchOrderId
			pTORDSAPULStruct.fldPurchOrderLine = fldPurchOrderLine
			pTORDSAPULStruct.fldQuantityOrdered = fldQuantityOrdered
			pTORDSAPULStruct.fldQuantityCancelled = fldQuantityCancelled
			pTORDSAPULStruct.fldDUMMY_200 = fldDUMMY_200
			
		End Sub
		
		''' <summary>
		''' Fills the type from a struct
		''' </summary>
		Public Sub FillTypeThrift(ByVal pTORDSAPULStruct As Object)
			
			' Values read late-bound are converted to each property's type on assignment, so a
			' source value that does not fit, such as a too-large fldState, throws at that line.
			fldState = pTORDSAPULStruct.fldState
			fldOrderCategoryId = pTORDSAPULStruct.fldOrderCategoryId
			fldOrderId = pTORDSAPULStruct.fldOrderId
			fldOrderLine = pTORDSAPULStruct.fldOrderLine
			fldPurchOrderCategoryId = pTORDSAPULStruct.fldPurchOrderCategoryId
			fldPurchOrderId = pTORDSAPULStruct.fldPurchOrderId
			fldPurchOrderLine = pTORDSAPULStruct.fldPurchOrderLine
			fldQuantityOrdered = pTORDSAPULStruct.fldQuantityOrdered
			fldQuantityCancelled = pTORDSAPULStruct.fldQuantityCancelled
			fldDUMMY_200 = pTORDSAPULStruct.fldDUMMY_200
			
		End Sub
		
		#End Region
		
	End Class
	
End Namespace
