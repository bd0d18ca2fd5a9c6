' Parses the entity's fldFileName into parts for display and adds import result fields that raise
' change notification. Each parsing property strips the folder and the last extension, splits on
' "_" and picks one part by position. It returns an empty string or 0 when that part is absent.
' Positions depend on the type in part 0. PURCH and PROP names are laid out as
' type_brand_supplier_date_status_info, while SALES and TRANS insert a language and a sequence
' after the supplier. A "_" inside any part shifts every later part.
Imports BriteVex.BASE

Namespace EXT
<Serializable()> Public Class TARTSETDTExt
    Inherits TARTSETDTBase

    ''' <summary>
    ''' Part 0 selects the layout for the other properties; a type other than PURCH, PROP, SALES or
    ''' TRANS makes the type-dependent properties return their defaults.
    ''' </summary>
    Public ReadOnly Property FileNameType() As String
        Get
            Dim lvreturn As String = String.Empty

            ' fldFileName must not be Nothing, because Path.GetFileNameWithoutExtension returns
            ' Nothing for it and Split would then be called on Nothing.
            Dim lvFileNamePart() As String = System.IO.Path.GetFileNameWithoutExtension(fldFileName).Split(CChar("_"))
            '0 type
            '1 Brand
            '2 Supplier
            '3 Language
            '4 Sequence number
            Dim lvRange As Integer : lvRange = 0
            If lvFileNamePart.Count > lvRange Then
                lvreturn = lvFileNamePart(lvRange)
            End If

            Return lvreturn
        End Get
    End Property
    ''' <summary>
    ''' Brand is part 1 in every layout, so no type check is needed.
    ''' </summary>
    Public ReadOnly Property Brand() As String
        Get
            Dim lvreturn As String = String.Empty

            Dim lvFileNamePart() As String = System.IO.Path.GetFileNameWithoutExtension(fldFileName).Split(CChar("_"))
            '0 type
            '1 Brand
            '2 Supplier
            '3 Language
            '4 Sequence number
            Dim lvRange As Integer : lvRange = 1
            If lvFileNamePart.Count > lvRange Then
                lvreturn = lvFileNamePart(lvRange)
            End If

            Return lvreturn
        End Get
    End Property
    ''' <summary>
    ''' Part 2 is converted with CLng, so a non-numeric supplier part throws InvalidCastException; a
    ''' name with fewer than three parts gives 0.
    ''' </summary>
    Public ReadOnly Property Supplier() As Long
        Get
            Dim lvreturn As Long

            Dim lvFileNamePart() As String = System.IO.Path.GetFileNameWithoutExtension(fldFileName).Split(CChar("_"))
            '0 type
            '1 Brand
            '2 Supplier
            '3 Language
            '4 Sequence number
            Dim lvRange As Integer : lvRange = 2
            If lvFileNamePart.Count > lvRange Then
                lvreturn = CLng(lvFileNamePart(lvRange))
            End If

            Return lvreturn
        End Get
    End Property
    ''' <summary>
    ''' Only SALES and TRANS names carry a language, at part 3; PURCH, PROP and unknown types give
    ''' an empty string.
    ''' </summary>
    Public ReadOnly Property RegionLanguage() As String
        Get
            Dim lvreturn As String = String.Empty

            Dim lvFileNamePart() As String = System.IO.Path.GetFileNameWithoutExtension(fldFileName).Split(CChar("_"))
            '0 type
            '1 Brand
            '2 Supplier
            '3 Language
            '4 Sequence number

            Select Case FileNameType
                ' These types return empty even when the name has a part 3, because in their
                ' layout that part is the date.
                Case "PURCH", "PROP"
                    lvreturn = String.Empty
                Case "SALES", "TRANS"
                    '3 Language for sales and trans
                    Dim lvRange As Integer : lvRange = 3
                    If lvFileNamePart.Count > lvRange Then
                        lvreturn = lvFileNamePart(lvRange)
                    End If
            End Select

            Return lvreturn
        End Get
    End Property
    ''' <summary>
    ''' Reading this for PURCH and PROP throws, since those names have no sequence part, so check
    ''' FileNameType first. SALES and TRANS read part 4 with CInt; for example,
    ''' SALES_BR_42_EN_7_T_OK_X gives 7.
    ''' </summary>
    Public ReadOnly Property SeqId() As Integer
        Get
            Dim lvreturn As Integer

            Dim lvFileNamePart() As String = System.IO.Path.GetFileNameWithoutExtension(fldFileName).Split(CChar("_"))
            '0 type
            '1 Brand
            '2 Supplier
            '3 Language
            '4 Sequence number

            Select Case FileNameType
                Case "PURCH", "PROP"
                    Throw New Exception
                Case "SALES", "TRANS"
                    '4 seq for sales and trans
                    Dim lvRange As Integer : lvRange = 4
                    If lvFileNamePart.Count > lvRange Then
                        lvreturn = CInt(lvFileNamePart(lvRange))
                    End If
            End Select

            Return lvreturn
        End Get
    End Property
    ''' <summary>
    ''' The date sits at part 3 for PURCH and PROP but at part 5 for SALES and TRANS, after the
    ''' language and sequence. For example, PROP_BR_42_T_OK_X and SALES_BR_42_EN_7_T_OK_X both yield
    ''' T. The text is returned as found and is not parsed.
    ''' </summary>
    Public ReadOnly Property FileDateAsyyyyMMddhhmmss() As String
        Get
            Dim lvreturn As String = String.Empty

            Dim lvFileNamePart() As String = System.IO.Path.GetFileNameWithoutExtension(fldFileName).Split(CChar("_"))
            '0 type
            '1 Brand
            '2 Supplier
            '3 Date yyyyMMddhhmmss
            '4 Status
            '5 Seq version only for purchase and properties
            '6 Status for Sales and trans (Relate to countrycode for sales)
            '7 Info

            Select Case FileNameType
                Case "PURCH", "PROP"
                    Dim lvRange As Integer : lvRange = 3
                    If lvFileNamePart.Count > lvRange Then
                        lvreturn = lvFileNamePart(lvRange)
                    End If
                Case "SALES", "TRANS"
                    Dim lvRange As Integer : lvRange = 5
                    If lvFileNamePart.Count > lvRange Then
                        lvreturn = lvFileNamePart(lvRange)
                    End If
            End Select

            Return lvreturn
        End Get
    End Property
    ''' <summary>
    ''' Status is part 4 for PURCH and PROP and part 6 for SALES and TRANS; both example names above
    ''' give OK.
    ''' </summary>
    Public ReadOnly Property FileNameStatus() As String
        Get
            Dim lvreturn As String = String.Empty

            Dim lvFileNamePart() As String = System.IO.Path.GetFileNameWithoutExtension(fldFileName).Split(CChar("_"))
            '0 type
            '1 Brand
            '2 Supplier
            '3 Date
            '4 Status
            '5 Seq version only for purchase and properties
            '6 Status for Sales and trans (Relate to countrycode for sales)
            '7 Info

            Select Case FileNameType
                Case "PURCH", "PROP"
                    Dim lvRange As Integer : lvRange = 4
                    If lvFileNamePart.Count > lvRange Then
                        lvreturn = lvFileNamePart(lvRange)
                    End If
                Case "SALES", "TRANS"
                    Dim lvRange As Integer : lvRange = 6
                    If lvFileNamePart.Count > lvRange Then
                        lvreturn = lvFileNamePart(lvRange)
                    End If
            End Select

            Return lvreturn
        End Get
    End Property

    ''' <summary>
    ''' Last field: part 5 for PURCH and PROP and part 7 for SALES and TRANS, which gives X in both
    ''' examples. Text after a further "_" is not included.
    ''' </summary>
    Public ReadOnly Property ExtraInfo() As String
        Get
            Dim lvreturn As String = String.Empty

            Dim lvFileNamePart() As String = System.IO.Path.GetFileNameWithoutExtension(fldFileName).Split(CChar("_"))
            '0 type
            '1 Brand
            '2 Supplier
            '3 Date
            '4 Status
            '5 Seq version only for purchase and properties
            '6 Status for Sales and trans (Relate to countrycode for sales)
            '7 Info

            Select Case FileNameType
                Case "PURCH", "PROP"
                    Dim lvRange As Integer : lvRange = 5
                    If lvFileNamePart.Count > lvRange Then
                        lvreturn = lvFileNamePart(lvRange)
                    End If
                Case "SALES", "TRANS"
                    Dim lvRange As Integer : lvRange = 7
                    If lvFileNamePart.Count > lvRange Then
                        lvreturn = lvFileNamePart(lvRange)
                    End If
            End Select

            Return lvreturn
        End Get
    End Property

    ''' <summary>
    ''' FailedReason and FailedReasonCode are stored separately by callers, and only the code drives
    ''' ErrorBrush.
    ''' </summary>
    Private pvFailedReason As String
    Public Property FailedReason() As String
        Get
            Return pvFailedReason
        End Get
        Set(ByVal Value As String)
            pvFailedReason = Value
            NotifyPropertyChanged("FailedReason")
        End Set
    End Property
    Private pvFailedReasonCode As Short
    Public Property FailedReasonCode() As Short
        Get
            Return pvFailedReasonCode
        End Get
        Set(ByVal Value As Short)
            ' ErrorBrush is computed from this code, so its notification is raised here as well.
            pvFailedReasonCode = Value
            NotifyPropertyChanged("FailedReasonCode")
            NotifyPropertyChanged("ErrorBrush")
        End Set
    End Property

    Private pvSupplierName As String
    Public Property SupplierName() As String
        Get
            Return pvSupplierName
        End Get
        Set(ByVal Value As String)
            pvSupplierName = Value
            NotifyPropertyChanged("SupplierName")
        End Set
    End Property

    ''' <summary>
    ''' Green when FailedReasonCode is 0 and Red for any other code; the Transparent start value is
    ''' always replaced.
    ''' </summary>
    Public ReadOnly Property ErrorBrush() As System.Windows.Media.Brush
        Get
            Dim lvreturn As System.Windows.Media.Brush = System.Windows.Media.Brushes.Transparent
            If FailedReasonCode = 0 Then
                lvreturn = System.Windows.Media.Brushes.Green
            Else
                lvreturn = System.Windows.Media.Brushes.Red
            End If
            Return lvreturn
        End Get
    End Property

    ''' <summary>
    ''' A plain notifying property that no parsing property reads.
    ''' </summary>
    Private pvflxFilePathToAdd As String
    Public Property flxFilePathToAdd() As String
        Get
            Return pvflxFilePathToAdd
        End Get
        Set(ByVal Value As String)
            pvflxFilePathToAdd = Value
            NotifyPropertyChanged("flxFilePathToAdd")
        End Set
    End Property


    ''' <summary>
    ''' Copies the stored failure and supplier fields onto the base clone. The parsed properties
    ''' have no backing fields, so they follow whatever fldFileName the base clone carries.
    ''' </summary>
    Public Overloads Overrides Function DeepClone() As TARTSETDTExt
        Dim lvreturn As TARTSETDTExt

        lvreturn = MyBase.DeepClone
        lvreturn.FailedReason = FailedReason
        lvreturn.FailedReasonCode = FailedReasonCode

        lvreturn.SupplierName = SupplierName

        Return lvreturn
    End Function

End Class
End Namespace
