Imports System.Collections.ObjectModel
Imports WellaVan
Imports NorvaTo
Imports LyMNM_TYPES
Imports BriteVex.EXT
Namespace BASE
    ''' <summary>
    ''' Holds a currency record of three string fields and converts it to and from a "|@|"-delimited
    ''' text line and a struct, passed either typed or late-bound as Object. Each property setter
    ''' stores its value and then calls NotifyPropertyChanged with the property's name. Every
    ''' conversion maps all three fields one to one in the same order. The second class keeps a list
    ''' of these records and joins their lines with "|#|", splitting them back the same way.
    ''' </summary>
    <Serializable()> _
    Public Class TARTCURCDBase
        Inherits GLBTypeBase

#Region "Public Attributes"

        Private pvCurrencyCode As String
        Private pvDescription As String
        Private pvDummy10 As String

#End Region

#Region "Constructors"

#End Region

#Region "Public Properties"

#Region "fldCurrencyCode"
        Public Overridable Property fldCurrencyCode() As String
            Get
                Return Me.pvCurrencyCode
            End Get
            Set(Value As String)
                Me.pvCurrencyCode = Value
                NotifyPropertyChanged("fldCurrencyCode")
            End Set
        End Property
#End Region

#Region "fldDescription"
        Public Overridable Property fldDescription() As String
            Get
                Return Me.pvDescription
            End Get
            Set(Value As String)
                Me.pvDescription = Value
                NotifyPropertyChanged("fldDescription")
            End Set
        End Property
#End Region

#Region "fldDummy10"
        Public Overridable Property fldDummy10() As String
            Get
                Return Me.pvDummy10
            End Get
            Set(Value As String)
                Me.pvDummy10 = Value
                NotifyPropertyChanged("fldDummy10")
            End Set
        End Property
#End Region

#End Region

#Region "Public Procedures"

#Region "Clear"
        ''' <summary>
        ''' Sets all three fields to empty strings through their setters, raising three change
        ''' notifications.
        ''' </summary>
        Public Overrides Sub Clear()
            fldCurrencyCode = String.Empty
            fldDescription = String.Empty
            fldDummy10 = String.Empty
        End Sub
#End Region

#Region "ShallowClone"
        ''' <summary>
        ''' Copies every field of this instance into a new object of its runtime type. The CType
        ''' throws InvalidCastException unless the instance is a TARTCURCDExt.
        ''' </summary>
        Public Overridable Function ShallowClone() As TARTCURCDExt
            Return CType(MemberwiseClone(), TARTCURCDExt)
        End Function
#End Region

#Region "DeepClone"
        ''' <summary>
        ''' Builds a new TARTCURCDExt through its setters. Only the three properties are copied, so
        ''' any base-class state starts at its default.
        ''' </summary>
        Public Overridable Function DeepClone() As TARTCURCDExt
            Dim RetVal As New TARTCURCDExt
            RetVal.fldCurrencyCode = Me.fldCurrencyCode
            RetVal.fldDescription = Me.fldDescription
            RetVal.fldDummy10 = Me.fldDummy10
            Return RetVal
        End Function
#End Region

#Region "Serialize"

        ''' <summary>
        ''' Example: code "C1", description "D" and an empty fldDummy10 build "C1|@|D|@||@|", and
        ''' the trim leaves "C1|@|D|@|". Deserialize splits that into "C1", "D" and an empty third
        ''' part, and a Nothing value is written as empty.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim Result As String = String.Empty

            Result &= fldCurrencyCode & "|@|"
            Result &= fldDescription & "|@|"
            Result &= fldDummy10 & "|@|"

            Result = Result.Remove(Result.Length - 3)

            Return Result
        End Function
#End Region

#Region "Deserialize"
        ''' <summary>
        ''' Reads parts 0 to 2 by position and returns this instance. With fewer than three parts it
        ''' throws IndexOutOfRangeException after the earlier fields are set, and values must not
        ''' contain "|@|" or later fields shift.
        ''' </summary>
        Public Overridable Function Deserialize(pString As String) As TARTCURCDExt
            Dim lvMemberPart As String()
            lvMemberPart = Split(pString, "|@|")

            fldCurrencyCode = lvMemberPart(0)
            fldDescription = lvMemberPart(1)
            fldDummy10 = lvMemberPart(2)

            Return me
        End Function
#End Region

#Region "FillStruct"
        ''' <summary>
        ''' Copies all three fields to the struct, and FillType reverses it exactly.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TARTCURCDStruct
            Dim RetVal As New STRUCT.TARTCURCDStruct
            RetVal.fldCurrencyCode = me.fldCurrencyCode
            RetVal.fldDescription = me.fldDescription
            RetVal.fldDummy10 = me.fldDummy10
            Return RetVal
        End Function
