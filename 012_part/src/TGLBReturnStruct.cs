// The Thrift form of the middleware return (WellaVan.STRUCT.TGLBReturnStruct: same fields, same
// order) that TFileCopyStruct and TWiuseVersionStruct carry. It stands in namespace LyGLB00T so it
// does not hide WellaVan's structure from the VB parts; GlobalUsings.cs names it for the two files.
// VB callers assign WellaVan's structure to .TGLBReturn and read it back through the conversions.
using System;
using Thrift.Protocol;

namespace LyGLB00T
{
  /// <summary>
  /// Field IDs follow the property order: ReturnCode is ID 1 as an i16, and the five strings take
  /// IDs 2 to 6 in the order listed. Read and Write both depend on this numbering, so reordering or
  /// renumbering changes the wire form the peer expects.
  /// </summary>
  [Serializable]
  public class TGLBReturnStruct : TBase
  {
    public short ReturnCode { get; set; }
    public string Message { get; set; }
    public string ExMessage { get; set; }
    public string Position { get; set; }
    public string PositionFunction { get; set; }
    public string NewSourceId { get; set; }

    public void Read(TProtocol iprot)
    {
      // The depth is raised before any read and lowered in the finally block, so a read that
      // throws part-way does not leave the protocol's depth counter raised.
      iprot.IncrementRecursionDepth();
      try
      {
        iprot.ReadStructBegin();
        while (true)
        {
          TField field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) break;
          // A field with an unexpected ID or type is skipped rather than rejected. For example, a
          // field 7, or a field 2 sent as I32, goes to Skip. A property whose field never arrives
          // keeps its default of 0 or null.
          if (field.ID == 1 && field.Type == TType.I16) ReturnCode = iprot.ReadI16();
          else if (field.ID >= 2 && field.ID <= 6 && field.Type == TType.String)
          {
            string value = iprot.ReadString();
            switch (field.ID)
            {
              case 2: Message = value; break;
              case 3: ExMessage = value; break;
              case 4: Position = value; break;
              case 5: PositionFunction = value; break;
              // Only ID 6 reaches this case, because the enclosing test limits IDs to 2 to 6 and
              // cases 2 to 5 are handled above.
              default: NewSourceId = value; break;
            }
          }
          else TProtocolUtil.Skip(iprot, field.Type);
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        oprot.WriteStructBegin(new TStruct("TGLBReturnStruct"));
        oprot.WriteFieldBegin(new TField("ReturnCode", TType.I16, 1));
        oprot.WriteI16(ReturnCode);
        oprot.WriteFieldEnd();
        // The two arrays are parallel, and index i is written as field ID i + 2. Message at index
        // 0 becomes ID 2, and NewSourceId at index 4 becomes ID 6. The arrays must keep the same
        // order as each other and as the cases in Read.
        string[] texts = { Message, ExMessage, Position, PositionFunction, NewSourceId };
        string[] names = { "Message", "ExMessage", "Position", "PositionFunction", "NewSourceId" };
        for (short i = 0; i < texts.Length; i++)
        {
          // A null string is left out of the stream entirely, so reading it back leaves that
          // property null. ReturnCode has no such check and is written every time.
          if (texts[i] == null) continue;
          oprot.WriteFieldBegin(new TField(names[i], TType.String, (short)(i + 2)));
          oprot.WriteString(texts[i]);
          oprot.WriteFieldEnd();
        }
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    public override string ToString()
    {
      // Only ReturnCode and Message appear in the text; the other four strings are left out.
      return "TGLBReturnStruct(ReturnCode: " + ReturnCode + ", Message: " + Message + ")";
    }

    public static implicit operator TGLBReturnStruct(WellaVan.STRUCT.TGLBReturnStruct v)
    {
      return new TGLBReturnStruct { ReturnCode = v.ReturnCode, Message = v.Message, ExMessage = v.ExMessage,
        Position = v.Position, PositionFunction = v.PositionFunction, NewSourceId = v.NewSourceId };
    }

    public static implicit operator WellaVan.STRUCT.TGLBReturnStruct(TGLBReturnStruct v)
    {
      var r = new WellaVan.STRUCT.TGLBReturnStruct();
      // A null Thrift value becomes a new WellaVan structure with whatever its parameterless
      // constructor sets, not null, so VB code reading it back always gets an object.
      if (v == null) return r;
      r.ReturnCode = v.ReturnCode; r.Message = v.Message; r.ExMessage = v.ExMessage;
      r.Position = v.Position; r.PositionFunction = v.PositionFunction; r.NewSourceId = v.NewSourceId;
      return r;
    }
  }
}
