' Extends the base article record with display and stock data for a WPF view: counts, an image URI
' turned into a bitmap, translated descriptions, pallet size, order and stock quantities, and
' Boolean views over the packed flag words fldFlagSet1 and fldFlagSet2. Every setter raises
' NotifyPropertyChanged. The flag-word overrides also announce each Boolean derived from them, so
' bound controls refresh whichever path changed the bits. The Fill methods copy only the base
' header fields to and from a typed struct or a late-bound object, and the V1 variants add
' creation and last-use dates. Clear resets all state to empty values, and FillInBlanks merges
' missing header values from another article.
Imports System.Windows.Media.Imaging
Imports System.Windows.Media

Namespace EXT
''' <summary>
''' Lets a .NET formatter serialize instances field by field, so every field type held here,
''' including the collections, must itself be serializable for that to succeed.
''' </summary>
<Serializable>
Public Class TARTArticExt
    Inherits BASE.TARTARTICBase

#Region "Properties"

    ''' <summary>
    ''' Backing fields for the extension data. No Fill method reads or writes any of them, so these
    ''' values stay with this object and never pass through the structs.
    ''' </summary>
    Dim pvCategoryCount As Integer
    Dim pvImageUri As Uri
    Dim pvImages As TYPES.TARTImageCollObsType
    Dim pvIsBrandArticle As Boolean
    Dim pvIsLocalArticle As Boolean
    Dim pvOccurrenceCount As Integer
    Dim pvPropertyCount As Integer
    Dim pvCameFromRepository As Boolean
    Dim pvTranslationDescription1 As String
    Dim pvTranslationDescription2 As String
    Dim pvTranslationDescription3 As String
    Dim pvNrOfArticlesPerPallet As Integer
    Dim pvPratialName As String

    Private pvQuantOrdered As Decimal
    Private pvQuantStock As Decimal
    Private pvPurchaseValue As Decimal
    Private pvTARTPACKQCollObs As TARTPACKQCollObsExt


    Public Property CategoryCount() As Integer
        Get
            Return pvCategoryCount
        End Get
        Set(ByVal value As Integer)
            pvCategoryCount = value
            NotifyPropertyChanged("CategoryCount")
        End Set
    End Property

    ''' <summary>
    ''' The setter also announces ImageSource, because that bitmap is rebuilt from the URI on every
    ''' read and has no setter of its own to raise the event.
    ''' </summary>
    Public Property ImageUri() As Uri
        Get
            Return pvImageUri
        End Get
        Set(ByVal value As Uri)
            pvImageUri = value
            NotifyPropertyChanged("ImageUri")
            NotifyPropertyChanged("ImageSource")
        End Set
    End Property

    Public Property Images() As TYPES.TARTImageCollObsType
        Get
            Return pvImages
        End Get
        Set(ByVal value As TYPES.TARTImageCollObsType)
            pvImages = value
            NotifyPropertyChanged("Images")
        End Set
    End Property

    ''' <summary>
    ''' Builds a new BitmapImage on each access rather than caching one, so the result always
    ''' reflects the current ImageUri.
    ''' </summary>
    Public ReadOnly Property ImageSource() As ImageSource
        Get
            Dim vBitmapImageObj As New BitmapImage
            If ImageUri IsNot Nothing Then
                vBitmapImageObj.BeginInit()
                ' IgnoreImageCache makes WPF decode the URI again instead of reusing an earlier
                ' bitmap for the same URI, so a file replaced at the same path shows its new
                ' content.
                vBitmapImageObj.CreateOptions = Imaging.BitmapCreateOptions.IgnoreImageCache
                ' OnLoad reads the whole image during EndInit, so the source stream is not held
                ' after this getter returns.
                vBitmapImageObj.CacheOption = BitmapCacheOption.OnLoad
                vBitmapImageObj.UriSource = ImageUri
                vBitmapImageObj.EndInit()
                GC.Collect()
            End If
            ' Without a URI, the caller gets an empty BitmapImage, never Nothing, so bindings need
            ' no null handling.
            Return vBitmapImageObj
        End Get
    End Property

    Public Property IsBrandArticle() As Boolean
        Get
            Return pvIsBrandArticle
        End Get
        Set(ByVal value As Boolean)
            pvIsBrandArticle = value
            NotifyPropertyChanged("IsBrandArticle")
        End Set
    End Property

    Public Property CameFromRepository() As Boolean
        Get
            Return pvCameFromRepository
        End Get
        Set(ByVal value As Boolean)
            pvCameFromRepository = value
            NotifyPropertyChanged("CameFromRepository")
        End Set
    End Property

    Public Property IsLocalArticle() As Boolean
        Get
            Return pvIsLocalArticle
        End Get
        Set(ByVal value As Boolean)
            pvIsLocalArticle = value
            NotifyPropertyChanged("IsLocalArticle")
        End Set
    End Property

    Public Property PropertyCount() As Integer
        Get
            Return pvPropertyCount
        End Get
        Set(ByVal value As Integer)
            pvPropertyCount = value
            NotifyPropertyChanged("PropertyCount")
        End Set
    End Property

    ''' <summary>
    ''' Every write of the raw word goes through this override, including FillType and Clear. It
    ''' therefore announces all ten Booleans decoded from fldFlagSet1, so the views refresh even
    ''' when the bits are set directly.
    ''' </summary>
    Public Overrides Property fldFlagSet1() As Short
        Get
            Return MyBase.fldFlagSet1
        End Get
        Set(value As Short)
            MyBase.fldFlagSet1 = value
            NotifyPropertyChanged("IsNoSalesArticle")
            NotifyPropertyChanged("IsNoStockArticle")
            NotifyPropertyChanged("IsNoPurchaseArticle")
            NotifyPropertyChanged("IsProductionArticle")
            NotifyPropertyChanged("HasBom")
            NotifyPropertyChanged("IsCall")
            NotifyPropertyChanged("IsTask")
            NotifyPropertyChanged("IsComment")
            NotifyPropertyChanged("IsService")
            NotifyPropertyChanged("IsExternalService")
        End Set
    End Property

    ''' <summary>
    ''' Same pattern for the second flag word, which backs only the two invoicing Booleans below.
    ''' </summary>
    Public Overrides Property fldFlagSet2() As Short
        Get
            Return MyBase.fldFlagSet2
        End Get
        Set(value As Short)
            MyBase.fldFlagSet2 = value
            NotifyPropertyChanged("InvoiceAtOrderBeginDelivery")
            NotifyPropertyChanged("InvoiceAtOrderEndDelivery")
        End Set
    End Property

    ''' <summary>
    ''' Biflag starten bei 1 und in 1er-Schritten erhoehen bis 32767 (15 Flags)
    ''' </summary>
    Public Property IsNoSalesArticle() As Boolean
        Get
            ' Tests one bit of the word. For example, with fldFlagSet1 = 10 (binary 1010), masking
            ' with 1 gives 0, so this is False, while IsNoStockArticle (mask 2) and
            ' IsProductionArticle (mask 8) read True.
            If (fldFlagSet1 And 1) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            ' Or sets the bit and And Not clears it, leaving every other bit as it was. Clearing
            ' mask 2 from 10 gives 8. The assignment goes through the overridden fldFlagSet1
            ' setter, so the derived notifications fire there as well.
            If value Then fldFlagSet1 = fldFlagSet1 Or 1 Else fldFlagSet1 = fldFlagSet1 And Not 1
            NotifyPropertyChanged("IsNoSalesArticle")
        End Set
    End Property

    Public Property IsNoStockArticle() As Boolean
        Get
            If (fldFlagSet1 And 2) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then fldFlagSet1 = fldFlagSet1 Or 2 Else fldFlagSet1 = fldFlagSet1 And Not 2
            NotifyPropertyChanged("IsNoStockArticle")
        End Set
    End Property

    Public Property IsNoPurchaseArticle() As Boolean
        Get
            If (fldFlagSet1 And 4) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then fldFlagSet1 = fldFlagSet1 Or 4 Else fldFlagSet1 = fldFlagSet1 And Not 4
            NotifyPropertyChanged("IsNoPurchaseArticle")
        End Set
    End Property

    Public Property IsProductionArticle() As Boolean
        Get
            If (fldFlagSet1 And 8) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then fldFlagSet1 = fldFlagSet1 Or 8 Else fldFlagSet1 = fldFlagSet1 And Not 8
            NotifyPropertyChanged("IsProductionArticle")
        End Set
    End Property

    Public Property HasBom() As Boolean
        Get
            If (fldFlagSet1 And 16) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then fldFlagSet1 = fldFlagSet1 Or 16 Else fldFlagSet1 = fldFlagSet1 And Not 16
            NotifyPropertyChanged("HasBom")
        End Set
    End Property

    ''' <summary>
    ''' Masks are tied to values, not to declaration order: IsCall is bit 64 while IsTask below is
    ''' bit 32. Keep these masks stable, because the word is copied unchanged into the structs.
    ''' </summary>
    Public Property IsCall() As Boolean
        Get
            If (fldFlagSet1 And 64) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then fldFlagSet1 = fldFlagSet1 Or 64 Else fldFlagSet1 = fldFlagSet1 And Not 64
            NotifyPropertyChanged("IsCall")
        End Set
    End Property

    Public Property IsTask() As Boolean
        Get
            If (fldFlagSet1 And 32) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then fldFlagSet1 = fldFlagSet1 Or 32 Else fldFlagSet1 = fldFlagSet1 And Not 32
            NotifyPropertyChanged("IsTask")
        End Set
    End Property

    Public Property IsComment() As Boolean
        Get
            If (fldFlagSet1 And 128) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then fldFlagSet1 = fldFlagSet1 Or 128 Else fldFlagSet1 = fldFlagSet1 And Not 128
            NotifyPropertyChanged("IsComment")
        End Set
    End Property

    Public Property IsService() As Boolean
        Get
            If (fldFlagSet1 And 256) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then fldFlagSet1 = fldFlagSet1 Or 256 Else fldFlagSet1 = fldFlagSet1 And Not 256
            NotifyPropertyChanged("IsService")
        End Set
    End Property

    Public Property IsExternalService() As Boolean
        Get
            If (fldFlagSet1 And 512) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then fldFlagSet1 = fldFlagSet1 Or 512 Else fldFlagSet1 = fldFlagSet1 And Not 512
            NotifyPropertyChanged("IsExternalService")
        End Set
    End Property


    ''' <summary>
    ''' These masks refer to fldFlagSet2, so bit 1 here is independent of IsNoSalesArticle's bit 1
    ''' in fldFlagSet1.
    ''' </summary>
    Public Property InvoiceAtOrderBeginDelivery() As Boolean
        Get
            If (fldFlagSet2 And 1) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then fldFlagSet2 = fldFlagSet2 Or 1 Else fldFlagSet2 = fldFlagSet2 And Not 1
            NotifyPropertyChanged("InvoiceAtOrderBeginDelivery")
        End Set
    End Property

    Public Property InvoiceAtOrderEndDelivery() As Boolean
        Get
            If (fldFlagSet2 And 2) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then fldFlagSet2 = fldFlagSet2 Or 2 Else fldFlagSet2 = fldFlagSet2 And Not 2
            NotifyPropertyChanged("InvoiceAtOrderEndDelivery")
        End Set
    End Property

    Public Property TranslationDescription1() As String
        Get
            Return pvTranslationDescription1
        End Get
        Set(ByVal value As String)
            pvTranslationDescription1 = value
            NotifyPropertyChanged("TranslationDescription1")
        End Set
    End Property

    Public Property TranslationDescription2() As String
        Get
            Return pvTranslationDescription2
        End Get
        Set(ByVal value As String)
            pvTranslationDescription2 = value
            NotifyPropertyChanged("TranslationDescription2")
        End Set
    End Property

    Public Property TranslationDescription3() As String
        Get
            Return pvTranslationDescription3
        End Get
        Set(ByVal value As String)
            pvTranslationDescription3 = value
            NotifyPropertyChanged("TranslationDescription3")
        End Set
    End Property

    Public Property NrOfArticlesPerPallet() As Integer
        Get
            Return pvNrOfArticlesPerPallet
        End Get
        Set(ByVal value As Integer)
            pvNrOfArticlesPerPallet = value
            NotifyPropertyChanged("NrOfArticlesPerPallet")
        End Set
    End Property

    ''' <summary>
    ''' The field is named pvPratialName, and the property exposes it as PartialName.
    ''' </summary>
    Public Property PartialName() As String
        Get
            Return pvPratialName
        End Get
        Set(ByVal value As String)
            pvPratialName = value
            NotifyPropertyChanged("PartialName")
        End Set
    End Property

    ''' <summary>
    ''' Clear replaces this collection with a new empty one, and callers can also swap it here.
    ''' Bindings follow the replacement through the notification.
    ''' </summary>
    Public Property TARTPACKQCollObs() As TARTPACKQCollObsExt
        Get
            Return pvTARTPACKQCollObs
        End Get
        Set(ByVal value As TARTPACKQCollObsExt)
            pvTARTPACKQCollObs = value
            NotifyPropertyChanged("TARTPACKQCollObs")
        End Set
    End Property

    Public Property QuantOrdered() As Decimal
        Get
            Return pvQuantOrdered
        End Get
        Set(ByVal value As Decimal)
            pvQuantOrdered = value
            NotifyPropertyChanged("QuantOrdered")
        End Set
    End Property

    Public Property QuantStock() As Decimal
        Get
            Return pvQuantStock
        End Get
        Set(ByVal value As Decimal)
            pvQuantStock = value
            NotifyPropertyChanged("QuantStock")
        End Set
    End Property

    Public Property PurchaseValue() As Decimal
        Get
            Return pvPurchaseValue
        End Get
        Set(ByVal value As Decimal)
            pvPurchaseValue = value
            NotifyPropertyChanged("PurchaseValue")
        End Set
    End Property

