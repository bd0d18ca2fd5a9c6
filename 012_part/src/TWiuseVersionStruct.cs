/*
 * Holds a Thrift struct with two optional strings and two required nested structs, and reads or
 * writes it on a TProtocol. Each string's setter marks it present in the Isset flags, and Write
 * and ToString include a string only when it is both flagged and non-null. Read fills the fields
 * by field ID, skips unknown or mistyped fields, and throws if field 3 or 4 never arrived. Write
 * emits fields 1 to 4 in order and then a stop marker.
 */
using System;
using System.Collections.Concurrent;
using System.Linq;
using System.Net.Sockets;
using System.Runtime.CompilerServices;
using System.Text;
using Thrift;
using Thrift.Collections;
using System.Xml.Serialization;
using Thrift.Protocol;


 [Serializable]
public class TWiuseVersionStruct : TBase
{
  private string _VersionNr;
  private string _DownloadFileName;

  public TFileCopyStruct TFileCopyStruct { get; set; }

  public TGLBReturnStruct TGLBReturn { get; set; }

  /// <summary>
  /// Only the setters set these flags, including when Read assigns through them. Nothing here
  /// clears them, so assigning null leaves a flag true, and the null check in Write still omits
  /// that field.
  /// </summary>
  public Isset __isset;
  [Serializable]
  public struct Isset {
    public bool VersionNr;
    public bool DownloadFileName;
  }

  public string VersionNr
  {
    get
    {
      return _VersionNr;
    }
    set
    {
      __isset.VersionNr = true;
      this._VersionNr = value;
    }
  }

  public string DownloadFileName
  {
    get
    {
      return _DownloadFileName;
    }
    set
    {
      __isset.DownloadFileName = true;
      this._DownloadFileName = value;
    }
  }

  /// <summary>
  /// Leaves both nested structs null. Write calls them without a null check, so assign both before
  /// calling Write.
  /// </summary>
  public TWiuseVersionStruct() {
  }

  public TWiuseVersionStruct(TFileCopyStruct TFileCopyStruct, TGLBReturnStruct TGLBReturn) : this() {
    this.TFileCopyStruct = TFileCopyStruct;
    this.TGLBReturn = TGLBReturn;
  }

  public void Read (TProtocol iprot)
  {
    // Counts this struct toward the protocol's nesting depth. The finally block restores the count
    // even if reading throws.
    iprot.IncrementRecursionDepth();
    try
    {
      // Track whether the required fields were seen; __isset covers only the two optional strings.
      bool isset_TFileCopyStruct = false;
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
              VersionNr = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              DownloadFileName = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.Struct) {
              // A fresh instance is built for every occurrence, so a repeated field 3 replaces the
              // earlier value.
              TFileCopyStruct = new TFileCopyStruct();
              TFileCopyStruct.Read(iprot);
              isset_TFileCopyStruct = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.Struct) {
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // Unknown field IDs are skipped, so extra fields in the input do not stop parsing.
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // Checked only after the whole struct is consumed. For example, input with fields 1 and 3
      // but not 4 throws INVALID_DATA, while VersionNr and TFileCopyStruct stay assigned on this
      // object.
      if (!isset_TFileCopyStruct)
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
      TStruct struc = new TStruct("TWiuseVersionStruct");
      oprot.WriteStructBegin(struc);
      // One TField is reused, with its name, type and ID overwritten before each header is
      // written.
      TField field = new TField();
      if (VersionNr != null && __isset.VersionNr) {
        field.Name = "VersionNr";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(VersionNr);
        oprot.WriteFieldEnd();
      }
      if (DownloadFileName != null && __isset.DownloadFileName) {
        field.Name = "DownloadFileName";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(DownloadFileName);
        oprot.WriteFieldEnd();
      }
      // The required structs are written unconditionally, unlike the optional strings above.
      field.Name = "TFileCopyStruct";
      field.Type = TType.Struct;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      TFileCopyStruct.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      // The stop marker is what ends Read's loop on the receiving side.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TWiuseVersionStruct(");
    bool __first = true;
    if (VersionNr != null && __isset.VersionNr) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("VersionNr: ");
      __sb.Append(VersionNr);
    }
    if (DownloadFileName != null && __isset.DownloadFileName) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("DownloadFileName: ");
      __sb.Append(DownloadFileName);
    }
    // For example, with only VersionNr "1" set and both structs null, this yields
    // "TWiuseVersionStruct(VersionNr: 1, TFileCopyStruct: <null>, TGLBReturn: <null>)".
    if(!__first) { __sb.Append(", "); }
    __sb.Append("TFileCopyStruct: ");
    __sb.Append(TFileCopyStruct== null ? "<null>" : TFileCopyStruct.ToString());
    __sb.Append(", TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
