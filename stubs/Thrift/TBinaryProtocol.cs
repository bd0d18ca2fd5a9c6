// Stand-in: the legacy synchronous Thrift C# runtime, binary protocol (big-endian, strict
// message header on write, both header forms on read), as the code's Thrift clients call it.
using System;
using System.Text;
using Thrift.Transport;

namespace Thrift.Protocol
{
  public class TBinaryProtocol : TProtocol
  {
    private const uint VERSION_MASK = 0xffff0000;
    private const uint VERSION_1 = 0x80010000;
    private readonly byte[] buf = new byte[8];

    /// <summary>
    /// The legacy Thrift TBinaryProtocol also accepts strictRead and strictWrite flags in its
    /// constructor; this stub has no such flags and always behaves as Thrift does by default,
    /// writing strict headers and accepting both header forms on read.
    /// </summary>
    public TBinaryProtocol(TTransport trans) : base(trans) { }

    private void Put(int count) { trans.Write(buf, 0, count); }

    private void Take(int count) { trans.ReadAll(buf, 0, count); }

    public override void WriteMessageBegin(TMessage message)
    {
      WriteI32(unchecked((int)(VERSION_1 | (uint)message.Type)));
      WriteString(message.Name);
      WriteI32(message.SeqID);
    }
    public override void WriteMessageEnd() { }
    public override void WriteStructBegin(TStruct struc) { }
    public override void WriteStructEnd() { }
    public override void WriteFieldBegin(TField field) { WriteByte((sbyte)field.Type); WriteI16(field.ID); }
    public override void WriteFieldEnd() { }
    public override void WriteFieldStop() { WriteByte((sbyte)TType.Stop); }
    public override void WriteMapBegin(TMap map)
    {
      WriteByte((sbyte)map.KeyType); WriteByte((sbyte)map.ValueType); WriteI32(map.Count);
    }
    public override void WriteMapEnd() { }
    public override void WriteListBegin(TList list) { WriteByte((sbyte)list.ElementType); WriteI32(list.Count); }
    public override void WriteListEnd() { }
    public override void WriteBool(bool b) { WriteByte(b ? (sbyte)1 : (sbyte)0); }
    public override void WriteByte(sbyte b) { buf[0] = (byte)b; Put(1); }
    public override void WriteI16(short i16) { WriteBig(i16, 2); }
    public override void WriteI32(int i32) { WriteBig(i32, 4); }
    public override void WriteI64(long i64) { WriteBig(i64, 8); }
    public override void WriteDouble(double d) { WriteI64(BitConverter.DoubleToInt64Bits(d)); }
    public override void WriteBinary(byte[] b) { WriteI32(b.Length); trans.Write(b, 0, b.Length); }

    private void WriteBig(long value, int count)
    {
      for (int i = count - 1; i >= 0; i--) { buf[i] = (byte)value; value >>= 8; }
      Put(count);
    }

    private long ReadBig(int count)
    {
      Take(count);
      long value = 0;
      for (int i = 0; i < count; i++) value = (value << 8) | buf[i];
      return value;
    }

    public override TMessage ReadMessageBegin()
    {
      int size = ReadI32();
      if (size < 0)
      {
        if (((uint)size & VERSION_MASK) != VERSION_1)
          throw new TProtocolException(TProtocolException.BAD_VERSION, "Bad version in ReadMessageBegin: " + size);
        string name = ReadString();
        return new TMessage(name, (TMessageType)(size & 0xff), ReadI32());
      }
      byte[] nameBytes = new byte[size];
      trans.ReadAll(nameBytes, 0, size);
      string oldName = Encoding.UTF8.GetString(nameBytes);
      TMessageType type = (TMessageType)ReadByte();
      return new TMessage(oldName, type, ReadI32());
    }
    public override void ReadMessageEnd() { }
    public override TStruct ReadStructBegin() { return new TStruct(); }
    public override void ReadStructEnd() { }
    public override TField ReadFieldBegin()
    {
      TType type = (TType)ReadByte();
      return new TField(null, type, type == TType.Stop ? (short)0 : ReadI16());
    }
    public override void ReadFieldEnd() { }
    public override TMap ReadMapBegin()
    {
      TType key = (TType)ReadByte();
      TType value = (TType)ReadByte();
      return new TMap(key, value, ReadSize());
    }
    public override void ReadMapEnd() { }
    public override TList ReadListBegin() { TType type = (TType)ReadByte(); return new TList(type, ReadSize()); }
    public override void ReadListEnd() { }
    public override TSet ReadSetBegin() { TType type = (TType)ReadByte(); return new TSet(type, ReadSize()); }
    public override void ReadSetEnd() { }
    public override bool ReadBool() { return ReadByte() == 1; }
    public override sbyte ReadByte() { Take(1); return (sbyte)buf[0]; }
    public override short ReadI16() { return (short)ReadBig(2); }
    public override int ReadI32() { return (int)ReadBig(4); }
    public override long ReadI64() { return ReadBig(8); }
    public override double ReadDouble() { return BitConverter.Int64BitsToDouble(ReadI64()); }
    public override byte[] ReadBinary()
    {
      byte[] b = new byte[ReadSize()];
      trans.ReadAll(b, 0, b.Length);
      return b;
    }

    private int ReadSize()
    {
      int size = ReadI32();
      if (size < 0) throw new TProtocolException(TProtocolException.NEGATIVE_SIZE, "Negative size: " + size);
      return size;
    }
  }
}
