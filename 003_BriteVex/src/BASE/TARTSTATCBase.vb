Option Explicit On
Option Infer On

Imports WellaVan
Imports BriteVex.STRUCT
Imports BriteVex.EXT

Namespace BASE

    <Serializable()>
    Public Class TARTSTATCBase
        Inherits GLBTypeBase

        ''' <summary>
        ''' Backing fields for the properties below. Serialize writes them and Deserialize reads
        ''' them back in this exact order, so a new field must go at the same position in both
        ''' methods.
        ''' </summary>
        Private pvBrandShortCode As String
        Private pvArticleName As String
        ''' <summary>
        ''' Ten Single values with no further meaning in this code. They round-trip through
        ''' Serialize as text in the current culture's number format.
        ''' </summary>
        Private pvVar1 As Single
        Private pvVar2 As Single
        Private pvVar3 As Single
        Private pvVar4 As Single
        Private pvVar5 As Single
        Private pvVar6 As Single
        Private pvVar7 As Single
        Private pvVar8 As Single
        Private pvVar9 As Single
        Private pvVar10 As Single
        Private pvDummy20 As String

        ''' <summary>
        ''' Each setter stores the value and then raises NotifyPropertyChanged from GLBTypeBase,
        ''' even when the new value equals the old one. Bound listeners therefore see every
        ''' assignment, including those made by Clear, DeepClone, Deserialize and the Fill methods.
        ''' </summary>
        Public Overridable Property fldBrandShortCode As String
            Get
                Return pvBrandShortCode
            End Get
            Set(value As String)
                pvBrandShortCode = value
                NotifyPropertyChanged("fldBrandShortCode")
            End Set
        End Property
        Public Overridable Property fldArticleName As String
            Get
                Return pvArticleName
            End Get
            Set(value As String)
                pvArticleName = value
                NotifyPropertyChanged("fldArticleName")
            End Set
        End Property
        Public Overridable Property fldVar1 As Single
            Get
                Return pvVar1
            End Get
            Set(value As Single)
                pvVar1 = value
                NotifyPropertyChanged("fldVar1")
            End Set
        End Property
        Public Overridable Property fldVar2 As Single
            Get
                Return pvVar2
            End Get
            Set(value As Single)
                pvVar2 = value
                NotifyPropertyChanged("fldVar2")
            End Set
        End Property
        Public Overridable Property fldVar3 As Single
            Get
                Return pvVar3
            End Get
            Set(value As Single)
                pvVar3 = value
                NotifyPropertyChanged("fldVar3")
            End Set
        End Property
        Public Overridable Property fldVar4 As Single
            Get
                Return pvVar4
            End Get
            Set(value As Single)
                pvVar4 = value
                NotifyPropertyChanged("fldVar4")
            End Set
        End Property
        Public Overridable Property fldVar5 As Single
            Get
                Return pvVar5
            End Get
            Set(value As Single)
                pvVar5 = value
                NotifyPropertyChanged("fldVar5")
            End Set
        End Property
        Public Overridable Property fldVar6 As Single
            Get
                Return pvVar6
            End Get
            Set(value As Single)
                pvVar6 = value
                NotifyPropertyChanged("fldVar6")
            End Set
        End Property
        Public Overridable Property fldVar7 As Single
            Get
                Return pvVar7
            End Get
            Set(value As Single)
                pvVar7 = value
                NotifyPropertyChanged("fldVar7")
            End Set
        End Property
        Public Overridable Property fldVar8 As Single
            Get
                Return pvVar8
            End Get
            Set(value As Single)
                pvVar8 = value
                NotifyPropertyChanged("fldVar8")
            End Set
        End Property
        Public Overridable Property fldVar9 As Single
            Get
                Return pvVar9
            End Get
            Set(value As Single)
                pvVar9 = value
                NotifyPropertyChanged("fldVar9")
            End Set
        End Property
        Public Overridable Property fldVar10 As Single
            Get
                Return pvVar10
            End Get
            Set(value As Single)
                pvVar10 = value
                NotifyPropertyChanged("fldVar10")
            End Set
        End Property
        Public Overridable Property fldDummy20 As String
            Get
                Return pvDummy20
            End Get
            Set(value As String)
                pvDummy20 = value
                NotifyPropertyChanged("fldDummy20")
            End Set
        End Property
        ''' <summary>
        ''' Resets through the properties rather than the backing fields, so one notification is
        ''' raised per field. Strings become String.Empty rather than Nothing, and Serialize writes
        ''' that as an empty piece.
        ''' </summary>
        Public Overrides Sub Clear()
            fldBrandShortCode = String.Empty
            fldArticleName = String.Empty
            fldVar1 = 0
            fldVar2 = 0
            fldVar3 = 0
            fldVar4 = 0
            fldVar5 = 0
            fldVar6 = 0
            fldVar7 = 0
            fldVar8 = 0
            fldVar9 = 0
            fldVar10 = 0
            fldDummy20 = String.Empty

        End Sub

        ''' <summary>
        ''' MemberwiseClone keeps the runtime type, so the DirectCast succeeds only when this
        ''' instance is a TARTSTATCExt or derives from it. Every field declared here is a String or
        ''' a Single, so the copy shares no mutable state declared in this class.
        ''' </summary>
        Public Overridable Function ShallowClone() As TARTSTATCExt
            Return DirectCast(Me.MemberwiseClone(), TARTSTATCExt)
        End Function

        ''' <summary>
        ''' Builds a new TARTSTATCExt and copies the thirteen properties one by one. Unlike
        ''' ShallowClone, state held in GLBTypeBase is not carried over, and each assignment raises
        ''' a notification on the new object.
        ''' </summary>
        Public Overridable Function DeepClone() As TARTSTATCExt
            Dim pARTSTATC As New TARTSTATCExt

            pARTSTATC.fldBrandShortCode = Me.fldBrandShortCode
            pARTSTATC.fldArticleName = Me.fldArticleName
            pARTSTATC.fldVar1 = Me.fldVar1
            pARTSTATC.fldVar2 = Me.fldVar2
            pARTSTATC.fldVar3 = Me.fldVar3
            pARTSTATC.fldVar4 = Me.fldVar4
            pARTSTATC.fldVar5 = Me.fldVar5
            pARTSTATC.fldVar6 = Me.fldVar6
            pARTSTATC.fldVar7 = Me.fldVar7
            pARTSTATC.fldVar8 = Me.fldVar8
            pARTSTATC.fldVar9 = Me.fldVar9
            pARTSTATC.fldVar10 = Me.fldVar10
            pARTSTATC.fldDummy20 = Me.fldDummy20

            Return pARTSTATC
        End Function

        ''' <summary>
        ''' Writes the thirteen fields in declaration order, each followed by "|@|", then drops the
        ''' last three characters, which are exactly the final separator. A field that itself
        ''' contains "|@|" would shift every following field when Deserialize splits the line.
        ''' </summary>
        Public Overridable Function Serialize() As String

            Dim pLine As String = String.Empty
            pLine = pLine & Me.fldBrandShortCode & "|@|"
            pLine = pLine & Me.fldArticleName & "|@|"
            ' Single.ToString uses the current culture, so 1.5 may be written as "1,5".
            ' Deserialize converts back with the current culture too, so a line reads back
            ' correctly only under a matching culture.
            pLine = pLine & Me.fldVar1.ToString() & "|@|"
            pLine = pLine & Me.fldVar2.ToString() & "|@|"
            pLine = pLine & Me.fldVar3.ToString() & "|@|"
            pLine = pLine & Me.fldVar4.ToString() & "|@|"
            pLine = pLine & Me.fldVar5.ToString() & "|@|"
            pLine = pLine & Me.fldVar6.ToString() & "|@|"
            pLine = pLine & Me.fldVar7.ToString() & "|@|"
            pLine = pLine & Me.fldVar8.ToString() & "|@|"
            pLine = pLine & Me.fldVar9.ToString() & "|@|"
            pLine = pLine & Me.fldVar10.ToString() & "|@|"
            ' Example: take fldBrandShortCode "AB", fldArticleName "X", all Var fields 0 and an
            ' empty fldDummy20. The line ends "...|@|0|@||@|" and trimming gives
            ' "AB|@|X|@|0|@|...|@|0|@|", whose trailing empty piece reads back as the empty
            ' fldDummy20. A Nothing string concatenates as empty, so it comes back as
            ' String.Empty.
            pLine = pLine & Me.fldDummy20 & "|@|"

            ' Remove the trailing separator and exit
            pLine = pLine.Remove(pLine.Length - 3)
            Return pLine
        End Function

        ''' <summary>
        ''' Fills this instance in place from a line made by Serialize and returns Me through an
        ''' implicit narrowing to TARTSTATCExt. That narrowing holds only when the instance really
        ''' is a TARTSTATCExt.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As TARTSTATCExt

            ' Splits on the exact separator with binary, case-sensitive comparison, and pieces are
            ' taken by position. A line with fewer than thirteen pieces throws
            ' IndexOutOfRangeException after the earlier fields have already been overwritten, and
            ' pieces past the thirteenth are ignored.
            Dim pRESULT As String() = Split(pString, "|@|", , vbBinaryCompare)
            Dim CurrentEntry As Integer = 0

            Me.fldBrandShortCode = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldArticleName = pRESULT(CurrentEntry) : CurrentEntry += 1
            ' The text is converted to Single implicitly using the current culture. An empty or
            ' non-numeric piece throws InvalidCastException, leaving the fields before it already
            ' set.
            Me.fldVar1 = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldVar2 = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldVar3 = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldVar4 = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldVar5 = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldVar6 = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldVar7 = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldVar8 = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldVar9 = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldVar10 = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldDummy20 = pRESULT(CurrentEntry) : CurrentEntry += 1


            Return Me
        End Function

