// Stand-in: the legacy synchronous Thrift C# runtime (Thrift.Protocol), written for this code base.
// ApacheThrift 0.25.0, the only served package, is async only; this keeps the synchronous API the
// code and 012_part call: TBase, TProtocol, TBinaryProtocol, TProtocolUtil.Skip, TProtocolException.
using System;
using Thrift.Transport;

namespace Thrift
{
  public class TException : Exception
  {
    public TException(string message) : base(message) { }
  }

  public class TApplicationException : TException
  {
    /// <summary>
    /// Only four application-exception codes are defined here, with the same values as the Thrift
    /// codes of the same names; the Thrift runtime defines more, such as bad sequence ID and
    /// protocol error.
    /// </summary>
    public const int UNKNOWN = 0, UNKNOWN_METHOD = 1, MISSING_RESULT = 5, INTERNAL_ERROR = 6;
    public int Type { get; private set; }
    public TApplicationException(int type, string message) : base(message) { Type = type; }

    public static TApplicationException Read(Protocol.TProtocol iprot)
    {
      string message = null;
      int type = UNKNOWN;
      iprot.ReadStructBegin();
      while (true)
      {
        Protocol.TField field = iprot.ReadFieldBegin();
        if (field.Type == Protocol.TType.Stop) break;
        if (field.ID == 1 && field.Type == Protocol.TType.String) message = iprot.ReadString();
        else if (field.ID == 2 && field.Type == Protocol.TType.I32) type = iprot.ReadI32();
        else Protocol.TProtocolUtil.Skip(iprot, field.Type);
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      return new TApplicationException(type, message);
    }

    public void Write(Protocol.TProtocol oprot)
    {
      oprot.WriteStructBegin(new Protocol.TStruct("TApplicationException"));
      if (!string.IsNullOrEmpty(Message))
      {
        oprot.WriteFieldBegin(new Protocol.TField("message", Protocol.TType.String, 1));
        oprot.WriteString(Message);
        oprot.WriteFieldEnd();
      }
      oprot.WriteFieldBegin(new Protocol.TField("type", Protocol.TType.I32, 2));
      oprot.WriteI32(Type);
      oprot.WriteFieldEnd();
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
  }
}

namespace Thrift.Collections
{
  public class THashSet<T> : System.Collections.Generic.HashSet<T> { }
}

namespace Thrift.Protocol
{
  public enum TType : byte
  {
    Stop = 0, Void = 1, Bool = 2, Byte = 3, Double = 4, I16 = 6, I32 = 8, I64 = 10,
    String = 11, Struct = 12, Map = 13, Set = 14, List = 15
  }

  public enum TMessageType { Call = 1, Reply = 2, Exception = 3 }

  public struct TField
  {
    public TField(string name, TType type, short id) { Name = name; Type = type; ID = id; }
    public string Name { get; set; }
    public TType Type { get; set; }
    public short ID { get; set; }
  }

  public struct TStruct
  {
    public TStruct(string name) { Name = name; }
    public string Name { get; set; }
  }

  public struct TMessage
  {
    public TMessage(string name, TMessageType type, int seqid) { Name = name; Type = type; SeqID = seqid; }
    public string Name { get; set; }
    public TMessageType Type { get; set; }
    public int SeqID { get; set; }
  }

  public struct TList
  {
    public TList(TType elementType, int count) { ElementType = elementType; Count = count; }
    public TType ElementType { get; set; }
    public int Count { get; set; }
  }

  public struct TSet
  {
    public TSet(TType elementType, int count) { ElementType = elementType; Count = count; }
    public TType ElementType { get; set; }
    public int Count { get; set; }
  }

  public struct TMap
  {
    public TMap(TType keyType, TType valueType, int count) { KeyType = keyType; ValueType = valueType; Count = count; }
    public TType KeyType { get; set; }
    public TType ValueType { get; set; }
    public int Count { get; set; }
  }

  public interface TBase
  {
    void Read(TProtocol iprot);
    void Write(TProtocol oprot);
  }

  public class TProtocolException : TException
  {
    /// <summary>
    /// Codes 0, 3 and 5 (unknown, size limit and not implemented), which the Thrift runtime also
    /// defines, are absent from this stub; the four values kept here match Thrift's.
    /// </summary>
    public const int INVALID_DATA = 1, NEGATIVE_SIZE = 2, BAD_VERSION = 4, DEPTH_LIMIT = 6;
    public int Type { get; private set; }
    public TProtocolException(int type) : this(type, "Protocol error " + type) { }
    public TProtocolException(int type, string message) : base(message) { Type = type; }
  }

