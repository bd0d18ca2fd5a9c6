' A Windows service base that lets the process load assemblies from program folders recorded per
' domain, not only from the application directory. The constructor hooks ResolveAssembly onto the
' AppDomain's AssemblyResolve event. Each assembly the runtime cannot find by itself is then
' looked up by its simple name through BGLBDomai, in the way chosen by BGLBSetting.Mode. In
' CORPORATE mode the lookup also needs a customer mode and value, read from named data slots on
' the calling thread, so code that triggers a load must store them there first. Each step is
' written to the event log.
Imports CalsaZo_LOGBASE.CORE
Imports WellaVan.ENUMS
Imports WellaVan.EXTENSIONS
Imports CalsaZo_LOG.TYPES

Namespace CORE
    Public Class GLBWinServiceCore
        Inherits ServiceProcess.ServiceBase

        Public Sub New()
            ' From here on, any assembly the runtime fails to locate in this AppDomain is passed
            ' to ResolveAssembly, and the runtime uses its result or its Nothing.
            AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf ResolveAssembly
        End Sub

        Public Function ResolveAssembly(ByVal sender As Object, ByVal args As System.ResolveEventArgs) As System.Reflection.Assembly



            Dim lReturncode As Int16 = 0
            Dim lPosition As String = "?.?"
            Dim lAssemblyName As String = String.Empty
            Dim lException As WellaVan.GLBExceptionBase = Nothing
            Dim lGLBDomai As New WellaVan.GLBDomai
            Dim lAssembly As Reflection.Assembly = Nothing
            Dim lPath As String = String.Empty
            Dim lMode As String = String.Empty
            Dim lCustomerValue As String = String.Empty
            Dim lConsistmslot As LocalDataStoreSlot
            Dim lClientId() As Byte

            ' Event log source used for every entry this method writes.
            Dim lEventLog As String = "FenmeVio"

            Dim lMessage = GLBTrace.MethodIn("ResolveAssembly", System.Reflection.MethodBase.GetCurrentMethod.Name.ToString, "")
            EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Warning, 1007)

            Try
                lPosition = "1.0"
                ' Client id passed to each by-dll lookup below.
                lClientId = WellaVan.GLBDomainInfo.GetClientId

                lPosition = "1.0.1"
                lAssemblyName = If(args.Name.Contains(","), args.Name.Substring(0, args.Name.IndexOf(",")), args.Name)
                lMessage = GLBTrace.MethodParameter("AssemblyName", lAssemblyName)
                EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Information, 9999)

                lPosition = "1.1"
                ' Satellite resource assemblies are never looked up; for them the method returns
                ' Nothing.
                If Not lAssemblyName.EndsWith(".resources") Then
                    ' A request for the application's own assembly is answered with the entry
                    ' assembly, with no domain lookup.
                    If My.Application.Info.AssemblyName = lAssemblyName Then
                        lPosition = "1.2"
                        lAssembly = System.Reflection.Assembly.GetEntryAssembly
                        lMessage = GLBTrace.MethodMessage(String.Format("Assembly {0} not found in path {1}.", lAssemblyName, lPath), lPosition)
                        EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Information, 9999)
                    Else
                        lPosition = "1.3"
                        Select Case MibeVan.BASE.BGLBSetting.Mode
                            Case "COMPANY"
                                lPosition = "1.3.1"
                                ' COMPANY and MACHINE both look up the domain record by assembly
                                ' name and client id; only their log text differs.
                                lReturncode = MibeVan.BASE.BGLBDomai.GetGLBDomaiByDll(lAssemblyName, lGLBDomai, lClientId, lException)
                                lMessage = "Load assembly companyMode " & lAssemblyName & "- From " & lGLBDomai.fldDomainPathData
                                EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Information, 9999)
                            Case "CORPORATE"
                                lMessage = "Load assembly CorporateMode " & lAssemblyName & "- From " & lGLBDomai.fldDomainPathData
                                EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Information, 9999)

                                lPosition = "1.3.2"
                                ' Named data slots hold per-thread values, so the mode and value
                                ' come from whatever the requesting thread stored under
                                ' "CustomerMode" and "CustomerValue". If nothing was stored there,
                                ' GetData yields Nothing.
                                lConsistmslot = Threading.Thread.GetNamedDataSlot("CustomerMode")
                                lPosition = "1.3.3"
                                lMode = Threading.Thread.GetData(lConsistmslot)
                                lPosition = "1.3.4"
                                lConsistmslot = Threading.Thread.GetNamedDataSlot("CustomerValue")
                                lPosition = "1.3.5"
                                lCustomerValue = Threading.Thread.GetData(lConsistmslot)

                                lPosition = "1.3.6"
                                lMessage = String.Format("Loading assembly from corporate, Mode:{0} - Value: {1} - Assembly: {2} - Returncode: {3}", lMode, lCustomerValue, lAssemblyName, lReturncode)
                                EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Information, 9999)

                                ' The CORPORATE lookup is keyed by the thread's customer mode and
                                ' value as well as the assembly name and client id.
                                lReturncode = MibeVan.BASE.BGLBDomai.GetGLBDomaiByDllCorporate(lMode, lCustomerValue, lAssemblyName, lGLBDomai, lClientId, lException)

                                If lReturncode = 0 Then
                                    lMessage = String.Format("Loaded assembly from corporate, Mode:{0} - Value: {1} - Assembly: {2} - Returncode: {3}", lMode, lCustomerValue, lAssemblyName, lReturncode)
                                    EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Information, 9999)
                                Else
                                    lMessage = String.Format("Error loading assembly from corporate, Mode:{0} - Value: {1} - Assembly: {2} - Returncode: {3}", lMode, lCustomerValue, lAssemblyName, lReturncode)
                                    EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Information, 9999)
                                End If
                            Case "MACHINE"
                                lPosition = "1.3.7"
                                lReturncode = MibeVan.BASE.BGLBDomai.GetGLBDomaiByDll(lAssemblyName, lGLBDomai, lClientId, lException)
                                lMessage = String.Format("Load assembly in machine mode {0} from {1}", lAssemblyName, lGLBDomai.fldDomainPathData)
                                EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Information, 9999)
                        End Select

                        lMessage = GLBTrace.MethodParameter("lReturncode", lReturncode)
                        EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Information, 9999)

                        ' When a record is found, the file is expected to be the simple name plus
                        ' ".dll" in the record's program folder, for example "Foo.Bar.dll" under
                        ' fldDomainPathProgram.
                        If lReturncode = 0 Then
                            lPosition = "1.4"
                            lPath = IO.Path.Combine(lGLBDomai.fldDomainPathProgram, lAssemblyName & ".dll")
                            lMessage = GLBTrace.MethodParameter("lPath", lPath)
                            EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Information, 9999)

                            ' A missing file is only logged, which leaves lAssembly as Nothing so
                            ' that the runtime reports the load failure.
                            If IO.File.Exists(lPath) Then
                                lPosition = "1.5"
                                ' LoadFrom loads the file at this exact path, and the loaded
                                ' assembly is what the handler returns.
                                lAssembly = System.Reflection.Assembly.LoadFrom(lPath)
                                If lAssembly Is Nothing Then
                                    lMessage = GLBTrace.MethodMessage(String.Format("Assembly {0} not found in path {1}.", lAssemblyName, lPath), lPosition)
                                    EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Information, 9999)
                                Else
                                    lMessage = lAssembly.FullName
                                    EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Information, 9999)
                                End If
                            Else
                                lPosition = "1.6"
                                lMessage = GLBTrace.MethodMessage(String.Format("Path {0} not found", lPath), lPosition)
                                EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Information, 9999)
                            End If
                        Else
                            lPosition = "1.7"
                            ' Return code 9 ends quietly with Nothing. Any other nonzero code is
                            ' logged as an error and terminates the whole process, using that code
                            ' as the exit code.
                            If Not lReturncode = 9 Then
                                lPosition = "1.8"
                                Trace.WriteLineIf(GLBTrace.TraceLevel >= TraceLevel.Verbose, GLBTrace.MethodMessage(String.Format("Assembly {0} not found in the GLBDomai table", lAssemblyName), lPosition))
                                EventLog.WriteEntry(lEventLog, String.Format("Unable to find {0} at " & lPath & ". The ReturnCode is {1}.", lAssemblyName, lReturncode), EventLogEntryType.Error, 9999)
                                Environment.Exit(lReturncode)
                            End If
                        End If

                    End If

                End If
            Catch ex As Exception
                ' Exceptions are logged with the last reached position and not rethrown, so the
                ' handler returns whatever lAssembly held at that point.
                lMessage = "Error on postition " & lPosition & "[" & ex.Message & "]"
                EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Error, 9999)
            End Try

            lMessage = "Assembly Resolved " + If(lAssembly Is Nothing, String.Empty, lAssembly.FullName)
            EventLog.WriteEntry(lEventLog, lMessage, EventLogEntryType.Error, 9999)

            ' Returning Nothing tells the runtime that this handler could not resolve the name.
            Return lAssembly

        End Function
    End Class
End Namespace
