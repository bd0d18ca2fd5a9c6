' Table-name codes that a pointer can refer to, plus the reserved and root markers.
Namespace CD

    Public Class TCDPointerTable

        ' Value
        Public Const cCATEG00 As String = "CATEG00"
        Public Const cRELCompa As String = "RELCOMPA"
        Public Const cRELDepar As String = "RELDEPAR"
        Public Const cRELEmplo As String = "RELEMPLO"
        Public Const cRELEnter As String = "RELENTER"
        Public Const cRELGroup As String = "RELGROUP"
        Public Const cRELPriva As String = "RELPRIVA"
        Public Const cRELResou As String = "RELRESOU"
        Public Const cRELResgr As String = "RELRESGR"
        ''' <summary>
        ''' This is the only mixed-case value here.
        ''' </summary>
        Public Const cReserved As String = "Reserved"
        ''' <summary>
        ''' Matches the XXX root code in TCDClass1Pointer and TCDRelContyPointer.
        ''' </summary>
        Public Const cRoot As String = "XXX"
        Public Const cRELPrpgr As String = "RELPRPGR"
        Public Const cRELPrppr As String = "RELPRPPR"

    End Class

End Namespace
