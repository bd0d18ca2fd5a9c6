/*
 * Holds one chunk of a file copy as a Thrift struct: an optional path and chunk bytes, four
 * required 64-bit counters, and a nested TGLBReturnStruct. Read walks the incoming fields by
 * numeric ID and assigns each one whose wire type matches. It skips fields with unknown IDs or
 * unexpected types, then throws INVALID_DATA if any of the five required fields never arrived.
 * Write emits fields in ID order, including the optional pair only when their Isset flag is true
 * and the value is non-null. ToString uses the same test to decide which optional fields to show.
 */
using System;
using System.Text;
using Thrift.Protocol;

[Serializable]
public class TFileCopyStruct : TBase
{
  private string _FilePath;
  private byte[] _PartData;

  /// <summary>
  /// Only the two optional fields have flags. The setters raise them on any assignment, even null,
  /// which is why Write and ToString also test for null.
  /// </summary>
  public Isset __isset;

  [Serializable]
  public struct Isset {
    public bool FilePath;
    public bool PartData;
  }

  public string FilePath {
    get {
      return _FilePath;
    }
    set {
      __isset.FilePath = true;
      this._FilePath = value;
    }
  }

  /// <summary>
  /// Required fields have no Isset flag. Read tracks their presence in local variables instead.
  /// </summary>
  public long PartIdx { get; set; }

  public long TotalParts { get; set; }

  public long TotalSize { get; set; }

  public long PartSize { get; set; }

  public byte[] PartData {
    get {
      return _PartData;
    }
    set {
      __isset.PartData = true;
      this._PartData = value;
    }
  }

  public TGLBReturnStruct TGLBReturn { get; set; }

  public TFileCopyStruct() {
  }
  /// <summary>
  /// Takes only the required fields. FilePath and PartData stay unflagged, so Write leaves them out
  /// until they are assigned.
  /// </summary>
  public TFileCopyStruct(long PartIdx, long TotalParts, long TotalSize, long PartSize, TGLBReturnStruct TGLBReturn) : this() {
    this.PartIdx = PartIdx;
    this.TotalParts = TotalParts;
    this.TotalSize = TotalSize;
    this.PartSize = PartSize;
    this.TGLBReturn = TGLBReturn;
  }

  public void Read (TProtocol iprot)
  {
    // The decrement sits in the finally block, so the depth count is restored even when a field
    // read or the required-field check throws. The nested TGLBReturn.Read adds its own level.
    iprot.IncrementRecursionDepth();
    try
    {
      // A field that arrives with the wrong type is skipped and leaves its flag false. For
      // example, ID 2 sent as I32 ends in INVALID_DATA.
      bool isset_PartIdx = false;
      bool isset_TotalParts = false;
      bool isset_TotalSize = false;
      bool isset_PartSize = false;
      bool isset_TGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.String) {
              // Assigning through the property also sets __isset.FilePath.
              FilePath = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.I64) {
              PartIdx = iprot.ReadI64();
              isset_PartIdx = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.I64) {
              TotalParts = iprot.ReadI64();
              isset_TotalParts = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.I64) {
              TotalSize = iprot.ReadI64();
              isset_TotalSize = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.I64) {
              PartSize = iprot.ReadI64();
              isset_PartSize = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            // Binary data travels under the Thrift String type, so the type check is String while
            // the read is ReadBinary.
            if (field.Type == TType.String) {
              PartData = iprot.ReadBinary();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.Struct) {
              // A new instance is created for each occurrence, so a repeated ID 7 replaces the
              // earlier value.
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // Skipping unknown IDs lets this reader accept messages that carry extra fields.
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // These checks run after the whole struct has been consumed. When one throws, this object
      // may already hold values assigned during the loop.
      if (!isset_PartIdx)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TotalParts)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TotalSize)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_PartSize)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TGLBReturn)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
    }
    finally
    {
      iprot.DecrementRecursionDepth();
    }
  }

  public void Write(TProtocol oprot) {
    oprot.IncrementRecursionDepth();
    try
    {
      TStruct struc = new TStruct("TFileCopyStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      if (FilePath != null && __isset.FilePath) {
        field.Name = "FilePath";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FilePath);
        oprot.WriteFieldEnd();
      }
      // Required fields are always written. If never assigned, they go out as 0.
      field.Name = "PartIdx";
      field.Type = TType.I64;
      field.ID = 2;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(PartIdx);
      oprot.WriteFieldEnd();
      field.Name = "TotalParts";
      field.Type = TType.I64;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(TotalParts);
      oprot.WriteFieldEnd();
      field.Name = "TotalSize";
      field.Type = TType.I64;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(TotalSize);
      oprot.WriteFieldEnd();
      field.Name = "PartSize";
      field.Type = TType.I64;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(PartSize);
      oprot.WriteFieldEnd();
      if (PartData != null && __isset.PartData) {
        field.Name = "PartData";
        field.Type = TType.String;
        field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteBinary(PartData);
        oprot.WriteFieldEnd();
      }
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 7;
      oprot.WriteFieldBegin(field);
      // TGLBReturn must be non-null here. A successful Read guarantees that, but the parameterless
      // constructor does not.
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      // The Stop marker is what ends the field loop in Read.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TFileCopyStruct(");
    bool __first = true;
    if (FilePath != null && __isset.FilePath) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("FilePath: ");
      __sb.Append(FilePath);
    }
    // At this point __first is false only if FilePath was printed. Every later field always
    // follows something, so those use fixed leading separators.
    if(!__first) { __sb.Append(", "); }
    __sb.Append("PartIdx: ");
    __sb.Append(PartIdx);
    __sb.Append(", TotalParts: ");
    __sb.Append(TotalParts);
    __sb.Append(", TotalSize: ");
    __sb.Append(TotalSize);
    __sb.Append(", PartSize: ");
    __sb.Append(PartSize);
    if (PartData != null && __isset.PartData) {
      __sb.Append(", PartData: ");
      // The object overload appends the array's type name, not its bytes.
      __sb.Append((object)PartData);
    }
    __sb.Append(", TGLBReturn: ");
    // Unlike Write, this tolerates a null TGLBReturn and prints "<null>".
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
