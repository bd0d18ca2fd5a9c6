' Holds one parameter entirely as text: a type, a value, a data type and a trailing text field.
' The value is never converted here, so whatever fldDataType names has to be applied by the code
' that reads it. Each setter stores its value and then calls the inherited NotifyPropertyChanged
' with the property name, and Clear empties all four through those setters. TBASParamCollBase is
' an ordered collection of EXT.TBASParamExt items.
Namespace BASE
    Public Class TBASParamBase
        Inherits WellaVan.GLBTypeBase


#Region "Property Fields Attributes"

        Private pvType As String

        ''' <summary>
        ''' Kept as raw text whatever fldDataType says; no parsing or check happens on set.
        ''' </summary>
        Private pvValue As String

        Private pvDataType As String

        Private pvDummy20 As String

#End Region

#Region "Public Property"

        ''' <summary>
        ''' fldType attribute
        ''' </summary>
        Public Property fldType() As String
            Get
                Return Me.pvType
            End Get
            Set(value As String)
                Me.pvType = value
                Me.NotifyPropertyChanged("fldType")
            End Set
        End Property


        ''' <summary>
        ''' fldValue attribute
        ''' </summary>
        Public Property fldValue() As String
            Get
                Return Me.pvValue
            End Get
            Set(value As String)
                Me.pvValue = value
                Me.NotifyPropertyChanged("fldValue")
            End Set
        End Property


        ''' <summary>
        ''' fldDataType attribute
        ''' </summary>
        Public Property fldDataType() As String
            Get
                Return Me.pvDataType
            End Get
            Set(value As String)
                Me.pvDataType = value
                Me.NotifyPropertyChanged("fldDataType")
            End Set
        End Property


        ''' <summary>
        ''' fldDummy20 attribute
        ''' </summary>
        Public Property fldDummy20() As String
            Get
                Return Me.pvDummy20
            End Get
            Set(value As String)
                Me.pvDummy20 = value
                Me.NotifyPropertyChanged("fldDummy20")
            End Set
        End Property


#End Region

        Public Overrides Sub Clear()

            ' Four notifications, one per property, in declaration order; every field ends as
            ' String.Empty rather than Nothing.
            Me.fldType = String.Empty
            Me.fldValue = String.Empty
            Me.fldDataType = String.Empty
            Me.fldDummy20 = String.Empty

        End Sub


    End Class


    Public Class TBASParamCollBase
        Inherits System.Collections.ObjectModel.Collection(Of EXT.TBASParamExt)


        Public Sub New()
            MyBase.New()

        End Sub

    End Class

End Namespace
