Imports System.Net
Imports System.Text
Imports System.Threading

Namespace Global.LyBAS01W

    ''' <summary>
    ''' Small HTTP host on one prefix (the Informex return address http://localhost:port/). Each
    ''' request is answered with the text of the responder, then DataReady is raised.
    ''' </summary>
    Public Class WebServer

        Public Event DataReady()

        Private ReadOnly mHttpListener As New HttpListener
        Private ReadOnly mResponder As Func(Of HttpListenerRequest, String)

        Public Sub New(pResponder As Func(Of HttpListenerRequest, String), pPrefix As String)
            mResponder = pResponder
            mHttpListener.Prefixes.Add(pPrefix)
            mHttpListener.Start()
        End Sub

        ''' <summary>
        ''' Serves the requests on a background thread while the program runs.
        ''' </summary>
        Public Sub Run()
            Dim lThread As New Thread(AddressOf Listen)
            lThread.IsBackground = True
            lThread.Start()
        End Sub

        Private Sub Listen()
            Dim lContext As HttpListenerContext
            Dim lBuffer As Byte()

            While mHttpListener.IsListening
                Try
                    lContext = mHttpListener.GetContext()
                Catch ex As HttpListenerException
                    Exit While
                Catch ex As ObjectDisposedException
                    Exit While
                End Try

                Try
                    lBuffer = Encoding.UTF8.GetBytes(mResponder(lContext.Request))
                    lContext.Response.ContentLength64 = lBuffer.Length
                    lContext.Response.OutputStream.Write(lBuffer, 0, lBuffer.Length)
                Finally
                    lContext.Response.OutputStream.Close()
                End Try

                RaiseEvent DataReady()
            End While
        End Sub

    End Class

End Namespace
