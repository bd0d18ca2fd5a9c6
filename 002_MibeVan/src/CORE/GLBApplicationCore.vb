Imports MibeVan.EXT
Imports WellaVan
Imports System.Windows

Namespace CORE
    ''' <summary>
    ''' Application base class whose ResolveAssembly matches the signature of an
    ''' AppDomain.AssemblyResolve handler. It is Overridable so that derived applications can
    ''' replace the lookup.
    ''' </summary>
    Public Class GLBApplicationCore
        Inherits Application

        Public Sub New()
            AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf ResolveAssembly
        End Sub


        ''' <summary>
        ''' Implements a custom AssemblyResolve method that looks into the domain of an application for the requested application/library. This method is called when the runtime system cannot find an program/library in the pre-defined directories. It uses the domain to find and return the assembly in that domain, if it is present.
        ''' </summary>
        ''' <param name="sender">
        ''' Supplies a System.Object containing the event data as publisher of the event.
        ''' </param>
        ''' <param name="args">
        ''' Supplies a System.ResolveEventArgs containing the name of the assembly to resolve.
        ''' </param>
        ''' <returns>
        ''' The method returns a System.Reflection.Assembly, if the specified assembly was found in a linked domain.
        ''' </returns>
        Overridable Function ResolveAssembly(sender As Object, args As ResolveEventArgs) As Reflection.Assembly
            ' Fixed domain identifier written into every log entry of this method.
            Const lDomainUid As String = "{B3688D4B-390E-464C-A5B7-FB84D1E2FFA0}"

            ' Return code from the registry lookup: 0 means found, 9 means not listed and the
            ' fallback folder is tried, any other value is logged as an error. It is set to -1 in
            ' the catch.
            Dim lRetCod As Int16 = 0
            ' Holds the last step reached. It is written into every log entry so that an exception
            ' can be traced to its step.
            Dim lPosition As String = "?.?"

            Dim lAssemblyName As String = String.Empty

            ' Stays Nothing until the catch block; it is only assigned after the last log call
            ' there.
            Dim lException As GLBExceptionBase = Nothing

            Dim lDomai As New GLBDomai

            Dim lAssembly As Reflection.Assembly = Nothing

            Dim lPath As String = String.Empty


            Try
                ' 1.0
                lPosition = "1.0"

                If args.Name.IndexOf(",") <> -1 Then
                    lAssemblyName = args.Name.Substring(0, args.Name.IndexOf(","))
                Else
                    lAssemblyName = args.Name
                End If

                ' 1.1 
                lPosition = "1.1"
                ' Satellite resource requests are neither looked up nor logged, so Nothing is
                ' returned for them.
                If lAssemblyName.EndsWith(".resources") = False Then

                    ' 1.2 
                    If My.Application.Info.AssemblyName = lAssemblyName Then
                        ' The application is asking for itself, so the already loaded entry
                        ' assembly is returned without a registry lookup.
                        lPosition = "1.2"

                        lAssembly = Reflection.Assembly.GetEntryAssembly

                        ' Every entry starts with Clear because the log record is shared. Without
                        ' it, fields from the previous entry, such as fldException, would carry
                        ' over.
                        BGLBLogExt.TGLBLog.Clear()
                        BGLBLogExt.TGLBLog.fldDomainUid = lDomainUid
                        BGLBLogExt.TGLBLog.fldUserId = 0
                        BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        BGLBLogExt.TGLBLog.fldClassName = Me.GetType.FullName
                        BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name.ToString

                        BGLBLogExt.TGLBLog.fldTypeCd = "INFORMATION"
                        BGLBLogExt.TGLBLog.fldMessage = String.Format("ResolveAssembly referred to The application {0}", lAssemblyName)
                        BGLBLogExt.TGLBLog.fldPosition = lPosition
                        ' lPath is still empty at this point.
                        BGLBLogExt.TGLBLog.fldInfo = "lAssemblyName=" & lAssemblyName & "|lPath=" & lPath
                        BGLBLogExt.Log(lException)

                    Else
                        lPosition = "1.3"

                        '
                        ' Find the assembly in the dictionary of all assemblies or applications
                        '
                        lRetCod = BGLBDomai.GetGLBDomaiByDll(lAssemblyName, lDomai, lException)

                        ' Each branch logs its outcome. Only branches 0 and 9 can set lAssembly.
                        Select Case lRetCod

                            Case 0
                                lPosition = "1.4"

                                ' For example, a program path of "D:\Apps\Area1" and the name
                                ' "MibeVan" give "D:\Apps\Area1\MibeVan.dll".
                                lPath = System.IO.Path.Combine(lDomai.fldDomainPathProgram, lAssemblyName & ".dll")

                                ' Write information to the log
                                BGLBLogExt.TGLBLog.Clear()
                                BGLBLogExt.TGLBLog.fldDomainUid = lDomainUid
                                BGLBLogExt.TGLBLog.fldUserId = 0
                                BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                                BGLBLogExt.TGLBLog.fldClassName = Me.GetType.FullName
                                BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name.ToString

                                BGLBLogExt.TGLBLog.fldTypeCd = "INFORMATION"
                                BGLBLogExt.TGLBLog.fldMessage = String.Format("Path of assembly {0} found at {1}. The ReturnCode is {2}.", lAssemblyName, lPath, lRetCod)
                                BGLBLogExt.TGLBLog.fldPosition = lPosition
                                BGLBLogExt.TGLBLog.fldInfo = "lAssemblyName=" & lAssemblyName & "|lPath=" & lPath
                                BGLBLogExt.Log(lException)

                                'Check if the assembly "AssemblyName.dll" is existing, if not write out an error
                                '
                                If System.IO.File.Exists(lPath) Then
                                    '
                                    ' If the file is over there, the load it dynamically from the installation path 
                                    lPosition = "1.5"

                                    ' LoadFrom throws rather than returning Nothing for an
                                    ' unreadable or invalid file. Such a throw reaches the catch
                                    ' and Nothing is returned.
                                    lAssembly = System.Reflection.Assembly.LoadFrom(lPath)

                                    If lAssembly Is Nothing Then
                                        BGLBLogExt.TGLBLog.Clear()
                                        BGLBLogExt.TGLBLog.fldDomainUid = lDomainUid
                                        BGLBLogExt.TGLBLog.fldUserId = 0
                                        BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                                        BGLBLogExt.TGLBLog.fldClassName = Me.GetType.FullName
                                        BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name.ToString

                                        BGLBLogExt.TGLBLog.fldTypeCd = "WARNING"
                                        BGLBLogExt.TGLBLog.fldMessage = String.Format(String.Format("Assembly {0} not found in path {1}.", lAssemblyName, lPath))
                                        BGLBLogExt.TGLBLog.fldPosition = lPosition
                                        BGLBLogExt.TGLBLog.fldInfo = "lAssemblyName=" & lAssemblyName & "|lPath=" & lPath
                                        BGLBLogExt.Log(lException)
                                    Else
                                        ' Write information to the log
                                        BGLBLogExt.TGLBLog.Clear()
                                        BGLBLogExt.TGLBLog.fldDomainUid = lDomainUid
                                        BGLBLogExt.TGLBLog.fldUserId = 0
                                        BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                                        BGLBLogExt.TGLBLog.fldClassName = Me.GetType.FullName
                                        BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name.ToString

                                        BGLBLogExt.TGLBLog.fldTypeCd = "INFORMATION"
                                        BGLBLogExt.TGLBLog.fldMessage = String.Format(String.Format("Assembly {0} successfully loaded.", lAssembly.FullName))
                                        BGLBLogExt.TGLBLog.fldPosition = lPosition
                                        BGLBLogExt.TGLBLog.fldInfo = "lAssemblyName=" & lAssembly.FullName
                                        BGLBLogExt.Log(lException)
                                    End If

                                Else
                                    ' Write information to the log
                                    lPosition = "1.6"

                                    BGLBLogExt.TGLBLog.Clear()
                                    BGLBLogExt.TGLBLog.fldDomainUid = lDomainUid
                                    BGLBLogExt.TGLBLog.fldUserId = 0
                                    BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                                    BGLBLogExt.TGLBLog.fldClassName = Me.GetType.FullName
                                    BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name.ToString

                                    BGLBLogExt.TGLBLog.fldTypeCd = "ERROR"
                                    BGLBLogExt.TGLBLog.fldMessage = String.Format("Path {0} not found.", lPath)
                                    BGLBLogExt.TGLBLog.fldPosition = lPosition
                                    BGLBLogExt.TGLBLog.fldInfo = "lAssemblyName=" & lAssemblyName & "|lPath=" & lPath
                                    BGLBLogExt.Log(lException)
                                End If

                            ' The name is not listed in the registry, so the folder named in the
                            ' settings file is tried instead.
                            Case 9
                                ' Retrieve information of the domain and path of the workspace and check if the
                                ' AssemblyNameDLL is included in the path
                                lPosition = "1.7"

                                Dim lCurrentWorkspace As String = BGLBSetting.AuxiliaryDatapath

                                lPath = System.IO.Path.Combine(lCurrentWorkspace, lAssemblyName & ".dll")

                                If System.IO.File.Exists(lPath) Then
                                    lPosition = "1.8"

                                    ' Unlike step 1.5, a successful load on this path writes no
                                    ' log entry.
                                    lAssembly = System.Reflection.Assembly.LoadFrom(lPath)
                                Else
                                    BGLBLogExt.TGLBLog.Clear()
                                    BGLBLogExt.TGLBLog.fldDomainUid = lDomainUid
                                    BGLBLogExt.TGLBLog.fldUserId = 0
                                    BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                                    BGLBLogExt.TGLBLog.fldClassName = Me.GetType.FullName
                                    BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name.ToString

                                    BGLBLogExt.TGLBLog.fldTypeCd = "ERROR"
                                    BGLBLogExt.TGLBLog.fldMessage = String.Format("The requested file ({0}) was not found in the domain list or in the auxillary path ({1}).", lAssemblyName, lPath)
                                    BGLBLogExt.TGLBLog.fldPosition = lPosition
                                    BGLBLogExt.TGLBLog.fldInfo = "lAssemblyName=" & lAssemblyName & "|lPath=" & lPath
                                    BGLBLogExt.Log(lException)
                                End If

                            ' lPath is still empty here, so the message shows no path.
                            Case Else
                                ' Write information to the log
                                BGLBLogExt.TGLBLog.Clear()
                                BGLBLogExt.TGLBLog.fldDomainUid = lDomainUid
                                BGLBLogExt.TGLBLog.fldUserId = 0
                                BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                                BGLBLogExt.TGLBLog.fldClassName = Me.GetType.FullName
                                BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name.ToString

                                BGLBLogExt.TGLBLog.fldTypeCd = "ERROR"
                                BGLBLogExt.TGLBLog.fldMessage = String.Format("Unable to find {0} at {1}. The ReturnCode is {2}.", lAssemblyName, lPath, lRetCod)
                                BGLBLogExt.TGLBLog.fldPosition = lPosition
                                BGLBLogExt.TGLBLog.fldInfo = "lAssemblyName=" & lAssemblyName & "|lPath=" & lPath
                                BGLBLogExt.Log(lException)

                        End Select
                    End If
                End If

            Catch ex As Exception
                BGLBLogExt.TGLBLog.Clear()
                BGLBLogExt.TGLBLog.fldDomainUid = lDomainUid
                BGLBLogExt.TGLBLog.fldUserId = 0
                BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                BGLBLogExt.TGLBLog.fldClassName = Me.GetType.FullName
                BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name.ToString

                BGLBLogExt.TGLBLog.fldTypeCd = "EXCEPTION"

                'Write the exception into the logger
                BGLBLogExt.TGLBLog.fldException = New GLBExceptionBase(ex)

                BGLBLogExt.TGLBLog.fldMessage = "Exception occurred"
                BGLBLogExt.TGLBLog.fldPosition = lPosition
                BGLBLogExt.Log(lException)

                lException = New GLBExceptionBase(ex)
                lRetCod = -1

                ' Any exception during resolution is logged and Nothing is returned to the
                ' caller.
                lAssembly = Nothing
            End Try

            ' Returning Nothing lets the runtime report its normal load failure to the code that
            ' needed the assembly.
            Return lAssembly

        End Function

    End Class

End Namespace
