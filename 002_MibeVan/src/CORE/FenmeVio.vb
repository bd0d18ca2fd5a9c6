Option Explicit On
Option Infer Off
Option Strict On

Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Windows.Data
Imports System.Windows

Imports MibeVan.EXT
Imports WellaVan
Imports WellaVan.ENUM

Namespace CORE
''' <summary>Business Logic Layer - Level 1 Classes - FenmeVio</summary>
Public Class GLBTrace
    ''' <summary>Get trace level</summary>
    Public Shared ReadOnly Property TraceLevel As TraceLevel
        Get
            ' A new TraceSwitch is created on every read of this property, so this class caches no
            ' trace level between calls; the level comes from the switch named "TraceLevel".
            Dim lTraceSwitch As New TraceSwitch("TraceLevel", "Trace level")
            Return lTraceSwitch.Level
        End Get
    End Property


    ''' <summary>Write the method start trace</summary>
    ''' <param name="pClass">The class name</param>
    ''' <param name="pMethod">The method name in the given class</param>
    ''' <param name="pMessage">The additional information</param>
    Public Shared Function MethodIn(pClass As String, pMethod As String, Optional pMessage As String = "") As String

        ' Every builder here starts from an empty string and swallows formatting errors, so a
        ' caller that writes the result to a trace gets "" instead of an exception.
        Dim lMessage As String = String.Empty

        Try
            ' The stamp is a 14-digit yyyyMMddHHmmss value, so class "Orders" and method "Save"
            ' give "<stamp> > Orders.Save"; ">" marks entry, and MethodOut uses "<" so entry and
            ' exit lines of one method can be paired.
            lMessage = String.Format("{0} > {1}.{2}", DateAndTime.Now.ToString("yyyyMMddHHmmss"), pClass, pMethod)

            ' In Visual Basic, Nothing compares equal to String.Empty, so both the default "" and
            ' a Nothing message leave the line without the " - " suffix; "retry 2" gives "<stamp>
            ' > Orders.Save - retry 2".
            If Not pMessage = String.Empty Then
                lMessage = String.Format("{0} - {1}", lMessage, pMessage)
            End If
        Catch ex As Exception
            ' ignore exceptions
        End Try

        Return lMessage

    End Function

    ''' <summary>Write the parameter trace</summary>
    ''' <param name="pParameter">The parameter name</param>
    ''' <param name="pValue">The parameter value</param>
    Public Shared Function MethodParameter(pParameter As String, pValue As String) As String

        Dim lMessage As String = String.Empty

        Try
            ' The first "=" separates the stamp from the pair: ("pId", "42") gives "<stamp> =
            ' pId=42", the same layout the Object overload produces.
            lMessage = String.Format("{0} = {1}={2}", DateAndTime.Now.ToString("yyyyMMddHHmmss"), pParameter, pValue)
        Catch ex As Exception
            ' ignore exceptions
        End Try

        Return lMessage

    End Function

    ''' <summary>Write the parameter trace, value type is object. The value is taken from the ToString function</summary>
    ''' <param name="pParameter">The parameter name</param>
    ''' <param name="pValue">The value as object</param>
    Public Shared Function MethodParameter(pParameter As String, pValue As Object) As String

        Dim lMessage As String = String.Empty

        Try
            ' A Nothing value is written as the literal "{Nothing}" so it stays visible in the
            ' trace; calling ToString on it would throw, and the catch would turn the whole line
            ' into "".
            If Not pValue Is Nothing Then
                lMessage = String.Format("{0} = {1}={2}", DateAndTime.Now.ToString("yyyyMMddHHmmss"), pParameter, pValue.ToString())
            Else
                lMessage = String.Format("{0} = {1}={2}", DateAndTime.Now.ToString("yyyyMMddHHmmss"), pParameter, "{Nothing}")
            End If

        Catch ex As Exception
            ' ignore exceptions
        End Try

        Return lMessage

    End Function

    ''' <summary>Write a simple message trace</summary>
    ''' <param name="pMessage">The message</param>
    Public Shared Function MethodMessage(pMessage As String, Optional pPosition As String = "") As String

        Dim lMessage As String = String.Empty

        Try
            ' The stamp and message are joined with " - ", the same separator MethodIn and
            ' MethodOut use before their optional text.
            lMessage = String.Format("{0} - {1}", DateAndTime.Now.ToString("yyyyMMddHHmmss"), pMessage)
        Catch ex As Exception
            ' ignore exceptions
        End Try

        Return lMessage

    End Function

    ''' <summary>Write a simple message trace</summary>
    ''' <param name="pMessage">The message</param>
    Public Shared Function MethodError(pMessage As String, pPosition As String) As String

        Dim lMessage As String = String.Empty

        Try
            ' The placeholders are out of order on purpose, so the position comes first in
            ' brackets: ("Timeout", "2.1") gives "<stamp> > [2.1] Timeout".
            lMessage = String.Format("{0} > [{2}] {1}", DateAndTime.Now.ToString("yyyyMMddHHmmss"), pMessage, pPosition)
        Catch ex As Exception
            ' ignore exceptions
        End Try

        Return lMessage

    End Function

    ''' <summary>Write the method end trace</summary>
    ''' <param name="pMethod">The method name in the given class</param>
    ''' <param name="pMessage">The additional information</param>
    Public Shared Function MethodOut(pClass As String, pMethod As String, Optional pMessage As String = "") As String

        Dim lMessage As String = String.Empty

        Try
            ' Same layout as MethodIn with "<" in place of ">", so a trace reader can match the
            ' exit line to its entry line by class and method name.
            lMessage = String.Format("{0} < {1}.{2}", DateAndTime.Now.ToString("yyyyMMddHHmmss"), pClass, pMethod)

            If Not pMessage = String.Empty Then
                lMessage = String.Format("{0} - {1}", lMessage, pMessage)
            End If
        Catch ex As Exception
            ' ignore exceptions
        End Try

        Return lMessage

    End Function

End Class
End Namespace

Public Class GLBLicenseInfoCore

End Class

Public Class BooleanToFontWeightConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' CBool accepts Boolean values, numbers and the strings "True"/"False"; any nonzero number
        ' counts as True, so 1 renders Bold, and a string such as "abc" throws
        ' InvalidCastException.
        If CBool(value) = True Then
            Return FontWeights.Bold
        Else
            Return FontWeights.Normal
        End If
    End Function

    Public Function ConvertBack(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        ' Any weight other than Bold, for example SemiBold or Normal, converts back to False;
        ' DirectCast throws if the bound value is not a FontWeight.
        If DirectCast(value, FontWeight) = FontWeights.Bold Then
            Return True
        Else
            Return False
        End If
    End Function
End Class

''' <summary>This class converts a boolean to a Visibility</summary>
Public Class BooleanToVisibilityConverterEnabled
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' False maps to Hidden, not Collapsed, so the element keeps its layout space while
        ' invisible.
        If CBool(value) = True Then
            Return Visibility.Visible
        Else
            Return Visibility.Hidden
        End If
    End Function

    Public Function ConvertBack(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        If DirectCast(value, Visibility) = Visibility.Hidden Then
            Return True
        Else
            Return False
        End If
    End Function
End Class

Public Class CharToBooleanConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' Matching is case-insensitive through ToLower, so "Y", "T" and "TRUE" also give True,
        ' while "0", "n", "" and any other text give False; a Nothing value throws when ToString
        ' is called.
        Select Case value.ToString.ToLower
            Case "1"
                Return True
            Case "y"
                Return True
            Case "t"
                Return True
            Case "true"
                Return True
            Case Else
                Return False
        End Select
    End Function

    Public Function ConvertBack(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        ' A Char is written back, not a String; because "1"c.ToString is "1", the value converts
        ' forward again to True, and "0"c to False.
        If CBool(value) = True Then
            Return "1"c
        Else
            Return "0"c
        End If
    End Function
End Class

Public Class DataTypeToTypeValueConverter


    Implements IValueConverter
    Public Function Convert(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' The input is trimmed and lower-cased first, so " STRING " gives "String"; a name outside
        ' the three cases is checked for a "cd" suffix: "statusCd" becomes "statuscd" and gives
        ' "Code", while "decimal" gives "Default".
        Select Case value.ToString.Trim.ToLower
            Case "integer"
                Return "Integer"
            Case "string"
                Return "String"
            Case "long"
                Return "Long"
            Case Else
                If value.ToString.Trim.ToLower.EndsWith("cd") Then
                    Return "Code"
                Else
                    Return "Default"
                End If
        End Select
    End Function

    Public Function ConvertBack(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        ' Unlike Convert, this input is not trimmed, so " code" falls to "Default"; "Code" maps
        ' back to "cd", and Convert("cd") gives "Code" again because "cd" ends with "cd".
        Select Case value.ToString.ToLower
            Case "integer"
                Return "Integer"
            Case "string"
                Return "String"
            Case "long"
                Return "Long"
            Case "code"
                Return "cd"
            Case Else
                Return "Default"
        End Select
    End Function
End Class

Namespace Extensions
Public Module GLBApplicationExtension

    ''' <summary>Method to resolve an assembly</summary>
    ''' <param name="sender">The sender object</param>
    ''' <param name="args">The assembly name </param>
    ''' <returns>The resolved assembly or Nothing</returns>
    Public Function ResolveAssemblyExt(ByVal sender As Object, ByVal args As ResolveEventArgs) As Assembly

        ' The signature matches ResolveEventHandler: the runtime passes the requested display
        ' name, and Nothing tells it the assembly was not found; the method derives a language
        ' code and a simple name, looks the name up with GetGLBDomaiByDll, probes a program folder
        ' and then an auxiliary folder, and logs the outcome.
        Dim lNeedSatelliteAssembly As Boolean

        ' The code from GetGLBDomaiByDll selects the branch below, and it is copied into the
        ' friendly code of the exception log entry.
        Dim lReturnValue As Short = 0
        ' The position is advanced as each step is reached, so the normal and the exception log
        ' entries both record how far the method got.
        Dim lPosition As String = "?.?"

        Dim lAssemblyName As String = String.Empty
        Dim lGLBExceptionBase As GLBExceptionBase = Nothing
        Dim lGLBDomai As New GLBDomai()
        Dim lAssembly As Assembly = Nothing
        Dim lAssemblyFilename As String = String.Empty

        Dim lAuxillaryDatapath As String
        Dim lInfo As String = String.Empty
        Dim lMessage As String = String.Empty
        Dim lTypeCd As String = String.Empty
        Dim lLanguageCd As String = String.Empty
        Dim lStringArray(), lStringArrayCulture() As String

        Try

            lPosition = "1.0"
            ' Example: "Foo.resources, Culture=de-DE" splits into "Foo.resources" and "
            ' Culture=de-DE"; the second part splits on "=" into " Culture" and "de-DE", so the
            ' language becomes "de"; a name without a comma gives a single element and leaves the
            ' language empty.
            lStringArray = Split(args.Name, ",")
            If lStringArray.Length < 2 Then
            Else
                For Each l As String In lStringArray
                    If l.Contains("Culture") Then
                        lStringArrayCulture = Split(l, "=")
                        If lStringArrayCulture.Length < 2 Then
                        Else
                            If lStringArrayCulture(1) = "neutral" Then
                                ' A neutral culture falls back to the configured language cut to
                                ' its first two characters, or "en" when none is set; a
                                ' one-character setting makes Substring throw, which ends in the
                                ' catch block and returns Nothing.
                                lLanguageCd = BGLBSetting.LanguageCd

                                If lLanguageCd = String.Empty Then
                                    lLanguageCd = "en"
                                Else
                                    lLanguageCd = lLanguageCd.Substring(0, 2)
                                End If
                            Else
                                ' A specific culture is cut to two letters, so "de-DE" probes the
                                ' "de" subfolder.
                                lLanguageCd = lStringArrayCulture(1)
                                If lLanguageCd.Length > 2 Then
                                    lLanguageCd = lLanguageCd.Substring(0, 2)
                                End If
                            End If
                        End If
                        ' Only the first part that contains "Culture" is read, and the loop stops
                        ' there.
                        Exit For
                    End If
                Next
            End If

            ' The simple name is everything before the first comma, or the whole request when it
            ' has no comma.
            If Not args.Name.IndexOf(",") = -1 Then
                lAssemblyName = args.Name.Substring(0, args.Name.IndexOf(",")) 'file is probably a dll, exe or some other file without extension
            Else
                lAssemblyName = args.Name ' required if there is no comma in name
            End If

            ' Satellite requests are looked up under their base name; the flag makes the
            ' path-building step below add ".resources" back and add a language subfolder; Replace
            ' removes every occurrence of ".resources", not only the trailing one.
            If lAssemblyName.EndsWith(".resources") Then
                lAssemblyName = lAssemblyName.Replace(".resources", "")
                lNeedSatelliteAssembly = True
            End If

            lPosition = "1.1"

            ' Names with these three endings skip the lookup entirely; they are logged as ignored,
            ' and Nothing is returned.
            If Not lAssemblyName.EndsWith("PresentationFramework.Aero") AndAlso Not lAssemblyName.EndsWith("RibbonView.AeroLite") AndAlso Not lAssemblyName.EndsWith("XmlSerializers") Then
                ' A request for the application's own name returns the entry assembly without
                ' touching the file system.
                If My.Application.Info.AssemblyName = lAssemblyName Then

                    lPosition = "1.2"
                    lAssembly = Assembly.GetEntryAssembly

                    lInfo = String.Format("The {0} resolved to the application name, the application is returned.", lAssemblyName)
                    lMessage = String.Format("lAssemblyName={0}", lAssemblyName)
                    lTypeCd = "INFORMATION"

                Else

                    lPosition = "1.3"
                    ' The lookup fills lGLBDomai and may set lGLBExceptionBase, which is later
                    ' handed to the log call.
                    lReturnValue = BGLBDomai.GetGLBDomaiByDll(lAssemblyName, lGLBDomai, lGLBExceptionBase)

                    Select Case lReturnValue
                        Case 0

                            ' ParseVariable is given the "[$DOMAIN.VERSION]" token together with
                            ' the domain's version in "VERSION" runtime mode, or "_current" in any
                            ' other mode, and the program path is replaced by its result.
                            Select Case BGLBSetting.RuntimeMode
                                Case "VERSION"
                                    lGLBDomai.fldDomainPathProgram = BGLBSetting.ParseVariable(lGLBDomai.fldDomainPathProgram, "[$DOMAIN.VERSION]", lGLBDomai.fldDomainVersion)
                                Case Else
                                    lGLBDomai.fldDomainPathProgram = BGLBSetting.ParseVariable(lGLBDomai.fldDomainPathProgram, "[$DOMAIN.VERSION]", "_current")
                            End Select

                            lPosition = "1.4"

                            ' With an empty program path the file is probed under the application
                            ' directory, since an empty segment adds nothing in Path.Combine;
                            ' otherwise the program path is used directly.
                            If Not lGLBDomai.fldDomainPathProgram = String.Empty Then
                                If lNeedSatelliteAssembly Then
                                    ' ".resources" is appended back, so a satellite request
                                    ' becomes "<path>\de\Foo.resources.dll".
                                    lAssemblyName = String.Format("{0}.resources", lAssemblyName)
                                    lAssemblyFilename = System.IO.Path.Combine(lGLBDomai.fldDomainPathProgram, lLanguageCd, String.Format("{0}.dll", lAssemblyName))
                                Else
                                    lAssemblyFilename = System.IO.Path.Combine(lGLBDomai.fldDomainPathProgram, String.Format("{0}.dll", lAssemblyName))
                                End If
                            Else
                                If lNeedSatelliteAssembly Then
                                    lAssemblyName = String.Format("{0}.resources", lAssemblyName)
                                    lAssemblyFilename = System.IO.Path.Combine(My.Application.Info.DirectoryPath, lGLBDomai.fldDomainPathProgram, lLanguageCd, String.Format("{0}.dll", lAssemblyName))
                                Else
                                    lAssemblyFilename = System.IO.Path.Combine(My.Application.Info.DirectoryPath, lGLBDomai.fldDomainPathProgram, String.Format("{0}.dll", lAssemblyName))
                                End If
                            End If

                            ' File.Exists returns False instead of throwing for a missing or
                            ' malformed path, so such a request moves on to the auxiliary folder.
                            If System.IO.File.Exists(lAssemblyFilename) = True Then

                                lPosition = "1.5"

                                ' LoadFrom throws on a corrupt or incompatible file, which ends in
                                ' the catch block with Nothing returned.
                                lAssembly = Assembly.LoadFrom(lAssemblyFilename)

                                If Not lAssembly Is Nothing Then

                                    lInfo = String.Format("The {0} was found in GLBDOMAI ({1}) and loaded from {2}.", lAssemblyName, lGLBDomai.fldDomainUid, lAssemblyFilename)
                                    lMessage = String.Format("lAssemblyName={0}|lPath={1}", lAssemblyName, lAssemblyFilename)
                                    lTypeCd = "INFORMATION"

                                Else

                                    lInfo = String.Format("The {0} was found in GLBDOMAI ({1}) but was NOT loaded from {2}.", lAssemblyName, lGLBDomai.fldDomainUid, lAssemblyFilename)
                                    lMessage = String.Format("lAssemblyName={0}|lPath={1}", lAssemblyName, lAssemblyFilename)
                                    lTypeCd = "ERROR"

                                End If

                            Else

                                lPosition = "1.6"

                                ' The auxiliary folder is probed without a language subfolder,
                                ' even for satellite requests.
                                lAuxillaryDatapath = BGLBSetting.AuxiliaryDatapath

                                If lAuxillaryDatapath <> String.Empty Then
                                    lAssemblyFilename = System.IO.Path.Combine(lAuxillaryDatapath, String.Format("{0}.dll", lAssemblyName))

                                    If System.IO.File.Exists(lAssemblyFilename) = True Then

                                        lPosition = "1.7"
                                        lAssembly = Assembly.LoadFrom(lAssemblyFilename)

                                        lInfo = String.Format("The assembly {0} was found in the auxillary path ({1}) and loaded.", lAssemblyName, lAuxillaryDatapath)
                                        lMessage = String.Format("lAssemblyName={0}", lAssemblyName)
                                        lTypeCd = "INFORMATION"

                                    Else

                                        lInfo = String.Format("The assembly {0} was NOT found in the auxillary path ({1}). There is no other location to search for this assembly! A", lAssemblyName, lAuxillaryDatapath)
                                        lMessage = String.Format("lAssemblyName={0}|lPath={1}", lAssemblyName, System.IO.Path.Combine(lGLBDomai.fldDomainPathProgram, String.Format("{0}.dll", lAssemblyName)))

                                        ' In this branch a satellite name still carries
                                        ' ".resources", so a missing satellite is logged as
                                        ' INFORMATION, while a missing ordinary assembly is logged
                                        ' as ERROR.
                                        If lAssemblyName.EndsWith(".resources") Then
                                            lTypeCd = "INFORMATION"
                                        Else
                                            lTypeCd = "ERROR"
                                        End If

                                    End If

                                Else

                                    ' This position is also used when the file is loaded from the
                                    ' auxiliary folder, so the two cases are told apart only by
                                    ' the message text.
                                    lPosition = "1.7"

                                    lInfo = "The assembly the auxillary path is empty."
                                    lMessage = String.Format("lAssemblyName={0}", lAssemblyName)
                                    lTypeCd = "INFORMATION"

                                End If

                            End If

                        Case 9

                            ' Code 9 probes the auxiliary folder directly, without a domain
                            ' program path; an empty auxiliary path makes Path.Combine yield a
                            ' bare "Foo.dll", which is resolved against the current directory.
                            lPosition = "1.8"
                            lAuxillaryDatapath = BGLBSetting.AuxiliaryDatapath
                            lAssemblyFilename = System.IO.Path.Combine(lAuxillaryDatapath, String.Format("{0}.dll", lAssemblyName))

                            If System.IO.File.Exists(lAssemblyFilename) = True Then

                                lPosition = "1.9"
                                lAssembly = Assembly.LoadFrom(lAssemblyFilename)

                                lInfo = String.Format("The assembly {0} was found in the auxillary path ({1}) and loaded.", lAssemblyName, lAuxillaryDatapath)
                                lMessage = String.Format("lAssemblyName={0}", lAssemblyName)
                                lTypeCd = "INFORMATION"

                            Else

                                lInfo = String.Format("The assembly {0} was NOT found in the auxillary path ({1}). There is no other location to search for this assembly! B", lAssemblyName, lAuxillaryDatapath)
                                lMessage = String.Format("lAssemblyName={0}", lAssemblyName)
                                lTypeCd = "ERROR"

                            End If

                        Case Else

                            ' Any other code is logged as ERROR, and the assembly stays Nothing.
                            lInfo = String.Format("While searching for an assembly an unexpected code was returned ({0}). The requested assembly {1} was NOT loaded! C", lReturnValue, lAssemblyName)
                            lMessage = String.Format("lAssemblyName={0}", lAssemblyName)
                            lTypeCd = "ERROR"

                    End Select

                End If

            Else
                lInfo = String.Format("{0} resolved to an undefined file, these are ignored.", lAssemblyName)
                lMessage = String.Format("lAssemblyName={0}", lAssemblyName)
                lTypeCd = "INFORMATION"
            End If

            'Log this method call (including parameter values passed in)
            BGLBLogExt.TGLBLog.Clear()
            ' Each outcome above, including ignored names, is written as one entry through the
            ' shared TGLBLog record; Clear runs first so that fields from an earlier entry do not
            ' carry into this one.
            BGLBLogExt.TGLBLog.fldDomainUid = "{4C94BF8F-2F89-4819-8C27-DDAE96CB33D8}"
            BGLBLogExt.TGLBLog.fldUserId = 0
            BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            BGLBLogExt.TGLBLog.fldClassName = "GLBApplicationExtension"
            BGLBLogExt.TGLBLog.fldMethodName = Reflection.MethodBase.GetCurrentMethod().Name.ToString

            ' The branch that ran left either INFORMATION or ERROR here.
            BGLBLogExt.TGLBLog.fldTypeCd = lTypeCd

            BGLBLogExt.TGLBLog.fldUniqueLocation = New Guid("{EB9A7050-1FBD-43A1-8F15-9A485B665CB4}")
            BGLBLogExt.TGLBLog.fldMessage = lInfo
            BGLBLogExt.TGLBLog.fldPosition = lPosition
            BGLBLogExt.TGLBLog.fldInfo = lMessage

            ' The log call is inside the Try, so if logging fails, the catch below writes a second
            ' entry as an exception.
            BGLBLogExt.Log(lGLBExceptionBase)

        Catch ex As Exception

            ' The catch rebuilds the shared record from scratch, adding the exception, the last
            ' position reached and the lookup code.
            BGLBLogExt.TGLBLog.Clear()
            BGLBLogExt.TGLBLog.fldDomainUid = "{8950F550-B87E-4F3E-8B03-11868D9F7776}"
            BGLBLogExt.TGLBLog.fldUserId = 0
            BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            BGLBLogExt.TGLBLog.fldClassName = "GLBApplicationExtension"
            BGLBLogExt.TGLBLog.fldMethodName = Reflection.MethodBase.GetCurrentMethod().Name.ToString

            BGLBLogExt.TGLBLog.fldTypeCd = "EXCEPTION"
            BGLBLogExt.TGLBLog.fldException = New GLBExceptionBase(ex)
            BGLBLogExt.TGLBLog.fldUniqueLocation = New Guid("{EE430E9C-4D23-45DA-A23F-1CCD98561193}")
            BGLBLogExt.TGLBLog.fldFriendlyCode = lReturnValue
            BGLBLogExt.TGLBLog.fldMessage = "Exception occurred"
            BGLBLogExt.TGLBLog.fldPosition = lPosition
            BGLBLogExt.TGLBLog.fldInfo = String.Format("lAssemblyName={0}", lAssemblyName)

            BGLBLogExt.Log(lGLBExceptionBase)

            lGLBExceptionBase = New WellaVan.GLBExceptionBase(ex)

            lReturnValue = -1

        End Try

        ' The assembly is Nothing on every path except the entry-assembly case and a successful
        ' LoadFrom.
        Return lAssembly

    End Function

End Module
End Namespace

Namespace Extensions
Public Module GLBByteArrayExtensions

    ''' <summary>Method to encrypt a byte array with a given key and initialization vector</summary>
    ''' <param name="pByteArray">The byte array to encrypt</param>
    ''' <param name="pKey">The key</param>
    ''' <param name="pIV">The initialization vector</param>
    Public Function Encrypt(pByteArray() As Byte, pKey As Byte(), pIV As Byte()) As Byte()

        ' RC2 in its default CBC mode with PKCS7 padding pads to 8-byte blocks, adding a full
        ' block when the input is already aligned: 10 bytes give 16 and 16 give 24;
        ' CreateEncryptor throws if the key or the 8-byte IV has an invalid size.
        Dim lEncryptedByteArray As Byte() = New Byte() {}
        Dim lRC2CryptoServiceProvider As RC2CryptoServiceProvider = New RC2CryptoServiceProvider()
        Dim lICryptoTransform As ICryptoTransform = lRC2CryptoServiceProvider.CreateEncryptor(pKey, pIV)
        Dim lMemoryStream As MemoryStream = New MemoryStream()
        Dim lCryptoStream As CryptoStream = New CryptoStream(lMemoryStream, lICryptoTransform, CryptoStreamMode.Write)
        lCryptoStream.Write(pByteArray, 0, pByteArray.Length)
        ' FlushFinalBlock writes the padded last block into the memory stream; ToArray must run
        ' after it, or the final block would be missing.
        lCryptoStream.FlushFinalBlock()
        lEncryptedByteArray = lMemoryStream.ToArray()

        Return lEncryptedByteArray

    End Function

    ''' <summary>Method to encrypt a byte array with a given key and initialization vector</summary>
    ''' <param name="pByteArray">The byte array to encrypt</param>
    ''' <param name="pKey">The key</param>
    ''' <param name="pIV">The initialization vector</param>
    Public Function Encrypt(pByteArray() As Byte, pKey As Byte(), pIV As Byte(), ByRef pEncryptedByteArray() As Byte, ByRef pException As GLBExceptionBase) As Short

        ' Returns 0 on success, because the function name is assigned only in the catch; on an
        ' exception it returns -1 and sets pException.
        Dim lPosition As String = "?.?"

        Try
            lPosition = "1.0"

            ' The shared log record is filled before encrypting, but it is written only if the
            ' inner call throws.
            BGLBLogExt.TGLBLog.Clear()
            BGLBLogExt.TGLBLog.fldDomainUid = DomainInfo.DomainUid
            BGLBLogExt.TGLBLog.fldUserId = 0
            BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            BGLBLogExt.TGLBLog.fldClassName = "GLBByteArrayExtensions"
            BGLBLogExt.TGLBLog.fldMethodName = Reflection.MethodBase.GetCurrentMethod().Name.ToString

            lPosition = "2.0"

            pEncryptedByteArray = Encrypt(pByteArray, pKey, pIV)

        Catch ex As Exception

            BGLBLogExt.TGLBLog.fldTypeCd = "EXCEPTION"
            BGLBLogExt.TGLBLog.fldException = New GLBExceptionBase(ex)
            BGLBLogExt.TGLBLog.fldMessage = "Exception occurred"
            BGLBLogExt.TGLBLog.fldPosition = lPosition
            BGLBLogExt.Log(pException)

            pException = New GLBExceptionBase(ex)

            ' Assigning to the function name sets the Short result.
            Encrypt = -1

        End Try

    End Function

    ''' <summary>Method to decrypt a byte array with a given key and initialization vector, </summary>
    ''' <param name="pByteArray">The byte array to decrypt</param>
    ''' <param name="pKey">The key</param>
    ''' <param name="pIV">The initialization vector</param>
    Public Function Decrypt(pByteArray() As Byte, pKey As Byte(), pIV As Byte()) As Byte()

        ' The CryptoStream strips the padding while it reads, so the output has the original
        ' plaintext length; a wrong key or IV typically fails the padding check and throws.
        Dim lDecryptedByteArray As Byte() = New Byte() {}
        Dim lRC2CryptoServiceProvider As RC2CryptoServiceProvider = New RC2CryptoServiceProvider()
        Dim lICryptoTransform As ICryptoTransform = lRC2CryptoServiceProvider.CreateDecryptor(pKey, pIV)
        Dim lMemoryStream As MemoryStream = New MemoryStream(pByteArray)
        Dim lCryptoStream As CryptoStream = New CryptoStream(lMemoryStream, lICryptoTransform, CryptoStreamMode.Read)
        Dim lReadByte As Integer = 0
        Dim lNumber As Integer = 0
        While (True)
            lReadByte = lCryptoStream.ReadByte()
            If (lReadByte = -1) Then
                Exit While
            End If
            ' The array grows by one element for each byte read, so its final length equals the
            ' number of decrypted bytes; when no byte is read, the empty array from the
            ' declaration is returned.
            ReDim Preserve lDecryptedByteArray(lNumber)
            lDecryptedByteArray(lNumber) = CType(lReadByte, Byte)
            lNumber += 1
        End While

        Return lDecryptedByteArray

    End Function

    ''' <summary>Method to decrypt a byte array with a given key and initialization vector</summary>
    ''' <param name="pByteArray">The byte array to decrypt</param>
    ''' <param name="pKey">The key</param>
    ''' <param name="pIV">The initialization vector</param>
    Public Function Decrypt(pByteArray() As Byte, pKey As Byte(), pIV As Byte(), ByRef pDecryptedByteArray() As Byte, ByRef pException As GLBExceptionBase) As Short

        ' Mirrors the Encrypt wrapper: it returns 0 on success and -1 with pException set when the
        ' inner Decrypt throws.
        Dim lPosition As String = "?.?"

        Try
            lPosition = "1.0"

            BGLBLogExt.TGLBLog.Clear()
            BGLBLogExt.TGLBLog.fldDomainUid = DomainInfo.DomainUid
            BGLBLogExt.TGLBLog.fldUserId = 0
            BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            BGLBLogExt.TGLBLog.fldClassName = "GLBByteArrayExtensions"
            BGLBLogExt.TGLBLog.fldMethodName = Reflection.MethodBase.GetCurrentMethod().Name.ToString

            lPosition = "2.0"

            ' An exception from the inner call, for example a failed padding check, skips this
            ' assignment, so pDecryptedByteArray keeps whatever the caller passed in.
            pDecryptedByteArray = Decrypt(pByteArray, pKey, pIV)

        Catch ex As Exception

            BGLBLogExt.TGLBLog.fldTypeCd = "EXCEPTION"
            BGLBLogExt.TGLBLog.fldException = New GLBExceptionBase(ex)
            BGLBLogExt.TGLBLog.fldMessage = "Exception occurred"
            BGLBLogExt.TGLBLog.fldPosition = lPosition
            BGLBLogExt.Log(pException)

            pException = New GLBExceptionBase(ex)

            Decrypt = -1

        End Try

    End Function

End Module
End Namespace
