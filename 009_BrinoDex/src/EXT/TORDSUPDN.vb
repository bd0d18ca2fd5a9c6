' Adds a SupplierName display value to the TORDSUPDN record and carries it through Clear and
' DeepClone; the two collection classes only inherit from their bases.
Imports LyGlobal
Imports BrinoDex.BASE


Namespace EXT

        <Serializable()> _
        Public Class TORDSUPDNCollExt
            Inherits TORDSUPDNCollBase
        End Class

        <Serializable>
        Public Class TORDSUPDNCollObsExt
            Inherits TORDSUPDNCollObsBase
        End Class

#Region "class TORDSUPDNExtended"

        <Serializable()> _
        Public Class TORDSUPDNExt
            Inherits TORDSUPDNBase

            Private pvSupplierName As String
            Public Property SupplierName() As String
                Get
                    Return pvSupplierName
                End Get
                Set(ByVal value As String)
                    pvSupplierName = value
                    NotifyPropertyChanged("SupplierName")
                End Set
            End Property

            ''' <summary>
            ''' Unlike the sibling classes, this one empties SupplierName before the base reset
            ''' runs.
            ''' </summary>
            Public Overrides Sub Clear()
                SupplierName = String.Empty
                MyBase.Clear()
            End Sub

            Private pvHasPostAnnouncement As Boolean

            ''' <summary>
            ''' Uses the object returned by the base DeepClone as the copy, then sets that copy's
            ''' SupplierName from this instance. The assignment also raises a change notification on
            ''' the copy.
            ''' </summary>
            Public Overrides Function DeepClone() As TORDSUPDNExt
                Dim lReturnCopy As New TORDSUPDNExt
                Dim lMyBaseCopy As TORDSUPDNExt = MyBase.DeepClone()
                lReturnCopy = lMyBaseCopy
                lReturnCopy.SupplierName = SupplierName

                Return lReturnCopy
            End Function

        End Class

#End Region

End Namespace
