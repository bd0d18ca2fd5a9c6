' Holds one domain record as a bindable object: an integer id plus seventeen string fields. Each
' property wraps a private field and raises a change notification named after itself on every
' assignment, using the NotifyPropertyChanged inherited from GLBTypeBase. Clear resets the record
' through all eighteen setters. ShallowClone and TGLBDomaiCollBase both work with the extended
' type EXT.TGLBDomaiExt, so instances are expected to be created as that subclass. Nothing in this
' class interprets or checks the content of the strings.
Namespace BASE
''' <summary>                                                                                                                          
''' Enthält alle Basis-Properties für Entität ''TGLBDomai''                                                                            
''' </summary>
Partial Public Class TGLBDomaiBase
    Inherits GLBTypeBase

    ''' <summary>
    ''' DomainId is the only numeric field. It starts at 0 and Clear sets it back to 0, so this
    ''' class alone cannot tell an unset id from a cleared one.
    ''' </summary>
    Private pvDomainId As Int32
    ''' <summary>
    ''' All string fields are Nothing when the object is allocated and become String.Empty only
    ''' after Clear or an explicit set, so readers should handle both Nothing and the empty string.
    ''' </summary>
    Private pvDomainUid As String
    ''' <summary>
    ''' The code fields, here and DomainTypeCd, are free strings; no setter checks them against a
    ''' set of allowed codes.
    ''' </summary>
    Private pvDomainStateCd As String
    Private pvDomainTitle As String
    Private pvDomainDescription As String
    Private pvDomainVersion As String
    ''' <summary>
    ''' Path values are stored exactly as given: no setter trims them, normalises separators or
    ''' checks that the path exists.
    ''' </summary>
    Private pvDomainPathProgram As String
    Private pvDomainPathData As String
    ''' <summary>
    ''' The seven Dll-prefixed fields, from DomainDllStyle through DomainDllData, follow the same
    ''' store-and-notify pattern, and Clear resets them together.
    ''' </summary>
    Private pvDomainDllStyle As String
    Private pvDomainDllBusiness As String
    Private pvDomainDllTypes As String
    Private pvDomainDllUC As String
    Private pvDomainDllInter As String
    Private pvDomainDllWC As String
    Private pvDomainDllData As String
    Private pvDomainShort As String
    Private pvDomainTypeCd As String
    ''' <summary>
    ''' Dummy20 is handled exactly like the named fields by its property and by Clear.
    ''' </summary>
    Private pvDummy20 As String


    ''' <summary>                                                                                                    
    ''' Constructor für TGLBDomai                                                                                    
    ''' </summary>
    Public Sub New()
        ' The constructor body sets no fields of its own; call Clear to get empty strings instead
        ' of Nothing.
        MyBase.New()
    End Sub


    ''' <summary>                                                                                                    
    ''' Field DomainId - Zugriff Extern  lesend/schreibend                                                           
    ''' </summary>
    Public Property fldDomainId() As Int32
        Get
            Return pvDomainId
        End Get
        Set(ByVal value As Int32)
            pvDomainId = value
            ' The event fires after the field is written, so a handler that reads fldDomainId sees
            ' the new value. It fires even when the value did not change.
            NotifyPropertyChanged("fldDomainId")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainUid - Zugriff Extern  lesend/schreibend                                                          
    ''' </summary>
    Public Property fldDomainUid() As String
        Get
            Return pvDomainUid
        End Get
        Set(ByVal value As String)
            pvDomainUid = value
            ' The string passed to NotifyPropertyChanged must stay equal to the property name. If
            ' the property is renamed without updating it, bindings on the new name stay silent.
            NotifyPropertyChanged("fldDomainUid")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainStateCd - Zugriff Extern  lesend/schreibend                                                      
    ''' </summary>
    Public Property fldDomainStateCd() As String
        Get
            Return pvDomainStateCd
        End Get
        Set(ByVal value As String)
            pvDomainStateCd = value
            NotifyPropertyChanged("fldDomainStateCd")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainTitle - Zugriff Extern  lesend/schreibend                                                        
    ''' </summary>
    Public Property fldDomainTitle() As String
        Get
            Return pvDomainTitle
        End Get
        Set(ByVal value As String)
            pvDomainTitle = value
            NotifyPropertyChanged("fldDomainTitle")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainDescription - Zugriff Extern  lesend/schreibend                                                  
    ''' </summary>
    Public Property fldDomainDescription() As String
        Get
            Return pvDomainDescription
        End Get
        Set(ByVal value As String)
            pvDomainDescription = value
            ' No setter in this class limits the length of any string field, and none rejects
            ' Nothing.
            NotifyPropertyChanged("fldDomainDescription")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainVersion - Zugriff Extern  lesend/schreibend                                                      
    ''' </summary>
    Public Property fldDomainVersion() As String
        Get
            Return pvDomainVersion
        End Get
        Set(ByVal value As String)
            pvDomainVersion = value
            NotifyPropertyChanged("fldDomainVersion")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainPathProgram - Zugriff Extern  lesend/schreibend                                                  
    ''' </summary>
    Public Property fldDomainPathProgram() As String
        Get
            Return pvDomainPathProgram
        End Get
        Set(ByVal value As String)
            pvDomainPathProgram = value
            NotifyPropertyChanged("fldDomainPathProgram")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainPathData - Zugriff Extern  lesend/schreibend                                                     
    ''' </summary>
    Public Property fldDomainPathData() As String
        Get
            Return pvDomainPathData
        End Get
        Set(ByVal value As String)
            pvDomainPathData = value
            NotifyPropertyChanged("fldDomainPathData")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainDllStyle - Zugriff Extern  lesend/schreibend                                                     
    ''' </summary>
    Public Property fldDomainDllStyle() As String
        Get
            Return pvDomainDllStyle
        End Get
        Set(ByVal value As String)
            pvDomainDllStyle = value
            NotifyPropertyChanged("fldDomainDllStyle")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainDllBusiness - Zugriff Extern  lesend/schreibend                                                  
    ''' </summary>
    Public Property fldDomainDllBusiness() As String
        Get
            Return pvDomainDllBusiness
        End Get
        Set(ByVal value As String)
            pvDomainDllBusiness = value
            NotifyPropertyChanged("fldDomainDllBusiness")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainDllTypes - Zugriff Extern  lesend/schreibend                                                     
    ''' </summary>
    Public Property fldDomainDllTypes() As String
        Get
            Return pvDomainDllTypes
        End Get
        Set(ByVal value As String)
            pvDomainDllTypes = value
            NotifyPropertyChanged("fldDomainDllTypes")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainDllUC - Zugriff Extern  lesend/schreibend                                                        
    ''' </summary>
    Public Property fldDomainDllUC() As String
        Get
            Return pvDomainDllUC
        End Get
        Set(ByVal value As String)
            pvDomainDllUC = value
            NotifyPropertyChanged("fldDomainDllUC")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainDllInter - Zugriff Extern  lesend/schreibend                                                     
    ''' </summary>
    Public Property fldDomainDllInter() As String
        Get
            Return pvDomainDllInter
        End Get
        Set(ByVal value As String)
            pvDomainDllInter = value
            NotifyPropertyChanged("fldDomainDllInter")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainDllWC - Zugriff Extern  lesend/schreibend                                                        
    ''' </summary>
    Public Property fldDomainDllWC() As String
        Get
            Return pvDomainDllWC
        End Get
        Set(ByVal value As String)
            pvDomainDllWC = value
            NotifyPropertyChanged("fldDomainDllWC")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainDllData - Zugriff Extern  lesend/schreibend                                                      
    ''' </summary>
    Public Property fldDomainDllData() As String
        Get
            Return pvDomainDllData
        End Get
        Set(ByVal value As String)
            pvDomainDllData = value
            NotifyPropertyChanged("fldDomainDllData")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainShort - Zugriff Extern  lesend/schreibend                                                        
    ''' </summary>
    Public Property fldDomainShort() As String
        Get
            Return pvDomainShort
        End Get
        Set(ByVal value As String)
            pvDomainShort = value
            NotifyPropertyChanged("fldDomainShort")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DomainTypeCd - Zugriff Extern  lesend/schreibend                                                       
    ''' </summary>
    Public Property fldDomainTypeCd() As String
        Get
            Return pvDomainTypeCd
        End Get
        Set(ByVal value As String)
            pvDomainTypeCd = value
            NotifyPropertyChanged("fldDomainTypeCd")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field Dummy20 - Zugriff Extern  lesend/schreibend                                                            
    ''' </summary>
    Public Property fldDummy20() As String
        Get
            Return pvDummy20
        End Get
        Set(ByVal value As String)
            pvDummy20 = value
            NotifyPropertyChanged("fldDummy20")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Objekt für TGLBDomai in die Ausgangsposition zurückführen                                                    
    ''' </summary>
    Public Overrides Sub Clear()
        ' Resets go through the properties, so one call raises eighteen change notifications in
        ' declaration order, and a listener that reacts to each one runs eighteen times.
        fldDomainId = 0
        fldDomainUid = String.Empty
        fldDomainStateCd = String.Empty
        fldDomainTitle = String.Empty
        fldDomainDescription = String.Empty
        fldDomainVersion = String.Empty
        fldDomainPathProgram = String.Empty
        fldDomainPathData = String.Empty
        fldDomainDllStyle = String.Empty
        fldDomainDllBusiness = String.Empty
        fldDomainDllTypes = String.Empty
        fldDomainDllUC = String.Empty
        fldDomainDllInter = String.Empty
        fldDomainDllWC = String.Empty
        fldDomainDllData = String.Empty
        fldDomainShort = String.Empty
        fldDomainTypeCd = String.Empty
        fldDummy20 = String.Empty
    End Sub

    ''' <summary>                                                                                                    
    ''' Objekt für TGLBDomai flach kopieren                                                                          
    ''' </summary>
    Public Overridable Function ShallowClone() As EXT.TGLBDomaiExt
        ' MemberwiseClone keeps the runtime type, so this cast throws InvalidCastException unless
        ' the instance is an EXT.TGLBDomaiExt or a subclass of it. All eighteen fields are copied
        ' as values or string references; because strings are immutable, the clone and the source
        ' change independently afterwards.
        Return CType(MemberwiseClone(), EXT.TGLBDomaiExt)
    End Function

End Class

''' <summary>                                                                                                                          
''' Collection-Klasse für TGLBDomai                                                                                                   
''' </summary>
Public Class TGLBDomaiCollBase
    Inherits System.Collections.ObjectModel.Collection(Of EXT.TGLBDomaiExt)


    ''' <summary>                                                                                                    
    ''' Constructor von TGLBDomaiColl                                                                                
    ''' </summary>
    Public Sub New()
        ' The collection is ordered and accepts duplicate entries and Nothing. It does not notify
        ' listeners when its contents change.
        MyBase.New()
    End Sub

End Class


End Namespace
