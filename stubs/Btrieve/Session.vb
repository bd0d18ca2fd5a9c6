' Stand-in for the Btrieve session calls of the LyBTRCOM wrapper (see BtrTable.vb).
Namespace LyBTRCOM

    Public Class Session

        ''' <summary>
        ''' Aborts the transaction of a client. This record manager begins none (no caller asks for
        ''' one), so it answers as Btrieve does without a begun transaction: status 39.
        ''' </summary>
        Public Shared Function AbortTrans(Optional ByVal pClientId As Byte() = Nothing) As Short
            Return 39
        End Function

    End Class

End Namespace

