' Holds one customer data-path record as a bindable object. Each property wraps a private field
' and raises a change notification named after itself on every assignment, using the
' NotifyPropertyChanged inherited from GLBTypeBase. Clear resets the record to zero and empty
' strings through those setters, so bound listeners see every reset. ShallowClone and the
' companion collection both use the extended type EXT.TGLBDbpthExt, so instances are expected to
' be created as that subclass.
Namespace BASE
''' <summary>                                                                                                                          
''' Enthält alle Basis-Properties für Entität ''TGLBDbpth''                                                                            
''' </summary>
Partial Public Class TGLBDbpthBase
    Inherits GLBTypeBase

    ''' <summary>
    ''' The backing fields hold 0 and Nothing when the object is allocated. Clear sets the strings
    ''' to String.Empty rather than Nothing, so readers should handle both.
    ''' </summary>
    Private pvCustomerId As Int32
    Private pvCustomerUid As String
    Private pvCustomerReference As String
    Private pvDataPath As String
    Private pvDummy200 As String


    ''' <summary>                                                                                                    
    ''' Constructor für TGLBDbpth                                                                                    
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub


    ''' <summary>                                                                                                    
    ''' Field CustomerId - Zugriff Extern  lesend/schreibend                                                         
    ''' </summary>
    Public Property fldCustomerId() As Int32
        Get
            Return pvCustomerId
        End Get
        Set(ByVal value As Int32)
            pvCustomerId = value
            ' The notification fires after the field is written, even when the new value equals
            ' the old one. The string must match the property name exactly, or bindings on this
            ' property will not refresh.
            NotifyPropertyChanged("fldCustomerId")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field CustomerUid - Zugriff Extern  lesend/schreibend                                                        
    ''' </summary>
    Public Property fldCustomerUid() As String
        Get
            Return pvCustomerUid
        End Get
        Set(ByVal value As String)
            pvCustomerUid = value
            NotifyPropertyChanged("fldCustomerUid")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field CustomerReference - Zugriff Extern  lesend/schreibend                                                  
    ''' </summary>
    Public Property fldCustomerReference() As String
        Get
            Return pvCustomerReference
        End Get
        Set(ByVal value As String)
            pvCustomerReference = value
            NotifyPropertyChanged("fldCustomerReference")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field DataPath - Zugriff Extern  lesend/schreibend                                                           
    ''' </summary>
    Public Property fldDataPath() As String
        Get
            Return pvDataPath
        End Get
        Set(ByVal value As String)
            pvDataPath = value
            NotifyPropertyChanged("fldDataPath")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Field Dummy200 - Zugriff Extern  lesend/schreibend                                                           
    ''' </summary>
    Public Property fldDummy200() As String
        Get
            Return pvDummy200
        End Get
        Set(ByVal value As String)
            pvDummy200 = value
            NotifyPropertyChanged("fldDummy200")
        End Set
    End Property

    ''' <summary>                                                                                                    
    ''' Objekt für TGLBDbpth in die Ausgangsposition zurückführen                                                    
    ''' </summary>
    Public Overrides Sub Clear()
        ' Assigning through the properties rather than the fields raises five change
        ' notifications, one per property, in declaration order.
        fldCustomerId = 0
        fldCustomerUid = String.Empty
        fldCustomerReference = String.Empty
        fldDataPath = String.Empty
        fldDummy200 = String.Empty
    End Sub

    ''' <summary>                                                                                                    
    ''' Objekt für TGLBDbpth flach kopieren                                                                          
    ''' </summary>
    Public Overridable Function ShallowClone() As EXT.TGLBDbpthExt
        ' MemberwiseClone keeps the runtime type, so this cast succeeds only when the instance
        ' really is an EXT.TGLBDbpthExt or a subclass of it; on a plain base instance it throws
        ' InvalidCastException. The copy shares string references with the source, but strings are
        ' immutable, so later sets on either object do not affect the other.
        Return CType(MemberwiseClone(), EXT.TGLBDbpthExt)
    End Function

End Class

''' <summary>                                                                                                                          
''' Collection-Klasse für TGLBDbpth                                                                                                   
''' </summary>
Public Class TGLBDbpthCollBase
    Inherits System.Collections.ObjectModel.Collection(Of EXT.TGLBDbpthExt)


    ''' <summary>                                                                                                    
    ''' Constructor von TGLBDbpthColl                                                                                
    ''' </summary>
    Public Sub New()
        ' Collection(Of T) keeps insertion order and allows duplicates and Nothing entries. It
        ' raises no change notification itself when items are added or removed.
        MyBase.New()
    End Sub

End Class


End Namespace
