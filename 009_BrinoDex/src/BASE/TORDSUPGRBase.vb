' Holds a record made of a brand, two groups of table, code and id fields, and a trailing text
' field, each as a change-notifying property. It moves the record between this object, a
' "|@|"-joined line of text, a STRUCT.TORDSUPGRStruct, and any late-bound object whose members
' have the same names. Each method that writes to this instance goes through the property setters,
' so every field written raises NotifyPropertyChanged. Serialize and Deserialize must keep the
' same field order, and all the copy methods list the same eight fields, so a new field has to be
' added to each of them.
Imports BrinoDex.STRUCT

Namespace BASE

    <Serializable()> Public Class TORDSUPGRBase
        Inherits WellaVan.GLBTypeBase

        ''' <summary>
        ''' Only the fld properties read or write these backing fields, so every change made through
        ''' this class raises a notification with the property's name.
        ''' </summary>
        Private pvBrand As String
        Private pvSupplPointerTable1 As String
        Private pvSupplPointerCd1 As String
        Private pvSupplPointerId1 As Long
        Private pvSupplPointerTable2 As String
        Private pvSupplPointerCd2 As String
        Private pvSupplPointerId2 As Long
        Private pvDUMMY_100 As String

        Public Overridable Property fldBrand() As String
            Get
                Return pvBrand
            End Get
            Set(ByVal value As String)
                pvBrand = value
                ' The value is stored first and the notification is raised second. Assigning an
                ' unchanged value still notifies, and every setter below behaves the same way.
                MyBase.NotifyPropertyChanged("fldBrand")
            End Set
        End Property

        Public Overridable Property fldSupplPointerTable1() As String
            Get
                Return pvSupplPointerTable1
            End Get
            Set(ByVal value As String)
                pvSupplPointerTable1 = value
                MyBase.NotifyPropertyChanged("fldSupplPointerTable1")
            End Set
        End Property

        Public Overridable Property fldSupplPointerCd1() As String
            Get
                Return pvSupplPointerCd1
            End Get
            Set(ByVal value As String)
                pvSupplPointerCd1 = value
                MyBase.NotifyPropertyChanged("fldSupplPointerCd1")
            End Set
        End Property

        Public Overridable Property fldSupplPointerId1() As Long
            Get
                Return pvSupplPointerId1
            End Get
            Set(ByVal value As Long)
                pvSupplPointerId1 = value
                MyBase.NotifyPropertyChanged("fldSupplPointerId1")
            End Set
        End Property

        Public Overridable Property fldSupplPointerTable2() As String
            Get
                Return pvSupplPointerTable2
            End Get
            Set(ByVal value As String)
                pvSupplPointerTable2 = value
                MyBase.NotifyPropertyChanged("fldSupplPointerTable2")
            End Set
        End Property

        Public Overridable Property fldSupplPointerCd2() As String
            Get
                Return pvSupplPointerCd2
            End Get
            Set(ByVal value As String)
                pvSupplPointerCd2 = value
                MyBase.NotifyPropertyChanged("fldSupplPointerCd2")
            End Set
        End Property

        Public Overridable Property fldSupplPointerId2() As Long
            Get
                Return pvSupplPointerId2
            End Get
            Set(ByVal value As Long)
                pvSupplPointerId2 = value
                MyBase.NotifyPropertyChanged("fldSupplPointerId2")
            End Set
        End Property

        Public Overridable Property fldDUMMY_100() As String
            Get
                Return pvDUMMY_100
            End Get
            Set(ByVal value As String)
                pvDUMMY_100 = value
                MyBase.NotifyPropertyChanged("fldDUMMY_100")
            End Set
        End Property

        Public Overrides Sub Clear()

            ' Strings become String.Empty and both ids become 0, which raises eight notifications.
            fldBrand = String.Empty
            fldSupplPointerTable1 = String.Empty
            fldSupplPointerCd1 = String.Empty
            fldSupplPointerId1 = 0
            fldSupplPointerTable2 = String.Empty
            fldSupplPointerCd2 = String.Empty
            fldSupplPointerId2 = 0
            fldDUMMY_100 = String.Empty

        End Sub

        Public Overridable Function ShallowClone() As EXT.TORDSUPGRExt

            ' MemberwiseClone copies field values without using the setters, so no notifications
            ' are raised. DirectCast throws InvalidCastException unless this instance is a
            ' TORDSUPGRExt or derived from it.
            Return DirectCast(MyBase.MemberwiseClone(), EXT.TORDSUPGRExt)

        End Function

        Public Overridable Function DeepClone() As EXT.TORDSUPGRExt

            ' Always builds a new TORDSUPGRExt and fills it through its setters, so the clone
            ' raises a notification for each of the eight fields.
            Dim clonedItem As New EXT.TORDSUPGRExt
            With clonedItem
                .fldBrand = fldBrand
                .fldSupplPointerTable1 = fldSupplPointerTable1
                .fldSupplPointerCd1 = fldSupplPointerCd1
                .fldSupplPointerId1 = fldSupplPointerId1
                .fldSupplPointerTable2 = fldSupplPointerTable2
                .fldSupplPointerCd2 = fldSupplPointerCd2
                .fldSupplPointerId2 = fldSupplPointerId2
                .fldDUMMY_100 = fldDUMMY_100
            End With
            Return clonedItem

        End Function

        Public Overridable Function Serialize() As String

            Dim itemAsString As String = String.Empty
            ' For example, Brand "X", Table1 "T", Cd1 "C", Id1 5, Id2 0 and the other strings
            ' empty build "X|@|T|@|C|@|5|@||@||@|0|@||@|" before trimming.
            itemAsString = itemAsString & fldBrand & "|@|"
            itemAsString = itemAsString & fldSupplPointerTable1 & "|@|"
            itemAsString = itemAsString & fldSupplPointerCd1 & "|@|"
            itemAsString = itemAsString & fldSupplPointerId1.ToString & "|@|"
            itemAsString = itemAsString & fldSupplPointerTable2 & "|@|"
            itemAsString = itemAsString & fldSupplPointerCd2 & "|@|"
            itemAsString = itemAsString & fldSupplPointerId2.ToString & "|@|"
            itemAsString = itemAsString & fldDUMMY_100 & "|@|"
            ' Cutting the last three characters drops the separator after fldDUMMY_100. The
            ' example becomes "X|@|T|@|C|@|5|@||@||@|0|@|", and the empty last field is still kept
            ' as its own part by the separator in front of it.
            itemAsString = itemAsString.Remove(itemAsString.Length - 3)

            Return itemAsString

        End Function

        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TORDSUPGRExt

            Dim parts() As String
            ' The example line splits into "X", "T", "C", "5", "", "", "0" and "", which are the
            ' eight parts read by index 0 to 7. A line with fewer parts throws
            ' IndexOutOfRangeException partway through, leaving the earlier properties already
            ' set.
            parts = Split(pString, "|@|")
            fldBrand = parts(0)
            fldSupplPointerTable1 = parts(1)
            fldSupplPointerCd1 = parts(2)
            ' CLng throws InvalidCastException when the part is empty or not a number, so both id
            ' slots need digits.
            fldSupplPointerId1 = CLng(parts(3))
            fldSupplPointerTable2 = parts(4)
            fldSupplPointerCd2 = parts(5)
            fldSupplPointerId2 = CLng(parts(6))
            fldDUMMY_100 = parts(7)

            ' Returns this same filled instance, not a copy. The cast succeeds only when the
            ' object is a TORDSUPGRExt or derives from it.
            Return CType(CObj(Me), EXT.TORDSUPGRExt)

        End Function

        Public Function FillStruct() As STRUCT.TORDSUPGRStruct

            ' Reads each property into a newly created struct and returns it. This instance is
            ' left unchanged and raises no notifications.
            Dim myItemStruct As New TORDSUPGRStruct
            With myItemStruct
                .fldBrand = Me.fldBrand
                .fldSupplPointerTable1 = Me.fldSupplPointerTable1
                .fldSupplPointerCd1 = Me.fldSupplPointerCd1
                .fldSupplPointerId1 = Me.fldSupplPointerId1
                .fldSupplPointerTable2 = Me.fldSupplPointerTable2
                .fldSupplPointerCd2 = Me.fldSupplPointerCd2
                .fldSupplPointerId2 = Me.fldSupplPointerId2
                .fldDUMMY_100 = Me.fldDUMMY_100
            End With
            Return myItemStruct

        End Function

        Public Sub FillType(ByVal pTORDSUPGRStruct As STRUCT.TORDSUPGRStruct)

            ' Overwrites all eight properties from the given struct through the setters, which
            ' raises a notification for each one.
            With pTORDSUPGRStruct
                fldBrand = .fldBrand
                fldSupplPointerTable1 = .fldSupplPointerTable1
                fldSupplPointerCd1 = .fldSupplPointerCd1
                fldSupplPointerId1 = .fldSupplPointerId1
                fldSupplPointerTable2 = .fldSupplPointerTable2
                fldSupplPointerCd2 = .fldSupplPointerCd2
                fldSupplPointerId2 = .fldSupplPointerId2
                fldDUMMY_100 = .fldDUMMY_100
            End With

        End Sub

        Public Sub FillStructThrift(ByRef pTORDSUPGRStruct As Object)

            ' Because the parameter is typed Object, each member is looked up by name at run time.
            ' The target must have writable members with these exact names, or
            ' MissingMemberException is thrown after the earlier ones have been written.
            With pTORDSUPGRStruct
                .fldBrand = Me.fldBrand
                .fldSupplPointerTable1 = Me.fldSupplPointerTable1
                .fldSupplPointerCd1 = Me.fldSupplPointerCd1
                .fldSupplPointerId1 = Me.fldSupplPointerId1
                .fldSupplPointerTable2 = Me.fldSupplPointerTable2
                .fldSupplPointerCd2 = Me.fldSupplPointerCd2
                .fldSupplPointerId2 = Me.fldSupplPointerId2
                .fldDUMMY_100 = Me.fldDUMMY_100
            End With

        End Sub

        Public Sub FillTypeThrift(ByVal pTORDSUPGRStruct As Object)

            ' The members are also read by late binding, and CStr and CLng convert whatever
            ' runtime values come back. A value that cannot become a Long throws
            ' InvalidCastException, and the properties set before it keep their new values.
            With pTORDSUPGRStruct
                Me.fldBrand = CStr(.fldBrand)
                Me.fldSupplPointerTable1 = CStr(.fldSupplPointerTable1)
                Me.fldSupplPointerCd1 = CStr(.fldSupplPointerCd1)
                Me.fldSupplPointerId1 = CLng(.fldSupplPointerId1)
                Me.fldSupplPointerTable2 = CStr(.fldSupplPointerTable2)
                Me.fldSupplPointerCd2 = CStr(.fldSupplPointerCd2)
                Me.fldSupplPointerId2 = CLng(.fldSupplPointerId2)
                Me.fldDUMMY_100 = CStr(.fldDUMMY_100)
            End With

        End Sub

    End Class

End Namespace
