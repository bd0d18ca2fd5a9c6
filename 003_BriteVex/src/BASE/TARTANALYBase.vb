' Holds one record of eight values and converts it between this class, a typed structure, an
' untyped late-bound object and a delimited text form. TARTANALYBase is the item class that
' EXT.TARTANALYExt builds on: its clone and deserialize methods create or cast to that type.
' TARTANALYCollBase and TARTANALYCollObsBase hold lists of those items. Their text form joins each
' item's Serialize output with "|#|", while an item separates its own fields with "|@|". Option
' Strict Off is what allows the Thrift methods to take untyped parameters and find field names at
' run time.
Option Strict Off
Option Explicit On

Imports WellaVan.F01

Imports DrameLia_TYPES.F07
Imports DrameLia_TYPES.F08

Imports GarleTo_TYPES.F02
Imports GarleTo_TYPES.F03

Imports System.Xml.Serialization

Namespace BASE

    ''' <summary>
    ''' Every member below reads and writes the values through the Overridable properties rather
    ''' than the backing fields. An override in a derived class therefore changes what Clear, the
    ''' clones, the stream functions and the fill methods see.
    ''' </summary>
    <Serializable()> _
Public Class TARTANALYBase

        Inherits WellaVan.GLBTypeBase


#Region "Structured Local Variables"

        ''' <summary>
        ''' Backing fields for the eight properties. Each is written only by its own setter, so
        ''' every change passes through NotifyPropertyChanged.
        ''' </summary>
        Private pvLastArticleName As String
        Private pvCreatedDT As Date
        Private pvAverage As Decimal
        Private pvDeviation As Decimal
        Private pvMinimum As Decimal
        Private pvUserId As Long
        Private pvOrderCount As Integer
        Private pvDummy16 As String

#End Region

#Region "Structured Properties"

        ''' <summary>
        ''' Each property follows the same pattern: store the value, then raise
        ''' NotifyPropertyChanged with the property's exact name, so listeners see the new value
        ''' when they are told.
        ''' </summary>
        Public Overridable Property fldLastArticleName() As String 

            Set(ByVal Value As String)                                                    ' *[REF] TARTANALYBase [1] [NF] = {fldLastArticleName}
                pvLastArticleName = Value
                NotifyPropertyChanged("fldLastArticleName")
            End Set

            Get
                Return pvLastArticleName
            End Get

        End Property 

        Public Overridable Property fldCreatedDT() As Date 

            Set(ByVal Value As Date)                                                    ' *[REF] TARTANALYBase [2] [NF] = {fldCreatedDT}
                pvCreatedDT = Value
                NotifyPropertyChanged("fldCreatedDT")
            End Set

            Get
                Return pvCreatedDT
            End Get

        End Property 

        Public Overridable Property fldAverage() As Decimal 

            Set(ByVal Value As Decimal)                                                    ' *[REF] TARTANALYBase [3] [NF] = {fldAverage}
                pvAverage = Value
                NotifyPropertyChanged("fldAverage")
            End Set

            Get
                Return pvAverage
            End Get

        End Property 

        Public Overridable Property fldDeviation() As Decimal 

            Set(ByVal Value As Decimal)                                                    ' *[REF] TARTANALYBase [4] [NF] = {fldDeviation}
                pvDeviation = Value
                NotifyPropertyChanged("fldDeviation")
            End Set

            Get
                Return pvDeviation
            End Get

        End Property 

        Public Overridable Property fldMinimum() As Decimal 

            Set(ByVal Value As Decimal)                                                    ' *[REF] TARTANALYBase [5] [NF] = {fldMinimum}
                pvMinimum = Value
                NotifyPropertyChanged("fldMinimum")
            End Set

            Get
                Return pvMinimum
            End Get

        End Property 

        Public Overridable Property fldUserId() As Long 

            Set(ByVal Value As Long)                                                    ' *[REF] TARTANALYBase [6] [NF] = {fldUserId}
                pvUserId = Value
                NotifyPropertyChanged("fldUserId")
            End Set

            Get
                Return pvUserId
            End Get

        End Property 

        Public Overridable Property fldOrderCount() As Integer 

            Set(ByVal Value As Integer)                                                    ' *[REF] TARTANALYBase [7] [NF] = {fldOrderCount}
                pvOrderCount = Value
                NotifyPropertyChanged("fldOrderCount")
            End Set

            Get
                Return pvOrderCount
            End Get

        End Property 

        Public Overridable Property fldDummy16() As String 

            Set(ByVal Value As String)                                                    ' *[REF] TARTANALYBase [8] [NF] = {fldDummy16}
                pvDummy16 = Value
                NotifyPropertyChanged("fldDummy16")
            End Set

            Get
                Return pvDummy16
            End Get

        End Property 

