Option Strict Off
Option Explicit On

Namespace TecAlliance
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")>  _
    Public Class articlesRequest
        Inherits articlesRequestSrc
        
        Private articleCountryField As String
        
        Private providerField As Integer
        
        Private searchQueryField As String
        
        Private searchTypeField As Integer
        
        Private searchTypeFieldSpecified As Boolean
        
        Private searchMatchTypeField As String
        
        Private legacyArticleIdsField() As Long
        
        Private dataSupplierIdsField() As Integer
        
        Private genericArticleIdsField() As Integer
        
        Private assemblyGroupNodeIdsField() As Long
        
        Private criteriaFiltersField() As CriteriaFilter
        
        Private linkageTargetIdField As Long
        
        Private linkageTargetIdFieldSpecified As Boolean
        
        Private linkageTargetTypeField As String
        
        Private langField As String
        
        Private perPageField As Integer
        
        Private perPageFieldSpecified As Boolean
        
        Private pageField As Integer
        
        Private pageFieldSpecified As Boolean
        
        Private sortField() As Sort
        
        Private includeAllField As Boolean
        
        Private includeAllFieldSpecified As Boolean
        
        Private includeMiscField As Boolean
        
        Private includeMiscFieldSpecified As Boolean
        
        Private includeGenericArticlesField As Boolean
        
        Private includeGenericArticlesFieldSpecified As Boolean
        
        Private includeArticleTextField As Boolean
        
        Private includeArticleTextFieldSpecified As Boolean
        
        Private includeGTINsField As Boolean
        
        Private includeGTINsFieldSpecified As Boolean
        
        Private includeTradeNumbersField As Boolean
        
        Private includeTradeNumbersFieldSpecified As Boolean
        
        Private includeOEMNumbersField As Boolean
        
        Private includeOEMNumbersFieldSpecified As Boolean
        
        Private includeReplacesArticlesField As Boolean
        
        Private includeReplacesArticlesFieldSpecified As Boolean
        
        Private includeReplacedByArticlesField As Boolean
        
        Private includeReplacedByArticlesFieldSpecified As Boolean
        
        Private includeArticleCriteriaField As Boolean
        
        Private includeArticleCriteriaFieldSpecified As Boolean
        
        Private includeLinkagesField As Boolean
        
        Private includeLinkagesFieldSpecified As Boolean
        
        Private includePDFsField As Boolean
        
        Private includePDFsFieldSpecified As Boolean
        
        Private includeImagesField As Boolean
        
        Private includeImagesFieldSpecified As Boolean
        
        Private includeDataSupplierFacetsField As Boolean
        
        Private includeDataSupplierFacetsFieldSpecified As Boolean
        
        Private includeGenericArticleFacetsField As Boolean
        
        Private includeGenericArticleFacetsFieldSpecified As Boolean
        
        Private includeCriteriaFacetsField As Boolean
        
        Private includeCriteriaFacetsFieldSpecified As Boolean
        
        Private includeComparableNumbersField As Boolean
        
        Private includeComparableNumbersFieldSpecified As Boolean
        
        Private includeLinksField As Boolean
        
        Private includeLinksFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property articleCountry() As String
            Get
                Return Me.articleCountryField
            End Get
            Set
                Me.articleCountryField = value
                Me.RaisePropertyChanged("articleCountry")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property provider() As Integer
            Get
                Return Me.providerField
            End Get
            Set
                Me.providerField = value
                Me.RaisePropertyChanged("provider")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property searchQuery() As String
            Get
                Return Me.searchQueryField
            End Get
            Set
                Me.searchQueryField = value
                Me.RaisePropertyChanged("searchQuery")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property searchType() As Integer
            Get
                Return Me.searchTypeField
            End Get
            Set
                Me.searchTypeField = value
                Me.RaisePropertyChanged("searchType")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property searchTypeSpecified() As Boolean
            Get
                Return Me.searchTypeFieldSpecified
            End Get
            Set
                Me.searchTypeFieldSpecified = value
                Me.RaisePropertyChanged("searchTypeSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property searchMatchType() As String
            Get
                Return Me.searchMatchTypeField
            End Get
            Set
                Me.searchMatchTypeField = value
                Me.RaisePropertyChanged("searchMatchType")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("legacyArticleIds", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property legacyArticleIds() As Long()
            Get
                Return Me.legacyArticleIdsField
            End Get
            Set
                Me.legacyArticleIdsField = value
                Me.RaisePropertyChanged("legacyArticleIds")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("dataSupplierIds", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property dataSupplierIds() As Integer()
            Get
                Return Me.dataSupplierIdsField
            End Get
            Set
                Me.dataSupplierIdsField = value
                Me.RaisePropertyChanged("dataSupplierIds")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("genericArticleIds", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property genericArticleIds() As Integer()
            Get
                Return Me.genericArticleIdsField
            End Get
            Set
                Me.genericArticleIdsField = value
                Me.RaisePropertyChanged("genericArticleIds")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("assemblyGroupNodeIds", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property assemblyGroupNodeIds() As Long()
            Get
                Return Me.assemblyGroupNodeIdsField
            End Get
            Set
                Me.assemblyGroupNodeIdsField = value
                Me.RaisePropertyChanged("assemblyGroupNodeIds")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("criteriaFilters", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property criteriaFilters() As CriteriaFilter()
            Get
                Return Me.criteriaFiltersField
            End Get
            Set
                Me.criteriaFiltersField = value
                Me.RaisePropertyChanged("criteriaFilters")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property linkageTargetId() As Long
            Get
                Return Me.linkageTargetIdField
            End Get
            Set
                Me.linkageTargetIdField = value
                Me.RaisePropertyChanged("linkageTargetId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property linkageTargetIdSpecified() As Boolean
            Get
                Return Me.linkageTargetIdFieldSpecified
            End Get
            Set
                Me.linkageTargetIdFieldSpecified = value
                Me.RaisePropertyChanged("linkageTargetIdSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property linkageTargetType() As String
            Get
                Return Me.linkageTargetTypeField
            End Get
            Set
                Me.linkageTargetTypeField = value
                Me.RaisePropertyChanged("linkageTargetType")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property lang() As String
            Get
                Return Me.langField
            End Get
            Set
                Me.langField = value
                Me.RaisePropertyChanged("lang")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property perPage() As Integer
            Get
                Return Me.perPageField
            End Get
            Set
                Me.perPageField = value
                Me.RaisePropertyChanged("perPage")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property perPageSpecified() As Boolean
            Get
                Return Me.perPageFieldSpecified
            End Get
            Set
                Me.perPageFieldSpecified = value
                Me.RaisePropertyChanged("perPageSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property page() As Integer
            Get
                Return Me.pageField
            End Get
            Set
                Me.pageField = value
                Me.RaisePropertyChanged("page")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pageSpecified() As Boolean
            Get
                Return Me.pageFieldSpecified
            End Get
            Set
                Me.pageFieldSpecified = value
                Me.RaisePropertyChanged("pageSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("sort", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property sort() As Sort()
            Get
                Return Me.sortField
            End Get
            Set
                Me.sortField = value
                Me.RaisePropertyChanged("sort")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property includeAll() As Boolean
            Get
                Return Me.includeAllField
            End Get
            Set
                Me.includeAllField = value
                Me.RaisePropertyChanged("includeAll")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeAllSpecified() As Boolean
            Get
                Return Me.includeAllFieldSpecified
            End Get
            Set
                Me.includeAllFieldSpecified = value
                Me.RaisePropertyChanged("includeAllSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property includeMisc() As Boolean
            Get
                Return Me.includeMiscField
            End Get
            Set
                Me.includeMiscField = value
                Me.RaisePropertyChanged("includeMisc")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeMiscSpecified() As Boolean
            Get
                Return Me.includeMiscFieldSpecified
            End Get
            Set
                Me.includeMiscFieldSpecified = value
                Me.RaisePropertyChanged("includeMiscSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property includeGenericArticles() As Boolean
            Get
                Return Me.includeGenericArticlesField
            End Get
            Set
                Me.includeGenericArticlesField = value
                Me.RaisePropertyChanged("includeGenericArticles")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeGenericArticlesSpecified() As Boolean
            Get
                Return Me.includeGenericArticlesFieldSpecified
            End Get
            Set
                Me.includeGenericArticlesFieldSpecified = value
                Me.RaisePropertyChanged("includeGenericArticlesSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property includeArticleText() As Boolean
            Get
                Return Me.includeArticleTextField
            End Get
            Set
                Me.includeArticleTextField = value
                Me.RaisePropertyChanged("includeArticleText")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeArticleTextSpecified() As Boolean
            Get
                Return Me.includeArticleTextFieldSpecified
            End Get
            Set
                Me.includeArticleTextFieldSpecified = value
                Me.RaisePropertyChanged("includeArticleTextSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property includeGTINs() As Boolean
            Get
                Return Me.includeGTINsField
            End Get
            Set
                Me.includeGTINsField = value
                Me.RaisePropertyChanged("includeGTINs")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeGTINsSpecified() As Boolean
            Get
                Return Me.includeGTINsFieldSpecified
            End Get
            Set
                Me.includeGTINsFieldSpecified = value
                Me.RaisePropertyChanged("includeGTINsSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property includeTradeNumbers() As Boolean
            Get
                Return Me.includeTradeNumbersField
            End Get
            Set
                Me.includeTradeNumbersField = value
                Me.RaisePropertyChanged("includeTradeNumbers")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeTradeNumbersSpecified() As Boolean
            Get
                Return Me.includeTradeNumbersFieldSpecified
            End Get
            Set
                Me.includeTradeNumbersFieldSpecified = value
                Me.RaisePropertyChanged("includeTradeNumbersSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
        Public Property includeOEMNumbers() As Boolean
            Get
                Return Me.includeOEMNumbersField
            End Get
            Set
                Me.includeOEMNumbersField = value
                Me.RaisePropertyChanged("includeOEMNumbers")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeOEMNumbersSpecified() As Boolean
            Get
                Return Me.includeOEMNumbersFieldSpecified
            End Get
            Set
                Me.includeOEMNumbersFieldSpecified = value
                Me.RaisePropertyChanged("includeOEMNumbersSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
        Public Property includeReplacesArticles() As Boolean
            Get
                Return Me.includeReplacesArticlesField
            End Get
            Set
                Me.includeReplacesArticlesField = value
                Me.RaisePropertyChanged("includeReplacesArticles")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeReplacesArticlesSpecified() As Boolean
            Get
                Return Me.includeReplacesArticlesFieldSpecified
            End Get
            Set
                Me.includeReplacesArticlesFieldSpecified = value
                Me.RaisePropertyChanged("includeReplacesArticlesSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=24)>  _
        Public Property includeReplacedByArticles() As Boolean
            Get
                Return Me.includeReplacedByArticlesField
            End Get
            Set
                Me.includeReplacedByArticlesField = value
                Me.RaisePropertyChanged("includeReplacedByArticles")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeReplacedByArticlesSpecified() As Boolean
            Get
                Return Me.includeReplacedByArticlesFieldSpecified
            End Get
            Set
                Me.includeReplacedByArticlesFieldSpecified = value
                Me.RaisePropertyChanged("includeReplacedByArticlesSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=25)>  _
        Public Property includeArticleCriteria() As Boolean
            Get
                Return Me.includeArticleCriteriaField
            End Get
            Set
                Me.includeArticleCriteriaField = value
                Me.RaisePropertyChanged("includeArticleCriteria")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeArticleCriteriaSpecified() As Boolean
            Get
                Return Me.includeArticleCriteriaFieldSpecified
            End Get
            Set
                Me.includeArticleCriteriaFieldSpecified = value
                Me.RaisePropertyChanged("includeArticleCriteriaSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=26)>  _
        Public Property includeLinkages() As Boolean
            Get
                Return Me.includeLinkagesField
            End Get
            Set
                Me.includeLinkagesField = value
                Me.RaisePropertyChanged("includeLinkages")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeLinkagesSpecified() As Boolean
            Get
                Return Me.includeLinkagesFieldSpecified
            End Get
            Set
                Me.includeLinkagesFieldSpecified = value
                Me.RaisePropertyChanged("includeLinkagesSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=27)>  _
        Public Property includePDFs() As Boolean
            Get
                Return Me.includePDFsField
            End Get
            Set
                Me.includePDFsField = value
                Me.RaisePropertyChanged("includePDFs")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includePDFsSpecified() As Boolean
            Get
                Return Me.includePDFsFieldSpecified
            End Get
            Set
                Me.includePDFsFieldSpecified = value
                Me.RaisePropertyChanged("includePDFsSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=28)>  _
        Public Property includeImages() As Boolean
            Get
                Return Me.includeImagesField
            End Get
            Set
                Me.includeImagesField = value
                Me.RaisePropertyChanged("includeImages")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeImagesSpecified() As Boolean
            Get
                Return Me.includeImagesFieldSpecified
            End Get
            Set
                Me.includeImagesFieldSpecified = value
                Me.RaisePropertyChanged("includeImagesSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=29)>  _
        Public Property includeDataSupplierFacets() As Boolean
            Get
                Return Me.includeDataSupplierFacetsField
            End Get
            Set
                Me.includeDataSupplierFacetsField = value
                Me.RaisePropertyChanged("includeDataSupplierFacets")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeDataSupplierFacetsSpecified() As Boolean
            Get
                Return Me.includeDataSupplierFacetsFieldSpecified
            End Get
            Set
                Me.includeDataSupplierFacetsFieldSpecified = value
                Me.RaisePropertyChanged("includeDataSupplierFacetsSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=30)>  _
        Public Property includeGenericArticleFacets() As Boolean
            Get
                Return Me.includeGenericArticleFacetsField
            End Get
            Set
                Me.includeGenericArticleFacetsField = value
                Me.RaisePropertyChanged("includeGenericArticleFacets")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeGenericArticleFacetsSpecified() As Boolean
            Get
                Return Me.includeGenericArticleFacetsFieldSpecified
            End Get
            Set
                Me.includeGenericArticleFacetsFieldSpecified = value
                Me.RaisePropertyChanged("includeGenericArticleFacetsSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=31)>  _
        Public Property includeCriteriaFacets() As Boolean
            Get
                Return Me.includeCriteriaFacetsField
            End Get
            Set
                Me.includeCriteriaFacetsField = value
                Me.RaisePropertyChanged("includeCriteriaFacets")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeCriteriaFacetsSpecified() As Boolean
            Get
                Return Me.includeCriteriaFacetsFieldSpecified
            End Get
            Set
                Me.includeCriteriaFacetsFieldSpecified = value
                Me.RaisePropertyChanged("includeCriteriaFacetsSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=32)>  _
        Public Property includeComparableNumbers() As Boolean
            Get
                Return Me.includeComparableNumbersField
            End Get
            Set
                Me.includeComparableNumbersField = value
                Me.RaisePropertyChanged("includeComparableNumbers")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeComparableNumbersSpecified() As Boolean
            Get
                Return Me.includeComparableNumbersFieldSpecified
            End Get
            Set
                Me.includeComparableNumbersFieldSpecified = value
                Me.RaisePropertyChanged("includeComparableNumbersSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=33)>  _
        Public Property includeLinks() As Boolean
            Get
                Return Me.includeLinksField
            End Get
            Set
                Me.includeLinksField = value
                Me.RaisePropertyChanged("includeLinks")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeLinksSpecified() As Boolean
            Get
                Return Me.includeLinksFieldSpecified
            End Get
            Set
                Me.includeLinksFieldSpecified = value
                Me.RaisePropertyChanged("includeLinksSpecified")
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")>  _
    Public Class CriteriaFilter
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private criteriaIdField As Integer
        
        Private rawValueField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property criteriaId() As Integer
            Get
                Return Me.criteriaIdField
            End Get
            Set
                Me.criteriaIdField = value
                Me.RaisePropertyChanged("criteriaId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property rawValue() As String
            Get
                Return Me.rawValueField
            End Get
            Set
                Me.rawValueField = value
                Me.RaisePropertyChanged("rawValue")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(dynamicAPIKeyResponse))>  _
    Public Class dynamicAPIKeyResponseSrc
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
