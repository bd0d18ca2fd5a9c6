' Two GUID-formatted string constants, BookCustId and BTWCode, used as fixed keys by qualified
' name.
Namespace TYPES.TCDProperty.PL.REL
    Public Class BOOKINGINFO
        Public Const BookCustId As String = "{D5CA7254-6CA2-4E78-BE57-013C015FC791}"
        Public Const BTWCode As String = "{D40EA7EA-164B-4815-9511-2096CA304D56}"
    End Class

End Namespace