#End Region

#Region "Clone Functions"

        ''' <summary>
        ''' Resets each value through its setter, so eight change notifications are raised. Dates go
        ''' to DateTime.MinValue and numbers to zero, which is what a new instance already holds,
        ''' while strings become empty text rather than Nothing.
        ''' </summary>
        Public Overrides Sub Clear()

            fldLastArticleName = String.Empty
            fldCreatedDT = DateTime.MinValue
            fldAverage = 0D
            fldDeviation = 0D
            fldMinimum = 0D
            fldUserId = 0
            fldOrderCount = 0
            fldDummy16 = String.Empty

        End Sub

        ''' <summary>
        ''' MemberwiseClone copies the fields of the actual runtime object. The cast succeeds only
        ''' when that object is a TARTANALYExt or derives from it, and otherwise throws
        ''' InvalidCastException.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TARTANALYExt

            Return CType(Me.MemberwiseClone(), EXT.TARTANALYExt)

        End Function

        ''' <summary>
        ''' Builds a new TARTANALYExt and copies all eight values through its setters, so the copy
        ''' raises its own notifications and does not share its state with this instance. The
        ''' strings are shared, which is harmless because .NET strings are immutable.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TARTANALYExt

            Dim vTARTANALYExt As New EXT.TARTANALYExt

            vTARTANALYExt.fldLastArticleName = fldLastArticleName
            vTARTANALYExt.fldCreatedDT = fldCreatedDT
            vTARTANALYExt.fldAverage = fldAverage
            vTARTANALYExt.fldDeviation = fldDeviation
            vTARTANALYExt.fldMinimum = fldMinimum
            vTARTANALYExt.fldUserId = fldUserId
            vTARTANALYExt.fldOrderCount = fldOrderCount
            vTARTANALYExt.fldDummy16 = fldDummy16

            Return vTARTANALYExt

        End Function

#End Region

#Region "Stream Functions"

        ''' <summary>
        ''' Writes the fields in a fixed order that Deserialize reads back by index, so any change
        ''' to the order, or any added field, must be made in both methods.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim vRetVal As String = String.Empty

            ' A string field that is Nothing is written as empty text. No field value may contain
            ' "|@|" or "|#|", or splitting shifts every later field.
            vRetVal = vRetVal & fldLastArticleName & "|@|"
            ' ToString, and CDate and CDec in Deserialize, follow the current culture, so text
            ' written under one culture may fail to parse, or may parse to a different value,
            ' under another.
            vRetVal = vRetVal & fldCreatedDT.ToString & "|@|"
            vRetVal = vRetVal & fldAverage.ToString & "|@|"
            vRetVal = vRetVal & fldDeviation.ToString & "|@|"
            vRetVal = vRetVal & fldMinimum.ToString & "|@|"
            vRetVal = vRetVal & fldUserId.ToString & "|@|"
            vRetVal = vRetVal & fldOrderCount.ToString & "|@|"
            vRetVal = vRetVal & fldDummy16 & "|@|"

            ' Drops the trailing "|@|" after the last field. For values "Pen", date d, 1.5, 0.2,
            ' 1, 7, 3 and "x", the result is "Pen|@|d|@|1.5|@|0.2|@|1|@|7|@|3|@|x", with seven
            ' separators.
            vRetVal = vRetVal.Remove(vRetVal.Length - 3)

            Return vRetVal
        End Function


        ''' <summary>
        ''' Fills this instance in place rather than creating a new one. The input needs at least
        ''' eight "|@|"-separated parts, or indexing throws. Any parts beyond the eighth are
        ''' ignored.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTANALYExt
            Dim vArray As String() = Split(pString, "|@|")

            fldLastArticleName = vArray(0)
            ' The fields are set one after another, so a failed conversion here or below leaves
            ' the earlier fields already overwritten.
            fldCreatedDT = CDate(vArray(1))
            fldAverage = CDec(vArray(2))
            fldDeviation = CDec(vArray(3))
            fldMinimum = CDec(vArray(4))
            fldUserId = CLng(vArray(5))
            fldOrderCount = CInt(vArray(6))
            fldDummy16 = vArray(7)

            ' Returns this same instance and not a copy. The cast needs the runtime type to be
            ' TARTANALYExt.
            Return CType(Me, EXT.TARTANALYExt)
        End Function

#End Region