#End Region

#Region "FillType"
        Public Sub FillType(pTARTCURCDStruct As STRUCT.TARTCURCDStruct)
            me.fldCurrencyCode = pTARTCURCDStruct.fldCurrencyCode
            me.fldDescription = pTARTCURCDStruct.fldDescription
            me.fldDummy10 = pTARTCURCDStruct.fldDummy10
        End Sub
#End Region

#Region "FillStructThrift"
        ''' <summary>
        ''' Late-bound: member names are resolved on the target at run time, and a missing member
        ''' throws MissingMemberException.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTCURCDStruct As Object)
            pTARTCURCDStruct.fldCurrencyCode = me.fldCurrencyCode
            pTARTCURCDStruct.fldDescription = me.fldDescription
            pTARTCURCDStruct.fldDummy10 = me.fldDummy10
        End Sub
#End Region

#Region "FillTypeThrift"
        ''' <summary>
        ''' Late-bound counterpart of FillType; the source values are converted implicitly to
        ''' strings.
        ''' </summary>
        Public Sub FillTypeThrift(pTARTCURCDStruct As Object)
            me.fldCurrencyCode = pTARTCURCDStruct.fldCurrencyCode
            me.fldDescription = pTARTCURCDStruct.fldDescription
            me.fldDummy10 = pTARTCURCDStruct.fldDummy10
        End Sub
#End Region


#End Region

    End Class

    ''' <summary>
    ''' A plain list of TARTCURCDExt records. Its text form is each record's line joined by "|#|".
    ''' </summary>
    <Serializable()> _
    Public Class TARTCURCDCollBase
        Inherits Collection(Of TARTCURCDExt)

#Region "Constructors"

#End Region

#Region "Methods"

        ''' <summary>
        ''' Copies references, so both lists share the same record objects.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of TARTCURCDExt)
            Dim RetVal As New TARTCURCDCollExt
            For Each lvCurrent As TARTCURCDExt In Me
                RetVal.Add(lvCurrent)
            Next
            Return RetVal
        End Function

        ''' <summary>
        ''' Adds each record's own DeepClone, so no record objects are shared. The Finally disposes
        ''' the enumerator even if a clone throws.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of TARTCURCDExt)
            Dim RetVal As New TARTCURCDCollExt
            Dim lvObject As TARTCURCDExt
            Dim lvEnumerator As IEnumerator(Of TARTCURCDExt) = Nothing
            Try
                lvEnumerator = GetEnumerator()
                Dim lvCurrent As TARTCURCDExt
                While lvEnumerator.MoveNext
                    lvCurrent = lvEnumerator.Current
                    lvObject = New TARTCURCDExt
                    lvObject = lvCurrent.DeepClone()
                    RetVal.Add(lvObject)

                End While
            Finally
                If lvEnumerator IsNot Nothing Then
                    lvEnumerator.Dispose()
                End If
            End Try
            Return RetVal
        End Function

        ''' <summary>
        ''' Items x and y build "x|#|y|#|", and the trim leaves "x|#|y". An empty list gives an
        ''' empty string, which the length check leaves as is.
        ''' </summary>
        Public Function Serialize() As String
            Dim RetVal As String = String.Empty
            Dim StrTemp As String = String.Empty

            Dim lvEnumerator As IEnumerator(Of TARTCURCDExt) = Nothing
            Try
                lvEnumerator = GetEnumerator()
                Dim lvObject As TARTCURCDExt
                While lvEnumerator.MoveNext
                    lvObject = lvEnumerator.Current
                    StrTemp = lvObject.Serialize()
                    RetVal &= StrTemp & "|#|"
                End While
            Finally
                If lvEnumerator IsNot Nothing Then
                    lvEnumerator.Dispose()
                End If
            End Try

            If RetVal.Length > 3 Then
                RetVal = RetVal.Remove(RetVal.Length - 3)
            End If

            Return RetVal
        End Function

        ''' <summary>
        ''' Appends parsed records to whatever the list already holds, and null or empty input
        ''' returns it unchanged. Each "|#|" part becomes a new TARTCURCDExt through its
        ''' Deserialize, and records added before a failing part stay in the list.
        ''' </summary>
        Public Function Deserialize(pString As String) As TARTCURCDCollExt
            Dim lvArray As String
            Dim lvMemberPart As String()
            If String.IsNullOrEmpty(pString) Then
                Return Me
            End If
            lvMemberPart = Split(pString, "|#|")

            Dim lvObject As TARTCURCDExt
            For Each lvArray In lvMemberPart
                lvObject = New TARTCURCDExt
                lvObject.Deserialize(lvArray)
                Me.Add(lvObject)
            Next

            Return Me
        End Function

#End Region

    End Class

End Namespace