  public abstract class TProtocol : IDisposable
  {
    /// <summary>
    /// The depth limit is fixed at 64 in this stub; the legacy Thrift TProtocol starts from the
    /// same default but lets callers change it through its RecursionLimit property.
    /// </summary>
    private const int DefaultRecursionDepth = 64;
    private int recursionDepth;
    protected TTransport trans;

    protected TProtocol(TTransport trans) { this.trans = trans; }

    public TTransport Transport { get { return trans; } }

    public void IncrementRecursionDepth()
    {
      if (recursionDepth >= DefaultRecursionDepth)
        throw new TProtocolException(TProtocolException.DEPTH_LIMIT, "Depth limit exceeded");
      recursionDepth++;
    }

    public void DecrementRecursionDepth() { recursionDepth--; }

    public void Dispose() { trans.Dispose(); }

    public abstract void WriteMessageBegin(TMessage message);
    public abstract void WriteMessageEnd();
    public abstract void WriteStructBegin(TStruct struc);
    public abstract void WriteStructEnd();
    public abstract void WriteFieldBegin(TField field);
    public abstract void WriteFieldEnd();
    public abstract void WriteFieldStop();
    public abstract void WriteMapBegin(TMap map);
    public abstract void WriteMapEnd();
    /// <summary>
    /// This stub declares no WriteSetBegin or WriteSetEnd, unlike the legacy Thrift TProtocol, so
    /// sets can be read or skipped here but not written.
    /// </summary>
    public abstract void WriteListBegin(TList list);
    public abstract void WriteListEnd();
    public abstract void WriteBool(bool b);
    public abstract void WriteByte(sbyte b);
    public abstract void WriteI16(short i16);
    public abstract void WriteI32(int i32);
    public abstract void WriteI64(long i64);
    public abstract void WriteDouble(double d);
    public abstract void WriteBinary(byte[] b);
    public virtual void WriteString(string s) { WriteBinary(System.Text.Encoding.UTF8.GetBytes(s)); }

    public abstract TMessage ReadMessageBegin();
    public abstract void ReadMessageEnd();
    public abstract TStruct ReadStructBegin();
    public abstract void ReadStructEnd();
    public abstract TField ReadFieldBegin();
    public abstract void ReadFieldEnd();
    public abstract TMap ReadMapBegin();
    public abstract void ReadMapEnd();
    public abstract TList ReadListBegin();
    public abstract void ReadListEnd();
    public abstract TSet ReadSetBegin();
    public abstract void ReadSetEnd();
    public abstract bool ReadBool();
    public abstract sbyte ReadByte();
    public abstract short ReadI16();
    public abstract int ReadI32();
    public abstract long ReadI64();
    public abstract double ReadDouble();
    public abstract byte[] ReadBinary();
    public virtual string ReadString() { return System.Text.Encoding.UTF8.GetString(ReadBinary()); }
  }

  public static class TProtocolUtil
  {
    public static void Skip(TProtocol prot, TType type)
    {
      prot.IncrementRecursionDepth();
      try
      {
        switch (type)
        {
          case TType.Bool: prot.ReadBool(); break;
          case TType.Byte: prot.ReadByte(); break;
          case TType.I16: prot.ReadI16(); break;
          case TType.I32: prot.ReadI32(); break;
          case TType.I64: prot.ReadI64(); break;
          case TType.Double: prot.ReadDouble(); break;
          case TType.String: prot.ReadBinary(); break;
          case TType.Struct:
            prot.ReadStructBegin();
            while (true)
            {
              TField field = prot.ReadFieldBegin();
              if (field.Type == TType.Stop) break;
              Skip(prot, field.Type);
              prot.ReadFieldEnd();
            }
            prot.ReadStructEnd();
            break;
          case TType.Map:
            TMap map = prot.ReadMapBegin();
            for (int i = 0; i < map.Count; i++) { Skip(prot, map.KeyType); Skip(prot, map.ValueType); }
            prot.ReadMapEnd();
            break;
          case TType.Set:
            TSet set = prot.ReadSetBegin();
            for (int i = 0; i < set.Count; i++) Skip(prot, set.ElementType);
            prot.ReadSetEnd();
            break;
          case TType.List:
            TList list = prot.ReadListBegin();
            for (int i = 0; i < list.Count; i++) Skip(prot, list.ElementType);
            prot.ReadListEnd();
            break;
          default:
            throw new TProtocolException(TProtocolException.INVALID_DATA, "Unknown field type " + type);
        }
      }
      finally
      {
        prot.DecrementRecursionDepth();
      }
    }
  }
}