#Region "Structure Functions"

        ''' <summary>
        ''' Copies the eight values one by one into a new structure, which lets the record be passed
        ''' on without the notification behaviour.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TARTANALYStruct

            Dim vTARTANALYStruct As New STRUCT.TARTANALYStruct

            vTARTANALYStruct.fldLastArticleName = fldLastArticleName
            vTARTANALYStruct.fldCreatedDT = fldCreatedDT
            vTARTANALYStruct.fldAverage = fldAverage
            vTARTANALYStruct.fldDeviation = fldDeviation
            vTARTANALYStruct.fldMinimum = fldMinimum
            vTARTANALYStruct.fldUserId = fldUserId
            vTARTANALYStruct.fldOrderCount = fldOrderCount
            vTARTANALYStruct.fldDummy16 = fldDummy16

            Return vTARTANALYStruct

        End Function

        ''' <summary>
        ''' Overwrites all eight values from the structure through the setters, raising one
        ''' notification for each.
        ''' </summary>
        Public Sub FillType(ByVal pTARTANALYStruct As STRUCT.TARTANALYStruct)

            fldLastArticleName = pTARTANALYStruct.fldLastArticleName
            fldCreatedDT = pTARTANALYStruct.fldCreatedDT
            fldAverage = pTARTANALYStruct.fldAverage
            fldDeviation = pTARTANALYStruct.fldDeviation
            fldMinimum = pTARTANALYStruct.fldMinimum
            fldUserId = pTARTANALYStruct.fldUserId
            fldOrderCount = pTARTANALYStruct.fldOrderCount
            fldDummy16 = pTARTANALYStruct.fldDummy16

        End Sub

#End Region

#Region "ThriftStruct Functions"

        ''' <summary>
        ''' The parameter has no declared type, so each member assignment is bound at run time. An
        ''' object without a matching writable member causes a runtime error, and a Nothing argument
        ''' causes a null reference error.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTANALYStruct)


            pTARTANALYStruct.fldLastArticleName = fldLastArticleName
            pTARTANALYStruct.fldCreatedDT = fldCreatedDT
            pTARTANALYStruct.fldAverage = fldAverage
            pTARTANALYStruct.fldDeviation = fldDeviation
            pTARTANALYStruct.fldMinimum = fldMinimum
            pTARTANALYStruct.fldUserId = fldUserId
            pTARTANALYStruct.fldOrderCount = fldOrderCount
            pTARTANALYStruct.fldDummy16 = fldDummy16

        End Sub

        ''' <summary>
        ''' This is late bound in the same way as FillStructThrift. Each value read from the
        ''' argument is converted to the property's type at run time, and a conversion that fails
        ''' throws after the earlier fields have already been set.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTARTANALYStruct)

            fldLastArticleName = pTARTANALYStruct.fldLastArticleName
            fldCreatedDT = pTARTANALYStruct.fldCreatedDT
            fldAverage = pTARTANALYStruct.fldAverage
            fldDeviation = pTARTANALYStruct.fldDeviation
            fldMinimum = pTARTANALYStruct.fldMinimum
            fldUserId = pTARTANALYStruct.fldUserId
            fldOrderCount = pTARTANALYStruct.fldOrderCount
            fldDummy16 = pTARTANALYStruct.fldDummy16

        End Sub

#End Region

    End Class


    ''' <summary>
    ''' Plain list of TARTANALYExt items whose clone and stream methods produce EXT.TARTANALYCollExt
    ''' instances.
    ''' </summary>
    <Serializable()> _
    Public Class TARTANALYCollBase
        Inherits Collections.ObjectModel.Collection(Of EXT.TARTANALYExt)

        ''' <summary>
        ''' The new list holds the same item objects, so a change made to an item through either
        ''' list is seen in both.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of EXT.TARTANALYExt)

            Dim vTARTANALYCollExt As New EXT.TARTANALYCollExt
            For Each vTARTANALYExtItem As EXT.TARTANALYExt In Me
                vTARTANALYCollExt.Add(vTARTANALYExtItem)
            Next
            Return vTARTANALYCollExt

        End Function

        ''' <summary>
        ''' Each item is copied with its own DeepClone, so the returned list and its items are
        ''' independent of this one.
        ''' </summary>
        Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of EXT.TARTANALYExt)

            Dim vTARTANALYCollExt As New EXT.TARTANALYCollExt
            Dim vTARTANALYExt As EXT.TARTANALYExt

            For Each vTARTANALYExtItem As EXT.TARTANALYExt In Me

                vTARTANALYExt = New EXT.TARTANALYExt

                vTARTANALYExt = vTARTANALYExtItem.DeepClone

                vTARTANALYCollExt.Add(vTARTANALYExt)

            Next

            Return vTARTANALYCollExt

        End Function

        ''' <summary>
        ''' Joins the item texts with "|#|". Items a and b give "a|#|b", and an empty list gives
        ''' empty text.
        ''' </summary>
        Public Function Serialize() As String
            Dim vRetVal As String = String.Empty
            Dim vSerial As String = String.Empty

            For Each vTARTANALYExtItem As EXT.TARTANALYExt In Me
                vSerial = vTARTANALYExtItem.Serialize

                vRetVal = vRetVal & vSerial & "|#|"

            Next

            ' An empty list leaves vRetVal empty and skips this step. Any item text contains seven
            ' "|@|" separators, so a non-empty result is always longer than three characters.
            If vRetVal.Length > 3 Then vRetVal = vRetVal.Remove(vRetVal.Length - 3)

            Return vRetVal
        End Function

        ''' <summary>
        ''' Appends the parsed items to whatever the list already holds, without clearing it first,
        ''' and returns this list cast to TARTANALYCollExt.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTANALYCollExt

            ' An empty pString stands for an empty collection and adds nothing. Split on "" would
            ' give one empty element, and the item Deserialize cannot parse that.
            If pString = "" Then Return CType(Me, EXT.TARTANALYCollExt)
            Dim vArray As String() = Split(pString, "|#|")
            Dim vItem As EXT.TARTANALYExt

            For Each vSerial As String In vArray

                vItem = New EXT.TARTANALYExt
                vItem.Deserialize(vSerial)


                ' Each part must meet the item Deserialize requirement of eight fields. A bad part
                ' throws before Add, leaving the items parsed before it already in the list.
                Me.Add(vItem)

            Next

            Return CType(Me, EXT.TARTANALYCollExt)

        End Function

    End Class

    ''' <summary>
    ''' Observable counterpart of TARTANALYCollBase. It has the same clone and text rules but
    ''' produces EXT.TARTANALYCollObsExt instances, and it raises collection change events.
    ''' </summary>
    <Serializable()> _
    Public Class TARTANALYCollObsBase
        Inherits Collections.ObjectModel.ObservableCollection(Of EXT.TARTANALYExt)

        ''' <summary>
        ''' The new list shares the item objects with this one, and each Add raises
        ''' CollectionChanged on the new list.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collections.ObjectModel.ObservableCollection(Of EXT.TARTANALYExt)

            Dim vTARTANALYCollObsExt As New EXT.TARTANALYCollObsExt
            For Each vTARTANALYExtItem As EXT.TARTANALYExt In Me
                vTARTANALYCollObsExt.Add(vTARTANALYExtItem)
            Next
            Return vTARTANALYCollObsExt

        End Function

        ''' <summary>
        ''' Each item is copied with its own DeepClone before it is added, so no item object is
        ''' shared with the source list.
        ''' </summary>
        Public Overridable Function DeepClone() As Collections.ObjectModel.ObservableCollection(Of EXT.TARTANALYExt)

            Dim vTARTANALYCollObsExt As New EXT.TARTANALYCollObsExt
            Dim vTARTANALYExt As EXT.TARTANALYExt

            For Each vTARTANALYExtItem As EXT.TARTANALYExt In Me

                vTARTANALYExt = New EXT.TARTANALYExt

                vTARTANALYExt = vTARTANALYExtItem.DeepClone

                vTARTANALYCollObsExt.Add(vTARTANALYExt)

            Next

            Return vTARTANALYCollObsExt

        End Function

        ''' <summary>
        ''' Uses the same "|#|" joining as TARTANALYCollBase.Serialize, so text written by either
        ''' list class can be read by both.
        ''' </summary>
        Public Function Serialize() As String
            Dim vRetVal As String = String.Empty
            Dim vSerial As String = String.Empty

            For Each vTARTANALYExtItem As EXT.TARTANALYExt In Me
                vSerial = vTARTANALYExtItem.Serialize

                vRetVal = vRetVal & vSerial & "|#|"

            Next

            If vRetVal.Length > 3 Then vRetVal = vRetVal.Remove(vRetVal.Length - 3)

            Return vRetVal
        End Function

        ''' <summary>
        ''' Empty text adds nothing. Otherwise the parsed items are appended to the existing
        ''' contents of this list.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTANALYCollObsExt

            If pString = "" Then Return CType(Me, EXT.TARTANALYCollObsExt)
            Dim vArray As String() = Split(pString, "|#|")
            Dim vItem As EXT.TARTANALYExt

            For Each vSerial As String In vArray

                vItem = New EXT.TARTANALYExt
                vItem.Deserialize(vSerial)


                ' ObservableCollection raises CollectionChanged for each Add, so loading n items
                ' produces n separate notifications.
                Me.Add(vItem)

            Next

            Return CType(Me, EXT.TARTANALYCollObsExt)

        End Function

    End Class

End Namespace
