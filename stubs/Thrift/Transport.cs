// Stand-in: the legacy synchronous Thrift C# runtime, transports (Thrift.Transport): TTransport,
// THttpClient (each flushed request goes out as one HTTP POST; its answer is read back from the
// response body) and TTransportException, as the code's Thrift clients call them.
using System;
using System.IO;
using System.Net;

namespace Thrift.Transport
{
  public class TTransportException : TException
  {
    public enum ExceptionType { Unknown, NotOpen, EndOfFile }
    public ExceptionType Type { get; private set; }
    public TTransportException(ExceptionType type, string message) : base(message) { Type = type; }
  }

  public abstract class TTransport : IDisposable
  {
    public abstract bool IsOpen { get; }
    public abstract void Open();
    public abstract void Close();
    public abstract int Read(byte[] buf, int off, int len);
    public abstract void Write(byte[] buf, int off, int len);
    public virtual void Flush() { }

    public int ReadAll(byte[] buf, int off, int len)
    {
      int got = 0;
      while (got < len)
      {
        int ret = Read(buf, off + got, len - got);
        if (ret <= 0)
          throw new TTransportException(TTransportException.ExceptionType.EndOfFile,
            "Cannot read, Remote side has closed");
        got += ret;
      }
      return got;
    }

    public void Dispose() { Close(); }
  }

  public class THttpClient : TTransport
  {
    private readonly Uri uri;
    private MemoryStream outputStream = new MemoryStream();
    private Stream inputStream;
    private bool isOpen;

    /// <summary>
    /// Unlike the legacy Thrift THttpClient, this stub offers no connect or read timeouts, custom
    /// headers or certificates, so every request runs with HttpWebRequest's own default settings.
    /// </summary>
    public THttpClient(Uri u) { uri = u; }

    public override bool IsOpen { get { return isOpen; } }

    public override void Open() { isOpen = true; }

    public override void Close()
    {
      if (inputStream != null) { inputStream.Close(); inputStream = null; }
      isOpen = false;
    }

    public override int Read(byte[] buf, int off, int len)
    {
      if (inputStream == null)
        throw new TTransportException(TTransportException.ExceptionType.NotOpen, "No request has been sent");
      return inputStream.Read(buf, off, len);
    }

    public override void Write(byte[] buf, int off, int len) { outputStream.Write(buf, off, len); }

    public override void Flush()
    {
      byte[] data = outputStream.ToArray();
      outputStream = new MemoryStream();
      try
      {
        HttpWebRequest request = (HttpWebRequest)WebRequest.Create(uri);
        request.Method = "POST";
        request.ContentType = "application/x-thrift";
        request.Accept = "application/x-thrift";
        request.ContentLength = data.Length;
        using (Stream body = request.GetRequestStream())
          body.Write(data, 0, data.Length);
        MemoryStream answer = new MemoryStream();
        using (WebResponse response = request.GetResponse())
        using (Stream responseStream = response.GetResponseStream())
          responseStream.CopyTo(answer);
        answer.Position = 0;
        inputStream = answer;
      }
      catch (IOException iox)
      {
        throw new TTransportException(TTransportException.ExceptionType.Unknown, iox.ToString());
      }
      catch (WebException wx)
      {
        throw new TTransportException(TTransportException.ExceptionType.Unknown,
          "Couldn't connect to server: " + wx);
      }
    }
  }
}
