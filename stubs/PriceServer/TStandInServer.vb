' Stand-in: the central price/order server that the client's Thrift calls reach (the real one
' can't be had). A plain HTTP listener on this machine: each POST is one Thrift binary message,
' answered by the TServiceHandler method of the same name; a name it lacks gets the Thrift
' "unknown method" exception.
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Threading
Imports Thrift
Imports Thrift.Protocol
Imports Thrift.Transport

Namespace Global.PriceServer

    Public Class TStandInServer
        Implements IDisposable

        Private ReadOnly mHttpListener As New HttpListener
        Private mThread As Thread

        Public ReadOnly Property Handler As TServiceHandler

        Public Sub New(ByVal pPrefix As String, ByVal pDataFolder As String, ByVal pPartSize As Int32)
            mHttpListener.Prefixes.Add(pPrefix)
            Handler = New TServiceHandler(pPrefix, pDataFolder, pPartSize)
        End Sub

        Public Sub Start()
            mHttpListener.Start()
            mThread = New Thread(AddressOf Listen) With {.IsBackground = True}
            mThread.Start()
        End Sub

        Private Sub Listen()
            Do While mHttpListener.IsListening
                Dim lContext As HttpListenerContext
                Try
                    lContext = mHttpListener.GetContext()
                Catch ex As Exception When Not mHttpListener.IsListening
                    Exit Do
                End Try
                Try
                    Using lRequest As New MemoryStream
                        lContext.Request.InputStream.CopyTo(lRequest)
                        Dim lAnswer() As Byte = Serve(lRequest.ToArray)
                        lContext.Response.ContentType = "application/x-thrift"
                        lContext.Response.ContentLength64 = lAnswer.Length
                        lContext.Response.OutputStream.Write(lAnswer, 0, lAnswer.Length)
                    End Using
                Catch ex As Exception
                    ' A request that is no Thrift message gets an HTTP error, and the server goes on.
                    lContext.Response.StatusCode = 500
                Finally
                    lContext.Response.Close()
                End Try
            Loop
        End Sub

        ''' <summary>
        ''' One call: reads the message, runs the handler method, returns the reply message.
        ''' </summary>
        Public Function Serve(ByVal pRequest() As Byte) As Byte()
            Dim lTransport As New TMemoryTransport(pRequest)
            Dim lTProtocol As New TBinaryProtocol(lTransport)
            Dim lTMessage As TMessage = lTProtocol.ReadMessageBegin()
            Dim lMethod As MethodInfo = GetType(TServiceHandler).GetMethod(lTMessage.Name)

            If lMethod Is Nothing Then
                TProtocolUtil.Skip(lTProtocol, TType.Struct)
                WriteException(lTProtocol, lTMessage, New TApplicationException(TApplicationException.UNKNOWN_METHOD, "Invalid method name: '" & lTMessage.Name & "'"))
            Else
                Dim lArgs() As Object = ReadArguments(lTProtocol, lMethod)
                lTProtocol.ReadMessageEnd()
                Dim lResult As Object
                Try
                    SyncLock Handler
                        lResult = lMethod.Invoke(Handler, lArgs)
                    End SyncLock
                Catch ex As TargetInvocationException
                    WriteException(lTProtocol, lTMessage, New TApplicationException(TApplicationException.INTERNAL_ERROR, ex.InnerException.Message))
                    Return lTransport.Written
                End Try
                lTProtocol.WriteMessageBegin(New TMessage(lTMessage.Name, TMessageType.Reply, lTMessage.SeqID))
                BTRF03ServiceSL.TStructCodec.WriteResult(lTProtocol, lTMessage.Name, lResult, lMethod.ReturnType)
                lTProtocol.WriteMessageEnd()
            End If
            Return lTransport.Written
        End Function

        Private Shared Function ReadArguments(ByVal pTProtocol As TProtocol, ByVal pMethod As MethodInfo) As Object()
            Dim lTypes As New List(Of Type)
            For Each lParameter As ParameterInfo In pMethod.GetParameters
                lTypes.Add(lParameter.ParameterType)
            Next
            Dim lArgs() As Object = BTRF03ServiceSL.TStructCodec.ReadArgs(pTProtocol, lTypes.ToArray)
            For lIndex As Int32 = 0 To lArgs.Length - 1
                If lArgs(lIndex) Is Nothing AndAlso lTypes(lIndex).IsValueType Then lArgs(lIndex) = Activator.CreateInstance(lTypes(lIndex))
            Next
            Return lArgs
        End Function

        Private Shared Sub WriteException(ByVal pTProtocol As TProtocol, ByVal pTMessage As TMessage, ByVal pTApplicationException As TApplicationException)
            pTProtocol.WriteMessageBegin(New TMessage(pTMessage.Name, TMessageType.Exception, pTMessage.SeqID))
            pTApplicationException.Write(pTProtocol)
            pTProtocol.WriteMessageEnd()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            mHttpListener.Close()
        End Sub

    End Class

    ''' <summary>
    ''' A request body read from memory, the answer written to memory.
    ''' </summary>
    Public Class TMemoryTransport
        Inherits TTransport

        Private ReadOnly mInput As MemoryStream
        Private ReadOnly mOutput As New MemoryStream

        Public Sub New(ByVal pInput() As Byte)
            mInput = New MemoryStream(pInput)
        End Sub

        Public ReadOnly Property Written As Byte()
            Get
                Return mOutput.ToArray
            End Get
        End Property

        Public Overrides ReadOnly Property IsOpen As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides Sub Open()
        End Sub

        Public Overrides Sub Close()
        End Sub

        Public Overrides Function Read(ByVal pBuffer() As Byte, ByVal pOffset As Int32, ByVal pLength As Int32) As Int32
            Return mInput.Read(pBuffer, pOffset, pLength)
        End Function

        Public Overrides Sub Write(ByVal pBuffer() As Byte, ByVal pOffset As Int32, ByVal pLength As Int32)
            mOutput.Write(pBuffer, pOffset, pLength)
        End Sub

    End Class

End Namespace