#Region "Struct - Type Fillings"
        'Typefilling
        Public Function FillStruct() As TARTSTATCStruct
            ' Copies each property into a new TARTSTATCStruct field by field.
            Dim pRet As New TARTSTATCStruct

            pRet.fldBrandShortCode = Me.fldBrandShortCode
            pRet.fldArticleName = Me.fldArticleName
            pRet.fldVar1 = Me.fldVar1
            pRet.fldVar2 = Me.fldVar2
            pRet.fldVar3 = Me.fldVar3
            pRet.fldVar4 = Me.fldVar4
            pRet.fldVar5 = Me.fldVar5
            pRet.fldVar6 = Me.fldVar6
            pRet.fldVar7 = Me.fldVar7
            pRet.fldVar8 = Me.fldVar8
            pRet.fldVar9 = Me.fldVar9
            pRet.fldVar10 = Me.fldVar10
            pRet.fldDummy20 = Me.fldDummy20

            Return pRet
        End Function

        ''' <summary>
        ''' The reverse of FillStruct: it goes through the setters, so it raises one notification
        ''' per field.
        ''' </summary>
        Public Sub FillType(ByVal pTARTSTATCStruct As TARTSTATCStruct)

            Me.fldBrandShortCode = pTARTSTATCStruct.fldBrandShortCode
            Me.fldArticleName = pTARTSTATCStruct.fldArticleName
            Me.fldVar1 = pTARTSTATCStruct.fldVar1
            Me.fldVar2 = pTARTSTATCStruct.fldVar2
            Me.fldVar3 = pTARTSTATCStruct.fldVar3
            Me.fldVar4 = pTARTSTATCStruct.fldVar4
            Me.fldVar5 = pTARTSTATCStruct.fldVar5
            Me.fldVar6 = pTARTSTATCStruct.fldVar6
            Me.fldVar7 = pTARTSTATCStruct.fldVar7
            Me.fldVar8 = pTARTSTATCStruct.fldVar8
            Me.fldVar9 = pTARTSTATCStruct.fldVar9
            Me.fldVar10 = pTARTSTATCStruct.fldVar10
            Me.fldDummy20 = pTARTSTATCStruct.fldDummy20
        End Sub

        ''' <summary>
        ''' The target is typed Object, so each member assignment is resolved by late binding at run
        ''' time. Any object with writable members of these names is accepted, and a missing member
        ''' or unconvertible value fails only when its line runs, after the earlier members are
        ''' written.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTSTATCStruct As Object)
            pTARTSTATCStruct.fldBrandShortCode = Me.fldBrandShortCode
            pTARTSTATCStruct.fldArticleName = Me.fldArticleName
            pTARTSTATCStruct.fldVar1 = Me.fldVar1
            pTARTSTATCStruct.fldVar2 = Me.fldVar2
            pTARTSTATCStruct.fldVar3 = Me.fldVar3
            pTARTSTATCStruct.fldVar4 = Me.fldVar4
            pTARTSTATCStruct.fldVar5 = Me.fldVar5
            pTARTSTATCStruct.fldVar6 = Me.fldVar6
            pTARTSTATCStruct.fldVar7 = Me.fldVar7
            pTARTSTATCStruct.fldVar8 = Me.fldVar8
            pTARTSTATCStruct.fldVar9 = Me.fldVar9
            pTARTSTATCStruct.fldVar10 = Me.fldVar10
            pTARTSTATCStruct.fldDummy20 = Me.fldDummy20
        End Sub

        ''' <summary>
        ''' Reads the same thirteen members by late binding and converts each to the property's type
        ''' at run time. As in Deserialize, a failure partway leaves the fields assigned before it
        ''' changed.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTARTSTATCStruct As Object)

            Me.fldBrandShortCode = pTARTSTATCStruct.fldBrandShortCode
            Me.fldArticleName = pTARTSTATCStruct.fldArticleName
            Me.fldVar1 = pTARTSTATCStruct.fldVar1
            Me.fldVar2 = pTARTSTATCStruct.fldVar2
            Me.fldVar3 = pTARTSTATCStruct.fldVar3
            Me.fldVar4 = pTARTSTATCStruct.fldVar4
            Me.fldVar5 = pTARTSTATCStruct.fldVar5
            Me.fldVar6 = pTARTSTATCStruct.fldVar6
            Me.fldVar7 = pTARTSTATCStruct.fldVar7
            Me.fldVar8 = pTARTSTATCStruct.fldVar8
            Me.fldVar9 = pTARTSTATCStruct.fldVar9
            Me.fldVar10 = pTARTSTATCStruct.fldVar10
            Me.fldDummy20 = pTARTSTATCStruct.fldDummy20
        End Sub
#End Region

    End Class

End Namespace
