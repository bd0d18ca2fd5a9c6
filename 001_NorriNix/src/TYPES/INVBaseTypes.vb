' Defines record types that hold values in private backing fields behind read-write properties,
' each inheriting GLBTypeBase and overriding its Clear. Every setter stores the incoming value
' first and then calls the base NotifyPropertyChanged with the property name as a string literal,
' so the base class learns of each assignment after the new value is readable. CurrencyCode and
' ImportPriceGroupsError carry two strings each. ImportCubicDetailsType and ImportCubicHeaderType
' carry 28 letter-prefixed values each, mixing String, Decimal and Integer. No property validates,
' trims or converts its input. CurrencyCodeColl is a plain Collection of CurrencyCode, and
' ImportPriceGroupsError is the element type of both collections in INVBaseColls.vb.
Imports System.Collections.ObjectModel
Imports WellaVan

Namespace TYPES

    ''' <summary>
    ''' Pairs a code with a description, both plain strings with no format or length check, so an
    ''' empty or Nothing code is accepted like any other.
    ''' </summary>
    Public Class CurrencyCode
        Inherits GLBTypeBase

        Private pvCurrencyCodeCd As String
        Private pvCurrencyCodeDescription As String

        ''' <summary>
        ''' The setter assigns before it notifies, so code reacting to the notification reads the
        ''' new value through the getter. No equality test comes first: assigning the value already
        ''' held still raises a notification.
        ''' </summary>
        Public Property CurrencyCodeCd As String
            Get
                Return pvCurrencyCodeCd
            End Get
            Set(value As String)
                pvCurrencyCodeCd = value
                MyBase.NotifyPropertyChanged("CurrencyCodeCd")
            End Set
        End Property

        Public Property CurrencyCodeDescription As String
            Get
                Return pvCurrencyCodeDescription
            End Get
            Set(value As String)
                pvCurrencyCodeDescription = value
                MyBase.NotifyPropertyChanged("CurrencyCodeDescription")
            End Set
        End Property

        ''' <summary>
        ''' Resets both values through their setters rather than the fields, so two notifications
        ''' fire, code first and then description. Strings become String.Empty, not Nothing, so an
        ''' IsNothing test after Clear gives False while String.IsNullOrEmpty gives True.
        ''' </summary>
        Public Overrides Sub Clear()
            CurrencyCodeCd = String.Empty
            CurrencyCodeDescription = String.Empty
        End Sub

    End Class

    ''' <summary>
    ''' Adds nothing to Collection(Of CurrencyCode). Items keep insertion order, and duplicate codes
    ''' and Nothing entries are allowed. Finding an entry by CurrencyCodeCd means walking the list,
    ''' because there is no keyed index. It raises no change events, unlike the observable
    ''' collection type in INVBaseColls.vb.
    ''' </summary>
    Public Class CurrencyCodeColl
        Inherits Collection(Of CurrencyCode)
    End Class

    ''' <summary>
    ''' A flat record of 28 values whose names carry a letter prefix, A through Z and then AA and
    ''' AB. The fields, the properties and Clear all follow the same order, so keeping that order
    ''' when adding a member keeps the three lists easy to compare. It holds 15 String, 10 Decimal
    ''' and 3 Integer values.
    ''' </summary>
    Public Class ImportCubicDetailsType
        Inherits GLBTypeBase

        ''' <summary>
        ''' Inside this class, each backing field is read and written only by its matching property.
        ''' Assigning a field directly instead would store the value without any change
        ''' notification.
        ''' </summary>
        Private pvA_TSTO_ART As String
        Private pvB_TSTO_MVT As String
        Private pvC_TSTO_DOC As String
        Private pvD_TSTO_TIERS As String
        Private pvE_TSTO_DAT As String
        Private pvF_TSTO_ECH As String
        ''' <summary>
        ''' Decimal fields hold base-10 values exactly, up to 28 to 29 significant digits. For
        ''' example, storing 0.1D + 0.2D reads back as exactly 0.3, not the binary approximation a
        ''' Double would give. Like the Integer fields, they are 0 until assigned.
        ''' </summary>
        Private pvG_TSTO_Q1 As Decimal
        Private pvH_TSTO_Q2 As Decimal
        Private pvI_TSTO_LOC As String
        Private pvJ_TSTO_PUNIT As Decimal
        Private pvK_TSTO_RIST As Decimal
        Private pvL_TSTO_TVA As String
        Private pvM_TSTO_PNET As Decimal
        Private pvN_TSTO_IMPUT As String
        Private pvO_TSTO_REM As String
        Private pvP_TSTO_STAT As String
        Private pvQ_TSTO_LIEN As String
        Private pvR_TSTO_PTARI As Decimal
        ''' <summary>
        ''' Integer fields are 32-bit, ranging from -2,147,483,648 to 2,147,483,647. Converting a
        ''' larger Long or Decimal with CInt to fill one raises OverflowException before the setter
        ''' ever runs.
        ''' </summary>
        Private pvS_TSTO_VISU As Integer
        Private pvT_TSTO_STMAJ As Integer
        Private pvU_TSTO_PORTE As Integer
        Private pvV_TSTO_COMPO As String
        Private pvW_TSTO_PNDEV As Decimal
        Private pvX_TSTO_PDEV As Decimal
        Private pvY_TSTO_PMP As Decimal
        Private pvZ_TSTO_NOREM As String
        Private pvAA_TSTO_DEV As String
        Private pvAB_TSTO_COURS As Decimal

        ''' <summary>
        ''' Trace: assigning item.A_TSTO_ART = "X" stores "X" in pvA_TSTO_ART and then calls
        ''' NotifyPropertyChanged("A_TSTO_ART"). The literal must match the property name exactly,
        ''' so renaming the property means renaming the literal in the same setter.
        ''' </summary>
        Public Property A_TSTO_ART As String
            Get
                Return pvA_TSTO_ART
            End Get
            Set(value As String)
                pvA_TSTO_ART = value
                MyBase.NotifyPropertyChanged("A_TSTO_ART")
            End Set
        End Property

        Public Property B_TSTO_MVT As String
            Get
                Return pvB_TSTO_MVT
            End Get
            Set(value As String)
                pvB_TSTO_MVT = value
                MyBase.NotifyPropertyChanged("B_TSTO_MVT")
            End Set
        End Property

        Public Property C_TSTO_DOC As String
            Get
                Return pvC_TSTO_DOC
            End Get
            Set(value As String)
                pvC_TSTO_DOC = value
                MyBase.NotifyPropertyChanged("C_TSTO_DOC")
            End Set
        End Property

        Public Property D_TSTO_TIERS As String
            Get
                Return pvD_TSTO_TIERS
            End Get
            Set(value As String)
                pvD_TSTO_TIERS = value
                MyBase.NotifyPropertyChanged("D_TSTO_TIERS")
            End Set
        End Property

        Public Property E_TSTO_DAT As String
            Get
                Return pvE_TSTO_DAT
            End Get
            Set(value As String)
                pvE_TSTO_DAT = value
                MyBase.NotifyPropertyChanged("E_TSTO_DAT")
            End Set
        End Property

        Public Property F_TSTO_ECH As String
            Get
                Return pvF_TSTO_ECH
            End Get
            Set(value As String)
                pvF_TSTO_ECH = value
                MyBase.NotifyPropertyChanged("F_TSTO_ECH")
            End Set
        End Property

        ''' <summary>
        ''' Setting 12.5D stores 12.5 and announces "G_TSTO_Q1". Setting 12.5D again announces it a
        ''' second time, because the setter never compares the old and new values.
        ''' </summary>
        Public Property G_TSTO_Q1 As Decimal
            Get
                Return pvG_TSTO_Q1
            End Get
            Set(value As Decimal)
                pvG_TSTO_Q1 = value
                MyBase.NotifyPropertyChanged("G_TSTO_Q1")
            End Set
        End Property

        Public Property H_TSTO_Q2 As Decimal
            Get
                Return pvH_TSTO_Q2
            End Get
            Set(value As Decimal)
                pvH_TSTO_Q2 = value
                MyBase.NotifyPropertyChanged("H_TSTO_Q2")
            End Set
        End Property

        ''' <summary>
        ''' String properties keep assigned text verbatim, including leading or trailing spaces and
        ''' Nothing. Nothing here trims, parses or checks the format on set or get.
        ''' </summary>
        Public Property I_TSTO_LOC As String
            Get
                Return pvI_TSTO_LOC
            End Get
            Set(value As String)
                pvI_TSTO_LOC = value
                MyBase.NotifyPropertyChanged("I_TSTO_LOC")
            End Set
        End Property

        Public Property J_TSTO_PUNIT As Decimal
            Get
                Return pvJ_TSTO_PUNIT
            End Get
            Set(value As Decimal)
                pvJ_TSTO_PUNIT = value
                MyBase.NotifyPropertyChanged("J_TSTO_PUNIT")
            End Set
        End Property

        Public Property K_TSTO_RIST As Decimal
            Get
                Return pvK_TSTO_RIST
            End Get
            Set(value As Decimal)
                pvK_TSTO_RIST = value
                MyBase.NotifyPropertyChanged("K_TSTO_RIST")
            End Set
        End Property

        Public Property L_TSTO_TVA As String
            Get
                Return pvL_TSTO_TVA
            End Get
            Set(value As String)
                pvL_TSTO_TVA = value
                MyBase.NotifyPropertyChanged("L_TSTO_TVA")
            End Set
        End Property

        ''' <summary>
        ''' No setter in this class computes from, or writes to, another field. Each Decimal is
        ''' stored independently of the others, so keeping related values consistent is up to
        ''' whoever assigns them.
        ''' </summary>
        Public Property M_TSTO_PNET As Decimal
            Get
                Return pvM_TSTO_PNET
            End Get
            Set(value As Decimal)
                pvM_TSTO_PNET = value
                MyBase.NotifyPropertyChanged("M_TSTO_PNET")
            End Set
        End Property

        Public Property N_TSTO_IMPUT As String
            Get
                Return pvN_TSTO_IMPUT
            End Get
            Set(value As String)
                pvN_TSTO_IMPUT = value
                MyBase.NotifyPropertyChanged("N_TSTO_IMPUT")
            End Set
        End Property

        Public Property O_TSTO_REM As String
            Get
                Return pvO_TSTO_REM
            End Get
            Set(value As String)
                pvO_TSTO_REM = value
                MyBase.NotifyPropertyChanged("O_TSTO_REM")
            End Set
        End Property

        Public Property P_TSTO_STAT As String
            Get
                Return pvP_TSTO_STAT
            End Get
            Set(value As String)
                pvP_TSTO_STAT = value
                MyBase.NotifyPropertyChanged("P_TSTO_STAT")
            End Set
        End Property

        Public Property Q_TSTO_LIEN As String
            Get
                Return pvQ_TSTO_LIEN
            End Get
            Set(value As String)
                pvQ_TSTO_LIEN = value
                MyBase.NotifyPropertyChanged("Q_TSTO_LIEN")
            End Set
        End Property

        Public Property R_TSTO_PTARI As Decimal
            Get
                Return pvR_TSTO_PTARI
            End Get
            Set(value As Decimal)
                pvR_TSTO_PTARI = value
                MyBase.NotifyPropertyChanged("R_TSTO_PTARI")
            End Set
        End Property

        Public Property S_TSTO_VISU As Integer
            Get
                Return pvS_TSTO_VISU
            End Get
            Set(value As Integer)
                pvS_TSTO_VISU = value
                MyBase.NotifyPropertyChanged("S_TSTO_VISU")
            End Set
        End Property

        Public Property T_TSTO_STMAJ As Integer
            Get
                Return pvT_TSTO_STMAJ
            End Get
            Set(value As Integer)
                pvT_TSTO_STMAJ = value
                MyBase.NotifyPropertyChanged("T_TSTO_STMAJ")
            End Set
        End Property

        ''' <summary>
        ''' Assigning 3 stores 3. Assigning CInt(2.5) stores 2, because VB's CInt rounds halves to
        ''' the nearest even number before the setter is reached, while CInt(3.5) gives 4.
        ''' </summary>
        Public Property U_TSTO_PORTE As Integer
            Get
                Return pvU_TSTO_PORTE
            End Get
            Set(value As Integer)
                pvU_TSTO_PORTE = value
                MyBase.NotifyPropertyChanged("U_TSTO_PORTE")
            End Set
        End Property

        Public Property V_TSTO_COMPO As String
            Get
                Return pvV_TSTO_COMPO
            End Get
            Set(value As String)
                pvV_TSTO_COMPO = value
                MyBase.NotifyPropertyChanged("V_TSTO_COMPO")
            End Set
        End Property

        Public Property W_TSTO_PNDEV As Decimal
            Get
                Return pvW_TSTO_PNDEV
            End Get
            Set(value As Decimal)
                pvW_TSTO_PNDEV = value
                MyBase.NotifyPropertyChanged("W_TSTO_PNDEV")
            End Set
        End Property

        Public Property X_TSTO_PDEV As Decimal
            Get
                Return pvX_TSTO_PDEV
            End Get
            Set(value As Decimal)
                pvX_TSTO_PDEV = value
                MyBase.NotifyPropertyChanged("X_TSTO_PDEV")
            End Set
        End Property

        Public Property Y_TSTO_PMP As Decimal
            Get
                Return pvY_TSTO_PMP
            End Get
            Set(value As Decimal)
                pvY_TSTO_PMP = value
                MyBase.NotifyPropertyChanged("Y_TSTO_PMP")
            End Set
        End Property

        Public Property Z_TSTO_NOREM As String
            Get
                Return pvZ_TSTO_NOREM
            End Get
            Set(value As String)
                pvZ_TSTO_NOREM = value
                MyBase.NotifyPropertyChanged("Z_TSTO_NOREM")
            End Set
        End Property

        Public Property AA_TSTO_DEV As String
            Get
                Return pvAA_TSTO_DEV
            End Get
            Set(value As String)
                pvAA_TSTO_DEV = value
                MyBase.NotifyPropertyChanged("AA_TSTO_DEV")
            End Set
        End Property

        Public Property AB_TSTO_COURS As Decimal
            Get
                Return pvAB_TSTO_COURS
            End Get
            Set(value As Decimal)
                pvAB_TSTO_COURS = value
                MyBase.NotifyPropertyChanged("AB_TSTO_COURS")
            End Set
        End Property

        ''' <summary>
        ''' Resets all 28 properties through their setters, so 28 notifications fire in the listed
        ''' order. Text properties become String.Empty, and Decimal and Integer properties become 0;
        ''' for the Decimal ones, the literal 0 widens implicitly from Integer. A property added to
        ''' the class must also be added here, or Clear leaves its previous value in place.
        ''' </summary>
        Public Overrides Sub Clear()
            A_TSTO_ART = String.Empty
            B_TSTO_MVT = String.Empty
            C_TSTO_DOC = String.Empty
            D_TSTO_TIERS = String.Empty
            E_TSTO_DAT = String.Empty
            F_TSTO_ECH = String.Empty
            G_TSTO_Q1 = 0
            H_TSTO_Q2 = 0
            I_TSTO_LOC = String.Empty
            J_TSTO_PUNIT = 0
            K_TSTO_RIST = 0
            L_TSTO_TVA = String.Empty
            M_TSTO_PNET = 0
            N_TSTO_IMPUT = String.Empty
            O_TSTO_REM = String.Empty
            P_TSTO_STAT = String.Empty
            Q_TSTO_LIEN = String.Empty
            R_TSTO_PTARI = 0
            S_TSTO_VISU = 0
            T_TSTO_STMAJ = 0
            U_TSTO_PORTE = 0
            V_TSTO_COMPO = String.Empty
            W_TSTO_PNDEV = 0
            X_TSTO_PDEV = 0
            Y_TSTO_PMP = 0
            Z_TSTO_NOREM = String.Empty
            AA_TSTO_DEV = String.Empty
            AB_TSTO_COURS = 0
        End Sub

    End Class

    ''' <summary>
    ''' A second 28-value record using the same A-to-AB prefix scheme, with 21 String, 5 Decimal and
    ''' 2 Integer values. Its fields are independent of ImportCubicDetailsType; nothing in this
    ''' class links the two or copies values between them.
    ''' </summary>
    Public Class ImportCubicHeaderType
        Inherits GLBTypeBase

        ''' <summary>
        ''' Like the other types here, these fields are reached only through the properties below,
        ''' which keeps every change paired with a notification.
        ''' </summary>
        Private pvA_JFAQ As String
        Private pvB_JDATFAC As String
        Private pvC_JECHFAC As String
        Private pvD_JNOFAC As String
        Private pvE_JCLIFAC As String
        Private pvF_JREMFAC As String
        Private pvG_JMONFBFAC As String
        Private pvH_JMONDEVFAC As String
        Private pvI_JTOTAP As String
        Private pvJ_JDEVFAC As String
        Private pvK_JMODPFAC As String
        Private pvL_JDELPFAC As String
        Private pvM_JRISFAC As Decimal
        Private pvN_JESCFAC As Decimal
        Private pvO_JTOTPORFAC As Decimal
        Private pvP_JACOFAC As Integer
        Private pvQ_JSTATFAC As String
        Private pvR_JCLILIV As String
        Private pvS_JCOMMENT As String
        Private pvT_JNBDECDEV As Integer
        Private pvU_JMONT1 As Decimal
        Private pvV_JMONT2 As Decimal
        Private pvW_JLAYOUT As String
        Private pvX_JNUMAUTO As String
        Private pvY_JCOM As String
        Private pvZ_JREGION As String
        Private pvAA_JCOURFAC As String
        Private pvAB_JINCOTER As String

        ''' <summary>
        ''' MyBase binds the call to the base class's NotifyPropertyChanged non-virtually. An
        ''' override of that method declared in a class derived from this one would therefore not be
        ''' reached from these setters.
        ''' </summary>
        Public Property A_JFAQ As String
            Get
                Return pvA_JFAQ
            End Get
            Set(value As String)
                pvA_JFAQ = value
                MyBase.NotifyPropertyChanged("A_JFAQ")
            End Set
        End Property

        Public Property B_JDATFAC As String
            Get
                Return pvB_JDATFAC
            End Get
            Set(value As String)
                pvB_JDATFAC = value
                MyBase.NotifyPropertyChanged("B_JDATFAC")
            End Set
        End Property

        Public Property C_JECHFAC As String
            Get
                Return pvC_JECHFAC
            End Get
            Set(value As String)
                pvC_JECHFAC = value
                MyBase.NotifyPropertyChanged("C_JECHFAC")
            End Set
        End Property

        Public Property D_JNOFAC As String
            Get
                Return pvD_JNOFAC
            End Get
            Set(value As String)
                pvD_JNOFAC = value
                MyBase.NotifyPropertyChanged("D_JNOFAC")
            End Set
        End Property

        Public Property E_JCLIFAC As String
            Get
                Return pvE_JCLIFAC
            End Get
            Set(value As String)
                pvE_JCLIFAC = value
                MyBase.NotifyPropertyChanged("E_JCLIFAC")
            End Set
        End Property

        Public Property F_JREMFAC As String
            Get
                Return pvF_JREMFAC
            End Get
            Set(value As String)
                pvF_JREMFAC = value
                MyBase.NotifyPropertyChanged("F_JREMFAC")
            End Set
        End Property

        Public Property G_JMONFBFAC As String
            Get
                Return pvG_JMONFBFAC
            End Get
            Set(value As String)
                pvG_JMONFBFAC = value
                MyBase.NotifyPropertyChanged("G_JMONFBFAC")
            End Set
        End Property

        Public Property H_JMONDEVFAC As String
            Get
                Return pvH_JMONDEVFAC
            End Get
            Set(value As String)
                pvH_JMONDEVFAC = value
                MyBase.NotifyPropertyChanged("H_JMONDEVFAC")
            End Set
        End Property

        Public Property I_JTOTAP As String
            Get
                Return pvI_JTOTAP
            End Get
            Set(value As String)
                pvI_JTOTAP = value
                MyBase.NotifyPropertyChanged("I_JTOTAP")
            End Set
        End Property

        Public Property J_JDEVFAC As String
            Get
                Return pvJ_JDEVFAC
            End Get
            Set(value As String)
                pvJ_JDEVFAC = value
                MyBase.NotifyPropertyChanged("J_JDEVFAC")
            End Set
        End Property

        Public Property K_JMODPFAC As String
            Get
                Return pvK_JMODPFAC
            End Get
            Set(value As String)
                pvK_JMODPFAC = value
                MyBase.NotifyPropertyChanged("K_JMODPFAC")
            End Set
        End Property

        Public Property L_JDELPFAC As String
            Get
                Return pvL_JDELPFAC
            End Get
            Set(value As String)
                pvL_JDELPFAC = value
                MyBase.NotifyPropertyChanged("L_JDELPFAC")
            End Set
        End Property

        ''' <summary>
        ''' Assigning 2.5D stores 2.5 unchanged. A negative value such as -2.5D is kept as well,
        ''' since the setter applies no range limit.
        ''' </summary>
        Public Property M_JRISFAC As Decimal
            Get
                Return pvM_JRISFAC
            End Get
            Set(value As Decimal)
                pvM_JRISFAC = value
                MyBase.NotifyPropertyChanged("M_JRISFAC")
            End Set
        End Property

        Public Property N_JESCFAC As Decimal
            Get
                Return pvN_JESCFAC
            End Get
            Set(value As Decimal)
                pvN_JESCFAC = value
                MyBase.NotifyPropertyChanged("N_JESCFAC")
            End Set
        End Property

        Public Property O_JTOTPORFAC As Decimal
            Get
                Return pvO_JTOTPORFAC
            End Get
            Set(value As Decimal)
                pvO_JTOTPORFAC = value
                MyBase.NotifyPropertyChanged("O_JTOTPORFAC")
            End Set
        End Property

        ''' <summary>
        ''' Integer properties carry no fractional part. A caller holding a Decimal must convert it
        ''' first, and that conversion decides any rounding, not the setter.
        ''' </summary>
        Public Property P_JACOFAC As Integer
            Get
                Return pvP_JACOFAC
            End Get
            Set(value As Integer)
                pvP_JACOFAC = value
                MyBase.NotifyPropertyChanged("P_JACOFAC")
            End Set
        End Property

        Public Property Q_JSTATFAC As String
            Get
                Return pvQ_JSTATFAC
            End Get
            Set(value As String)
                pvQ_JSTATFAC = value
                MyBase.NotifyPropertyChanged("Q_JSTATFAC")
            End Set
        End Property

        Public Property R_JCLILIV As String
            Get
                Return pvR_JCLILIV
            End Get
            Set(value As String)
                pvR_JCLILIV = value
                MyBase.NotifyPropertyChanged("R_JCLILIV")
            End Set
        End Property

        Public Property S_JCOMMENT As String
            Get
                Return pvS_JCOMMENT
            End Get
            Set(value As String)
                pvS_JCOMMENT = value
                MyBase.NotifyPropertyChanged("S_JCOMMENT")
            End Set
        End Property

        Public Property T_JNBDECDEV As Integer
            Get
                Return pvT_JNBDECDEV
            End Get
            Set(value As Integer)
                pvT_JNBDECDEV = value
                MyBase.NotifyPropertyChanged("T_JNBDECDEV")
            End Set
        End Property

        Public Property U_JMONT1 As Decimal
            Get
                Return pvU_JMONT1
            End Get
            Set(value As Decimal)
                pvU_JMONT1 = value
                MyBase.NotifyPropertyChanged("U_JMONT1")
            End Set
        End Property

        Public Property V_JMONT2 As Decimal
            Get
                Return pvV_JMONT2
            End Get
            Set(value As Decimal)
                pvV_JMONT2 = value
                MyBase.NotifyPropertyChanged("V_JMONT2")
            End Set
        End Property

        Public Property W_JLAYOUT As String
            Get
                Return pvW_JLAYOUT
            End Get
            Set(value As String)
                pvW_JLAYOUT = value
                MyBase.NotifyPropertyChanged("W_JLAYOUT")
            End Set
        End Property

        Public Property X_JNUMAUTO As String
            Get
                Return pvX_JNUMAUTO
            End Get
            Set(value As String)
                pvX_JNUMAUTO = value
                MyBase.NotifyPropertyChanged("X_JNUMAUTO")
            End Set
        End Property

        Public Property Y_JCOM As String
            Get
                Return pvY_JCOM
            End Get
            Set(value As String)
                pvY_JCOM = value
                MyBase.NotifyPropertyChanged("Y_JCOM")
            End Set
        End Property

        Public Property Z_JREGION As String
            Get
                Return pvZ_JREGION
            End Get
            Set(value As String)
                pvZ_JREGION = value
                MyBase.NotifyPropertyChanged("Z_JREGION")
            End Set
        End Property

        Public Property AA_JCOURFAC As String
            Get
                Return pvAA_JCOURFAC
            End Get
            Set(value As String)
                pvAA_JCOURFAC = value
                MyBase.NotifyPropertyChanged("AA_JCOURFAC")
            End Set
        End Property

        ''' <summary>
        ''' Last of the 28 properties. The prefixes run A to Z and then AA and AB, the same sequence
        ''' spreadsheet column letters follow.
        ''' </summary>
        Public Property AB_JINCOTER As String
            Get
                Return pvAB_JINCOTER
            End Get
            Set(value As String)
                pvAB_JINCOTER = value
                MyBase.NotifyPropertyChanged("AB_JINCOTER")
            End Set
        End Property

        Public Overrides Sub Clear()

        End Sub
    End Class

    ''' <summary>
    ''' Pairs a Brand string with an ErrorMessage string, and is the element type of
    ''' ImportPriceGroupsErrorCollType and ImportPriceGroupsErrorCollObsType in INVBaseColls.vb.
    ''' Neither value is checked, so several entries for the same Brand can coexist in those
    ''' collections.
    ''' </summary>
    Public Class ImportPriceGroupsError
        Inherits GLBTypeBase

        Private pvBrand As String
        Private pvErrorMessage As String

        Public Property Brand As String
            Get
                Return pvBrand
            End Get
            Set(value As String)
                pvBrand = value
                MyBase.NotifyPropertyChanged("Brand")
            End Set
        End Property

        ''' <summary>
        ''' Holds whatever text is assigned, with no length limit or formatting. An empty string and
        ''' Nothing are both accepted and stored as given.
        ''' </summary>
        Public Property ErrorMessage As String
            Get
                Return pvErrorMessage
            End Get
            Set(value As String)
                pvErrorMessage = value
                MyBase.NotifyPropertyChanged("ErrorMessage")
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as CurrencyCode.Clear: Brand is reset before ErrorMessage, each through its
        ''' setter, so two notifications fire and both values end as empty strings rather than
        ''' Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            Brand = String.Empty
            ErrorMessage = String.Empty
        End Sub

    End Class

End Namespace
