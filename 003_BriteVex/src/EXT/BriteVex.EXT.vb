' Adds to the base entity and collection classes, and most subclasses here add nothing.
' TARTNAMXXExt gains a LanguageCd property that raises change notification. TARTAlterExt holds a
' linked TARTArticExt. Both classes extend Clear to reset their own addition after the base reset.
' The two article collections replace Contains with a test that compares fldId values.
Imports BriteVex.BASE
Imports Newtonsoft.Json

Namespace EXT

#Region "Log"

<Serializable()>
Public Class TARTLOGCHCollObsExt
    Inherits TARTLOGCHCollObsBase
End Class

<Serializable()>
Public Class TARTLOGCHExt
    Inherits TARTLOGCHBase
End Class

#End Region

<Serializable()>
Public Class TARTNAMXXCollExt
    Inherits TARTNAMXXCollBase
End Class

<Serializable()>
Public Class TARTNAMXXCollObsExt
    Inherits TARTNAMXXCollObsBase
End Class

<Serializable()>
Public Class TARTNAMXXExt
    Inherits TARTNAMXXBase

    Dim pvLanguageCd As String

    Public Property LanguageCd() As String
        Get
            Return pvLanguageCd
        End Get
        Set(ByVal value As String)
            pvLanguageCd = value
            ' Raises the change event on every set, even when the value is unchanged.
            NotifyPropertyChanged("LanguageCd")
        End Set
    End Property

    Public Overrides Sub Clear()
        MyBase.Clear()
        ' Clearing sets the code to an empty string rather than Nothing.
        LanguageCd = String.Empty
    End Sub

End Class

Public Class TARTPackhCollExt
    Inherits TARTPackhCollBase
End Class

Public Class TARTPackhExt
    Inherits TARTPackhBase
End Class
Public Class TARTPackt00CollExt
    Inherits TARTPackt00CollBase
End Class

Public Class TARTPackt00Ext
    Inherits TARTPackt00Base
End Class

Public Class TARTPackuExt
    Inherits TARTPACKUBase
End Class

Public Class TARTPackuCollExt
    Inherits TARTPACKUCollBase
End Class

Public Class TARTPackuCollObsExt
    Inherits TARTPACKUCollObsBase
End Class
Public Class TARTAlterCollExt
    Inherits TARTALTERCollBase
End Class
Public Class TARTAlterCollObsExt
    Inherits TARTALTERCollObsBase
End Class
Public Class TARTAlterExt
    Inherits TARTALTERBase

    Dim pvTARTArtic As TARTArticExt
    Public Property TARTArtic As TARTArticExt
        Get
            Return pvTARTArtic
        End Get
        Set(value As TARTArticExt)
            pvTARTArtic = value
            NotifyPropertyChanged("TARTArtic")
        End Set
    End Property

    Public Overrides Sub Clear()
        MyBase.Clear()
        ' Clear replaces the link with a new empty instance, so TARTArtic is not Nothing after
        ' Clear.
        TARTArtic = New TARTArticExt
    End Sub

End Class

Public Class TARTArticCollExt
    Inherits TARTARTICCollBase

    ''' <summary>
    ''' Shadows hides the base Contains only for calls made through a TARTArticCollExt reference.
    ''' Two items with equal fldId count as a match even if they are different objects.
    ''' </summary>
    Public Shadows Function Contains(pTARTArtic As TARTArticExt) As Boolean
        ' The function name acts as the result variable, so an empty collection returns False.
        Contains = False
        For Each lTARTArtic As TARTArticExt In Me
            If lTARTArtic.fldId = pTARTArtic.fldId Then
                Contains = True
                Exit For
            End If

        Next

    End Function
End Class

Public Class TARTArticCollObsExt
    Inherits TARTARTICCollObsBase

    ''' <summary>
    ''' Uses the same fldId matching as TARTArticCollExt.Contains and stops at the first match.
    ''' </summary>
    Public Shadows Function Contains(pTARTArtic As TARTArticExt) As Boolean
        Contains = False
        For Each lTARTArtic As TARTArticExt In Me

            If lTARTArtic.fldId = pTARTArtic.fldId Then
                Contains = True
                Exit For
            End If

        Next

    End Function
End Class

End Namespace
