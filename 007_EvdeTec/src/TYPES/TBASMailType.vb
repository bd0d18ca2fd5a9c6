Imports WellaVan
Imports EvdeTec.ENUMS
Imports Telerik.Windows.Documents.Model

Namespace TYPES
''' <summary>
''' An e-mail draft. The constructor calls Clear, so every address book, the HTML body and the
''' attachment list are non-null after construction.
''' </summary>
Public Class TBASMailType
    Inherits GLBTypeBase

    ''' <summary>
    ''' Backing field for Mode. Clear resets it to PlainText.
    ''' </summary>
    Private pvMode As TBASMailModeEnum
    Public Property Mode As TBASMailModeEnum
        Get
            Return pvMode
        End Get

        Set(value As TBASMailModeEnum)

            ' The value is stored before the notice is raised, so a listener that reads Mode from
            ' its handler sees the new value. The notice fires on every assignment, even when the
            ' value is unchanged, and every other setter here works the same way.
            pvMode = value
            NotifyPropertyChanged("Mode")

        End Set
    End Property


    ''' <summary>
    ''' From is a plain string kept apart from FromAddressBook; setting either one never changes the
    ''' other in this class.
    ''' </summary>
    Private pvFrom As String
    Public Property From As String
        Get
            Return pvFrom
        End Get

        Set(value As String)

            pvFrom = value
            NotifyPropertyChanged("From")

        End Set
    End Property


    ''' <summary>
    ''' Clear fills this with a new empty collection, but the setter accepts Nothing, so the
    ''' non-null state after construction lasts only until a caller assigns otherwise.
    ''' </summary>
    Private pvFromAddressBook As TBASEmailCollObsType
    Public Property FromAddressBook As TBASEmailCollObsType
        Get
            Return pvFromAddressBook
        End Get

        Set(value As TBASEmailCollObsType)

            pvFromAddressBook = value
            NotifyPropertyChanged("FromAddressBook")

        End Set
    End Property

    ''' <summary>
    ''' Backing field for the bracketed To property, reset to an empty string by Clear.
    ''' </summary>
    Private pvTo As String
    ''' <summary>
    ''' The property is bracketed because To is a keyword, but it notifies under the plain name
    ''' "To".
    ''' </summary>
    Public Property [To] As String
        Get
            Return pvTo
        End Get

        Set(value As String)

            pvTo = value
            NotifyPropertyChanged("To")

        End Set
    End Property

    Private pvToAddressBook As TBASEmailCollObsType
    Public Property ToAddressBook As TBASEmailCollObsType
        Get
            Return pvToAddressBook
        End Get

        Set(value As TBASEmailCollObsType)

            pvToAddressBook = value
            NotifyPropertyChanged("ToAddressBook")

        End Set
    End Property

    ''' <summary>
    ''' Cc has the same string-plus-address-book pairing as From and To, with no syncing between the
    ''' two.
    ''' </summary>
    Private pvCc As String
    Public Property Cc As String
        Get
            Return pvCc
        End Get

        Set(value As String)

            pvCc = value
            NotifyPropertyChanged("Cc")

        End Set
    End Property


    Private pvCcAddressBook As TBASEmailCollObsType
    Public Property CcAddressBook As TBASEmailCollObsType
        Get
            Return pvCcAddressBook
        End Get

        Set(value As TBASEmailCollObsType)

            pvCcAddressBook = value
            NotifyPropertyChanged("CcAddressBook")

        End Set
    End Property

    ''' <summary>
    ''' Bcc follows the same pattern; its book is BccAddressBook.
    ''' </summary>
    Private pvBcc As String
    Public Property Bcc As String
        Get
            Return pvBcc
        End Get

        Set(value As String)

            pvBcc = value
            NotifyPropertyChanged("Bcc")

        End Set
    End Property

    Private pvBccAddressBook As TBASEmailCollObsType
    Public Property BccAddressBook As TBASEmailCollObsType
        Get
            Return pvBccAddressBook
        End Get

        Set(value As TBASEmailCollObsType)

            pvBccAddressBook = value
            NotifyPropertyChanged("BccAddressBook")

        End Set
    End Property
    ''' <summary>
    ''' Subject starts as an empty string after Clear.
    ''' </summary>
    Private pvSubject As String
    Public Property Subject As String
        Get
            Return pvSubject
        End Get

        Set(value As String)

            pvSubject = value
            NotifyPropertyChanged("Subject")

        End Set
    End Property

    ''' <summary>
    ''' Only replacing the whole document raises the BodyHtml notice; edits made inside the existing
    ''' RadDocument raise nothing from this class.
    ''' </summary>
    Private pvBodyHtml As RadDocument
    Public Property BodyHtml As RadDocument
        Get
            Return pvBodyHtml
        End Get

        Set(value As RadDocument)

            pvBodyHtml = value
            NotifyPropertyChanged("BodyHtml")

        End Set
    End Property

    ''' <summary>
    ''' BodyText and BodyHtml are stored separately, and nothing here converts one into the other
    ''' when Mode changes.
    ''' </summary>
    Private pvBodyText As String
    Public Property BodyText As String
        Get
            Return pvBodyText
        End Get

        Set(value As String)

            pvBodyText = value
            NotifyPropertyChanged("BodyText")

        End Set
    End Property

    ''' <summary>
    ''' The attachment list is another observable collection; Clear swaps in a fresh one rather than
    ''' emptying the old one.
    ''' </summary>
    Private pvTBASMailAttachmentCollObs As TBASMailAttachmentCollObsType
    Public Property TBASMailAttachmentCollObs As TBASMailAttachmentCollObsType
        Get
            Return pvTBASMailAttachmentCollObs
        End Get

        Set(value As TBASMailAttachmentCollObsType)

            pvTBASMailAttachmentCollObs = value
            NotifyPropertyChanged("TBASMailAttachmentCollObs")

        End Set
    End Property


    Public Sub New()
        ' Clear assigns through the public setters, so construction already raises a change notice
        ' for each property.
        Clear()
    End Sub

    ''' <summary>
    ''' Clear replaces every collection and the body document with new instances instead of emptying
    ''' them. Code still holding an old instance keeps the old contents and gets no notices for the
    ''' new one. Mode falls back to PlainText.
    ''' </summary>
    Public Overrides Sub Clear()

        ' Clear makes thirteen assignments, each through its setter, so a bound listener gets
        ' thirteen notices in this order, starting with Mode and ending with the attachment list.
        Mode = TBASMailModeEnum.PlainText
        From = String.Empty
        FromAddressBook = New TBASEmailCollObsType
        [To] = String.Empty
        ToAddressBook = New TBASEmailCollObsType
        Cc = String.Empty
        CcAddressBook = New TBASEmailCollObsType
        Bcc = String.Empty
        BccAddressBook = New TBASEmailCollObsType
        Subject = String.Empty
        ' BodyText is reset before BodyHtml, so a handler on the BodyText notice still sees the
        ' old document.
        BodyText = String.Empty
        BodyHtml = New RadDocument()
        TBASMailAttachmentCollObs = New TBASMailAttachmentCollObsType

    End Sub

End Class
End Namespace
