' Order detail records as plain value structures, apparently for an order API. Visual Basic
' structures cannot declare a parameterless Sub New, so each has a Boolean-taking constructor
' whose argument is never read; calling it sets strings to empty and numbers to zero. A bare New
' or Dim instead leaves strings and arrays as Nothing. The V1 detail keeps an array of
' status/quantity pairs in place of a single Status string, and uses Integer for OrderLine where
' the first uses Long.
Namespace STRUCT
    Public Structure TORD_APIOrderDetailStruct
        Public Property ArticleName As String
        Public Property CustomerPurchasePrice As Decimal
        Public Property Comment As String
        Public Property Description As String
        Public Property EndCustomerGrossPrice As Decimal
        Public Property OrderLine As Long
        Public Property Quantity As Decimal
        ''' <summary>
        ''' Single status per line; the V1 variant replaces this with the status collection below.
        ''' </summary>
        Public Property Status As String

        Sub New(pInitialize As Boolean)
            ArticleName = String.Empty
            CustomerPurchasePrice = 0
            Comment = String.Empty
            Description = String.Empty
            EndCustomerGrossPrice = 0
            OrderLine = 0
            Quantity = 0
            Status = String.Empty
        End Sub
    End Structure

    Public Structure TORD_APIOrderDetailStruct_V1
        Public Property ArticleName As String
        Public Property CustomerPurchasePrice As Decimal
        Public Property Comment As String
        Public Property Description As String
        Public Property EndCustomerGrossPrice As Decimal
        ''' <summary>
        ''' Integer here versus Long in TORD_APIOrderDetailStruct, so copying a larger line number
        ''' across would overflow.
        ''' </summary>
        Public Property OrderLine As Integer
        Public Property Quantity As Decimal

        ''' <summary>
        ''' Array field, so copying the structure copies only the reference and both copies share
        ''' the same status entries.
        ''' </summary>
        Public TORD_APIOrderDetailStatusStructColl() As TORD_APIOrderDetailStatusStruct

        Sub New(pInitialize As Boolean)
            ArticleName = String.Empty
            CustomerPurchasePrice = 0
            Comment = String.Empty
            Description = String.Empty
            EndCustomerGrossPrice = 0
            OrderLine = 0
            Quantity = 0
            ' ReDim to upper bound -1 yields a zero-length array, so Length and For Each work
            ' without a Nothing check.
            ReDim TORD_APIOrderDetailStatusStructColl(-1)
        End Sub
    End Structure

    Public Structure TORD_APIOrderDetailStatusStruct
        Public Property Status As String
        Public Property Quantity As Decimal

        Sub New(pInitialize As Boolean)
            Status = String.Empty
            Quantity = 0
        End Sub
    End Structure
End Namespace
