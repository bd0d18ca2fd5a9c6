' Maps one relation record, held as 64 lettered properties from A_ to BL_, to and from a single
' semicolon-separated text line. GenerateLine sends every property, in letter order, through
' ParseSeperator and appends each result followed by the separator. ParseLine splits a line on the
' same separator and assigns pieces 0 to 63 back to the properties in that same order. Every
' setter stores its backing field and then raises NotifyPropertyChanged, inherited from
' GLBTypeBase, with the property's name, so Clear, ParseLine and direct assignments all notify
' listeners. GenerateLine, ParseLine and Clear share one column order, so a property that is
' added, removed or moved must be changed in all three.
Imports WellaVan.Extensions
Imports WellaVan.GLBObjectEnumerations
Imports WellaVan.GLBTypeBase

Imports EvraRio.TYPES

Namespace TYPES

    ''' <summary>
    ''' Overrides Clear from GLBTypeBase and otherwise holds its own state in the 64 backing fields.
    ''' One instance can be reused for many lines, because ParseLine overwrites all 64 properties
    ''' whenever it runs to the end.
    ''' </summary>
    Public Class RelationTopAccount
        Inherits WellaVan.GLBTypeBase

#Region "Properties"
#Region "Constants"
        ''' <summary>
        ''' Field separator for both directions. ParseSeperator turns any ';' inside a value into a
        ''' space, so no value can add a column. Changing this constant changes the line format
        ''' written by GenerateLine and the format read by ParseLine.
        ''' </summary>
        Public Const Seperator As String = ";"
        ''' <summary>
        ''' Text codes of the kind stored in the String property A_SoortDocument. The setter accepts
        ''' any string and does not check it against these codes.
        ''' </summary>
        Public Const SoortDocument_Klantgegevens As String = "1"
        Public Const SoortDocument_Leveranciergegevens As String = "2"

        ''' <summary>
        ''' Codes for the Integer F_Geblokkeerd. Clear resets F_ to NietGeblokkeerd, which is 0.
        ''' </summary>
        Public Const Geblokkeerd_NietGeblokkeerd As Integer = 0
        Public Const Geblokkeerd_Geblokkeerd As Integer = 1

        ''' <summary>
        ''' Codes for the Integer W_GeenBtwNummer. Clear resets W_ to HeeftKan, which is 0.
        ''' </summary>
        Public Const GeenBTWNummer_HeeftKan As Integer = 0
        Public Const GeenBTWNummer_Geen As Integer = 1

        ''' <summary>
        ''' One-letter text codes named to match the String property Y_Vervaldagcode. Clear leaves
        ''' Y_ as an empty string rather than setting any of these codes, and the setter does not
        ''' validate against them.
        ''' </summary>
        Public Const Vervaldagcode_Netto As String = "N"
        Public Const Vervaldagcode_Eindemaand As String = "E"
        Public Const Vervaldagcode_Dagen As String = "D"
        Public Const Vervaldagcode_Quinzaine As String = "B"
        Public Const Vervaldagcode_Week As String = "W"

        ''' <summary>
        ''' Runs 1 to 7 in order. Clear puts 0 into AA_VervaldagInDeWeek, which falls outside this
        ''' range.
        ''' </summary>
        Public Const VervaldagInDeWeek_Zondag As Integer = 1
        Public Const VervaldagInDeWeek_Maandag As Integer = 2
        Public Const VervaldagInDeWeek_Dinsdag As Integer = 3
        Public Const VervaldagInDeWeek_Woensdag As Integer = 4
        Public Const VervaldagInDeWeek_Donderdag As Integer = 5
        Public Const VervaldagInDeWeek_Vrijdag As Integer = 6
        Public Const VervaldagInDeWeek_Zaterdag As Integer = 7

        ''' <summary>
        ''' Runs 0 to 9, with Geen as 0. Clear resets AH_Domicilieringsgroep to Geen, and the setter
        ''' accepts any Integer, including values above 9.
        ''' </summary>
        Public Const Domicilieringsgroep_Geen As Integer = 0
        Public Const Domicilieringsgroep_Groep1 As Integer = 1
        Public Const Domicilieringsgroep_Groep2 As Integer = 2
        Public Const Domicilieringsgroep_Groep3 As Integer = 3
        Public Const Domicilieringsgroep_Groep4 As Integer = 4
        Public Const Domicilieringsgroep_Groep5 As Integer = 5
        Public Const Domicilieringsgroep_Groep6 As Integer = 6
        Public Const Domicilieringsgroep_Groep7 As Integer = 7
        Public Const Domicilieringsgroep_Groep8 As Integer = 8
        Public Const Domicilieringsgroep_Groep9 As Integer = 9

        ''' <summary>
        ''' Runs 0 to 7 and applies to the Integer AI_AanspreektitelBegunstigde, which Clear resets
        ''' to Geen (0). T_CodeAanspreektitel is a String property, so Clear resets it to empty text
        ''' instead.
        ''' </summary>
        Public Const Aanspreektitel_Geen As Integer = 0
        Public Const Aanspreektitel_DeHeer As Integer = 1
        Public Const Aanspreektitel_Mevrouw As Integer = 2
        Public Const Aanspreektitel_Juffrouw As Integer = 3
        Public Const Aanspreektitel_DeHeerEnMevrouw As Integer = 4
        Public Const Aanspreektitel_DeHeerOfMevrouw As Integer = 5
        Public Const Aanspreektitel_MevrouwWeduwe As Integer = 6
        Public Const Aanspreektitel_DeHeren As Integer = 7

        ''' <summary>
        ''' Text codes named to match the String bank-number type fields such as AS_Banknummer2Type
        ''' and AW_Banknummer3Type. Clear empties those fields rather than setting one of these
        ''' codes.
        ''' </summary>
        Public Const BanknummerTyep_Banknummer As String = "B"
        Public Const BanknummerTyep_Domilicieingsnummer As String = "D"

#End Region


#Region "LineBegins"
        ''' <summary>
        ''' The letters before the underscore give the column index used by ParseLine: A = 0 to Z =
        ''' 25, AA = 26 to AZ = 51, and BA = 52 to BL = 63. Every property below follows this
        ''' pattern: the setter stores the value and then notifies with its own name, without
        ''' comparing it to the old value. Assigning the same value twice therefore still raises two
        ''' notifications.
        ''' </summary>
        Public Property A_SoortDocument As String
            Get
                Return pvA_SoortDocument
            End Get
            Set(value As String)
                pvA_SoortDocument = value
                NotifyPropertyChanged("A_SoortDocument")
            End Set
        End Property
        Private pvA_SoortDocument As String

        Public Property B_Klantnummer As String
            Get
                Return pvB_Klantnummer
            End Get
            Set(value As String)
                pvB_Klantnummer = value
                NotifyPropertyChanged("B_Klantnummer")
            End Set
        End Property
        Private pvB_Klantnummer As String

        Public Property C_Klantnaam As String
            Get
                Return pvC_Klantnaam
            End Get
            Set(value As String)
                pvC_Klantnaam = value
                NotifyPropertyChanged("C_Klantnaam")
            End Set
        End Property
        Private pvC_Klantnaam As String

        Public Property D_Klantnaam2 As String
            Get
                Return pvD_Klantnaam2
            End Get
            Set(value As String)
                pvD_Klantnaam2 = value
                NotifyPropertyChanged("D_Klantnaam2")
            End Set
        End Property
        Private pvD_Klantnaam2 As String

        Public Property E_Roepnaam As String
            Get
                Return pvE_Roepnaam
            End Get
            Set(value As String)
                pvE_Roepnaam = value
                NotifyPropertyChanged("E_Roepnaam")
            End Set
        End Property
        Private pvE_Roepnaam As String

        ''' <summary>
        ''' Integer column 5. ParseLine assigns it raw text, which VB converts implicitly, so that
        ''' piece must hold a whole number or the assignment throws. GenerateLine writes it back as
        ''' plain digits, for example 1 becomes "1".
        ''' </summary>
        Public Property F_Geblokkeerd As Integer
            Get
                Return pvF_Geblokkeerd
            End Get
            Set(value As Integer)
                pvF_Geblokkeerd = value
                NotifyPropertyChanged("F_Geblokkeerd")
            End Set
        End Property
        Private pvF_Geblokkeerd As Integer

        Public Property G_Straat As String
            Get
                Return pvG_Straat
            End Get
            Set(value As String)
                pvG_Straat = value
                NotifyPropertyChanged("G_Straat")
            End Set
        End Property
        Private pvG_Straat As String

        Public Property H_Huisnummer As String
            Get
                Return pvH_Huisnummer
            End Get
            Set(value As String)
                pvH_Huisnummer = value
                NotifyPropertyChanged("H_Huisnummer")
            End Set
        End Property
        Private pvH_Huisnummer As String

        Public Property I_Busnummer As String
            Get
                Return pvI_Busnummer
            End Get
            Set(value As String)
                pvI_Busnummer = value
                NotifyPropertyChanged("I_Busnummer")
            End Set
        End Property
        Private pvI_Busnummer As String

        Public Property J_Landcode As String
            Get
                Return pvJ_Landcode
            End Get
            Set(value As String)
                pvJ_Landcode = value
                NotifyPropertyChanged("J_Landcode")
            End Set
        End Property
        Private pvJ_Landcode As String

        Public Property K_Regiocode As String
            Get
                Return pvK_Regiocode
            End Get
            Set(value As String)
                pvK_Regiocode = value
                NotifyPropertyChanged("K_Regiocode")
            End Set
        End Property
        Private pvK_Regiocode As String

        Public Property L_Postnummer As String
            Get
                Return pvL_Postnummer
            End Get
            Set(value As String)
                pvL_Postnummer = value
                NotifyPropertyChanged("L_Postnummer")
            End Set
        End Property
        Private pvL_Postnummer As String

        Public Property M_Gemeente As String
            Get
                Return pvM_Gemeente
            End Get
            Set(value As String)
                pvM_Gemeente = value
                NotifyPropertyChanged("M_Gemeente")
            End Set
        End Property
        Private pvM_Gemeente As String

        Public Property N_Telefoonnummer As String
            Get
                Return pvN_Telefoonnummer
            End Get
            Set(value As String)
                pvN_Telefoonnummer = value
                NotifyPropertyChanged("N_Telefoonnummer")
            End Set
        End Property
        Private pvN_Telefoonnummer As String

        Public Property O_Faxnummer As String
            Get
                Return pvO_Faxnummer
            End Get
            Set(value As String)
                pvO_Faxnummer = value
                NotifyPropertyChanged("O_Faxnummer")
            End Set
        End Property
        Private pvO_Faxnummer As String

        Public Property P_GSM As String
            Get
                Return pvP_GSM
            End Get
            Set(value As String)
                pvP_GSM = value
                NotifyPropertyChanged("P_GSM")
            End Set
        End Property
        Private pvP_GSM As String

        Public Property Q_EMail As String
            Get
                Return pvQ_EMail
            End Get
            Set(value As String)
                pvQ_EMail = value
                NotifyPropertyChanged("Q_EMail")
            End Set
        End Property
        Private pvQ_EMail As String

        Public Property R_Taalcode As String
            Get
                Return pvR_Taalcode
            End Get
            Set(value As String)
                pvR_Taalcode = value
                NotifyPropertyChanged("R_Taalcode")
            End Set
        End Property
        Private pvR_Taalcode As String

        Public Property S_Muntcode As String
            Get
                Return pvS_Muntcode
            End Get
            Set(value As String)
                pvS_Muntcode = value
                NotifyPropertyChanged("S_Muntcode")
            End Set
        End Property
        Private pvS_Muntcode As String

        ''' <summary>
        ''' Text column 19, unlike the Integer AI_ column and the Integer Aanspreektitel_ constants.
        ''' It is written out exactly as stored, after ParseSeperator has cleaned it.
        ''' </summary>
        Public Property T_CodeAanspreektitel As String
            Get
                Return pvT_CodeAanspreektitel
            End Get
            Set(value As String)
                pvT_CodeAanspreektitel = value
                NotifyPropertyChanged("T_CodeAanspreektitel")
            End Set
        End Property
        Private pvT_CodeAanspreektitel As String

        Public Property U_BtwVoorloopcode As String
            Get
                Return pvU_BtwVoorloopcode
            End Get
            Set(value As String)
                pvU_BtwVoorloopcode = value
                NotifyPropertyChanged("U_BtwVoorloopcode")
            End Set
        End Property
        Private pvU_BtwVoorloopcode As String

        Public Property V_BtwNummer As String
            Get
                Return pvV_BtwNummer
            End Get
            Set(value As String)
                pvV_BtwNummer = value
                NotifyPropertyChanged("V_BtwNummer")
            End Set
        End Property
        Private pvV_BtwNummer As String

        ''' <summary>
        ''' Integer column 22, filled by ParseLine through implicit text-to-Integer conversion. A
        ''' blank or non-numeric piece at index 22 throws.
        ''' </summary>
        Public Property W_GeenBtwNummer As Integer
            Get
                Return pvW_GeenBtwNummer
            End Get
            Set(value As Integer)
                pvW_GeenBtwNummer = value
                NotifyPropertyChanged("W_GeenBtwNummer")
            End Set
        End Property
        Private pvW_GeenBtwNummer As Integer

        ''' <summary>
        ''' Text column 23. Unlike the second and third bank numbers, this number has no separate
        ''' land code or type property, and its bank code is held far away in the last column, BL_.
        ''' </summary>
        Public Property X_Banknummer As String
            Get
                Return pvX_Banknummer
            End Get
            Set(value As String)
                pvX_Banknummer = value
                NotifyPropertyChanged("X_Banknummer")
            End Set
        End Property
        Private pvX_Banknummer As String

        Public Property Y_Vervaldagcode As String
            Get
                Return pvY_Vervaldagcode
            End Get
            Set(value As String)
                pvY_Vervaldagcode = value
                NotifyPropertyChanged("Y_Vervaldagcode")
            End Set
        End Property
        Private pvY_Vervaldagcode As String

        ''' <summary>
        ''' Integer column 25, converted from text by ParseLine. Clear sets it to 0, which
        ''' GenerateLine writes as "0", not as an empty slot.
        ''' </summary>
        Public Property Z_AantalVervaldagen As Integer
            Get
                Return pvZ_AantalVervaldagen
            End Get
            Set(value As Integer)
                pvZ_AantalVervaldagen = value
                NotifyPropertyChanged("Z_AantalVervaldagen")
            End Set
        End Property
        Private pvZ_AantalVervaldagen As Integer

        ''' <summary>
        ''' Integer column 26, converted from text by ParseLine. Clear's value of 0 lies outside the
        ''' 1 to 7 weekday constants.
        ''' </summary>
        Public Property AA_VervaldagInDeWeek As Integer
            Get
                Return pvAA_VervaldagInDeWeek
            End Get
            Set(value As Integer)
                pvAA_VervaldagInDeWeek = value
                NotifyPropertyChanged("AA_VervaldagInDeWeek")
            End Set
        End Property
        Private pvAA_VervaldagInDeWeek As Integer

        Public Property AB_BtwRegimeKlant As String
            Get
                Return pvAB_BtwRegimeKlant
            End Get
            Set(value As String)
                pvAB_BtwRegimeKlant = value
                NotifyPropertyChanged("AB_BtwRegimeKlant")
            End Set
        End Property
        Private pvAB_BtwRegimeKlant As String

        Public Property AC_MuntcodeKredietlimiet As String
            Get
                Return pvAC_MuntcodeKredietlimiet
            End Get
            Set(value As String)
                pvAC_MuntcodeKredietlimiet = value
                NotifyPropertyChanged("AC_MuntcodeKredietlimiet")
            End Set
        End Property
        Private pvAC_MuntcodeKredietlimiet As String

        ''' <summary>
        ''' Decimal column 29. GenerateLine turns it into text and ParseLine turns text back into a
        ''' Decimal, both through VB implicit conversions that follow the current culture. A value
        ''' such as 1500.5 therefore round-trips when both sides run under the same culture.
        ''' </summary>
        Public Property AD_BedragKredietlimiet As Decimal
            Get
                Return pvAD_BedragKredietlimiet
            End Get
            Set(value As Decimal)
                pvAD_BedragKredietlimiet = value
                NotifyPropertyChanged("AD_BedragKredietlimiet")
            End Set
        End Property
        Private pvAD_BedragKredietlimiet As Decimal

        ''' <summary>
        ''' Kept as a String, so it is written exactly as stored. No date parsing or formatting
        ''' happens in either direction.
        ''' </summary>
        Public Property AE_ToekenningsdatumKredietlimiet As String
            Get
                Return pvAE_ToekenningsdatumKredietlimiet
            End Get
            Set(value As String)
                pvAE_ToekenningsdatumKredietlimiet = value
                NotifyPropertyChanged("AE_ToekenningsdatumKredietlimiet")
            End Set
        End Property
        Private pvAE_ToekenningsdatumKredietlimiet As String

        ''' <summary>
        ''' Kept as a String rather than a number. Its text passes through unchanged apart from
        ''' ParseSeperator's character cleanup, so no numeric formatting is applied.
        ''' </summary>
        Public Property AF_DiscontoPercentage As String
            Get
                Return pvAF_DiscontoPercentage
            End Get
            Set(value As String)
                pvAF_DiscontoPercentage = value
                NotifyPropertyChanged("AF_DiscontoPercentage")
            End Set
        End Property
        Private pvAF_DiscontoPercentage As String

        Public Property AG_DiscontoTermijn As String
            Get
                Return pvAG_DiscontoTermijn
            End Get
            Set(value As String)
                pvAG_DiscontoTermijn = value
                NotifyPropertyChanged("AG_DiscontoTermijn")
            End Set
        End Property
        Private pvAG_DiscontoTermijn As String

        ''' <summary>
        ''' Integer column 33, converted from text by ParseLine.
        ''' </summary>
        Public Property AH_Domicilieringsgroep As Integer
            Get
                Return pvAH_Domicilieringsgroep
            End Get
            Set(value As Integer)
                pvAH_Domicilieringsgroep = value
                NotifyPropertyChanged("AH_Domicilieringsgroep")
            End Set
        End Property
        Private pvAH_Domicilieringsgroep As Integer

        ''' <summary>
        ''' Integer column 34, converted from text by ParseLine. Clear resets it through
        ''' Aanspreektitel_Geen.
        ''' </summary>
        Public Property AI_AanspreektitelBegunstigde As Integer
            Get
                Return pvAI_AanspreektitelBegunstigde
            End Get
            Set(value As Integer)
                pvAI_AanspreektitelBegunstigde = value
                NotifyPropertyChanged("AI_AanspreektitelBegunstigde")
            End Set
        End Property
        Private pvAI_AanspreektitelBegunstigde As Integer

        Public Property AJ_KlantengroepHoofdgroep As String
            Get
                Return pvAJ_KlantengroepHoofdgroep
            End Get
            Set(value As String)
                pvAJ_KlantengroepHoofdgroep = value
                NotifyPropertyChanged("AJ_KlantengroepHoofdgroep")
            End Set
        End Property
        Private pvAJ_KlantengroepHoofdgroep As String

        Public Property AK_KlantengroepSubGroep As String
            Get
                Return pvAK_KlantengroepSubGroep
            End Get
            Set(value As String)
                pvAK_KlantengroepSubGroep = value
                NotifyPropertyChanged("AK_KlantengroepSubGroep")
            End Set
        End Property
        Private pvAK_KlantengroepSubGroep As String

        Public Property AL_CentralistatieRekeningKlant As String
            Get
                Return pvAL_CentralistatieRekeningKlant
            End Get
            Set(value As String)
                pvAL_CentralistatieRekeningKlant = value
                NotifyPropertyChanged("AL_CentralistatieRekeningKlant")
            End Set
        End Property
        Private pvAL_CentralistatieRekeningKlant As String

        Public Property AM_VerkooprekeningKlant As String
            Get
                Return pvAM_VerkooprekeningKlant
            End Get
            Set(value As String)
                pvAM_VerkooprekeningKlant = value
                NotifyPropertyChanged("AM_VerkooprekeningKlant")
            End Set
        End Property
        Private pvAM_VerkooprekeningKlant As String

        Public Property AN_BtwNummer2VoorloopCode As String
            Get
                Return pvAN_BtwNummer2VoorloopCode
            End Get
            Set(value As String)
                pvAN_BtwNummer2VoorloopCode = value
                NotifyPropertyChanged("AN_BtwNummer2VoorloopCode")
            End Set
        End Property
        Private pvAN_BtwNummer2VoorloopCode As String

        Public Property AO_BtwNummer2 As String
            Get
                Return pvAO_BtwNummer2
            End Get
            Set(value As String)
                pvAO_BtwNummer2 = value
                NotifyPropertyChanged("AO_BtwNummer2")
            End Set
        End Property
        Private pvAO_BtwNummer2 As String

        Public Property AP_Banknummer2Landcode As String
            Get
                Return pvAP_Banknummer2Landcode
            End Get
            Set(value As String)
                pvAP_Banknummer2Landcode = value
                NotifyPropertyChanged("AP_Banknummer2Landcode")
            End Set
        End Property
        Private pvAP_Banknummer2Landcode As String

        Public Property AQ_Banknummer2Bankcode As String
            Get
                Return pvAQ_Banknummer2Bankcode
            End Get
            Set(value As String)
                pvAQ_Banknummer2Bankcode = value
                NotifyPropertyChanged("AQ_Banknummer2Bankcode")
            End Set
        End Property
        Private pvAQ_Banknummer2Bankcode As String

        Public Property AR_Banknummer2 As String
            Get
                Return pvAR_Banknummer2
            End Get
            Set(value As String)
                pvAR_Banknummer2 = value
                NotifyPropertyChanged("AR_Banknummer2")
            End Set
        End Property
        Private pvAR_Banknummer2 As String

        Public Property AS_Banknummer2Type As String
            Get
                Return pvAS_Banknummer2Type
            End Get
            Set(value As String)
                pvAS_Banknummer2Type = value
                NotifyPropertyChanged("AS_Banknummer2Type")
            End Set
        End Property
        Private pvAS_Banknummer2Type As String

        Public Property AT_Banknummer3Landcode As String
            Get
                Return pvAT_Banknummer3Landcode
            End Get
            Set(value As String)
                pvAT_Banknummer3Landcode = value
                NotifyPropertyChanged("AT_Banknummer3Landcode")
            End Set
        End Property
        Private pvAT_Banknummer3Landcode As String

        Public Property AU_Banknummer3Bankcode As String
            Get
                Return pvAU_Banknummer3Bankcode
            End Get
            Set(value As String)
                pvAU_Banknummer3Bankcode = value
                NotifyPropertyChanged("AU_Banknummer3Bankcode")
            End Set
        End Property
        Private pvAU_Banknummer3Bankcode As String

        Public Property AV_Banknummer3 As String
            Get
                Return pvAV_Banknummer3
            End Get
            Set(value As String)
                pvAV_Banknummer3 = value
                NotifyPropertyChanged("AV_Banknummer3")
            End Set
        End Property
        Private pvAV_Banknummer3 As String

        Public Property AW_Banknummer3Type As String
            Get
                Return pvAW_Banknummer3Type
            End Get
            Set(value As String)
                pvAW_Banknummer3Type = value
                NotifyPropertyChanged("AW_Banknummer3Type")
            End Set
        End Property
        Private pvAW_Banknummer3Type As String

        Public Property AX_ExtraComm1Type As String
            Get
                Return pvAX_ExtraComm1Type
            End Get
            Set(value As String)
                pvAX_ExtraComm1Type = value
                NotifyPropertyChanged("AX_ExtraComm1Type")
            End Set
        End Property
        Private pvAX_ExtraComm1Type As String

        Public Property AY_ExtraComm1Nummer As String
            Get
                Return pvAY_ExtraComm1Nummer
            End Get
            Set(value As String)
                pvAY_ExtraComm1Nummer = value
                NotifyPropertyChanged("AY_ExtraComm1Nummer")
            End Set
        End Property
        Private pvAY_ExtraComm1Nummer As String

        Public Property AZ_ExtraComm1Extensie As String
            Get
                Return pvAZ_ExtraComm1Extensie
            End Get
            Set(value As String)
                pvAZ_ExtraComm1Extensie = value
                NotifyPropertyChanged("AZ_ExtraComm1Extensie")
            End Set
        End Property
        Private pvAZ_ExtraComm1Extensie As String

        Public Property BA_ExtraComm2Type As String
            Get
                Return pvBA_ExtraComm2Type
            End Get
            Set(value As String)
                pvBA_ExtraComm2Type = value
                NotifyPropertyChanged("BA_ExtraComm2Type")
            End Set
        End Property
        Private pvBA_ExtraComm2Type As String

        Public Property BB_ExtraComm2Nummer As String
            Get
                Return pvBB_ExtraComm2Nummer
            End Get
            Set(value As String)
                pvBB_ExtraComm2Nummer = value
                NotifyPropertyChanged("BB_ExtraComm2Nummer")
            End Set
        End Property
        Private pvBB_ExtraComm2Nummer As String

        Public Property BC_ExtraComm2Extensie As String
            Get
                Return pvBC_ExtraComm2Extensie
            End Get
            Set(value As String)
                pvBC_ExtraComm2Extensie = value
                NotifyPropertyChanged("BC_ExtraComm2Extensie")
            End Set
        End Property
        Private pvBC_ExtraComm2Extensie As String

        Public Property BD_ExtraComm3Type As String
            Get
                Return pvBD_ExtraComm3Type
            End Get
            Set(value As String)
                pvBD_ExtraComm3Type = value
                NotifyPropertyChanged("BD_ExtraComm3Type")
            End Set
        End Property
        Private pvBD_ExtraComm3Type As String

        Public Property BE_ExtraComm3Nummer As String
            Get
                Return pvBE_ExtraComm3Nummer
            End Get
            Set(value As String)
                pvBE_ExtraComm3Nummer = value
                NotifyPropertyChanged("BE_ExtraComm3Nummer")
            End Set
        End Property
        Private pvBE_ExtraComm3Nummer As String

        Public Property BF_ExtraComm3Extensie As String
            Get
                Return pvBF_ExtraComm3Extensie
            End Get
            Set(value As String)
                pvBF_ExtraComm3Extensie = value
                NotifyPropertyChanged("BF_ExtraComm3Extensie")
            End Set
        End Property
        Private pvBF_ExtraComm3Extensie As String

        Public Property BG_Klantengroep2Hoofdgroep As String
            Get
                Return pvBG_Klantengroep2Hoofdgroep
            End Get
            Set(value As String)
                pvBG_Klantengroep2Hoofdgroep = value
                NotifyPropertyChanged("BG_Klantengroep2Hoofdgroep")
            End Set
        End Property
        Private pvBG_Klantengroep2Hoofdgroep As String

        Public Property BH_Klantengroep2SubGroep As String
            Get
                Return pvBH_Klantengroep2SubGroep
            End Get
            Set(value As String)
                pvBH_Klantengroep2SubGroep = value
                NotifyPropertyChanged("BH_Klantengroep2SubGroep")
            End Set
        End Property
        Private pvBH_Klantengroep2SubGroep As String

        Public Property BI_Adreslijn2 As String
            Get
                Return pvBI_Adreslijn2
            End Get
            Set(value As String)
                pvBI_Adreslijn2 = value
                NotifyPropertyChanged("BI_Adreslijn2")
            End Set
        End Property
        Private pvBI_Adreslijn2 As String

        Public Property BJ_Adreslijn3 As String
            Get
                Return pvBJ_Adreslijn3
            End Get
            Set(value As String)
                pvBJ_Adreslijn3 = value
                NotifyPropertyChanged("BJ_Adreslijn3")
            End Set
        End Property
        Private pvBJ_Adreslijn3 As String

        Public Property BK_Ondernemingsnummer As String
            Get
                Return pvBK_Ondernemingsnummer
            End Get
            Set(value As String)
                pvBK_Ondernemingsnummer = value
                NotifyPropertyChanged("BK_Ondernemingsnummer")
            End Set
        End Property
        Private pvBK_Ondernemingsnummer As String

        Public Property BL_Banknummer1Bankcode As String
            Get
                Return pvBL_Banknummer1Bankcode
            End Get
            Set(value As String)
                pvBL_Banknummer1Bankcode = value
                NotifyPropertyChanged("BL_Banknummer1Bankcode")
            End Set
        End Property
        ''' <summary>
        ''' Last column, index 63. GenerateLine still appends a separator after it, so every
        ''' generated line ends in ';'.
        ''' </summary>
        Private pvBL_Banknummer1Bankcode As String
#End Region
#End Region


#Region "Methods"

#Region "Clear"
        ''' <summary>
        ''' Resets all 64 properties through their setters, so each one raises its own change
        ''' notification. Text properties become String.Empty, while the seven numeric ones (F_, W_,
        ''' Z_, AA_, AD_, AH_, AI_) become 0. After Clear, GenerateLine writes an empty slot for
        ''' each text column and "0" for each numeric one.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.A_SoortDocument = String.Empty
            Me.B_Klantnummer = String.Empty
            Me.C_Klantnaam = String.Empty
            Me.D_Klantnaam2 = String.Empty
            Me.E_Roepnaam = String.Empty
            ' The constant-based resets (F_, W_, AH_, AI_) and the literal zeros (Z_, AA_, AD_)
            ' all store 0.
            Me.F_Geblokkeerd = Geblokkeerd_NietGeblokkeerd
            Me.G_Straat = String.Empty
            Me.H_Huisnummer = String.Empty
            Me.I_Busnummer = String.Empty
            Me.J_Landcode = String.Empty
            Me.K_Regiocode = String.Empty
            Me.L_Postnummer = String.Empty
            Me.M_Gemeente = String.Empty
            Me.N_Telefoonnummer = String.Empty
            Me.O_Faxnummer = String.Empty
            Me.P_GSM = String.Empty
            Me.Q_EMail = String.Empty
            Me.R_Taalcode = String.Empty
            Me.S_Muntcode = String.Empty
            Me.T_CodeAanspreektitel = String.Empty
            Me.U_BtwVoorloopcode = String.Empty
            Me.V_BtwNummer = String.Empty
            Me.W_GeenBtwNummer = GeenBTWNummer_HeeftKan
            Me.X_Banknummer = String.Empty
            Me.Y_Vervaldagcode = String.Empty
            Me.Z_AantalVervaldagen = 0
            ' Here 0 is outside the 1 to 7 VervaldagInDeWeek_ range.
            Me.AA_VervaldagInDeWeek = 0
            Me.AB_BtwRegimeKlant = String.Empty
            Me.AC_MuntcodeKredietlimiet = String.Empty
            Me.AD_BedragKredietlimiet = 0
            Me.AE_ToekenningsdatumKredietlimiet = String.Empty
            Me.AF_DiscontoPercentage = String.Empty
            Me.AG_DiscontoTermijn = String.Empty
            Me.AH_Domicilieringsgroep = Domicilieringsgroep_Geen
            Me.AI_AanspreektitelBegunstigde = Aanspreektitel_Geen
            Me.AJ_KlantengroepHoofdgroep = String.Empty
            Me.AK_KlantengroepSubGroep = String.Empty
            Me.AL_CentralistatieRekeningKlant = String.Empty
            Me.AM_VerkooprekeningKlant = String.Empty
            Me.AN_BtwNummer2VoorloopCode = String.Empty
            Me.AO_BtwNummer2 = String.Empty
            Me.AP_Banknummer2Landcode = String.Empty
            Me.AQ_Banknummer2Bankcode = String.Empty
            Me.AR_Banknummer2 = String.Empty
            Me.AS_Banknummer2Type = String.Empty
            Me.AT_Banknummer3Landcode = String.Empty
            Me.AU_Banknummer3Bankcode = String.Empty
            Me.AV_Banknummer3 = String.Empty
            Me.AW_Banknummer3Type = String.Empty
            Me.AX_ExtraComm1Type = String.Empty
            Me.AY_ExtraComm1Nummer = String.Empty
            Me.AZ_ExtraComm1Extensie = String.Empty
            Me.BA_ExtraComm2Type = String.Empty
            Me.BB_ExtraComm2Nummer = String.Empty
            Me.BC_ExtraComm2Extensie = String.Empty
            Me.BD_ExtraComm3Type = String.Empty
            Me.BE_ExtraComm3Nummer = String.Empty
            Me.BF_ExtraComm3Extensie = String.Empty
            Me.BG_Klantengroep2Hoofdgroep = String.Empty
            Me.BH_Klantengroep2SubGroep = String.Empty
            Me.BI_Adreslijn2 = String.Empty
            Me.BJ_Adreslijn3 = String.Empty
            Me.BK_Ondernemingsnummer = String.Empty
            Me.BL_Banknummer1Bankcode = String.Empty
        End Sub
#End Region

#Region "Line Logic"

        ''' <summary>
        ''' Has no access modifier, so it is Public by VB's default for class members. It appends
        ''' each property in column order A to BL, passing each through ParseSeperator first, and
        ''' puts the separator after every value. The result holds 64 values and 64 separators,
        ''' including a trailing one. For example, after Clear with A_ = "1" and C_ = "Café;Bar",
        ''' the line begins "1;;Cafe Bar;;;0;".
        ''' </summary>
        Function GenerateLine() As String
            Dim pvLine As Text.StringBuilder = New System.Text.StringBuilder("")
            ' ParseSeperator returns Nothing for a Nothing property, and Append with a Nothing
            ' string adds no characters. A Nothing value and an empty value therefore both produce
            ' an empty slot.
            pvLine.Append(ParseSeperator(Me.A_SoortDocument)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.B_Klantnummer)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.C_Klantnaam)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.D_Klantnaam2)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.E_Roepnaam)).Append(RelationTopAccount.Seperator)
            ' The Integer is implicitly converted to a String to match ParseSeperator's parameter.
            ' ParseSeperator only swaps or removes the characters it lists, so digits and a minus
            ' sign pass through unchanged.
            pvLine.Append(ParseSeperator(Me.F_Geblokkeerd)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.G_Straat)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.H_Huisnummer)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.I_Busnummer)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.J_Landcode)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.K_Regiocode)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.L_Postnummer)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.M_Gemeente)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.N_Telefoonnummer)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.O_Faxnummer)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.P_GSM)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.Q_EMail)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.R_Taalcode)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.S_Muntcode)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.T_CodeAanspreektitel)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.U_BtwVoorloopcode)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.V_BtwNummer)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.W_GeenBtwNummer)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.X_Banknummer)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.Y_Vervaldagcode)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.Z_AantalVervaldagen)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AA_VervaldagInDeWeek)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AB_BtwRegimeKlant)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AC_MuntcodeKredietlimiet)).Append(RelationTopAccount.Seperator)
            ' The Decimal-to-String conversion uses the current culture's decimal mark, which
            ' ParseLine's reverse conversion must match.
            pvLine.Append(ParseSeperator(Me.AD_BedragKredietlimiet)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AE_ToekenningsdatumKredietlimiet)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AF_DiscontoPercentage)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AG_DiscontoTermijn)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AH_Domicilieringsgroep)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AI_AanspreektitelBegunstigde)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AJ_KlantengroepHoofdgroep)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AK_KlantengroepSubGroep)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AL_CentralistatieRekeningKlant)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AM_VerkooprekeningKlant)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AN_BtwNummer2VoorloopCode)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AO_BtwNummer2)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AP_Banknummer2Landcode)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AQ_Banknummer2Bankcode)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AR_Banknummer2)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AS_Banknummer2Type)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AT_Banknummer3Landcode)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AU_Banknummer3Bankcode)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AV_Banknummer3)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AW_Banknummer3Type)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AX_ExtraComm1Type)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AY_ExtraComm1Nummer)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.AZ_ExtraComm1Extensie)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.BA_ExtraComm2Type)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.BB_ExtraComm2Nummer)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.BC_ExtraComm2Extensie)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.BD_ExtraComm3Type)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.BE_ExtraComm3Nummer)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.BF_ExtraComm3Extensie)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.BG_Klantengroep2Hoofdgroep)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.BH_Klantengroep2SubGroep)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.BI_Adreslijn2)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.BJ_Adreslijn3)).Append(RelationTopAccount.Seperator)
            pvLine.Append(ParseSeperator(Me.BK_Ondernemingsnummer)).Append(RelationTopAccount.Seperator)
            ' The trailing separator makes Split in ParseLine yield 65 pieces, and the last one is
            ' empty. ParseLine never reads index 64, so that piece is ignored.
            pvLine.Append(ParseSeperator(Me.BL_Banknummer1Bankcode)).Append(RelationTopAccount.Seperator)
            Return pvLine.ToString()
        End Function

        ''' <summary>
        ''' Splits pLine and assigns pieces 0 to 63 to the properties in column order, ignoring any
        ''' further pieces. Values are assigned as they are: ParseSeperator's cleanup is not applied
        ''' on the way in. Fewer than 64 pieces throws IndexOutOfRangeException at the first missing
        ''' index, after the earlier properties have already been set, which leaves the object
        ''' partly overwritten. A Nothing pLine throws NullReferenceException at Split.
        ''' </summary>
        Public Function ParseLine(ByVal pLine As String) As Integer
            ' Never reassigned, so the function returns 0 whenever it returns at all. Errors
            ' surface only as exceptions.
            Dim pvOut As Integer = 0
            ' Empty pieces are kept, so "1;;x" gives "1", "" and "x". This keeps column positions
            ' stable when values are blank.
            Dim pvLine As String() = pLine.Split(RelationTopAccount.Seperator)
            Me.A_SoortDocument = pvLine(0)
            Me.B_Klantnummer = pvLine(1)
            Me.C_Klantnaam = pvLine(2)
            Me.D_Klantnaam2 = pvLine(3)
            Me.E_Roepnaam = pvLine(4)
            ' Implicit String-to-Integer conversion. An empty piece or non-numeric text throws
            ' InvalidCastException, so the seven numeric columns need digits even when a record
            ' has no value for them.
            Me.F_Geblokkeerd = pvLine(5)
            Me.G_Straat = pvLine(6)
            Me.H_Huisnummer = pvLine(7)
            Me.I_Busnummer = pvLine(8)
            Me.J_Landcode = pvLine(9)
            Me.K_Regiocode = pvLine(10)
            Me.L_Postnummer = pvLine(11)
            Me.M_Gemeente = pvLine(12)
            Me.N_Telefoonnummer = pvLine(13)
            Me.O_Faxnummer = pvLine(14)
            Me.P_GSM = pvLine(15)
            Me.Q_EMail = pvLine(16)
            Me.R_Taalcode = pvLine(17)
            Me.S_Muntcode = pvLine(18)
            Me.T_CodeAanspreektitel = pvLine(19)
            Me.U_BtwVoorloopcode = pvLine(20)
            Me.V_BtwNummer = pvLine(21)
            Me.W_GeenBtwNummer = pvLine(22)
            Me.X_Banknummer = pvLine(23)
            Me.Y_Vervaldagcode = pvLine(24)
            ' Same conversion rule as F_. A piece such as "30" becomes 30.
            Me.Z_AantalVervaldagen = pvLine(25)
            Me.AA_VervaldagInDeWeek = pvLine(26)
            Me.AB_BtwRegimeKlant = pvLine(27)
            Me.AC_MuntcodeKredietlimiet = pvLine(28)
            ' Converts to Decimal using the current culture, mirroring GenerateLine. Text written
            ' under a culture with a different decimal mark can be read as a different amount or
            ' fail to convert.
            Me.AD_BedragKredietlimiet = pvLine(29)
            Me.AE_ToekenningsdatumKredietlimiet = pvLine(30)
            Me.AF_DiscontoPercentage = pvLine(31)
            Me.AG_DiscontoTermijn = pvLine(32)
            ' Integer conversion again. Any whole number is accepted here, even one outside the
            ' Domicilieringsgroep_ constants.
            Me.AH_Domicilieringsgroep = pvLine(33)
            Me.AI_AanspreektitelBegunstigde = pvLine(34)
            Me.AJ_KlantengroepHoofdgroep = pvLine(35)
            Me.AK_KlantengroepSubGroep = pvLine(36)
            Me.AL_CentralistatieRekeningKlant = pvLine(37)
            Me.AM_VerkooprekeningKlant = pvLine(38)
            Me.AN_BtwNummer2VoorloopCode = pvLine(39)
            Me.AO_BtwNummer2 = pvLine(40)
            Me.AP_Banknummer2Landcode = pvLine(41)
            Me.AQ_Banknummer2Bankcode = pvLine(42)
            Me.AR_Banknummer2 = pvLine(43)
            Me.AS_Banknummer2Type = pvLine(44)
            Me.AT_Banknummer3Landcode = pvLine(45)
            Me.AU_Banknummer3Bankcode = pvLine(46)
            Me.AV_Banknummer3 = pvLine(47)
            Me.AW_Banknummer3Type = pvLine(48)
            Me.AX_ExtraComm1Type = pvLine(49)
            Me.AY_ExtraComm1Nummer = pvLine(50)
            Me.AZ_ExtraComm1Extensie = pvLine(51)
            Me.BA_ExtraComm2Type = pvLine(52)
            Me.BB_ExtraComm2Nummer = pvLine(53)
            Me.BC_ExtraComm2Extensie = pvLine(54)
            Me.BD_ExtraComm3Type = pvLine(55)
            Me.BE_ExtraComm3Nummer = pvLine(56)
            Me.BF_ExtraComm3Extensie = pvLine(57)
            Me.BG_Klantengroep2Hoofdgroep = pvLine(58)
            Me.BH_Klantengroep2SubGroep = pvLine(59)
            Me.BI_Adreslijn2 = pvLine(60)
            Me.BJ_Adreslijn3 = pvLine(61)
            Me.BK_Ondernemingsnummer = pvLine(62)
            ' Index 63 is the highest position read, so a line needs at least 63 separators to
            ' reach this assignment.
            Me.BL_Banknummer1Bankcode = pvLine(63)

            Return pvOut
        End Function

        ''' <summary>
        ''' Cleans one value before it is written. VB's = treats Nothing as equal to String.Empty,
        ''' so Nothing and empty input skip every step and come back unchanged. Otherwise the
        ''' separator becomes a space, the listed accented letters fold to plain letters, line
        ''' breaks and a few symbols are removed, and finally pNull is optionally replaced. Each
        ''' step works on the previous step's result, so the order of the Replace calls decides the
        ''' outcome.
        ''' </summary>
        Public Function ParseSeperator(ByVal pString As String, Optional ByVal pNull As String = Nothing, Optional ByVal pReplace As String = Nothing) As String

            If Not pString = String.Empty Then
                ' Runs before the other replacements. For example, "Café;Bar" becomes "Café Bar"
                ' here and then "Cafe Bar" once é is folded.
                pString = pString.Replace(RelationTopAccount.Seperator, " ")
                pString = pString.Replace("à", "a")
                pString = pString.Replace("á", "a")
                pString = pString.Replace("ä", "a")
                pString = pString.Replace("â", "a")
                pString = pString.Replace("ã", "a")
                ' The uppercase A forms stay uppercase, but the uppercase E, I, O and U forms
                ' below map to lowercase letters. For example, "ÉCOLE" becomes "eCOLE", while Ç
                ' keeps its case as C.
                pString = pString.Replace("À", "A")
                pString = pString.Replace("Á", "A")
                pString = pString.Replace("Ä", "A")
                pString = pString.Replace("Â", "A")
                pString = pString.Replace("Ã", "A")
                pString = pString.Replace("é", "e")
                pString = pString.Replace("è", "e")
                pString = pString.Replace("ë", "e")
                pString = pString.Replace("ê", "e")
                pString = pString.Replace("É", "e")
                pString = pString.Replace("È", "e")
                pString = pString.Replace("Ë", "e")
                pString = pString.Replace("Ê", "e")
                pString = pString.Replace("í", "i")
                pString = pString.Replace("ì", "i")
                pString = pString.Replace("ï", "i")
                pString = pString.Replace("î", "i")
                pString = pString.Replace("Í", "i")
                pString = pString.Replace("Ì", "i")
                pString = pString.Replace("Ï", "i")
                pString = pString.Replace("Î", "i")
                pString = pString.Replace("ó", "o")
                pString = pString.Replace("ò", "o")
                pString = pString.Replace("ö", "o")
                pString = pString.Replace("ô", "o")
                pString = pString.Replace("õ", "o")
                pString = pString.Replace("Ó", "o")
                pString = pString.Replace("Ò", "o")
                pString = pString.Replace("Ö", "o")
                pString = pString.Replace("Ô", "o")
                pString = pString.Replace("Õ", "o")
                pString = pString.Replace("ù", "u")
                pString = pString.Replace("ú", "u")
                pString = pString.Replace("ü", "u")
                pString = pString.Replace("û", "u")
                pString = pString.Replace("Ù", "u")
                pString = pString.Replace("Ú", "u")
                pString = pString.Replace("Ü", "u")
                pString = pString.Replace("Û", "u")
                pString = pString.Replace("ç", "c")
                pString = pString.Replace("Ç", "C")
                ' Removes carriage returns and line feeds, joining the text with nothing in
                ' between rather than a space. For example, "Line1" & vbCrLf & "Line2" becomes
                ' "Line1Line2". This keeps each generated record on a single text line.
                pString = pString.Replace(vbCr, "")
                pString = pString.Replace(vbLf, "")
                pString = pString.Replace(vbCrLf, "")
                ' Superscript digits become plain digits, so "m²" becomes "m2". The degree sign is
                ' dropped without any replacement.
                pString = pString.Replace("²", "2")
                pString = pString.Replace("³", "3")
                pString = pString.Replace("°", "")
                pString = pString.Replace(Chr(160), "")

                ' Nothing and "" both skip this step, for the same VB comparison reason as the
                ' outer check. GenerateLine never passes pNull, so only other callers reach it. A
                ' Nothing pReplace deletes each occurrence, and ParseSeperator("a;b", "b", "x")
                ' returns "a x" because the separator was already turned into a space.
                If Not pNull = String.Empty Then
                    pString = pString.Replace(pNull, pReplace)
                End If

            End If

            ' Returns the cleaned text, or the input unchanged when it was Nothing or empty.
            Return pString
        End Function
#End Region

#End Region

    End Class

End Namespace
