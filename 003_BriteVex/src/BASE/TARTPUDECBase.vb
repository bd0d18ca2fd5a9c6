' Holds one record of 23 values and moves it between several forms. The values are brand, category
' and supply-point references, a flag set, the current delivery time and decision factor, and a
' delivery-time and cut-off pair for each weekday. Each value sits in a private field behind an
' overridable property whose setter raises NotifyPropertyChanged from GLBTypeBase. Clear, both
' clones, the "|@|" text format, the TARTPUDECStruct pair and the late-bound pair all walk the
' same 23 properties, so a new field must be added to each of them. Serialize and Deserialize
' match fields by position, while the other pairs match them by name.
Imports WellaVan
Imports BriteVex.EXT
Imports BriteVex.STRUCT

Namespace BASE
''' <summary>
''' The attribute covers the fields declared here; runtime serialization of an instance also needs
''' GLBTypeBase and any subclass to be marked serializable.
''' </summary>
<Serializable>
Public Class TARTPUDECBase
    Inherits GLBTypeBase

    Private pvBrand As String

    ''' <summary>
    ''' Clear assigns Nothing here, which for a Long means 0, so a cleared record cannot be told
    ''' apart from category id 0.
    ''' </summary>
    Private pvARTCatId As Long

    Private pvSupplPointerTable As String

    Private pvSupplPointerCd As String

    ''' <summary>
    ''' Like the category id, Clear leaves this at 0, not at a separate "no value" marker.
    ''' </summary>
    Private pvSupplPointerId As Long

    ''' <summary>
    ''' Written as plain integer text by Serialize and read back by implicit string conversion, so
    ''' it must stay within the Short range of -32768 to 32767.
    ''' </summary>
    Private pvFlagset1 As Short

    Private pvDeliveryTime As String

    ''' <summary>
    ''' Its text form depends on the current culture's decimal separator, both when Serialize writes
    ''' it and when Deserialize reads it.
    ''' </summary>
    Private pvDecisionFactor As Decimal

    Private pvMO_DeliveryTime As String

    ''' <summary>
    ''' Each weekday cut-off is reset to TimeSpan.MinValue by Clear, not to zero, so after Clear it
    ''' reads as MinValue rather than 00:00.
    ''' </summary>
    Private pvMO_CutOffTime As TimeSpan

    Private pvTU_DeliveryTime As String

    Private pvTU_CutOffTime As TimeSpan

    Private pvWE_DeliveryTime As String

    Private pvWE_CutOffTime As TimeSpan

    Private pvTH_DeliveryTime As String

    Private pvTH_CutOffTime As TimeSpan

    Private pvFR_DeliveryTime As String

    Private pvFR_CutOffTime As TimeSpan

    Private pvSA_DeliveryTime As String

    Private pvSA_CutOffTime As TimeSpan

    Private pvSU_DeliveryTime As String

    Private pvSU_CutOffTime As TimeSpan

    ''' <summary>
    ''' Kept in every copy and format at the last position, index 22 in the serialized text.
    ''' </summary>
    Private pvDummy_89 As String

    '10000 - Brand
    Public Overridable Property fldBrand As String
        Get
            Return Me.pvBrand
        End Get
        Set(value As String)
            Me.pvBrand = value
            ' The setter does not compare old and new values, so every assignment raises the
            ' notification, including one that repeats the current value; the name passed must
            ' match the property name exactly.
            Me.NotifyPropertyChanged("fldBrand")
        End Set
    End Property

    '10001 - ART-Categorie
    Public Overridable Property fldARTCatId As Long
        Get
            Return Me.pvARTCatId
        End Get
        Set(value As Long)
            Me.pvARTCatId = value
            Me.NotifyPropertyChanged("fldARTCatId")
        End Set
    End Property

    '10002 - Lieferpunkt Tabellenname
    Public Overridable Property fldSupplPointerTable As String
        Get
            Return Me.pvSupplPointerTable
        End Get
        Set(value As String)
            Me.pvSupplPointerTable = value
            Me.NotifyPropertyChanged("fldSupplPointerTable")
        End Set
    End Property

    '10003 - Lieferpunkt Code
    Public Overridable Property fldSupplPointerCd As String
        Get
            Return Me.pvSupplPointerCd
        End Get
        Set(value As String)
            Me.pvSupplPointerCd = value
            Me.NotifyPropertyChanged("fldSupplPointerCd")
        End Set
    End Property

    '10004 - Lieferpunkt ID
    Public Overridable Property fldSupplPointerId As Long
        Get
            Return Me.pvSupplPointerId
        End Get
        Set(value As Long)
            Me.pvSupplPointerId = value
            Me.NotifyPropertyChanged("fldSupplPointerId")
        End Set
    End Property

    '10005 - FlagSet 1
    Public Overridable Property fldFlagset1 As Short
        Get
            Return Me.pvFlagset1
        End Get
        Set(value As Short)
            Me.pvFlagset1 = value
            Me.NotifyPropertyChanged("fldFlagset1")
        End Set
    End Property

    '10006 - Lieferzeit aktuell
    Public Overridable Property fldDeliveryTime As String
        Get
            Return Me.pvDeliveryTime
        End Get
        Set(value As String)
            Me.pvDeliveryTime = value
            Me.NotifyPropertyChanged("fldDeliveryTime")
        End Set
    End Property

    '10007 - Entscheidungsfaktor aktuell
    Public Overridable Property fldDecisionFactor As Decimal
        Get
            Return Me.pvDecisionFactor
        End Get
        Set(value As Decimal)
            Me.pvDecisionFactor = value
            Me.NotifyPropertyChanged("fldDecisionFactor")
        End Set
    End Property

    '10010 - DeliveryType/Montag
    Public Overridable Property fldMO_DeliveryTime As String
        Get
            Return Me.pvMO_DeliveryTime
        End Get
        Set(value As String)
            Me.pvMO_DeliveryTime = value
            Me.NotifyPropertyChanged("fldMO_DeliveryTime")
        End Set
    End Property

    '10011 - Cutofftime/Montag
    Public Overridable Property fldMO_CutOffTime As TimeSpan
        Get
            Return Me.pvMO_CutOffTime
        End Get
        Set(value As TimeSpan)
            Me.pvMO_CutOffTime = value
            Me.NotifyPropertyChanged("fldMO_CutOffTime")
        End Set
    End Property

    '10020 - DeliveryType/Dienstag
    Public Overridable Property fldTU_DeliveryTime As String
        Get
            Return Me.pvTU_DeliveryTime
        End Get
        Set(value As String)
            Me.pvTU_DeliveryTime = value
            Me.NotifyPropertyChanged("fldTU_DeliveryTime")
        End Set
    End Property

    '10021 - Cutofftime/Dienstag
    Public Overridable Property fldTU_CutOffTime As TimeSpan
        Get
            Return Me.pvTU_CutOffTime
        End Get
        Set(value As TimeSpan)
            Me.pvTU_CutOffTime = value
            Me.NotifyPropertyChanged("fldTU_CutOffTime")
        End Set
    End Property

    '10030 - DeliveryType/Mittwoch
    Public Overridable Property fldWE_DeliveryTime As String
        Get
            Return Me.pvWE_DeliveryTime
        End Get
        Set(value As String)
            Me.pvWE_DeliveryTime = value
            Me.NotifyPropertyChanged("fldWE_DeliveryTime")
        End Set
    End Property

    '10031 - Cutofftime/Mittwoch
    Public Overridable Property fldWE_CutOffTime As TimeSpan
        Get
            Return Me.pvWE_CutOffTime
        End Get
        Set(value As TimeSpan)
            Me.pvWE_CutOffTime = value
            Me.NotifyPropertyChanged("fldWE_CutOffTime")
        End Set
    End Property

    '10040 - DeliveryType/Donnerstag
    Public Overridable Property fldTH_DeliveryTime As String
        Get
            Return Me.pvTH_DeliveryTime
        End Get
        Set(value As String)
            Me.pvTH_DeliveryTime = value
            Me.NotifyPropertyChanged("fldTH_DeliveryTime")
        End Set
    End Property

    '10041 - Cutofftime/Donnerstag
    Public Overridable Property fldTH_CutOffTime As TimeSpan
        Get
            Return Me.pvTH_CutOffTime
        End Get
        Set(value As TimeSpan)
            Me.pvTH_CutOffTime = value
            Me.NotifyPropertyChanged("fldTH_CutOffTime")
        End Set
    End Property

    '10050 - DeliveryType/Freitag
    Public Overridable Property fldFR_DeliveryTime As String
        Get
            Return Me.pvFR_DeliveryTime
        End Get
        Set(value As String)
            Me.pvFR_DeliveryTime = value
            Me.NotifyPropertyChanged("fldFR_DeliveryTime")
        End Set
    End Property

    '10051 - Cutofftime/Freitag
    Public Overridable Property fldFR_CutOffTime As TimeSpan
        Get
            Return Me.pvFR_CutOffTime
        End Get
        Set(value As TimeSpan)
            Me.pvFR_CutOffTime = value
            Me.NotifyPropertyChanged("fldFR_CutOffTime")
        End Set
    End Property

    '10060 - DeliveryType/Samstag
    Public Overridable Property fldSA_DeliveryTime As String
        Get
            Return Me.pvSA_DeliveryTime
        End Get
        Set(value As String)
            Me.pvSA_DeliveryTime = value
            Me.NotifyPropertyChanged("fldSA_DeliveryTime")
        End Set
    End Property

    '10061 - Cutofftime/Samstag
    Public Overridable Property fldSA_CutOffTime As TimeSpan
        Get
            Return Me.pvSA_CutOffTime
        End Get
        Set(value As TimeSpan)
            Me.pvSA_CutOffTime = value
            Me.NotifyPropertyChanged("fldSA_CutOffTime")
        End Set
    End Property

    '10070 - DeliveryType/Sontag
    Public Overridable Property fldSU_DeliveryTime As String
        Get
            Return Me.pvSU_DeliveryTime
        End Get
        Set(value As String)
            Me.pvSU_DeliveryTime = value
            Me.NotifyPropertyChanged("fldSU_DeliveryTime")
        End Set
    End Property

    '10071 - Cutofftime/Sontag
    Public Overridable Property fldSU_CutOffTime As TimeSpan
        Get
            Return Me.pvSU_CutOffTime
        End Get
        Set(value As TimeSpan)
            Me.pvSU_CutOffTime = value
            Me.NotifyPropertyChanged("fldSU_CutOffTime")
        End Set
    End Property

    '10098 - Dummy_89
    Public Overridable Property fldDummy_89 As String
        Get
            Return Me.pvDummy_89
        End Get
        Set(value As String)
            Me.pvDummy_89 = value
            Me.NotifyPropertyChanged("fldDummy_89")
        End Set
    End Property

    Public Overrides Sub Clear()
        ' Clear goes through the property setters, not the fields, so it raises one change
        ' notification per property, 23 in all.
        fldBrand = System.String.Empty
        ' Nothing converts to the numeric type's default, so Long, Short and Decimal fields all
        ' become 0.
        fldARTCatId = Nothing
        fldSupplPointerTable = System.String.Empty
        fldSupplPointerCd = System.String.Empty
        fldSupplPointerId = Nothing
        fldFlagset1 = Nothing
        fldDeliveryTime = System.String.Empty
        fldDecisionFactor = Nothing
        fldMO_DeliveryTime = System.String.Empty
        ' MinValue is used as the cleared state for all seven cut-offs, and Serialize writes it
        ' out like any other TimeSpan.
        fldMO_CutOffTime = TimeSpan.MinValue
        fldTU_DeliveryTime = System.String.Empty
        fldTU_CutOffTime = TimeSpan.MinValue
        fldWE_DeliveryTime = System.String.Empty
        fldWE_CutOffTime = TimeSpan.MinValue
        fldTH_DeliveryTime = System.String.Empty
        fldTH_CutOffTime = TimeSpan.MinValue
        fldFR_DeliveryTime = System.String.Empty
        fldFR_CutOffTime = TimeSpan.MinValue
        fldSA_DeliveryTime = System.String.Empty
        fldSA_CutOffTime = TimeSpan.MinValue
        fldSU_DeliveryTime = System.String.Empty
        fldSU_CutOffTime = TimeSpan.MinValue
        fldDummy_89 = System.String.Empty
    End Sub

    Public Overridable Function ShallowClone() As TARTPUDECExt
        ' MemberwiseClone copies every field, including any declared in GLBTypeBase. The CType
        ' succeeds only when this object's runtime type is TARTPUDECExt or derives from it;
        ' otherwise it raises InvalidCastException.
        Return CType(Me.MemberwiseClone, TARTPUDECExt)
    End Function

    Public Overridable Function DeepClone() As TARTPUDECExt
        ' The copy is built through TARTPUDECExt's parameterless constructor, so base-class state
        ' comes from that constructor and not from this object; only the 23 properties below are
        ' carried over.
        Dim lvTARTPUDECExt As TARTPUDECExt = New TARTPUDECExt

        ' Each assignment runs the target's setter, so the new object raises a change notification
        ' for every copied property.
        lvTARTPUDECExt.fldBrand = Me.fldBrand
        lvTARTPUDECExt.fldARTCatId = Me.fldARTCatId
        lvTARTPUDECExt.fldSupplPointerTable = Me.fldSupplPointerTable
        lvTARTPUDECExt.fldSupplPointerCd = Me.fldSupplPointerCd
        lvTARTPUDECExt.fldSupplPointerId = Me.fldSupplPointerId
        lvTARTPUDECExt.fldFlagset1 = Me.fldFlagset1
        lvTARTPUDECExt.fldDeliveryTime = Me.fldDeliveryTime
        lvTARTPUDECExt.fldDecisionFactor = Me.fldDecisionFactor
        lvTARTPUDECExt.fldMO_DeliveryTime = Me.fldMO_DeliveryTime
        lvTARTPUDECExt.fldMO_CutOffTime = Me.fldMO_CutOffTime
        lvTARTPUDECExt.fldTU_DeliveryTime = Me.fldTU_DeliveryTime
        lvTARTPUDECExt.fldTU_CutOffTime = Me.fldTU_CutOffTime
        lvTARTPUDECExt.fldWE_DeliveryTime = Me.fldWE_DeliveryTime
        lvTARTPUDECExt.fldWE_CutOffTime = Me.fldWE_CutOffTime
        lvTARTPUDECExt.fldTH_DeliveryTime = Me.fldTH_DeliveryTime
        lvTARTPUDECExt.fldTH_CutOffTime = Me.fldTH_CutOffTime
        lvTARTPUDECExt.fldFR_DeliveryTime = Me.fldFR_DeliveryTime
        lvTARTPUDECExt.fldFR_CutOffTime = Me.fldFR_CutOffTime
        lvTARTPUDECExt.fldSA_DeliveryTime = Me.fldSA_DeliveryTime
        lvTARTPUDECExt.fldSA_CutOffTime = Me.fldSA_CutOffTime
        lvTARTPUDECExt.fldSU_DeliveryTime = Me.fldSU_DeliveryTime
        lvTARTPUDECExt.fldSU_CutOffTime = Me.fldSU_CutOffTime
        lvTARTPUDECExt.fldDummy_89 = Me.fldDummy_89

        Return lvTARTPUDECExt
    End Function

    ''' <summary>
    ''' Writes all 23 fields, each followed by "|@|", in the index order Deserialize reads them. A
    ''' field added or moved here must move there as well. A string field that is Nothing is
    ''' written as empty text.
    ''' </summary>
    Public Overridable Function Serialize() As String
        ' Fields are appended in a fixed order, which becomes the index order Deserialize relies
        ' on: 0 brand through 22 Dummy_89.
        Dim lvReturn As String = String.Empty

        lvReturn += Me.fldBrand + "|@|"
        ' Long.ToString uses the general format, for example 1234 becomes "1234" with no grouping
        ' separators, which the implicit conversion in Deserialize can read back.
        lvReturn += Me.fldARTCatId.ToString + "|@|"
        lvReturn += Me.fldSupplPointerTable + "|@|"
        lvReturn += Me.fldSupplPointerCd + "|@|"
        lvReturn += Me.fldSupplPointerId.ToString + "|@|"
        lvReturn += Me.fldFlagset1.ToString + "|@|"
        lvReturn += Me.fldDeliveryTime + "|@|"
        ' Decimal.ToString follows the current culture, so 1.5 becomes "1,5" under a culture that
        ' uses a comma; text has to be read back under the same culture for Deserialize to get the
        ' same value.
        lvReturn += Me.fldDecisionFactor.ToString + "|@|"
        lvReturn += Me.fldMO_DeliveryTime + "|@|"
        ' TimeSpan.ToString uses the constant format [-][d.]hh:mm:ss[.fffffff], for example
        ' 14:30:00 becomes "14:30:00", which TimeSpan.Parse in Deserialize accepts.
        lvReturn += Me.fldMO_CutOffTime.ToString + "|@|"
        lvReturn += Me.fldTU_DeliveryTime + "|@|"
        lvReturn += Me.fldTU_CutOffTime.ToString + "|@|"
        lvReturn += Me.fldWE_DeliveryTime + "|@|"
        lvReturn += Me.fldWE_CutOffTime.ToString + "|@|"
        lvReturn += Me.fldTH_DeliveryTime + "|@|"
        lvReturn += Me.fldTH_CutOffTime.ToString + "|@|"
        lvReturn += Me.fldFR_DeliveryTime + "|@|"
        lvReturn += Me.fldFR_CutOffTime.ToString + "|@|"
        lvReturn += Me.fldSA_DeliveryTime + "|@|"
        lvReturn += Me.fldSA_CutOffTime.ToString + "|@|"
        lvReturn += Me.fldSU_DeliveryTime + "|@|"
        lvReturn += Me.fldSU_CutOffTime.ToString + "|@|"
        lvReturn += Me.fldDummy_89 + "|@|"

        ' Every field, including the last, was followed by the three-character separator, so
        ' cutting the final three characters drops only the trailing one. For example, brand "A"
        ' and category 7 start as "A|@|7|@|…" and the text ends with the last field's value.
        lvReturn = lvReturn.Remove(lvReturn.Length - 3)

        Return lvReturn
    End Function

    Public Overridable Function Deserialize(pString As String) As TARTPUDECExt
        ' A string field containing "|@|" would split into extra parts and shift every later
        ' index, so string values must not contain the separator.
        Dim lvFields() As String = Split(pString, "|@|")

        ' Fields are assigned one by one, so if the text has fewer than 23 parts, an
        ' IndexOutOfRangeException stops the method with the earlier fields already overwritten.
        Me.fldBrand = lvFields(0)
        ' A string is assigned to a Long through implicit conversion, so "42" becomes 42, while
        ' empty or non-numeric text raises InvalidCastException.
        Me.fldARTCatId = lvFields(1)
        Me.fldSupplPointerTable = lvFields(2)
        Me.fldSupplPointerCd = lvFields(3)
        Me.fldSupplPointerId = lvFields(4)
        Me.fldFlagset1 = lvFields(5)
        Me.fldDeliveryTime = lvFields(6)
        ' The implicit conversion to Decimal reads the text under the current culture, matching
        ' how Serialize wrote it.
        Me.fldDecisionFactor = lvFields(7)
        Me.fldMO_DeliveryTime = lvFields(8)
        ' TimeSpan.Parse raises FormatException or OverflowException when the text is not a valid
        ' time span, for example an empty part.
        Me.fldMO_CutOffTime = TimeSpan.Parse(lvFields(9))
        Me.fldTU_DeliveryTime = lvFields(10)
        Me.fldTU_CutOffTime = TimeSpan.Parse(lvFields(11))
        Me.fldWE_DeliveryTime = lvFields(12)
        Me.fldWE_CutOffTime = TimeSpan.Parse(lvFields(13))
        Me.fldTH_DeliveryTime = lvFields(14)
        Me.fldTH_CutOffTime = TimeSpan.Parse(lvFields(15))
        Me.fldFR_DeliveryTime = lvFields(16)
        Me.fldFR_CutOffTime = TimeSpan.Parse(lvFields(17))
        Me.fldSA_DeliveryTime = lvFields(18)
        Me.fldSA_CutOffTime = TimeSpan.Parse(lvFields(19))
        Me.fldSU_DeliveryTime = lvFields(20)
        Me.fldSU_CutOffTime = TimeSpan.Parse(lvFields(21))
        Me.fldDummy_89 = lvFields(22)

        ' This instance itself is filled and returned, not a new one. Returning Me as TARTPUDECExt
        ' needs the runtime type to be TARTPUDECExt or derived from it.
        Return Me
    End Function

    Public Function FillStruct() As TARTPUDECStruct
        ' The values are copied into a new TARTPUDECStruct, so later changes to this object's
        ' properties do not change the struct's fields.
        Dim lvStruct As TARTPUDECStruct = New TARTPUDECStruct With {
                    .fldBrand = Me.fldBrand, .fldARTCatId = Me.fldARTCatId, .fldSupplPointerTable = Me.fldSupplPointerTable, .fldSupplPointerCd = Me.fldSupplPointerCd, .fldSupplPointerId = Me.fldSupplPointerId, .fldFlagset1 = Me.fldFlagset1,
                    .fldDeliveryTime = Me.fldDeliveryTime, .fldDecisionFactor = Me.fldDecisionFactor, .fldMO_DeliveryTime = Me.fldMO_DeliveryTime, .fldMO_CutOffTime = Me.fldMO_CutOffTime, .fldTU_DeliveryTime = Me.fldTU_DeliveryTime,
                    .fldTU_CutOffTime = Me.fldTU_CutOffTime, .fldWE_DeliveryTime = Me.fldWE_DeliveryTime, .fldWE_CutOffTime = Me.fldWE_CutOffTime, .fldTH_DeliveryTime = Me.fldTH_DeliveryTime, .fldTH_CutOffTime = Me.fldTH_CutOffTime,
                    .fldFR_DeliveryTime = Me.fldFR_DeliveryTime, .fldFR_CutOffTime = Me.fldFR_CutOffTime, .fldSA_DeliveryTime = Me.fldSA_DeliveryTime, .fldSA_CutOffTime = Me.fldSA_CutOffTime, .fldSU_DeliveryTime = Me.fldSU_DeliveryTime,
                    .fldSU_CutOffTime = Me.fldSU_CutOffTime, .fldDummy_89 = Me.fldDummy_89
                    }
        Return lvStruct
    End Function

    Public Sub FillType(pTARTPUDECStruct As TARTPUDECStruct)
        ' Fills this object from a struct by name, going through each setter, so one change
        ' notification is raised per property.
        Me.fldBrand = pTARTPUDECStruct.fldBrand
        Me.fldARTCatId = pTARTPUDECStruct.fldARTCatId
        Me.fldSupplPointerTable = pTARTPUDECStruct.fldSupplPointerTable
        Me.fldSupplPointerCd = pTARTPUDECStruct.fldSupplPointerCd
        Me.fldSupplPointerId = pTARTPUDECStruct.fldSupplPointerId
        Me.fldFlagset1 = pTARTPUDECStruct.fldFlagset1
        Me.fldDeliveryTime = pTARTPUDECStruct.fldDeliveryTime
        Me.fldDecisionFactor = pTARTPUDECStruct.fldDecisionFactor
        Me.fldMO_DeliveryTime = pTARTPUDECStruct.fldMO_DeliveryTime
        Me.fldMO_CutOffTime = pTARTPUDECStruct.fldMO_CutOffTime
        Me.fldTU_DeliveryTime = pTARTPUDECStruct.fldTU_DeliveryTime
        Me.fldTU_CutOffTime = pTARTPUDECStruct.fldTU_CutOffTime
        Me.fldWE_DeliveryTime = pTARTPUDECStruct.fldWE_DeliveryTime
        Me.fldWE_CutOffTime = pTARTPUDECStruct.fldWE_CutOffTime
        Me.fldTH_DeliveryTime = pTARTPUDECStruct.fldTH_DeliveryTime
        Me.fldTH_CutOffTime = pTARTPUDECStruct.fldTH_CutOffTime
        Me.fldFR_DeliveryTime = pTARTPUDECStruct.fldFR_DeliveryTime
        Me.fldFR_CutOffTime = pTARTPUDECStruct.fldFR_CutOffTime
        Me.fldSA_DeliveryTime = pTARTPUDECStruct.fldSA_DeliveryTime
        Me.fldSA_CutOffTime = pTARTPUDECStruct.fldSA_CutOffTime
        Me.fldSU_DeliveryTime = pTARTPUDECStruct.fldSU_DeliveryTime
        Me.fldSU_CutOffTime = pTARTPUDECStruct.fldSU_CutOffTime
        Me.fldDummy_89 = pTARTPUDECStruct.fldDummy_89
    End Sub

    Public Sub FillStructThrift(ByRef pTARTPUDECStruct As Object)
        ' Each member is set by late binding on an Object, resolved by name at run time. An object
        ' lacking a member named here, or whose member cannot take the value, raises an exception
        ' partway through, leaving the earlier members already set.
        pTARTPUDECStruct.fldBrand = Me.fldBrand
        pTARTPUDECStruct.fldARTCatId = Me.fldARTCatId
        pTARTPUDECStruct.fldSupplPointerTable = Me.fldSupplPointerTable
        pTARTPUDECStruct.fldSupplPointerCd = Me.fldSupplPointerCd
        pTARTPUDECStruct.fldSupplPointerId = Me.fldSupplPointerId
        pTARTPUDECStruct.fldFlagset1 = Me.fldFlagset1
        pTARTPUDECStruct.fldDeliveryTime = Me.fldDeliveryTime
        pTARTPUDECStruct.fldDecisionFactor = Me.fldDecisionFactor
        pTARTPUDECStruct.fldMO_DeliveryTime = Me.fldMO_DeliveryTime
        pTARTPUDECStruct.fldMO_CutOffTime = Me.fldMO_CutOffTime
        pTARTPUDECStruct.fldTU_DeliveryTime = Me.fldTU_DeliveryTime
        pTARTPUDECStruct.fldTU_CutOffTime = Me.fldTU_CutOffTime
        pTARTPUDECStruct.fldWE_DeliveryTime = Me.fldWE_DeliveryTime
        pTARTPUDECStruct.fldWE_CutOffTime = Me.fldWE_CutOffTime
        pTARTPUDECStruct.fldTH_DeliveryTime = Me.fldTH_DeliveryTime
        pTARTPUDECStruct.fldTH_CutOffTime = Me.fldTH_CutOffTime
        pTARTPUDECStruct.fldFR_DeliveryTime = Me.fldFR_DeliveryTime
        pTARTPUDECStruct.fldFR_CutOffTime = Me.fldFR_CutOffTime
        pTARTPUDECStruct.fldSA_DeliveryTime = Me.fldSA_DeliveryTime
        pTARTPUDECStruct.fldSA_CutOffTime = Me.fldSA_CutOffTime
        pTARTPUDECStruct.fldSU_DeliveryTime = Me.fldSU_DeliveryTime
        pTARTPUDECStruct.fldSU_CutOffTime = Me.fldSU_CutOffTime
        pTARTPUDECStruct.fldDummy_89 = Me.fldDummy_89
    End Sub

    Public Sub FillTypeThrift(pTARTPUDECStruct As Object)
        ' Members are read by late binding and converted to each property's type at run time. A
        ' missing member or an unconvertible value raises an exception after the earlier
        ' properties have already been assigned and notified.
        Me.fldBrand = pTARTPUDECStruct.fldBrand
        Me.fldARTCatId = pTARTPUDECStruct.fldARTCatId
        Me.fldSupplPointerTable = pTARTPUDECStruct.fldSupplPointerTable
        Me.fldSupplPointerCd = pTARTPUDECStruct.fldSupplPointerCd
        Me.fldSupplPointerId = pTARTPUDECStruct.fldSupplPointerId
        Me.fldFlagset1 = pTARTPUDECStruct.fldFlagset1
        Me.fldDeliveryTime = pTARTPUDECStruct.fldDeliveryTime
        Me.fldDecisionFactor = pTARTPUDECStruct.fldDecisionFactor
        Me.fldMO_DeliveryTime = pTARTPUDECStruct.fldMO_DeliveryTime
        Me.fldMO_CutOffTime = pTARTPUDECStruct.fldMO_CutOffTime
        Me.fldTU_DeliveryTime = pTARTPUDECStruct.fldTU_DeliveryTime
        Me.fldTU_CutOffTime = pTARTPUDECStruct.fldTU_CutOffTime
        Me.fldWE_DeliveryTime = pTARTPUDECStruct.fldWE_DeliveryTime
        Me.fldWE_CutOffTime = pTARTPUDECStruct.fldWE_CutOffTime
        Me.fldTH_DeliveryTime = pTARTPUDECStruct.fldTH_DeliveryTime
        Me.fldTH_CutOffTime = pTARTPUDECStruct.fldTH_CutOffTime
        Me.fldFR_DeliveryTime = pTARTPUDECStruct.fldFR_DeliveryTime
        Me.fldFR_CutOffTime = pTARTPUDECStruct.fldFR_CutOffTime
        Me.fldSA_DeliveryTime = pTARTPUDECStruct.fldSA_DeliveryTime
        Me.fldSA_CutOffTime = pTARTPUDECStruct.fldSA_CutOffTime
        Me.fldSU_DeliveryTime = pTARTPUDECStruct.fldSU_DeliveryTime
        Me.fldSU_CutOffTime = pTARTPUDECStruct.fldSU_CutOffTime
        Me.fldDummy_89 = pTARTPUDECStruct.fldDummy_89
    End Sub

End Class
End Namespace