#End Region

    ''' <summary>
    '''   --- Methods ---
    ''' </summary>
    Public Overrides Sub Clear()

        ' The base reset runs first, so the assignments below are applied last. Because each goes
        ' through its property setter, every reset value raises a change notification.
        MyBase.Clear()

        CategoryCount = 0
        ImageUri = Nothing
        IsBrandArticle = False
        IsLocalArticle = False
        PropertyCount = 0
        CameFromRepository = False
        TranslationDescription1 = String.Empty
        TranslationDescription2 = String.Empty
        TranslationDescription3 = String.Empty
        ' Zeroing fldFlagSet1 and fldFlagSet2 clears all their Boolean views at once, and their
        ' override setters announce each one. The constructor sets nothing, so Images and
        ' TARTPACKQCollObs stay Nothing until Clear or their setters run.
        fldFlagSet1 = 0
        fldFlagSet2 = 0
        fldFlagSet3 = 0
        fldFlagSet4 = 0
        fldFlagSet5 = 0
        NrOfArticlesPerPallet = 0
        PartialName = String.Empty

        ' Fresh empty collections rather than Nothing, so code that adds images or packing entries
        ' after a Clear needs no null check.
        Images = New TYPES.TARTImageCollObsType
        TARTPACKQCollObs = New TARTPACKQCollObsExt

        QuantOrdered = 0
        QuantStock = 0
        PurchaseValue = 0

    End Sub

#Region "Constructors"

    Sub New()
    End Sub

#End Region

#Region "Fill methods"

    ''' <summary>
    ''' Copies the base header fields into a new typed struct. None of the extension properties are
    ''' included, so counts, images, quantities and translations are not carried.
    ''' </summary>
    Function FillStruct() As STRUCT.TARTARTICStruct

        ' struct allokieren
        Dim vARTICStruct As New STRUCT.TARTARTICStruct

        ' Artikel Daten kopieren
        With vARTICStruct
            .fldId = fldId
            .fldName = fldName
            .fldDescription1 = fldDescription1
            .fldDescription2 = fldDescription2
            .fldDescription3 = fldDescription3
            .fldStateCd = fldStateCd
            .fldDimCd = fldDimCd
            .fldBarcode = fldBarcode
            .fldFlagSet1 = fldFlagSet1
            .fldFlagSet2 = fldFlagSet2
            .fldFlagSet3 = fldFlagSet3
            .fldFlagSet4 = fldFlagSet4
            .fldFlagSet5 = fldFlagSet5
            .fldGroupId = fldGroupId
            ' The object's fldDummy184 is stored in the struct member named fldDummy192, and
            ' FillType reverses the same pairing.
            .fldDummy192 = fldDummy184
        End With

        ' feedback der Resultset erzeugen ..
        Return vARTICStruct

    End Function

    ''' <summary>
    ''' Mirror of FillStruct, overwriting this object's header fields. The flag-word assignments
    ''' pass through the overrides and refresh every bound Boolean.
    ''' </summary>
    Sub FillType(ByVal pTARTARTICStruct As STRUCT.TARTARTICStruct)

        ' Artikelkopf kopieren 
        fldId = pTARTARTICStruct.fldId
        fldName = pTARTARTICStruct.fldName
        fldDescription1 = pTARTARTICStruct.fldDescription1
        fldDescription2 = pTARTARTICStruct.fldDescription2
        fldDescription3 = pTARTARTICStruct.fldDescription3
        fldStateCd = pTARTARTICStruct.fldStateCd
        fldDimCd = pTARTARTICStruct.fldDimCd
        fldBarcode = pTARTARTICStruct.fldBarcode
        fldFlagSet1 = pTARTARTICStruct.fldFlagSet1
        fldFlagSet2 = pTARTARTICStruct.fldFlagSet2
        fldFlagSet3 = pTARTARTICStruct.fldFlagSet3
        fldFlagSet4 = pTARTARTICStruct.fldFlagSet4
        fldFlagSet5 = pTARTARTICStruct.fldFlagSet5
        fldGroupId = pTARTARTICStruct.fldGroupId
        fldDummy184 = pTARTARTICStruct.fldDummy192
    End Sub

    ''' <summary>
    ''' The target is typed Object, so each member access is resolved by late binding at run time. A
    ''' target lacking one of these members fails only when this line runs, not at compile time.
    ''' </summary>
    Sub FillStructThrift(ByRef pTARTARTICStruct As Object)


        ' Artikelkopf kopieren 
        pTARTARTICStruct.fldId = fldId
        pTARTARTICStruct.fldName = fldName
        pTARTARTICStruct.fldDescription1 = fldDescription1
        pTARTARTICStruct.fldDescription2 = fldDescription2
        pTARTARTICStruct.fldDescription3 = fldDescription3
        pTARTARTICStruct.fldStateCd = fldStateCd
        pTARTARTICStruct.fldDimCd = fldDimCd
        pTARTARTICStruct.fldBarcode = fldBarcode
        pTARTARTICStruct.fldFlagSet1 = fldFlagSet1
        pTARTARTICStruct.fldFlagSet2 = fldFlagSet2
        pTARTARTICStruct.fldFlagSet3 = fldFlagSet3
        pTARTARTICStruct.fldFlagSet4 = fldFlagSet4
        pTARTARTICStruct.fldFlagSet5 = fldFlagSet5
        pTARTARTICStruct.fldGroupId = fldGroupId
        pTARTARTICStruct.fldDummy192 = fldDummy184

    End Sub

    ''' <summary>
    ''' Late-bound read of the same header fields. Values are converted to the property types at run
    ''' time, so a mismatched member type surfaces as a conversion exception here.
    ''' </summary>
    Sub FillTypeThrift(ByVal pTARTARTICStruct As Object)

        ' Artikelkopf kopieren 
        fldId = pTARTARTICStruct.fldId
        fldName = pTARTARTICStruct.fldName
        fldDescription1 = pTARTARTICStruct.fldDescription1
        fldDescription2 = pTARTARTICStruct.fldDescription2
        fldDescription3 = pTARTARTICStruct.fldDescription3
        fldStateCd = pTARTARTICStruct.fldStateCd
        fldDimCd = pTARTARTICStruct.fldDimCd
        fldBarcode = pTARTARTICStruct.fldBarcode
        fldFlagSet1 = pTARTARTICStruct.fldFlagSet1
        fldFlagSet2 = pTARTARTICStruct.fldFlagSet2
        fldFlagSet3 = pTARTARTICStruct.fldFlagSet3
        fldFlagSet4 = pTARTARTICStruct.fldFlagSet4
        fldFlagSet5 = pTARTARTICStruct.fldFlagSet5
        fldGroupId = pTARTARTICStruct.fldGroupId
        fldDummy184 = pTARTARTICStruct.fldDummy192
    End Sub

    ''' <summary>
    ''' V1 layout: the same header fields plus fldCreationDate and fldLastUsedDate.
    ''' </summary>
    Function FillStruct_V1() As STRUCT.TARTARTICStruct_V1

        ' struct allokieren
        Dim vARTICStruct As New STRUCT.TARTARTICStruct_V1

        ' Artikel Daten kopieren
        With vARTICStruct
            .fldId = fldId
            .fldName = fldName
            .fldDescription1 = fldDescription1
            .fldDescription2 = fldDescription2
            .fldDescription3 = fldDescription3
            .fldStateCd = fldStateCd
            .fldDimCd = fldDimCd
            .fldBarcode = fldBarcode
            .fldFlagSet1 = fldFlagSet1
            .fldFlagSet2 = fldFlagSet2
            .fldFlagSet3 = fldFlagSet3
            .fldFlagSet4 = fldFlagSet4
            .fldFlagSet5 = fldFlagSet5
            .fldGroupId = fldGroupId
            .fldCreationDate = fldCreationDate
            .fldLastUsedDate = fldLastUsedDate
            ' Unlike the non-V1 struct, the V1 struct has its own fldDummy184 member, so the field
            ' maps by identical name here.
            .fldDummy184 = fldDummy184
        End With

        ' feedback der Resultset erzeugen ..
        Return vARTICStruct

    End Function

    ''' <summary>
    ''' Restores the V1 fields, including both dates, straight from the typed struct without
    ''' conversion.
    ''' </summary>
    Sub FillType_V1(ByVal pTARTARTICStruct As STRUCT.TARTARTICStruct_V1)

        ' Artikelkopf kopieren 
        fldId = pTARTARTICStruct.fldId
        fldName = pTARTARTICStruct.fldName
        fldDescription1 = pTARTARTICStruct.fldDescription1
        fldDescription2 = pTARTARTICStruct.fldDescription2
        fldDescription3 = pTARTARTICStruct.fldDescription3
        fldStateCd = pTARTARTICStruct.fldStateCd
        fldDimCd = pTARTARTICStruct.fldDimCd
        fldBarcode = pTARTARTICStruct.fldBarcode
        fldFlagSet1 = pTARTARTICStruct.fldFlagSet1
        fldFlagSet2 = pTARTARTICStruct.fldFlagSet2
        fldFlagSet3 = pTARTARTICStruct.fldFlagSet3
        fldFlagSet4 = pTARTARTICStruct.fldFlagSet4
        fldFlagSet5 = pTARTARTICStruct.fldFlagSet5
        fldGroupId = pTARTARTICStruct.fldGroupId
        fldCreationDate = pTARTARTICStruct.fldCreationDate
        fldLastUsedDate = pTARTARTICStruct.fldLastUsedDate
        fldDummy184 = pTARTARTICStruct.fldDummy184
    End Sub

    ''' <summary>
    ''' Same late-bound copy as FillStructThrift, extended with the two V1 date fields.
    ''' </summary>
    Sub FillStructThrift_V1(ByRef pTARTARTICStruct As Object)


        ' Artikelkopf kopieren 
        pTARTARTICStruct.fldId = fldId
        pTARTARTICStruct.fldName = fldName
        pTARTARTICStruct.fldDescription1 = fldDescription1
        pTARTARTICStruct.fldDescription2 = fldDescription2
        pTARTARTICStruct.fldDescription3 = fldDescription3
        pTARTARTICStruct.fldStateCd = fldStateCd
        pTARTARTICStruct.fldDimCd = fldDimCd
        pTARTARTICStruct.fldBarcode = fldBarcode
        pTARTARTICStruct.fldFlagSet1 = fldFlagSet1
        pTARTARTICStruct.fldFlagSet2 = fldFlagSet2
        pTARTARTICStruct.fldFlagSet3 = fldFlagSet3
        pTARTARTICStruct.fldFlagSet4 = fldFlagSet4
        pTARTARTICStruct.fldFlagSet5 = fldFlagSet5
        pTARTARTICStruct.fldGroupId = fldGroupId
        ' Dates go into the late-bound object as OLE Automation doubles: days since the OLE base
        ' date in the integer part and time of day as the fraction, so noon adds 0.5.
        pTARTARTICStruct.fldCreationDate = fldCreationDate.ToOADate
        pTARTARTICStruct.fldLastUsedDate = fldLastUsedDate.ToOADate
        pTARTARTICStruct.fldDummy184 = fldDummy184

    End Sub

    ''' <summary>
    ''' Late-bound reverse of FillStructThrift_V1, reading the dates back as doubles.
    ''' </summary>
    Sub FillTypeThrift_V1(ByVal pTARTARTICStruct As Object)

        ' Artikelkopf kopieren 
        fldId = pTARTARTICStruct.fldId
        fldName = pTARTARTICStruct.fldName
        fldDescription1 = pTARTARTICStruct.fldDescription1
        fldDescription2 = pTARTARTICStruct.fldDescription2
        fldDescription3 = pTARTARTICStruct.fldDescription3
        fldStateCd = pTARTARTICStruct.fldStateCd
        fldDimCd = pTARTARTICStruct.fldDimCd
        fldBarcode = pTARTARTICStruct.fldBarcode
        fldFlagSet1 = pTARTARTICStruct.fldFlagSet1
        fldFlagSet2 = pTARTARTICStruct.fldFlagSet2
        fldFlagSet3 = pTARTARTICStruct.fldFlagSet3
        fldFlagSet4 = pTARTARTICStruct.fldFlagSet4
        fldFlagSet5 = pTARTARTICStruct.fldFlagSet5
        fldGroupId = pTARTARTICStruct.fldGroupId
        ' FromOADate turns the double back into a DateTime, so a value written by
        ' FillStructThrift_V1 round-trips to about millisecond precision.
        fldCreationDate = DateTime.FromOADate(pTARTARTICStruct.fldCreationDate)
        fldLastUsedDate = DateTime.FromOADate(pTARTARTICStruct.fldLastUsedDate)
        fldDummy184 = pTARTARTICStruct.fldDummy184
    End Sub

