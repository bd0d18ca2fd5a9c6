' Extends the base record type with an original and a replacement article name. Each setter raises
' a change notification through NotifyPropertyChanged. Clear and FillType reset or load both names
' along with the base state, and hand the base part to the base class.
Imports System.Runtime.CompilerServices
Imports LyBAS01T.LyBAS01T
Imports LyGLB00T

Namespace EXT

    <Serializable()> _
    Public Class TARTVALIDExt : Inherits BASE.TARTVALIDBase

        Private pvOriginalArticleName As String = Nothing
        Private pvReplaArticleName As String = Nothing

#Region "Graphic interface extension for xpopup frmART02A.xaml"

        Public Property OriginalArticleName() As String
            Get
                Return pvOriginalArticleName
            End Get

            Set(ByVal value As String)
                pvOriginalArticleName = value
                NotifyPropertyChanged("OriginalArticleName")
            End Set
        End Property
        Public Property ReplaArticleName() As String
            Get
                Return pvReplaArticleName
            End Get

            Set(ByVal value As String)
                pvReplaArticleName = value
                NotifyPropertyChanged("ReplaArticleName")
            End Set
        End Property


        ''' <summary>
        ''' Sets both names to empty strings rather than Nothing, then resets the base state.
        ''' </summary>
        Public Overrides Sub Clear()
            OriginalArticleName = String.Empty
            ReplaArticleName = String.Empty
            MyBase.Clear()
        End Sub
        Public Sub FillType(ByVal pTARTVALIDStruct As STRUCT.EXT.TARTVALIDStructExt)
            ' Base fields load first from the nested struct, then the two names are copied, each
            ' raising its own notification.
            MyBase.FillType(pTARTVALIDStruct.TARTVALIDStruct)
            OriginalArticleName = pTARTVALIDStruct.OriginalArticleName
            ReplaArticleName = pTARTVALIDStruct.ReplaArticleName
        End Sub

#End Region

    End Class
End Namespace
