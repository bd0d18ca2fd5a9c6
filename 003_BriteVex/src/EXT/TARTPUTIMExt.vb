' Adds a relation name and three Boolean views over fldFlagset1, which holds a C_FLAGREQUEST
' value. Include and Reserve together form one state: CREATED means included only, UPDATED means
' included and reserved, and DELETED means excluded. All writes go through fldFlagset1.
Imports BriteVex.BASE
Imports BriteVex.ENUMS

Namespace EXT
<Serializable()> Public Class TARTPUTIMExt
    Inherits TARTPUTIMBase

    Private pvRelationName As String
    Public Property RelationName() As String
        Get
            Return pvRelationName
        End Get
        Set(ByVal Value As String)
            pvRelationName = Value
            NotifyPropertyChanged("RelationName")
        End Set
    End Property
    ''' <summary>
    ''' Every write, whether made directly or through Include or Reserve, raises notifications for
    ''' all three derived properties, so bound views refresh together.
    ''' </summary>
    Public Overrides Property fldFlagset1 As Short
        Get
            Return MyBase.fldFlagset1
        End Get
        Set(value As Short)
            MyBase.fldFlagset1 = value
            NotifyPropertyChanged("Include")
            NotifyPropertyChanged("Reserve")
            NotifyPropertyChanged("Purchase")
        End Set
    End Property

    ''' <summary>
    ''' True only for CREATED; UPDATED and any other value, DELETED included, leave the default
    ''' False.
    ''' </summary>
    Public ReadOnly Property Purchase() As Boolean
        Get
            Dim lvreturn as Boolean
            Select Case MyBase.fldFlagset1
                Case Is = C_FLAGREQUEST.CREATED
                    lvreturn = true
                Case Is = C_FLAGREQUEST.UPDATED
                    lvreturn = false
            End Select

            Return  lvreturn
        End Get
    End Property

    Public Property Include() As Boolean
        Get
            Dim lvreturn As Boolean
            Select Case fldFlagset1
                Case Is = C_FLAGREQUEST.CREATED, C_FLAGREQUEST.UPDATED
                    lvreturn = True
                Case Else
                    lvreturn = False
            End Select


            Return lvreturn
        End Get
        Set(ByVal Value As Boolean)

            ' Turning Include on keeps the current Reserve state, so a reserved item stays UPDATED
            ' and any other item becomes CREATED. Turning it off sets DELETED, which also clears
            ' Reserve.
            If Value Then
                If Reserve Then
                    fldFlagset1 = C_FLAGREQUEST.UPDATED
                Else
                    fldFlagset1 = C_FLAGREQUEST.CREATED
                End If
            Else
                fldFlagset1 = C_FLAGREQUEST.DELETED
            End If

            NotifyPropertyChanged("Include")
        End Set
    End Property


    Public Property Reserve() As Boolean
        Get
            Dim lvreturn As Boolean

            Select Case fldFlagset1
                Case Is = C_FLAGREQUEST.UPDATED
                    lvreturn = True
                Case Else
                    lvreturn = False
            End Select
            Return lvreturn
        End Get
        Set(ByVal Value As Boolean)

            ' Reserving implies inclusion, so True always sets UPDATED. False falls back to
            ' CREATED if the item was included, and to DELETED otherwise.
            If Value Then
                fldFlagset1 = C_FLAGREQUEST.UPDATED
            Else
                If Include Then
                    fldFlagset1 = C_FLAGREQUEST.CREATED
                Else
                    fldFlagset1 = C_FLAGREQUEST.DELETED
                End If

            End If

            NotifyPropertyChanged("Reserve")
        End Set
    End Property

    ''' <summary>
    ''' Reserve = False gives CREATED or DELETED, then Include = True with Reserve off gives
    ''' CREATED, so Clear always ends at CREATED.
    ''' </summary>
    Public Overrides Sub Clear()
        RelationName = String.Empty

        Reserve = False
        Include = True

    End Sub

    ''' <summary>
    ''' Setting Include and then Reserve rebuilds the source flag whatever the base clone held.
    ''' UPDATED ends with Reserve True, CREATED ends with Reserve False and Include True, and
    ''' DELETED stays DELETED.
    ''' </summary>
    Public Overloads Overrides Function DeepClone() As TARTPUTIMExt
        Dim lvreturn As New TARTPUTIMExt

        lvreturn = MyBase.DeepClone
        lvreturn.RelationName = RelationName
        lvreturn.Include = Include
        lvreturn.Reserve = Reserve

        Return lvreturn
    End Function

End Class

End Namespace