#End Region

    ''' <summary>
    ''' Merges another article into this one by filling only fields that are still blank. Values
    ''' already present win, and fldId, fldName, fldGroupId and the dates are never touched.
    ''' </summary>
    Public Function FillInBlanks(ByVal pSourceARTIC As TARTArticExt)

        Dim vDifferenceFound As Int16 = 0

        ' VB's = treats Nothing and an empty string as equal, so a Nothing field is filled too. A
        ' Nothing source throws as soon as a blank field needs filling.
        If Me.fldBarcode = String.Empty Then
            Me.fldBarcode = pSourceARTIC.fldBarcode
        End If

        If Me.fldDescription1 = String.Empty Then
            Me.fldDescription1 = pSourceARTIC.fldDescription1
        End If

        If Me.fldDescription2 = String.Empty Then
            Me.fldDescription2 = pSourceARTIC.fldDescription2
        End If

        If Me.fldDescription3 = String.Empty Then
            Me.fldDescription3 = pSourceARTIC.fldDescription3
        End If

        If Me.fldDimCd = String.Empty Then
            Me.fldDimCd = pSourceARTIC.fldDimCd
        End If


        ' Whole flag words are copied, not merged bit by bit. If this word is 4 and the source's
        ' is 9, it stays 4. If it is 0, it becomes 9.
        If Me.fldFlagSet1 = 0 Then
            Me.fldFlagSet1 = pSourceARTIC.fldFlagSet1
        End If


        If Me.fldFlagSet2 = 0 Then
            Me.fldFlagSet2 = pSourceARTIC.fldFlagSet2
        End If


        If Me.fldFlagSet3 = 0 Then
            Me.fldFlagSet3 = pSourceARTIC.fldFlagSet3
        End If


        If Me.fldFlagSet4 = 0 Then
            Me.fldFlagSet4 = pSourceARTIC.fldFlagSet4
        End If


        If Me.fldFlagSet5 = 0 Then
            Me.fldFlagSet5 = pSourceARTIC.fldFlagSet5
        End If

        ' The state code follows the same empty-string rule as the other text fields.
        If Me.fldStateCd = String.Empty Then
            Me.fldStateCd = pSourceARTIC.fldStateCd
        End If

        ' Returns this same instance, already modified, so the call can be chained or used in an
        ' expression.
        Return Me

    End Function

End Class

End Namespace
