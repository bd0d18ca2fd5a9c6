' Holds one record of two Long ids and the string fldDummy_20, and converts it to and from
' "|@|"-joined text, a STRUCT type and late-bound objects. Setters report each change by name, and
' Deserialize reads the positions that Serialize writes, in the order fldTBL_CATEG_ID,
' fldTBL_INVPRGRP00_ID, fldDummy_20.
Namespace BASE
    <Serializable()>
    Public Class TINVCATPGBase
        Inherits WellaVan.GLBTypeBase

        'Dim var
        Private pvTBL_CATEG_ID As Long
        Private pvTBL_INVPRGRP00_ID As Long
        Private pvDummy_20 As String

        'Property
        Public Overridable Property fldTBL_CATEG_ID() As Long
            Get
                Return pvTBL_CATEG_ID
            End Get
            Set(ByVal Value As Long)
                pvTBL_CATEG_ID = Value
                ' No equality check is made, so each assignment notifies. The name string must be
                ' changed by hand if the property is renamed.
                NotifyPropertyChanged("fldTBL_CATEG_ID")
            End Set
        End Property
        Public Overridable Property fldTBL_INVPRGRP00_ID() As Long
            Get
                Return pvTBL_INVPRGRP00_ID
            End Get
            Set(ByVal Value As Long)
                pvTBL_INVPRGRP00_ID = Value
                NotifyPropertyChanged("fldTBL_INVPRGRP00_ID")
            End Set
        End Property
        Public Overridable Property fldDummy_20() As String
            Get
                Return pvDummy_20
            End Get
            Set(ByVal Value As String)
                pvDummy_20 = Value
                NotifyPropertyChanged("fldDummy_20")
            End Set
        End Property
        ''' <summary>
        ''' The ids go to 0 and fldDummy_20 to an empty string rather than Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            fldTBL_CATEG_ID = 0
            fldTBL_INVPRGRP00_ID = 0
            fldDummy_20 = String.Empty
        End Sub

        Public Overridable Function ShallowClone() As EXT.TINVCatpgExt
            ' DirectCast needs the runtime type to be EXT.TINVCatpgExt or derived from it, else it
            ' throws InvalidCastException; MemberwiseClone runs no setters.
            Return DirectCast(Me.MemberwiseClone(), EXT.TINVCatpgExt)
        End Function
        Public Overridable Function DeepClone() As EXT.TINVCatpgExt
            Dim mydata As New EXT.TINVCatpgExt()

            'Load Data
            mydata.fldTBL_CATEG_ID = fldTBL_CATEG_ID

            mydata.fldTBL_INVPRGRP00_ID = fldTBL_INVPRGRP00_ID

            mydata.fldDummy_20 = fldDummy_20

            Return mydata
        End Function

        Public Overridable Function Serialize() As String
            ' Worked example: ids 5 and 9 with fldDummy_20 "x" build "5|@|9|@|x|@|", and the cut
            ' leaves "5|@|9|@|x". A fldDummy_20 containing "|@|" would read back as extra parts.
            Serialize = String.Empty

            'Load Data
            Serialize &= fldTBL_CATEG_ID.ToString() & "|@|"

            Serialize &= fldTBL_INVPRGRP00_ID.ToString() & "|@|"

            Serialize &= fldDummy_20 & "|@|"

            Serialize = Serialize.Remove(Serialize.Length - 3)
        End Function
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TINVCatpgExt
            ' Fills and returns this instance. A non-numeric first part throws before anything
            ' changes. Fewer than three parts throws IndexOutOfRangeException after the ids have
            ' been set.
            Dim myarray As String() = Split(pString, "|@|")

            'Load Data
            fldTBL_CATEG_ID = CLng(myarray(0))

            fldTBL_INVPRGRP00_ID = CLng(myarray(1))

            fldDummy_20 = myarray(2)

            Return Me
        End Function

        'Fill Structure Object
        Public Function FillStruct() As STRUCT.TINVCATPGStruct
            Dim o As New STRUCT.TINVCATPGStruct
            With o

                'Load Data
                .fldTBL_CATEG_ID = fldTBL_CATEG_ID

                .fldTBL_INVPRGRP00_ID = fldTBL_INVPRGRP00_ID

                .fldDummy_20 = fldDummy_20

            End With
            Return o
        End Function

        'Fill Type
        Public Sub FillType(ByVal pTINVCATPGStruct As STRUCT.TINVCATPGStruct)
            With pTINVCATPGStruct

                'Load Data
                fldTBL_CATEG_ID = .fldTBL_CATEG_ID

                fldTBL_INVPRGRP00_ID = .fldTBL_INVPRGRP00_ID

                fldDummy_20 = .fldDummy_20

            End With
        End Sub

        'Fill Structure Object Thrift
        Public Sub FillStructThrift(ByRef pTINVCATPGStruct As Object)

            'Load Data
            pTINVCATPGStruct.fldTBL_CATEG_ID = fldTBL_CATEG_ID

            ' Late bound through Object: members are found by name at run time, so a target
            ' missing one throws partway, after the earlier assignments.
            pTINVCATPGStruct.fldTBL_INVPRGRP00_ID = fldTBL_INVPRGRP00_ID

            pTINVCATPGStruct.fldDummy_20 = fldDummy_20

        End Sub

        'Fill Type Thrift
        Public Sub FillTypeThrift(ByVal pTINVCATPGStruct As Object)
            'Load Data
            fldTBL_CATEG_ID = pTINVCATPGStruct.fldTBL_CATEG_ID

            ' Each value is read by name and converted to this field's type. A failure leaves the
            ' fields assigned before it already changed.
            fldTBL_INVPRGRP00_ID = pTINVCATPGStruct.fldTBL_INVPRGRP00_ID

            fldDummy_20 = pTINVCATPGStruct.fldDummy_20

        End Sub

    End Class

End Namespace
