Imports System.Collections
Imports System.Globalization
Imports System.Reflection
Imports Thrift
Imports Thrift.Protocol

Namespace Global.BTRF03ServiceSL

    ''' <summary>
    ''' Writes and reads the service's records in Thrift binary form, in place of the generated
    ''' Read/Write of each struct (the IDL is not in the code base). A record's public fields, then
    ''' its public read/write properties, are its Thrift fields 1, 2, 3... in declaration order;
    ''' a field that is Nothing is left out, as an unset optional field. Date goes as I64
    ''' (Date.ToBinary), Decimal and Guid as text, Byte() as binary, arrays and lists as
    ''' list, dictionaries as map, enums as I32. A type that is a TBase writes and reads itself.
    ''' </summary>
    Public NotInheritable Class TStructCodec

        ''' <summary>
        ''' Only shared members exist; the private constructor keeps the class from being
        ''' instantiated.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Maps a declared .NET type to its wire type, and the order of the tests matters: Byte()
        ''' is also an IList, so it is caught as String (binary) before the list test, and a type
        ''' that is both dictionary and list becomes a map. Enums share I32 with Int32, and Date
        ''' shares I64 with Int64. Anything unmatched, such as a record class, falls to Struct, so
        ''' List(Of TEIFStockInfoStruct) gives List and its element type gives Struct.
        ''' </summary>
        Public Shared Function GetTType(ByVal pType As Type) As TType
            If pType Is GetType(Boolean) Then Return TType.Bool
            If pType Is GetType(Byte) OrElse pType Is GetType(SByte) Then Return TType.Byte
            If pType Is GetType(Int16) Then Return TType.I16
            If pType Is GetType(Int32) OrElse pType.IsEnum Then Return TType.I32
            If pType Is GetType(Int64) OrElse pType Is GetType(Date) Then Return TType.I64
            If pType Is GetType(Double) OrElse pType Is GetType(Single) Then Return TType.Double
            If pType Is GetType(String) OrElse pType Is GetType(Byte()) OrElse pType Is GetType(Decimal) OrElse
               pType Is GetType(Guid) Then Return TType.String
            If GetType(IDictionary).IsAssignableFrom(pType) Then Return TType.Map
            If GetType(IList).IsAssignableFrom(pType) Then Return TType.List
            Return TType.Struct
        End Function

        ''' <summary>
        ''' The members that make a record's Thrift fields, field id = position + 1.
        ''' </summary>
        Public Shared Function GetMembers(ByVal pType As Type) As List(Of MemberInfo)
            ' Fields come before properties; ReadOnly fields, indexers and properties without a
            ' public setter are left out because the reader could not set them. Writer and reader
            ' each call this on the type, so ids agree only while both see the same member list:
            ' for TEIFStockIdentifierStruct, Identifier is 1, TEIFStockCallState 2 and
            ' TEIFStockInfoStructColl 3.
            Dim lMembers As New List(Of MemberInfo)
            For Each lField As FieldInfo In pType.GetFields(BindingFlags.Public Or BindingFlags.Instance)
                If Not lField.IsInitOnly Then lMembers.Add(lField)
            Next
            For Each lProperty As PropertyInfo In pType.GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                If lProperty.CanRead AndAlso lProperty.CanWrite AndAlso lProperty.GetIndexParameters.Length = 0 AndAlso
                   lProperty.GetSetMethod IsNot Nothing Then lMembers.Add(lProperty)
            Next
            Return lMembers
        End Function

        ''' <summary>
        ''' GetMembers yields only FieldInfo and PropertyInfo, so anything that is not a field is
        ''' treated as a property.
        ''' </summary>
        Private Shared Function GetMemberType(ByVal pMember As MemberInfo) As Type
            If TypeOf pMember Is FieldInfo Then Return DirectCast(pMember, FieldInfo).FieldType
            Return DirectCast(pMember, PropertyInfo).PropertyType
        End Function

        ''' <summary>
        ''' Gives the type each list item is written and read with: an array's element type, else
        ''' the T of the first IList(Of T) the type implements, else its first generic argument,
        ''' else Object.
        ''' </summary>
        Private Shared Function GetElementType(ByVal pType As Type) As Type
            If pType.IsArray Then Return pType.GetElementType
            For Each lInterface As Type In pType.GetInterfaces
                If lInterface.IsGenericType AndAlso lInterface.GetGenericTypeDefinition Is GetType(IList(Of )) Then
                    Return lInterface.GetGenericArguments(0)
                End If
            Next
            If pType.IsGenericType Then Return pType.GetGenericArguments(0)
            Return GetType(Object)
        End Function

        Public Shared Sub WriteStruct(ByVal pTProtocol As TProtocol, ByVal pValue As Object)
            If TypeOf pValue Is TBase Then
                DirectCast(pValue, TBase).Write(pTProtocol)
                Return
            End If
            Dim lId As Int16 = 0
            ' The protocol's recursion depth rises for each nested record and is lowered in
            ' Finally, so an exception halfway through still leaves the depth balanced.
            pTProtocol.IncrementRecursionDepth()
            Try
                pTProtocol.WriteStructBegin(New TStruct(pValue.GetType.Name))
                For Each lMember As MemberInfo In GetMembers(pValue.GetType)
                    ' The id advances for every member, written or not, so a Nothing member leaves
                    ' a gap instead of shifting later ids: with Identifier Nothing,
                    ' TEIFStockCallState still goes as field 2.
                    lId += 1S
                    Dim lValue As Object = If(TypeOf lMember Is FieldInfo, DirectCast(lMember, FieldInfo).GetValue(pValue),
                                              DirectCast(lMember, PropertyInfo).GetValue(pValue, Nothing))
                    If lValue IsNot Nothing Then
                        Dim lType As Type = GetMemberType(lMember)
                        ' The wire type comes from the member's declared type, not the value's
                        ' runtime type, so it matches what ReadStruct checks on the other side.
                        pTProtocol.WriteFieldBegin(New TField(lMember.Name, GetTType(lType), lId))
                        WriteValue(pTProtocol, lValue, lType)
                        pTProtocol.WriteFieldEnd()
                    End If
                Next
                ' The stop marker ends the field loop in ReadStruct; without it the reader would
                ' take the following bytes as more fields.
                pTProtocol.WriteFieldStop()
                pTProtocol.WriteStructEnd()
            Finally
                pTProtocol.DecrementRecursionDepth()
            End Try
        End Sub

        Public Shared Function ReadStruct(ByVal pTProtocol As TProtocol, ByVal pType As Type) As Object
            ' The type needs a parameterless constructor, and members that never arrive keep the
            ' values it gives them, such as Nothing for strings and 0 for numbers.
            Dim lValue As Object = Activator.CreateInstance(pType)
            If TypeOf lValue Is TBase Then
                DirectCast(lValue, TBase).Read(pTProtocol)
                Return lValue
            End If
            Dim lStructValue As ValueType = TryCast(lValue, ValueType)
            Dim lMembers As List(Of MemberInfo) = GetMembers(pType)
            pTProtocol.IncrementRecursionDepth()
            Try
                pTProtocol.ReadStructBegin()
                Do
                    Dim lField As TField = pTProtocol.ReadFieldBegin()
                    If lField.Type = TType.Stop Then Exit Do
                    ' A field is stored only when its id names a member and its wire type equals
                    ' that member's. Any other field is skipped whole, so a peer with more or
                    ' changed fields does not break the read: for example id 4 on the three-member
                    ' TEIFStockIdentifierStruct, or a String where an I32 is declared.
                    Dim lMember As MemberInfo = If(lField.ID >= 1 AndAlso lField.ID <= lMembers.Count, lMembers(lField.ID - 1), Nothing)
                    If lMember IsNot Nothing AndAlso GetTType(GetMemberType(lMember)) = lField.Type Then
                        Dim lItem As Object = ReadValue(pTProtocol, GetMemberType(lMember))
                        Dim lFieldInfo As FieldInfo = TryCast(lMember, FieldInfo)
                        ' A structure is set through lStructValue: passing it as Object would hand
                        ' SetValue a copy of the box.
                        If lStructValue IsNot Nothing AndAlso lFieldInfo IsNot Nothing Then
                            lFieldInfo.SetValue(lStructValue, lItem)
                        ElseIf lStructValue IsNot Nothing Then
                            DirectCast(lMember, PropertyInfo).SetValue(lStructValue, lItem, Nothing)
                        ElseIf lFieldInfo IsNot Nothing Then
                            lFieldInfo.SetValue(lValue, lItem)
                        Else
                            DirectCast(lMember, PropertyInfo).SetValue(lValue, lItem, Nothing)
                        End If
                    Else
                        TProtocolUtil.Skip(pTProtocol, lField.Type)
                    End If
                    pTProtocol.ReadFieldEnd()
                Loop
                pTProtocol.ReadStructEnd()
            Finally
                pTProtocol.DecrementRecursionDepth()
            End Try
            Return If(lStructValue, lValue)
        End Function

        Public Shared Sub WriteValue(ByVal pTProtocol As TProtocol, ByVal pValue As Object, ByVal pType As Type)
            Select Case GetTType(pType)
                Case TType.Bool
                    pTProtocol.WriteBool(CBool(pValue))
                Case TType.Byte
                    ' Byte values above 127 are shifted into the signed range the protocol takes,
                    ' so 200 goes as -56 and ReadValue masks it back to 200; an SByte such as -5
                    ' goes unchanged.
                    pTProtocol.WriteByte(CSByte(If(CInt(pValue) > 127, CInt(pValue) - 256, CInt(pValue))))
                Case TType.I16
                    pTProtocol.WriteI16(CShort(pValue))
                Case TType.I32
                    ' Convert.ToInt32 accepts a boxed enum as well as an Int32, so
                    ' TenuIFStockCallStateError goes as 9.
                    pTProtocol.WriteI32(Convert.ToInt32(pValue))
                Case TType.I64
                    ' Date.ToBinary keeps the DateTimeKind along with the ticks, and ReadValue
                    ' restores both through Date.FromBinary.
                    pTProtocol.WriteI64(If(TypeOf pValue Is Date, CDate(pValue).ToBinary, CLng(pValue)))
                Case TType.Double
                    pTProtocol.WriteDouble(CDbl(pValue))
                Case TType.String
                    ' Only a list item or map value can be Nothing here, since members, arguments
                    ' and results that are Nothing are left out. It goes as an empty string, so a
                    ' Nothing String item reads back as String.Empty.
                    If pValue Is Nothing Then
                        pTProtocol.WriteString(String.Empty)
                    ElseIf TypeOf pValue Is Byte() Then
                        pTProtocol.WriteBinary(DirectCast(pValue, Byte()))
                    ElseIf TypeOf pValue Is Decimal Then
                        ' Invariant culture keeps the decimal point as "." on any machine,
                        ' matching the parse in ReadValue: 1.5 goes as "1.5", never "1,5".
                        pTProtocol.WriteString(CDec(pValue).ToString(CultureInfo.InvariantCulture))
                    Else
                        pTProtocol.WriteString(pValue.ToString)
                    End If
                Case TType.List
                    Dim lElementType As Type = GetElementType(pType)
                    ' A Nothing list is written as an empty list with count 0.
                    Dim lList As IList = If(DirectCast(pValue, IList), New ArrayList)
                    ' The header's element type comes from the declared element type, which is
                    ' also what ReadValue uses to read each item back.
                    pTProtocol.WriteListBegin(New TList(GetTType(lElementType), lList.Count))
                    For Each lItem As Object In lList
                        WriteValue(pTProtocol, lItem, lElementType)
                    Next
                    pTProtocol.WriteListEnd()
                Case TType.Map
                    ' The declared map type must be generic with key and value arguments, as in
                    ' Dictionary(Of String, Double), since both wire types come from those
                    ' arguments.
                    Dim lArguments() As Type = pType.GetGenericArguments
                    Dim lMap As IDictionary = If(DirectCast(pValue, IDictionary), New Hashtable)
                    pTProtocol.WriteMapBegin(New TMap(GetTType(lArguments(0)), GetTType(lArguments(1)), lMap.Count))
                    For Each lEntry As DictionaryEntry In lMap
                        WriteValue(pTProtocol, lEntry.Key, lArguments(0))
                        WriteValue(pTProtocol, lEntry.Value, lArguments(1))
                    Next
                    pTProtocol.WriteMapEnd()
                Case Else
                    ' A Nothing record is replaced by a freshly constructed one, so the struct
                    ' written here always has its members.
                    WriteStruct(pTProtocol, If(pValue, Activator.CreateInstance(pType)))
            End Select
        End Sub

        Public Shared Function ReadValue(ByVal pTProtocol As TProtocol, ByVal pType As Type) As Object
            Select Case GetTType(pType)
                Case TType.Bool
                    Return pTProtocol.ReadBool()
                Case TType.Byte
                    Dim lByte As SByte = pTProtocol.ReadByte()
                    If pType Is GetType(SByte) Then Return lByte
                    ' Masking with &HFF turns the signed wire byte back into the range 0 to 255,
                    ' so -56 becomes 200.
                    Return CByte(CInt(lByte) And &HFF)
                Case TType.I16
                    Return pTProtocol.ReadI16()
                Case TType.I32
                    Dim lInt32 As Int32 = pTProtocol.ReadI32()
                    ' Enum.ToObject does not check the value, so a number the enum does not name,
                    ' such as 5, still comes back typed as that enum.
                    If pType.IsEnum Then Return [Enum].ToObject(pType, lInt32)
                    Return lInt32
                Case TType.I64
                    Dim lInt64 As Int64 = pTProtocol.ReadI64()
                    If pType Is GetType(Date) Then Return Date.FromBinary(lInt64)
                    Return lInt64
                Case TType.Double
                    Dim lDouble As Double = pTProtocol.ReadDouble()
                    ' A Single travels as a Double and is narrowed back here.
                    If pType Is GetType(Single) Then Return CSng(lDouble)
                    Return lDouble
                Case TType.String
                    ' Byte() is read as binary before any string read, matching WriteBinary on the
                    ' writing side.
                    If pType Is GetType(Byte()) Then Return pTProtocol.ReadBinary()
                    Dim lText As String = pTProtocol.ReadString()
                    ' Parse throws on text that is not a number or a GUID, and the exception is
                    ' not caught here.
                    If pType Is GetType(Decimal) Then Return Decimal.Parse(lText, CultureInfo.InvariantCulture)
                    If pType Is GetType(Guid) Then Return Guid.Parse(lText)
                    Return lText
                Case TType.List
                    Dim lElementType As Type = GetElementType(pType)
                    Dim lHeader As TList = pTProtocol.ReadListBegin()
                    Dim lList As IList
                    ' Arrays are sized from the header and filled by index. An interface type such
                    ' as IList(Of T) gets a List(Of T), and any other list type is created through
                    ' its own parameterless constructor and filled with Add.
                    If pType.IsArray Then
                        lList = Array.CreateInstance(lElementType, lHeader.Count)
                    ElseIf pType.IsInterface Then
                        lList = DirectCast(Activator.CreateInstance(GetType(List(Of )).MakeGenericType(lElementType)), IList)
                    Else
                        lList = DirectCast(Activator.CreateInstance(pType), IList)
                    End If
                    ' A count of 0 skips the loop, so an empty list reads back as an empty
                    ' collection, not as Nothing.
                    For lIndex As Int32 = 0 To lHeader.Count - 1
                        Dim lItem As Object = ReadValue(pTProtocol, lElementType)
                        If pType.IsArray Then lList(lIndex) = lItem Else lList.Add(lItem)
                    Next
                    pTProtocol.ReadListEnd()
                    Return lList
                Case TType.Map
                    Dim lArguments() As Type = pType.GetGenericArguments
                    Dim lHeader As TMap = pTProtocol.ReadMapBegin()
                    ' An interface type such as IDictionary(Of K, V) gets a Dictionary(Of K, V); a
                    ' concrete type is created as declared.
                    Dim lMap As IDictionary = DirectCast(Activator.CreateInstance(If(pType.IsInterface, GetType(Dictionary(Of ,)).MakeGenericType(lArguments), pType)), IDictionary)
                    For lIndex As Int32 = 1 To lHeader.Count
                        Dim lKey As Object = ReadValue(pTProtocol, lArguments(0))
                        ' Because each value is assigned through the indexer, a repeated key keeps
                        ' its last value instead of throwing.
                        lMap(lKey) = ReadValue(pTProtocol, lArguments(1))
                    Next
                    pTProtocol.ReadMapEnd()
                    Return lMap
                Case Else
                    Return ReadStruct(pTProtocol, pType)
            End Select
        End Function

        ''' <summary>
        ''' A call's arguments as one struct "name_args": argument n is field n.
        ''' </summary>
        Public Shared Sub WriteArgs(ByVal pTProtocol As TProtocol, ByVal pName As String, ByVal pArgs() As Object)
            ' Unlike WriteStruct, each argument's wire type comes from its runtime type, so the
            ' types ReadArgs expects must match what the caller actually passes.
            pTProtocol.WriteStructBegin(New TStruct(pName & "_args"))
            For lIndex As Int32 = 0 To pArgs.Length - 1
                ' Argument ids follow position, so a Nothing argument leaves a gap. For example,
                ' args {"X", Nothing, 5L} send fields 1 (String) and 3 (I64), and ReadArgs with
                ' types String, String, Int64 returns {"X", Nothing, 5L}.
                If pArgs(lIndex) IsNot Nothing Then
                    Dim lType As Type = pArgs(lIndex).GetType
                    pTProtocol.WriteFieldBegin(New TField("arg" & (lIndex + 1), GetTType(lType), CShort(lIndex + 1)))
                    WriteValue(pTProtocol, pArgs(lIndex), lType)
                    pTProtocol.WriteFieldEnd()
                End If
            Next
            pTProtocol.WriteFieldStop()
            pTProtocol.WriteStructEnd()
        End Sub

        Public Shared Function ReadArgs(ByVal pTProtocol As TProtocol, ByVal pTypes() As Type) As Object()
            ' There is one slot per expected type, and a slot whose field is missing, out of range
            ' or of another wire type stays Nothing.
            Dim lArgs(pTypes.Length - 1) As Object
            pTProtocol.ReadStructBegin()
            Do
                Dim lField As TField = pTProtocol.ReadFieldBegin()
                If lField.Type = TType.Stop Then Exit Do
                If lField.ID >= 1 AndAlso lField.ID <= pTypes.Length AndAlso GetTType(pTypes(lField.ID - 1)) = lField.Type Then
                    lArgs(lField.ID - 1) = ReadValue(pTProtocol, pTypes(lField.ID - 1))
                Else
                    TProtocolUtil.Skip(pTProtocol, lField.Type)
                End If
                pTProtocol.ReadFieldEnd()
            Loop
            pTProtocol.ReadStructEnd()
            Return lArgs
        End Function

        ''' <summary>
        ''' A call's answer as struct "name_result": field 0 "success" holds the returned value.
        ''' </summary>
        Public Shared Sub WriteResult(ByVal pTProtocol As TProtocol, ByVal pName As String, ByVal pValue As Object, ByVal pType As Type)
            pTProtocol.WriteStructBegin(New TStruct(pName & "_result"))
            ' A Nothing result writes no success field, so ReadResult then returns Nothing; a
            ' value-type result is boxed and therefore always written.
            If pValue IsNot Nothing Then
                pTProtocol.WriteFieldBegin(New TField("success", GetTType(pType), 0S))
                WriteValue(pTProtocol, pValue, pType)
                pTProtocol.WriteFieldEnd()
            End If
            pTProtocol.WriteFieldStop()
            pTProtocol.WriteStructEnd()
        End Sub

        Public Shared Function ReadResult(ByVal pTProtocol As TProtocol, ByVal pType As Type) As Object
            Dim lResult As Object = Nothing
            pTProtocol.ReadStructBegin()
            Do
                Dim lField As TField = pTProtocol.ReadFieldBegin()
                If lField.Type = TType.Stop Then Exit Do
                ' Only field 0 with the expected wire type is taken, and any other field the peer
                ' sends is skipped, leaving the result Nothing if no success field came.
                If lField.ID = 0 AndAlso GetTType(pType) = lField.Type Then
                    lResult = ReadValue(pTProtocol, pType)
                Else
                    TProtocolUtil.Skip(pTProtocol, lField.Type)
                End If
                pTProtocol.ReadFieldEnd()
            Loop
            pTProtocol.ReadStructEnd()
            Return lResult
        End Function

    End Class

End Namespace
