Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(
                        "BriteVex.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Top s ähnelt.
        '''</summary>
        Friend ReadOnly Property Top() As String
            Get
                Return ResourceManager.GetString("Top", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die amindemazulhaerikodap ähnelt.
        '''</summary>
        Friend ReadOnly Property StorageResourceNr() As String
            Get
                Return ResourceManager.GetString("StorageResourceNr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die aminlaszaridajuvid ähnelt.
        '''</summary>
        Friend ReadOnly Property RentResourceNr() As String
            Get
                Return ResourceManager.GetString("RentResourceNr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die amrefafedidovonacucoju ähnelt.
        '''</summary>
        Friend ReadOnly Property RepPartNr() As String
            Get
                Return ResourceManager.GetString("RepPartNr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Hpeipegkepufuhepacabul ähnelt.
        '''</summary>
        Friend ReadOnly Property MaxSequence() As String
            Get
                Return ResourceManager.GetString("MaxSequence", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die amhonuwuddobusetumadamabeha ähnelt.
        '''</summary>
        Friend ReadOnly Property HourlyWageService() As String
            Get
                Return ResourceManager.GetString("HourlyWageService", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die wkajunjirorudicoseqquborupliogifoceagupathoppapj ähnelt.
        '''</summary>
        Friend ReadOnly Property ExtraTask() As String
            Get
                Return ResourceManager.GetString("ExtraTask", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die wkajunjirorudicoseqhodaugolihegajuof ähnelt.
        '''</summary>
        Friend ReadOnly Property CleaningTask() As String
            Get
                Return ResourceManager.GetString("CleaningTask", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die amhoufeenemacausudomadilumusl ähnelt.
        '''</summary>
        Friend ReadOnly Property CleaningProgram() As String
            Get
                Return ResourceManager.GetString("CleaningProgram", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die apcz ähnelt.
        '''</summary>
        Friend ReadOnly Property CERTCode() As String
            Get
                Return ResourceManager.GetString("CERTCode", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die biwaqoxpacopagqoadedejeecipijoshdixiwapemiquepoajsu ähnelt.
        '''</summary>
        Friend ReadOnly Property CERTLevel() As String
            Get
                Return ResourceManager.GetString("CERTLevel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die aoxudaxeworeepodapamarkut ähnelt.
        '''</summary>
        Friend ReadOnly Property CERTRemark() As String
            Get
                Return ResourceManager.GetString("CERTRemark", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
