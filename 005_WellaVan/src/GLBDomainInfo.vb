''' <summary>
''' Builds 16-byte client ids from the current managed thread id, in three variants that differ only
''' in the two constant bytes at positions 12 and 13. Bytes 0 to 11 stay zero. Bytes 14 and 15 hold
''' the thread id modulo 32767 as a big-endian 16-bit number, so a thread gets the same id for each
''' variant on every call. Every call returns a new array. A failure is written to the Windows event
''' log together with the step reached, then rethrown wrapped.
''' </summary>
Public Class GLBDomainInfo
    ''' <summary>                                                                                                   
    ''' Erstellen einer ClientId um die Windows-Threads zu dumplizieren                                             
    ''' - Erste 12 Byte sind leer                                                                                   
    ''' - Next 2 Byte sind Threadnummer                                                                             
    ''' </summary>                                                                                                  
    Public Shared Function GetClientId() As Byte()
        Dim lClientThread As Integer
        Dim lClientShort As Int16
        Dim lClientId() As Byte = New Byte() {}
        ' A breadcrumb updated before each step; the catch block appends it to the logged message
        ' to show which step failed.
        Dim lPosition As String = "?.?"

        Try
            lPosition = "1.0"
            lClientThread = System.Threading.Thread.CurrentThread.ManagedThreadId
            lPosition = "1.1"
            ' Mod Int16.MaxValue keeps the value in 0..32766, so the Int16 conversion cannot
            ' overflow. As a result, thread ids that differ by 32767 produce the same two bytes.
            lClientShort = CType(lClientThread Mod Int16.MaxValue, Int16)
            lPosition = "1.2"
            ' ReDim with upper bound 15 creates 16 zero bytes, which is why bytes 0 to 11 need no
            ' assignment.
            ReDim lClientId(15)
            lPosition = "1.3"
            lClientId(12) = 76
            lPosition = "1.4"
            lClientId(13) = 65
            lPosition = "1.5"
            ' The low byte of the reduced id goes last. For example, id 7233 gives 7233 Mod 256 =
            ' 65 here, and byte 14 becomes (7233 - 65) / 256 = 28.
            lClientId(15) = CType(lClientShort Mod 256, Byte)
            lPosition = "1.6"
            ' The / operator yields a Double, but the low byte is subtracted first, so the
            ' quotient is an exact whole number from 0 to 127 and converts to Byte without
            ' rounding.
            lClientId(14) = CType((lClientShort - lClientId(15)) / 256, Byte)

        Catch lException As Exception
            ' Logs under a fixed source with event id 1009 before wrapping and rethrowing, so
            ' callers still receive the failure.
            System.Diagnostics.EventLog.WriteEntry("QualaRia00B", lException.Message + " lPosition = " + lPosition, System.Diagnostics.EventLogEntryType.Error, 1009)
            Throw New Exception("Couldn't Create ClientId", lException)

        End Try

        Return lClientId

    End Function


    ''' <summary>                                                                                                   
    ''' Erstellen einer ClientId um die Windows-Threads zu dumplizieren                                             
    ''' - Erste 12 Byte sind leer                                                                                   
    ''' - Next 2 Byte sind Threadnummer                                                                             
    ''' </summary>                                                                                                  
    Public Shared Function GetClientIdApp() As Byte()
        Dim lClientThread As Integer
        Dim lClientShort As Int16
        Dim lClientId() As Byte = New Byte() {}
        Dim lPosition As String = "?.?"

        Try
            lPosition = "1.0"
            lClientThread = System.Threading.Thread.CurrentThread.ManagedThreadId
            lPosition = "1.1"
            lClientShort = CType(lClientThread Mod Int16.MaxValue, Int16)
            lPosition = "1.2"
            ReDim lClientId(15)
            lPosition = "1.3"
            ' These two constant bytes are the only difference from GetClientId; the thread bytes
            ' are computed the same way.
            lClientId(12) = 69
            lPosition = "1.4"
            lClientId(13) = 66
            lPosition = "1.5"
            lClientId(15) = CType(lClientShort Mod 256, Byte)
            lPosition = "1.6"
            lClientId(14) = CType((lClientShort - lClientId(15)) / 256, Byte)

        Catch lException As Exception
            System.Diagnostics.EventLog.WriteEntry("QualaRia00B", lException.Message + " lPosition = " + lPosition, System.Diagnostics.EventLogEntryType.Error, 1009)
            Throw New Exception("Couldn't Create ClientId", lException)

        End Try

        Return lClientId

    End Function

    ''' <summary>                                                                                                   
    ''' Erstellen einer ClientId um die Windows-Threads zu dumplizieren                                             
    ''' - Erste 12 Byte sind leer                                                                                   
    ''' - Next 2 Byte sind Threadnummer                                                                             
    ''' </summary>                                                                                                  
    Public Shared Function GetClientIdLogging() As Byte()
        Dim lClientThread As Integer
        Dim lClientShort As Int16
        Dim lClientId() As Byte = New Byte() {}
        Dim lPosition As String = "?.?"

        Try
            lPosition = "1.0"
            lClientThread = System.Threading.Thread.CurrentThread.ManagedThreadId
            lPosition = "1.1"
            lClientShort = CType(lClientThread Mod Int16.MaxValue, Int16)
            lPosition = "1.2"
            ReDim lClientId(15)
            lPosition = "1.3"
            ' In this variant both constant bytes are equal; everything else matches the other two
            ' variants.
            lClientId(12) = 66
            lPosition = "1.4"
            lClientId(13) = 66
            lPosition = "1.5"
            lClientId(15) = CType(lClientShort Mod 256, Byte)
            lPosition = "1.6"
            lClientId(14) = CType((lClientShort - lClientId(15)) / 256, Byte)

        Catch lException As Exception
            System.Diagnostics.EventLog.WriteEntry("QualaRia00B", lException.Message + " lPosition = " + lPosition, System.Diagnostics.EventLogEntryType.Error, 1009)
            Throw New Exception("Couldn't Create ClientId", lException)

        End Try

        Return lClientId

    End Function

End Class
